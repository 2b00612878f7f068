Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers

    ' A fresh main form, as the program makes it at start, with the settings at their defaults.
    Function NewMain() As frmMain
        My.Settings.Reset()
        My.MyProject.Forms.frmMain = Nothing
        Return My.MyProject.Forms.frmMain
    End Function

    ' The program's default form instances, as My.Forms gives them to the program.
    ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    ' Raises an event the way the control itself does: a timer's OnTick, a form's OnMouseDown, ...
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Function Mouse(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ' Holds the keys down on the X display (xdotool names, such as "ctrl+F5") while the action runs.
    Sub WhileDown(ByVal keys As String, ByVal action As Action)
        Process.Start("xdotool", "keydown " & keys).WaitForExit()
        Try
            action()
        Finally
            Process.Start("xdotool", "keyup " & keys).WaitForExit()
        End Try
    End Sub
End Module
