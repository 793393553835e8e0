<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageDialog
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MessageDialog))
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.IconPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MessageLabel
        '
        Me.MessageLabel.Location = New System.Drawing.Point(79, 19)
        Me.MessageLabel.Name = StringResolver.ResolveString(-1776959857)
        Me.MessageLabel.Size = New System.Drawing.Size(329, 92)
        Me.MessageLabel.TabIndex = 1
        Me.MessageLabel.Text = StringResolver.ResolveString(-1776959823)
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CloseButton.Location = New System.Drawing.Point(179, 114)
        Me.CloseButton.Name = StringResolver.ResolveString(-1776959828)
        Me.CloseButton.Size = New System.Drawing.Size(67, 23)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = StringResolver.ResolveString(-1776959908)
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Image = CType(resources.GetObject(StringResolver.ResolveString(-1776959913)), System.Drawing.Image)
        Me.IconPictureBox.Location = New System.Drawing.Point(2, 12)
        Me.IconPictureBox.Name = StringResolver.ResolveString(-1776959873)
        Me.IconPictureBox.Size = New System.Drawing.Size(71, 67)
        Me.IconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.IconPictureBox.TabIndex = 3
        Me.IconPictureBox.TabStop = False
        '
        'MessageDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 149)
        Me.Controls.Add(Me.IconPictureBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringResolver.ResolveString(-1776959903)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringResolver.ResolveString(-1776959981)
        Me.TopMost = True
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents IconPictureBox As System.Windows.Forms.PictureBox
End Class
