<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyImages
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstImages = New System.Windows.Forms.ListBox()
        Me.picImage = New System.Windows.Forms.PictureBox()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstImages
        '
        Me.lstImages.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstImages.Name = "lstImages"
        Me.lstImages.Size = New System.Drawing.Size(200, 300)
        Me.lstImages.TabIndex = 0
        '
        'picImage
        '
        Me.picImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImage.Name = "picImage"
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabStop = False
        '
        'MyImages
        '
        Me.ClientSize = New System.Drawing.Size(600, 300)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.lstImages)
        Me.Name = "MyImages"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Images"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstImages As System.Windows.Forms.ListBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
End Class
