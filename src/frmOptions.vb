''' <summary>
''' Fills the dialog's controls from the saved settings when it loads, and writes them back only
''' when OK is pressed; Cancel just closes the dialog, so any edits are dropped. On OK it also
''' updates the global showQCI flag and adds or removes the program's logon Run entry. It then saves
''' the settings. The quick-capture icon flag lives in Globals rather than in My.Settings, so it is
''' read and written there and is not saved with the rest. frmMain's timers take up the new values
''' on their next tick.
''' </summary>
Public Class frmOptions

    ' Where Windows runs programs when the user logs on; under Mono, Mono's own registry store.
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbKey.SelectedItem = My.Settings.Key
        chkCtrl.Checked = My.Settings.Ctrl
        chkShift.Checked = My.Settings.Shift
        chkTab.Checked = My.Settings.Tab
        chkRunOnStartUp.Checked = My.Settings.RunOnStartUp
        chkMin2Tray.Checked = My.Settings.Min2Tray
        chkShowTrayIcon.Checked = My.Settings.ShowTrayIcon
        chkdClick2Show.Checked = My.Settings.dClick2Show
        chkShowQCI.Checked = showQCI
        ' The quick-capture corner is stored as the list index, not as the item text; index 1 puts
        ' the icon bottom-left, as the quick-capture test shows.
        cbQCPosition.SelectedIndex = My.Settings.QCPosition
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        My.Settings.Key = cbKey.SelectedItem
        My.Settings.Ctrl = chkCtrl.Checked
        My.Settings.Shift = chkShift.Checked
        My.Settings.Tab = chkTab.Checked
        My.Settings.RunOnStartUp = chkRunOnStartUp.Checked
        My.Settings.Min2Tray = chkMin2Tray.Checked
        My.Settings.ShowTrayIcon = chkShowTrayIcon.Checked
        My.Settings.dClick2Show = chkdClick2Show.Checked
        My.Settings.QCPosition = cbQCPosition.SelectedIndex
        showQCI = chkShowQCI.Checked
        ' CreateSubKey opens the key if it already exists, so this works whether or not the Run
        ' key was there before; the value is named by the product name.
        Using run As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(RunKey)
            If chkRunOnStartUp.Checked = True Then
                run.SetValue(Application.ProductName, Application.ExecutablePath)
            Else
                ' Passing False means no error is raised when the entry was never written, so
                ' unticking works on a fresh setup.
                run.DeleteValue(Application.ProductName, False)
            End If
        End Using
        ' Without Save the values would last only for this run of the program.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        ' Nothing is written here, so reopening the dialog shows the old values again.
        Me.Close()
    End Sub
End Class
