<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.SettingsPanel = New System.Windows.Forms.Panel()
        Me.FirstOptionCheck = New System.Windows.Forms.CheckBox()
        Me.SecondOptionCheck = New System.Windows.Forms.CheckBox()
        Me.SettingsPanel.SuspendLayout()
        Me.SuspendLayout()
        Me.FirstOptionCheck.Location = New System.Drawing.Point(12, 12)
        Me.FirstOptionCheck.Size = New System.Drawing.Size(240, 24)
        Me.SecondOptionCheck.Location = New System.Drawing.Point(12, 42)
        Me.SecondOptionCheck.Size = New System.Drawing.Size(240, 24)
        Me.SettingsPanel.Controls.Add(Me.FirstOptionCheck)
        Me.SettingsPanel.Controls.Add(Me.SecondOptionCheck)
        Me.SettingsPanel.Location = New System.Drawing.Point(12, 12)
        Me.SettingsPanel.Tag = String.Empty
        Me.SettingsPanel.Size = New System.Drawing.Size(264, 78)
        Me.Controls.Add(Me.SettingsPanel)
        Me.Name = "OptionsForm"
        Me.SettingsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents SettingsPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SecondOptionCheck As System.Windows.Forms.CheckBox
End Class
