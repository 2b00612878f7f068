<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.preview = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaptureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.bCaptureNew = New System.Windows.Forms.Button()
        Me.trayicon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cTrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CaptureToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullScreenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomAreaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tOptions = New System.Windows.Forms.Timer(Me.components)
        Me.tmrKeys = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSetKeys = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.cTrayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'preview
        '
        Me.preview.Location = New System.Drawing.Point(15, 40)
        Me.preview.Name = "preview"
        Me.preview.Size = New System.Drawing.Size(300, 200)
        Me.preview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.preview.TabIndex = 0
        Me.preview.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Preview:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ModeToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(324, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureToolStripMenuItem, Me.SaveToolStripMenuItem, Me.MyImagesToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CaptureToolStripMenuItem
        '
        Me.CaptureToolStripMenuItem.Name = "CaptureToolStripMenuItem"
        Me.CaptureToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CaptureToolStripMenuItem.Text = "Capture"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'MyImagesToolStripMenuItem
        '
        Me.MyImagesToolStripMenuItem.Name = "MyImagesToolStripMenuItem"
        Me.MyImagesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MyImagesToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.MyImagesToolStripMenuItem.Text = "My Images"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(166, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(169, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullScreenToolStripMenuItem, Me.CustomAreaToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ModeToolStripMenuItem.Text = "Mode"
        '
        'FullScreenToolStripMenuItem
        '
        Me.FullScreenToolStripMenuItem.Checked = True
        Me.FullScreenToolStripMenuItem.CheckOnClick = True
        Me.FullScreenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FullScreenToolStripMenuItem.Name = "FullScreenToolStripMenuItem"
        Me.FullScreenToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.FullScreenToolStripMenuItem.Text = "Full Screen"
        '
        'CustomAreaToolStripMenuItem
        '
        Me.CustomAreaToolStripMenuItem.CheckOnClick = True
        Me.CustomAreaToolStripMenuItem.Name = "CustomAreaToolStripMenuItem"
        Me.CustomAreaToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CustomAreaToolStripMenuItem.Text = "Custom Area"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'bCaptureNew
        '
        Me.bCaptureNew.Location = New System.Drawing.Point(224, 246)
        Me.bCaptureNew.Name = "bCaptureNew"
        Me.bCaptureNew.Size = New System.Drawing.Size(91, 30)
        Me.bCaptureNew.TabIndex = 3
        Me.bCaptureNew.Text = "Capture"
        Me.bCaptureNew.UseVisualStyleBackColor = True
        '
        'trayicon
        '
        Me.trayicon.ContextMenuStrip = Me.cTrayMenu
        Me.trayicon.Icon = CType(resources.GetObject("trayicon.Icon"), System.Drawing.Icon)
        Me.trayicon.Text = "SSCapture"
        Me.trayicon.Visible = True
        '
        'cTrayMenu
        '
        Me.cTrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.ToolStripSeparator1, Me.CaptureToolStripMenuItem1, Me.ModeToolStripMenuItem1, Me.ToolStripSeparator2, Me.OptionsToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.cTrayMenu.Name = "cTrayMenu"
        Me.cTrayMenu.Size = New System.Drawing.Size(153, 148)
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'CaptureToolStripMenuItem1
        '
        Me.CaptureToolStripMenuItem1.Name = "CaptureToolStripMenuItem1"
        Me.CaptureToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.CaptureToolStripMenuItem1.Text = "Capture"
        '
        'ModeToolStripMenuItem1
        '
        Me.ModeToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullScreenToolStripMenuItem1, Me.CustomAreaToolStripMenuItem1})
        Me.ModeToolStripMenuItem1.Name = "ModeToolStripMenuItem1"
        Me.ModeToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ModeToolStripMenuItem1.Text = "Mode"
        '
        'FullScreenToolStripMenuItem1
        '
        Me.FullScreenToolStripMenuItem1.Checked = True
        Me.FullScreenToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FullScreenToolStripMenuItem1.Name = "FullScreenToolStripMenuItem1"
        Me.FullScreenToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.FullScreenToolStripMenuItem1.Text = "Full Screen"
        '
        'CustomAreaToolStripMenuItem1
        '
        Me.CustomAreaToolStripMenuItem1.Name = "CustomAreaToolStripMenuItem1"
        Me.CustomAreaToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.CustomAreaToolStripMenuItem1.Text = "Custom Area"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.OptionsToolStripMenuItem1.Text = "Options"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'tOptions
        '
        Me.tOptions.Enabled = True
        Me.tOptions.Interval = 10
        '
        'tmrKeys
        '
        Me.tmrKeys.Enabled = True
        Me.tmrKeys.Interval = 5
        '
        'tmrSetKeys
        '
        Me.tmrSetKeys.Enabled = True
        Me.tmrSetKeys.Interval = 1
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "png"
        Me.SaveFileDialog1.Filter = "PNG Files|*.png|JPEG Files|*.jpg|GIF Files|*.gif*"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 283)
        Me.Controls.Add(Me.bCaptureNew)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.preview)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SScapture"
        CType(Me.preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.cTrayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents preview As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomAreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bCaptureNew As System.Windows.Forms.Button
    Friend WithEvents trayicon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cTrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CaptureToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tOptions As System.Windows.Forms.Timer
    Friend WithEvents FullScreenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomAreaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrKeys As System.Windows.Forms.Timer
    Friend WithEvents tmrSetKeys As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
