Module Globals

    ' 0 is Full Screen, 1 is Custom Area; frmMain's tOptions tick sets it from the Mode menu.
    Public mode As Integer = 0
    ' Whether the quick-capture icon (Form2) is shown; set in frmOptions.
    Public showQCI As Boolean = False
    Public screenx As Integer = Screen.PrimaryScreen.Bounds.Width
    Public screeny As Integer = Screen.PrimaryScreen.Bounds.Height
    Public taskbarheight As Integer = Screen.PrimaryScreen.Bounds.Height - Screen.PrimaryScreen.WorkingArea.Height
    ' The capture key, set from My.Settings.Key by frmMain's tmrSetKeys tick.
    Public mainkey As Keys
    ' Captures so far; it names the suggested file.
    Public count As Integer = 0

    Sub cFullScreen()
        cArea(New Rectangle(0, 0, screenx, screeny))
    End Sub

    ' Copies the screen inside the rectangle into frmMain's preview and counts the capture.
    Sub cArea(ByVal area As Rectangle)
        Dim bmp As New Bitmap(area.Width, area.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
        End Using
        frmMain.preview.Image = bmp
        count += 1
    End Sub
End Module
