''' <summary>
''' Main window of a screen-capture tool. Several entry points start a capture: the button, two
''' capture menu items and a keyboard hotkey. Each one branches on the shared mode value: 0 calls
''' cFullScreen, and any other value shows frmBG and then frmCustom. Two timers keep the shared
''' state current. tOptions turns the menu checks into mode, moves Form2 and hides the minimized
''' window into the tray. tmrSetKeys turns the Key setting into mainkey, which tmrKeys polls. The
''' window and tray icon start out according to the settings, and the preview image can be saved to
''' a file the user picks.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' The Keys value is passed straight through as the virtual-key code. Callers only test the
    ''' Short result against zero.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vkeys As Keys) As Short
    ''' <summary>
    ''' Main-key state seen on the previous tmrKeys tick, used to detect the moment the key goes
    ''' down. Because it starts False, a key already held at the first tick counts as one press.
    ''' </summary>
    Private mainkeywasdown As Boolean = False

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hiding the icon as the form closes takes it out of the notification area along with the
        ' window.
        trayicon.Visible = False
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window starts minimized only when both settings are on. The next tOptions tick then
        ' hides it, because Min2Tray is set.
        If My.Settings.RunOnStartUp = True And My.Settings.Min2Tray = True Then
            Me.WindowState = FormWindowState.Minimized
        End If
        If My.Settings.ShowTrayIcon = True Then
            trayicon.Visible = True
        Else
            trayicon.Visible = False
        End If
    End Sub

    Private Sub bCaptureNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCaptureNew.Click
        ' Mode 0 captures the full screen at once. Any other value shows frmBG first and then
        ' frmCustom on top of it.
        If mode = 0 Then
            cFullScreen()
        Else
            frmBG.Show()
            frmCustom.Show()
        End If
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        frmOptions.Show()
    End Sub

    Private Sub tOptions_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tOptions.Tick
        ' This runs on every tick, so any minimized window leaves the taskbar and can only be
        ' brought back through showform.
        If My.Settings.Min2Tray = True Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.Hide()
            End If
        End If
        ' Mode is set here rather than in the menu handlers. A capture started between a menu
        ' click and the next tick still uses the old mode, and if neither item is checked, mode
        ' keeps its last value.
        If FullScreenToolStripMenuItem.Checked = True Then
            mode = 0
        ElseIf CustomAreaToolStripMenuItem.Checked = True Then
            mode = 1
        End If
        ' Form2 is shown or hidden on every tick, so a change to showQCI takes effect within one
        ' timer interval.
        If showQCI = True Then
            Form2.Show()
        ElseIf showQCI = False Then
            Form2.Hide()
        End If
        Dim x As Integer
        Dim y As Integer

        ' For example, with screenx 1920, screeny 1080 and taskbarheight 40, position 0 gives
        ' (1894, 1014) and position 1 gives (0, 1014). Any QCPosition other than 0, 1 or 2 leaves
        ' x and y at their default 0, which is the same as position 2.
        If My.Settings.QCPosition = 0 Then
            x = screenx - 26
            y = screeny - 26 - taskbarheight
        ElseIf My.Settings.QCPosition = 1 Then
            x = 0
            y = screeny - 26 - taskbarheight
        ElseIf My.Settings.QCPosition = 2 Then
            x = 0
            y = 0
        End If
        Form2.Location = New Point(x, y)
    End Sub

    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        showform()
    End Sub

    Private Sub FullScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullScreenToolStripMenuItem.Click
        ' There are two copies of each mode item, and every handler sets all four checks. This
        ' keeps exactly one mode checked in both copies, and tOptions reads only the first copy.
        Me.FullScreenToolStripMenuItem.Checked = True
        Me.CustomAreaToolStripMenuItem.Checked = False
        Me.FullScreenToolStripMenuItem1.Checked = True
        Me.CustomAreaToolStripMenuItem1.Checked = False
    End Sub

    Private Sub CustomAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomAreaToolStripMenuItem.Click
        Me.FullScreenToolStripMenuItem.Checked = False
        Me.CustomAreaToolStripMenuItem.Checked = True
        Me.FullScreenToolStripMenuItem1.Checked = False
        Me.CustomAreaToolStripMenuItem1.Checked = True
    End Sub

    Private Sub FullScreenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullScreenToolStripMenuItem1.Click
        Me.FullScreenToolStripMenuItem1.Checked = True
        Me.FullScreenToolStripMenuItem.Checked = True
        Me.CustomAreaToolStripMenuItem.Checked = False
        Me.CustomAreaToolStripMenuItem1.Checked = False
    End Sub

    Private Sub CustomAreaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomAreaToolStripMenuItem1.Click
        Me.CustomAreaToolStripMenuItem1.Checked = True
        Me.FullScreenToolStripMenuItem.Checked = False
        Me.CustomAreaToolStripMenuItem.Checked = True
        Me.FullScreenToolStripMenuItem1.Checked = False
    End Sub

    Private Sub MyImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyImagesToolStripMenuItem.Click
        MyImages.Show()
    End Sub

    Private Sub tmrKeys_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrKeys.Tick

        ' Any nonzero result counts, so a key pressed since the previous poll also qualifies, not
        ' only one held down now. The main key counts only on the tick it goes down, so a key held
        ' over several ticks captures once. Control and Shift are read through ControlKey and
        ' ShiftKey because Keys.Control and Keys.Shift are modifier flags, not virtual-key codes.
        Dim mainkeydown As Boolean = GetAsyncKeyState(mainkey) <> 0
        Dim mainkeypressed As Boolean = mainkeydown And Not mainkeywasdown
        mainkeywasdown = mainkeydown
        Dim ctrlkeypressed As Boolean = GetAsyncKeyState(Keys.ControlKey) <> 0
        Dim tabkeypressed As Boolean = GetAsyncKeyState(Keys.Tab) <> 0
        Dim shiftkeypressed As Boolean = GetAsyncKeyState(Keys.ShiftKey) <> 0

        ' if all three checks are checked
        If My.Settings.Tab = True And My.Settings.Shift = True And My.Settings.Ctrl = True Then
            If ctrlkeypressed = True And shiftkeypressed = True And tabkeypressed = True And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' if all three checks are unchecked
        If My.Settings.Tab = False And My.Settings.Shift = False And My.Settings.Ctrl = False Then
            If mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' tab and shift are checked
        If My.Settings.Tab = True And My.Settings.Shift = True And My.Settings.Ctrl = False Then
            If tabkeypressed = True And shiftkeypressed = True And ctrlkeypressed = False And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' tab is checked
        If My.Settings.Tab = True And My.Settings.Shift = False And My.Settings.Ctrl = False Then
            If tabkeypressed = True And shiftkeypressed = False And ctrlkeypressed = False And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' tab and ctrl are checked
        If My.Settings.Tab = True And My.Settings.Shift = False And My.Settings.Ctrl = True Then
            If tabkeypressed = True And shiftkeypressed = False And ctrlkeypressed = True And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' shift is checked
        If My.Settings.Tab = False And My.Settings.Shift = True And My.Settings.Ctrl = False Then
            If tabkeypressed = False And shiftkeypressed = True And ctrlkeypressed = False And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' shift and ctrl are checked
        If My.Settings.Tab = False And My.Settings.Shift = True And My.Settings.Ctrl = True Then
            If tabkeypressed = False And shiftkeypressed = True And ctrlkeypressed = True And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If
        ' ctrl is checked
        If My.Settings.Tab = False And My.Settings.Shift = False And My.Settings.Ctrl = True Then
            If tabkeypressed = False And shiftkeypressed = False And ctrlkeypressed = True And mainkeypressed = True Then
                SelectCaptureMode()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same branch used by the button and the menu items, here called from the hotkey
    ''' path.
    ''' </summary>
    Sub SelectCaptureMode()
        If mode = 0 Then
            cFullScreen()
        Else
            frmBG.Show()
            frmCustom.Show()
        End If
    End Sub

    Private Sub tmrSetKeys_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSetKeys.Tick
        ' The setting is read again on every tick, so a key picked in options takes effect within
        ' one interval. A string not listed here leaves mainkey at its previous value.
        If My.Settings.Key = "PrtScr" Then
            mainkey = Keys.PrintScreen

        ElseIf My.Settings.Key = "F1" Then
            mainkey = Keys.F1
        ElseIf My.Settings.Key = "F2" Then
            mainkey = Keys.F2
        ElseIf My.Settings.Key = "F3" Then
            mainkey = Keys.F3
        ElseIf My.Settings.Key = "F4" Then
            mainkey = Keys.F4
        ElseIf My.Settings.Key = "F5" Then
            mainkey = Keys.F5
        ElseIf My.Settings.Key = "F6" Then
            mainkey = Keys.F6
        ElseIf My.Settings.Key = "F7" Then
            mainkey = Keys.F7
        ElseIf My.Settings.Key = "F8" Then
            mainkey = Keys.F8
        ElseIf My.Settings.Key = "F9" Then
            mainkey = Keys.F9
        ElseIf My.Settings.Key = "F10" Then
            mainkey = Keys.F10
        ElseIf My.Settings.Key = "F11" Then
            mainkey = Keys.F11
        ElseIf My.Settings.Key = "F12" Then
            mainkey = Keys.F12
        End If
    End Sub

    Private Sub trayicon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trayicon.MouseDoubleClick
        ' A double-click restores the window only when this setting is on, whereas
        ' ShowToolStripMenuItem always restores it.
        If My.Settings.dClick2Show = True Then
            showform()
        End If
    End Sub

    Sub showform()
        ' The window must leave the Minimized state as well as being shown. Otherwise the next
        ' tOptions tick would hide it again whenever Min2Tray is on.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Try
            SaveFileDialog1.Title = "Select where you want to save your screenshot:"
            ' The suggested name comes from count: for example, count 3 gives "screenshot3". No
            ' extension is added here.
            SaveFileDialog1.FileName = "screenshot" & count
            Dim result As DialogResult = SaveFileDialog1.ShowDialog()
            ' Any failure, such as preview having no image or the file being unwritable, is caught
            ' below and reported in a message box rather than ending the program.
            If result = DialogResult.OK And SaveFileDialog1.FileName.Length > 0 Then
                preview.Image.Save(SaveFileDialog1.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CaptureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptureToolStripMenuItem.Click
        ' The capture menu item follows the same mode branch as the button and the hotkey.
        If mode = 0 Then
            cFullScreen()
        Else
            frmBG.Show()
            frmCustom.Show()
        End If
    End Sub

    Private Sub OptionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem1.Click
        frmOptions.Show()
    End Sub

    ''' <summary>
    ''' Both exit items share this handler. Closing raises FormClosing, which hides the tray icon.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub CaptureToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptureToolStripMenuItem1.Click
        ' This second capture menu item follows the same mode branch as the others.
        If mode = 0 Then
            cFullScreen()
        Else
            frmBG.Show()
            frmCustom.Show()
        End If
    End Sub
End Class
