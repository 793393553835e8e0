<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.TaskIcon = New System.Windows.Forms.PictureBox()
        Me.BottomBanner = New System.Windows.Forms.PictureBox()
        Me.TopBanner = New System.Windows.Forms.PictureBox()
        CType(Me.TaskIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(0, 53)
        Me.TitleLabel.Name = "Label3"
        Me.TitleLabel.Size = New System.Drawing.Size(349, 113)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = "Turbo Pro." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please Wait.."
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TaskIcon
        '
        Me.TaskIcon.Image = AppResources.GetTaskIconImage()
        Me.TaskIcon.Location = New System.Drawing.Point(40, 53)
        Me.TaskIcon.Name = "PictureBox3"
        Me.TaskIcon.Size = New System.Drawing.Size(32, 32)
        Me.TaskIcon.TabIndex = 3
        Me.TaskIcon.TabStop = False
        '
        'BottomBanner
        '
        Me.BottomBanner.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomBanner.Image = AppResources.GetBannerImage()
        Me.BottomBanner.Location = New System.Drawing.Point(0, 188)
        Me.BottomBanner.Name = "PictureBox4"
        Me.BottomBanner.Size = New System.Drawing.Size(349, 40)
        Me.BottomBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BottomBanner.TabIndex = 2
        Me.BottomBanner.TabStop = False
        '
        'TopBanner
        '
        Me.TopBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopBanner.Image = AppResources.GetBannerImage()
        Me.TopBanner.Location = New System.Drawing.Point(0, 0)
        Me.TopBanner.Name = "PictureBox2"
        Me.TopBanner.Size = New System.Drawing.Size(349, 40)
        Me.TopBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TopBanner.TabIndex = 0
        Me.TopBanner.TabStop = False
        '
        'SplashForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(349, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.TaskIcon)
        Me.Controls.Add(Me.BottomBanner)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.TopBanner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Login"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        CType(Me.TaskIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TopBanner As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents BottomBanner As System.Windows.Forms.PictureBox
    Friend WithEvents TaskIcon As System.Windows.Forms.PictureBox
End Class
