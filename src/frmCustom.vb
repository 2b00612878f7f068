' Lets the user drag out the area to capture; frmBG is shown behind it.
Public Class frmCustom

    Private start As Point
    Private area As Rectangle
    Private dragging As Boolean = False

    Private Sub frmCustom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            dragging = True
            start = e.Location
            area = Rectangle.Empty
        End If
    End Sub

    Private Sub frmCustom_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If dragging = True Then
            ' The rectangle is the same whichever way the mouse is dragged.
            area = Rectangle.FromLTRB(Math.Min(start.X, e.X), Math.Min(start.Y, e.Y), Math.Max(start.X, e.X), Math.Max(start.Y, e.Y))
            Me.Invalidate()
        End If
    End Sub

    Private Sub frmCustom_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If dragging = False Then Exit Sub
        frmCustom_MouseMove(sender, e)
        Finish()
        ' A click without a drag captures nothing.
        If area.Width > 0 And area.Height > 0 Then
            area.Offset(Me.Location)
            cArea(area)
        End If
    End Sub

    Private Sub frmCustom_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If dragging = True Then
            e.Graphics.DrawRectangle(Pens.Red, area)
        End If
    End Sub

    Private Sub frmCustom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Finish()
        End If
    End Sub

    ' Hides both forms and lets the screen repaint, so that neither is in the picture.
    Private Sub Finish()
        dragging = False
        Me.Hide()
        frmBG.Hide()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub
End Class
