''' <summary>
''' Drives the capture forms, the options dialog, the quick-capture icon and the image browser
''' through the program's default form instances. Events are raised by reflection through Raise
''' instead of by real input. Each test starts from NewMain, which resets the settings. A mode
''' change reaches the global mode only after a tOptions tick is raised, so tests raise that tick
''' before capturing. Captures are checked through the global count and the bitmap placed in
''' frmMain's preview.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub CustomArea_DragCapturesExactlyTheSelectedArea()
        Dim f As frmMain = NewMain()
        ' A solid colour makes every captured pixel predictable, provided frmMain is under the
        ' dragged area.
        f.BackColor = Color.Magenta
        f.Show()
        f.CustomAreaToolStripMenuItem.PerformClick()
        ' The menu click only checks the item; this tick copies it into mode, which makes the
        ' capture button open frmCustom instead of capturing at once.
        Raise(f.tOptions, "OnTick", EventArgs.Empty)
        f.bCaptureNew.PerformClick()
        Assert.True(Forms.frmBG.Visible And Forms.frmCustom.Visible)
        Dim before As Integer = count
        ' Dragged up and to the left, over frmMain, so the picture is frmMain's colour alone.
        Dim inside As Point = f.PointToScreen(New Point(f.ClientSize.Width - 20, f.ClientSize.Height - 50))
        Raise(Forms.frmCustom, "OnMouseDown", Mouse(inside.X, inside.Y))
        Raise(Forms.frmCustom, "OnMouseMove", Mouse(inside.X - 30, inside.Y - 10))
        ' Pressing the button at inside and releasing it 40 to the left and 20 above gives a 40 by
        ' 20 rectangle, because frmCustom orders the corners with Min and Max; the earlier move is
        ' replaced by the one that MouseUp repeats.
        Raise(Forms.frmCustom, "OnMouseUp", Mouse(inside.X - 40, inside.Y - 20))
        Assert.False(Forms.frmBG.Visible Or Forms.frmCustom.Visible)
        Assert.Equal(before + 1, count)
        Dim shot As Bitmap = f.preview.Image
        Assert.Equal(New Size(40, 20), shot.Size)
        ' Pixel 20,10 is the centre of the 40 by 20 picture, well inside frmMain's client area.
        Assert.Equal(Color.Magenta.ToArgb(), shot.GetPixel(20, 10).ToArgb())
    End Sub

    <Fact>
    Public Sub CustomArea_ClickOrEscapeCapturesNothing()
        Dim f As frmMain = NewMain()
        f.CustomAreaToolStripMenuItem.PerformClick()
        Raise(f.tOptions, "OnTick", EventArgs.Empty)
        ' The File menu's capture follows the same mode as the button.
        f.CaptureToolStripMenuItem.PerformClick()
        Raise(Forms.frmCustom, "OnMouseDown", Mouse(50, 50))
        ' Down and up at one point give a zero-size rectangle, so frmCustom hides without calling
        ' cArea.
        Raise(Forms.frmCustom, "OnMouseUp", Mouse(50, 50))
        Assert.False(Forms.frmCustom.Visible)
        f.CaptureToolStripMenuItem.PerformClick()
        ' Escape hides frmCustom and captures nothing, even though no drag has started.
        Raise(Forms.frmCustom, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.False(Forms.frmCustom.Visible)
        ' Neither path put a picture into preview, which NewMain's fresh form starts without.
        Assert.Null(f.preview.Image)
    End Sub

    <Fact>
    Public Sub Options_ConfirmedValuesReachSettingsAndTheHotkey()
        Dim f As frmMain = NewMain()
        showQCI = False
        Forms.frmOptions.Show()
        Forms.frmOptions.cbKey.SelectedItem = "F7"
        Forms.frmOptions.chkShift.Checked = True
        Forms.frmOptions.chkMin2Tray.Checked = True
        ' Cancel must leave the defaults that NewMain restored: the key PrtScr and Min2Tray off.
        Forms.frmOptions.bCancel.PerformClick()
        Assert.Equal("PrtScr", My.Settings.Key)
        Assert.False(My.Settings.Min2Tray)

        Forms.frmOptions.Show()
        ' Reopening reloads the controls from the settings, so the values chosen before Cancel are
        ' gone.
        Assert.Equal("PrtScr", Forms.frmOptions.cbKey.SelectedItem)
        Forms.frmOptions.cbKey.SelectedItem = "F7"
        Forms.frmOptions.chkShift.Checked = True
        Forms.frmOptions.chkRunOnStartUp.Checked = True
        Forms.frmOptions.chkShowQCI.Checked = True
        Forms.frmOptions.cbQCPosition.SelectedIndex = 2
        Forms.frmOptions.bOK.PerformClick()
        Assert.Equal("F7", My.Settings.Key)
        Assert.True(My.Settings.Shift And My.Settings.RunOnStartUp And showQCI)
        Assert.Equal(2, My.Settings.QCPosition)
        Dim run As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        ' OK wrote the Run entry, named by the product name, with the running executable's path.
        Assert.Equal(Application.ExecutablePath, Microsoft.Win32.Registry.CurrentUser.OpenSubKey(run).GetValue("SSCapture"))
        ' The new key reaches mainkey only when tmrSetKeys ticks; the dialog never sets it
        ' directly.
        Raise(f.tmrSetKeys, "OnTick", EventArgs.Empty)
        Assert.Equal(Keys.F7, mainkey)

        Forms.frmOptions.Show()
        Forms.frmOptions.chkRunOnStartUp.Checked = False
        Forms.frmOptions.bOK.PerformClick()
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(run).GetValue("SSCapture"))
        ' Tests share process state and run one at a time, so this reset keeps later tests from
        ' starting with these values.
        My.Settings.Reset()
        showQCI = False
    End Sub

    <Fact>
    Public Sub QuickCaptureIcon_StandsInTheChosenCornerAndCaptures()
        Dim f As frmMain = NewMain()
        mode = 0
        showQCI = True
        My.Settings.QCPosition = 1
        ' With showQCI set, this tick shows Form2 in the stored corner.
        Raise(f.tOptions, "OnTick", EventArgs.Empty)
        Assert.True(Forms.Form2.Visible)
        ' The icon is a 26-pixel square at the left edge, resting on the taskbar; on a 1080-high
        ' screen with a 40-pixel taskbar its top is 1080 - 26 - 40 = 1014.
        Assert.Equal(New Rectangle(0, screeny - 26 - taskbarheight, 26, 26), Forms.Form2.Bounds)
        Dim before As Integer = count
        ' The click goes through frmMain.SelectCaptureMode, which in mode 0 captures the whole
        ' primary screen.
        Raise(Forms.Form2, "OnClick", EventArgs.Empty)
        Assert.Equal(before + 1, count)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, f.preview.Image.Size)
        showQCI = False
        ' Clearing the flag alone does not hide the icon; the next tick does.
        Raise(f.tOptions, "OnTick", EventArgs.Empty)
        Assert.False(Forms.Form2.Visible)
    End Sub

    <Fact>
    Public Sub MyImages_ListsThePicturesAndShowsTheSelectedOne()
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        ' CreateDirectory does nothing if the folder exists; it makes sure there is a folder to
        ' write to and list on a machine that has none.
        Directory.CreateDirectory(folder)
        Dim png As String = Path.Combine(folder, "sscapture-test.png")
        Dim txt As String = Path.Combine(folder, "sscapture-test.txt")
        Using b As New Bitmap(12, 34)
            b.Save(png)
        End Using
        ' An empty text file checks that files of other kinds are left out of the list.
        File.WriteAllText(txt, "")
        Try
            Forms.MyImages.Show()
            Assert.Contains("sscapture-test.png", Forms.MyImages.lstImages.Items.Cast(Of String))
            Assert.DoesNotContain("sscapture-test.txt", Forms.MyImages.lstImages.Items.Cast(Of String))
            ' Selecting the item raises SelectedIndexChanged, which loads the file from the
            ' Pictures folder; the 12 by 34 size shows that the saved bitmap was loaded.
            Forms.MyImages.lstImages.SelectedItem = "sscapture-test.png"
            Assert.Equal(New Size(12, 34), Forms.MyImages.picImage.Image.Size)
            Forms.MyImages.Close()
        Finally
            File.Delete(png)
            File.Delete(txt)
        End Try
    End Sub
End Class
