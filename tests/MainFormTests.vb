''' <summary>
''' Checks frmMain as the user meets it: the menus and tray icon at start, full-screen capture from
''' each entry point, the mirrored mode menus, the key setting, and the hotkey with its modifier
''' rules. It also covers saving, showing the window from the tray and exiting. Each test builds a
''' fresh form with NewMain, and settings changed before a raised Load or timer tick decide what
''' that handler does. The hotkey and save tests send real keystrokes to the X display with xdotool,
''' so they need a display and must not run alongside other tests.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub Start_ShowsMenusAndTrayIconAsTheSettingsAsk()
        Dim f As frmMain = NewMain()
        f.Show()
        Assert.Equal({"File", "Mode", "Options"}, f.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        Assert.Equal({"Show", "Capture", "Mode", "Options", "Exit"}, f.cTrayMenu.Items.OfType(Of ToolStripMenuItem).Select(Function(i) i.Text))
        Assert.True(f.trayicon.Visible)
        Assert.Equal(FormWindowState.Normal, f.WindowState)

        ' The settings are changed after NewMain's reset but before Load is raised by hand, so
        ' Load sees them.
        f = NewMain()
        My.Settings.ShowTrayIcon = False
        My.Settings.RunOnStartUp = True
        My.Settings.Min2Tray = True
        Raise(f, "OnLoad", EventArgs.Empty)
        Assert.False(f.trayicon.Visible)
        ' With these settings Load leaves the window minimized, and the next tOptions tick hides
        ' it.
        Assert.Equal(FormWindowState.Minimized, f.WindowState)
        Raise(f.tOptions, "OnTick", EventArgs.Empty)
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub FullScreenCapture_FromButtonFileMenuAndTrayMenu()
        Dim f As frmMain = NewMain()
        f.Show()
        ' The button, the File menu item and the tray menu item each capture the full primary
        ' screen in the default mode 0, and each counts once.
        For Each start As Action In {Sub() f.bCaptureNew.PerformClick(), Sub() f.CaptureToolStripMenuItem.PerformClick(), Sub() f.CaptureToolStripMenuItem1.PerformClick()}
            ' Clearing the preview first makes the size check see this round's picture and not the
            ' one before.
            f.preview.Image = Nothing
            Dim before As Integer = count
            start()
            Assert.Equal(Screen.PrimaryScreen.Bounds.Size, f.preview.Image.Size)
            Assert.Equal(before + 1, count)
        Next
    End Sub

    <Fact>
    Public Sub ModeMenus_StayMirroredAndSetMode()
        Dim f As frmMain = NewMain()
        ' Menu bar and tray items come in the order Full, Custom, Full, Custom, so an odd index
        ' means Custom Area.
        Dim items As ToolStripMenuItem() = {f.FullScreenToolStripMenuItem, f.CustomAreaToolStripMenuItem, f.FullScreenToolStripMenuItem1, f.CustomAreaToolStripMenuItem1}
        For i As Integer = 0 To 3
            items(i).PerformClick()
            Dim custom As Boolean = (i Mod 2 = 1)
            ' Clicking any item checks its twin in the other menu and unchecks the other mode in
            ' both menus.
            Assert.Equal({Not custom, custom, Not custom, custom}, items.Select(Function(m) m.Checked))
            Raise(f.tOptions, "OnTick", EventArgs.Empty)
            Assert.Equal(If(custom, 1, 0), mode)
        Next
    End Sub

    <Fact>
    Public Sub KeySetting_NamesTheCaptureKey()
        Dim f As frmMain = NewMain()
        ' The name "bogus" is expected to give F12, the same key as the pair before it.
        For Each pair In {Tuple.Create("PrtScr", Keys.PrintScreen), Tuple.Create("F1", Keys.F1), Tuple.Create("F12", Keys.F12), Tuple.Create("bogus", Keys.F12)}
            My.Settings.Key = pair.Item1
            Raise(f.tmrSetKeys, "OnTick", EventArgs.Empty)
            Assert.Equal(pair.Item2, mainkey)
        Next
    End Sub

    ' The hotkey needs the modifiers that the settings ask. With one or two asked, the others must
    ' be up; with none or all three asked, the others are not looked at.
    <Theory>
    <InlineData(False, False, False)>
    <InlineData(True, False, False)>
    <InlineData(False, True, False)>
    <InlineData(False, False, True)>
    <InlineData(True, True, False)>
    <InlineData(True, False, True)>
    <InlineData(False, True, True)>
    <InlineData(True, True, True)>
    Public Sub Hotkey_CapturesWithTheModifiersTheSettingsAsk(ByVal ctrl As Boolean, ByVal shift As Boolean, ByVal tab As Boolean)
        Dim f As frmMain = NewMain()
        mode = 0
        My.Settings.Key = "F5"
        My.Settings.Ctrl = ctrl
        My.Settings.Shift = shift
        My.Settings.Tab = tab
        Raise(f.tmrSetKeys, "OnTick", EventArgs.Empty)
        ' This builds the chord for the modifiers asked; with Ctrl and Tab asked it is
        ' "ctrl+Tab+", so the full press is "ctrl+Tab+F5".
        Dim asked As String = If(ctrl, "ctrl+", "") & If(shift, "shift+", "") & If(tab, "Tab+", "")
        Dim captures = Function(keys As String) As Boolean
                           Dim before As Integer = count
                           ' The first tick runs while the keys are held, so it sees them pressed.
                           WhileDown(keys, Sub() Raise(f.tmrKeys, "OnTick", EventArgs.Empty))
                           ' The timer ticks on once the keys are up, so the next press counts as new.
                           Raise(f.tmrKeys, "OnTick", EventArgs.Empty)
                           Return count = before + 1
                       End Function
        Assert.True(captures(asked & "F5"))
        ' With no modifier asked, F5 alone was the whole hotkey, so the checks below do not apply.
        If asked = "" Then Exit Sub
        ' Modifiers without the key, and the key without the modifiers, must not capture.
        Assert.False(captures(asked))
        Assert.False(captures("F5"))
        Dim others As String = If(ctrl, "", "ctrl+") & If(shift, "", "shift+") & If(tab, "", "Tab+")
        ' others is empty only when all three modifiers are asked, and then the press still
        ' captures; otherwise an extra modifier must stop it. For example, with Ctrl alone others
        ' is "shift+Tab+", and the capture must fail.
        Assert.Equal(others = "", captures(others & asked & "F5"))
    End Sub

    <Fact>
    Public Sub Save_WritesThePreviewToTheChosenFile()
        Dim f As frmMain = NewMain()
        f.Show()
        cFullScreen()
        Dim file As String = Path.Combine(Path.GetTempPath(), "sscapture-save-test.png")
        ' Deleting first stops a file left by an earlier run from passing the check.
        IO.File.Delete(file)
        ' The dialog is modal: the file name is typed into it as a user would.
        Process.Start("sh", "-c ""xdotool search --sync --name 'Select where' >/dev/null; sleep 0.5; xdotool type --delay 20 " & file & "; xdotool key Return""")
        f.SaveToolStripMenuItem.PerformClick()
        Using saved As Image = Image.FromFile(file)
            ' The saved image has the preview's size, which is the full screen captured by
            ' cFullScreen.
            Assert.Equal(f.preview.Image.Size, saved.Size)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub Tray_ShowAndDoubleClickBringTheWindowBack()
        Dim f As frmMain = NewMain()
        ' Show on the tray menu makes a form that was never shown visible.
        f.ShowToolStripMenuItem.PerformClick()
        Assert.True(f.Visible)
        f.Hide()
        My.Settings.dClick2Show = False
        ' With dClick2Show off, a double-click on the tray icon leaves the window hidden.
        Raise(f.trayicon, "OnMouseDoubleClick", Mouse(0, 0))
        Assert.False(f.Visible)
        My.Settings.dClick2Show = True
        Raise(f.trayicon, "OnMouseDoubleClick", Mouse(0, 0))
        Assert.True(f.Visible)
        ' Showing from the tray also restores the window to its normal state.
        Assert.Equal(FormWindowState.Normal, f.WindowState)
    End Sub

    <Fact>
    Public Sub Exit_FromFileMenuAndTrayMenuClosesTheProgram()
        ' The two Exit items, one in each menu, are each tried on a fresh form of their own.
        For Each item As Func(Of frmMain, ToolStripMenuItem) In {Function(m As frmMain) m.ExitToolStripMenuItem1, Function(m As frmMain) m.ExitToolStripMenuItem}
            Dim f As frmMain = NewMain()
            f.Show()
            item(f).PerformClick()
            Assert.True(f.IsDisposed)
            ' Exiting hides the tray icon as well as disposing of the form.
            Assert.False(f.trayicon.Visible)
        Next
    End Sub
End Class
