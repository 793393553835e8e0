<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutDialog
    Inherits System.Windows.Forms.Form
    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    '''<summary>
    '''Clean up any resources being used.
    '''</summary>
    '''<param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutDialog))
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.CopyrightLabel = New System.Windows.Forms.Label()
        Me.CompanyLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.WebsiteLink = New System.Windows.Forms.LinkLabel()
        Me.MainLayout.SuspendLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tableLayoutPanel
        '
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.0!))
        Me.MainLayout.Controls.Add(Me.LogoPicture, 0, 0)
        Me.MainLayout.Controls.Add(Me.TitleLabel, 1, 0)
        Me.MainLayout.Controls.Add(Me.VersionLabel, 1, 1)
        Me.MainLayout.Controls.Add(Me.CopyrightLabel, 1, 2)
        Me.MainLayout.Controls.Add(Me.CompanyLabel, 1, 3)
        Me.MainLayout.Controls.Add(Me.OkButton, 1, 7)
        Me.MainLayout.Controls.Add(Me.DescriptionBox, 1, 5)
        Me.MainLayout.Controls.Add(Me.WebsiteLink, 1, 4)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(9, 9)
        Me.MainLayout.Name = "tableLayoutPanel"
        Me.MainLayout.RowCount = 8
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.MainLayout.Size = New System.Drawing.Size(396, 287)
        Me.MainLayout.TabIndex = 0
        '
        'logoPictureBox
        '
        Me.LogoPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogoPicture.Image = CType(resources.GetObject("logoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPicture.InitialImage = CType(resources.GetObject("logoPictureBox.InitialImage"), System.Drawing.Image)
        Me.LogoPicture.Location = New System.Drawing.Point(3, 3)
        Me.LogoPicture.Name = "logoPictureBox"
        Me.MainLayout.SetRowSpan(Me.LogoPicture, 8)
        Me.LogoPicture.Size = New System.Drawing.Size(124, 281)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPicture.TabIndex = 0
        Me.LogoPicture.TabStop = False
        '
        'appName
        '
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(136, 0)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.TitleLabel.Name = "appName"
        Me.TitleLabel.Size = New System.Drawing.Size(257, 17)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Product Name App"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'version
        '
        Me.VersionLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VersionLabel.Location = New System.Drawing.Point(136, 23)
        Me.VersionLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.VersionLabel.MaximumSize = New System.Drawing.Size(0, 17)
        Me.VersionLabel.Name = "version"
        Me.VersionLabel.Size = New System.Drawing.Size(257, 17)
        Me.VersionLabel.TabIndex = 0
        Me.VersionLabel.Text = "Version"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'copyright
        '
        Me.CopyrightLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CopyrightLabel.Location = New System.Drawing.Point(136, 46)
        Me.CopyrightLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.CopyrightLabel.MaximumSize = New System.Drawing.Size(0, 17)
        Me.CopyrightLabel.Name = "copyright"
        Me.CopyrightLabel.Size = New System.Drawing.Size(257, 17)
        Me.CopyrightLabel.TabIndex = 0
        Me.CopyrightLabel.Text = "Copyright"
        Me.CopyrightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'companyName
        '
        Me.CompanyLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CompanyLabel.Location = New System.Drawing.Point(136, 69)
        Me.CompanyLabel.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.CompanyLabel.MaximumSize = New System.Drawing.Size(0, 17)
        Me.CompanyLabel.Name = "companyName"
        Me.CompanyLabel.Size = New System.Drawing.Size(257, 17)
        Me.CompanyLabel.TabIndex = 0
        Me.CompanyLabel.Text = "Company Name"
        Me.CompanyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'okButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkButton.Location = New System.Drawing.Point(318, 261)
        Me.OkButton.Name = "okButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "&OK"
        '
        'textBoxDescription
        '
        Me.DescriptionBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DescriptionBox.Location = New System.Drawing.Point(136, 118)
        Me.DescriptionBox.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.DescriptionBox.Multiline = True
        Me.DescriptionBox.Name = "textBoxDescription"
        Me.DescriptionBox.ReadOnly = True
        Me.DescriptionBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DescriptionBox.Size = New System.Drawing.Size(257, 112)
        Me.DescriptionBox.TabIndex = 0
        Me.DescriptionBox.TabStop = False
        Me.DescriptionBox.Text = resources.GetString("textBoxDescription.Text")
        '
        'LinkLabel1
        '
        Me.WebsiteLink.AutoSize = True
        Me.WebsiteLink.BackColor = System.Drawing.Color.Transparent
        Me.WebsiteLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebsiteLink.Location = New System.Drawing.Point(133, 92)
        Me.WebsiteLink.Name = "LinkLabel1"
        Me.WebsiteLink.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.WebsiteLink.Size = New System.Drawing.Size(260, 23)
        Me.WebsiteLink.TabIndex = 82
        Me.WebsiteLink.TabStop = True
        Me.WebsiteLink.Text = "www.productsite.example "
        '
        'AboutBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 305)
        Me.Controls.Add(Me.MainLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AboutBox"
        Me.MainLayout.ResumeLayout(False)
        Me.MainLayout.PerformLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents CompanyLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents WebsiteLink As System.Windows.Forms.LinkLabel

End Class
