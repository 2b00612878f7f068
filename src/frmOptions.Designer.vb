<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbKey = New System.Windows.Forms.ComboBox()
        Me.chkCtrl = New System.Windows.Forms.CheckBox()
        Me.chkShift = New System.Windows.Forms.CheckBox()
        Me.chkTab = New System.Windows.Forms.CheckBox()
        Me.chkRunOnStartUp = New System.Windows.Forms.CheckBox()
        Me.chkMin2Tray = New System.Windows.Forms.CheckBox()
        Me.chkShowTrayIcon = New System.Windows.Forms.CheckBox()
        Me.chkdClick2Show = New System.Windows.Forms.CheckBox()
        Me.chkShowQCI = New System.Windows.Forms.CheckBox()
        Me.cbQCPosition = New System.Windows.Forms.ComboBox()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Capture key:"
        '
        'cbKey
        '
        Me.cbKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKey.Items.AddRange(New Object() {"PrtScr", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12"})
        Me.cbKey.Location = New System.Drawing.Point(100, 12)
        Me.cbKey.Size = New System.Drawing.Size(80, 21)
        '
        'chkCtrl
        '
        Me.chkCtrl.AutoSize = True
        Me.chkCtrl.Location = New System.Drawing.Point(12, 40)
        Me.chkCtrl.Text = "Ctrl"
        '
        'chkShift
        '
        Me.chkShift.AutoSize = True
        Me.chkShift.Location = New System.Drawing.Point(80, 40)
        Me.chkShift.Text = "Shift"
        '
        'chkTab
        '
        Me.chkTab.AutoSize = True
        Me.chkTab.Location = New System.Drawing.Point(150, 40)
        Me.chkTab.Text = "Tab"
        '
        'chkRunOnStartUp
        '
        Me.chkRunOnStartUp.AutoSize = True
        Me.chkRunOnStartUp.Location = New System.Drawing.Point(12, 70)
        Me.chkRunOnStartUp.Text = "Run when I log on"
        '
        'chkMin2Tray
        '
        Me.chkMin2Tray.AutoSize = True
        Me.chkMin2Tray.Location = New System.Drawing.Point(12, 93)
        Me.chkMin2Tray.Text = "Minimize to tray"
        '
        'chkShowTrayIcon
        '
        Me.chkShowTrayIcon.AutoSize = True
        Me.chkShowTrayIcon.Location = New System.Drawing.Point(12, 116)
        Me.chkShowTrayIcon.Text = "Show tray icon"
        '
        'chkdClick2Show
        '
        Me.chkdClick2Show.AutoSize = True
        Me.chkdClick2Show.Location = New System.Drawing.Point(12, 139)
        Me.chkdClick2Show.Text = "Double-click the tray icon to show"
        '
        'chkShowQCI
        '
        Me.chkShowQCI.AutoSize = True
        Me.chkShowQCI.Location = New System.Drawing.Point(12, 162)
        Me.chkShowQCI.Text = "Show quick-capture icon"
        '
        'cbQCPosition
        '
        Me.cbQCPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQCPosition.Items.AddRange(New Object() {"Bottom right", "Bottom left", "Top left"})
        Me.cbQCPosition.Location = New System.Drawing.Point(30, 185)
        Me.cbQCPosition.Size = New System.Drawing.Size(150, 21)
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(30, 220)
        Me.bOK.Text = "OK"
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(115, 220)
        Me.bCancel.Text = "Cancel"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.bOK
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(240, 255)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbKey)
        Me.Controls.Add(Me.chkCtrl)
        Me.Controls.Add(Me.chkShift)
        Me.Controls.Add(Me.chkTab)
        Me.Controls.Add(Me.chkRunOnStartUp)
        Me.Controls.Add(Me.chkMin2Tray)
        Me.Controls.Add(Me.chkShowTrayIcon)
        Me.Controls.Add(Me.chkdClick2Show)
        Me.Controls.Add(Me.chkShowQCI)
        Me.Controls.Add(Me.cbQCPosition)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbKey As System.Windows.Forms.ComboBox
    Friend WithEvents chkCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents chkShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkTab As System.Windows.Forms.CheckBox
    Friend WithEvents chkRunOnStartUp As System.Windows.Forms.CheckBox
    Friend WithEvents chkMin2Tray As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowTrayIcon As System.Windows.Forms.CheckBox
    Friend WithEvents chkdClick2Show As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowQCI As System.Windows.Forms.CheckBox
    Friend WithEvents cbQCPosition As System.Windows.Forms.ComboBox
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
End Class
