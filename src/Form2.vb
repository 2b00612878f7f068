' The quick-capture icon: a click captures in the current mode, as the hotkey does.
Public Class Form2

    Private Sub Form2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        frmMain.SelectCaptureMode()
    End Sub
End Class
