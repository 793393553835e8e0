<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PromptDialog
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
        Me.btnNo = New Infragistics.Win.Misc.UltraButton()
        Me.btnYes = New Infragistics.Win.Misc.UltraButton()
        Me.lblError = New System.Windows.Forms.Label()
        Me.txtError = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblSave = New System.Windows.Forms.Label()
        Me.chkSaveInternal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSendEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblFeedback = New System.Windows.Forms.Label()
        Me.cmdShowMore = New System.Windows.Forms.Button()
        CType(Me.txtError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNo
        '
        Me.btnNo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnNo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnNo.Location = New System.Drawing.Point(242, 65)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(67, 23)
        Me.btnNo.TabIndex = 2
        Me.btnNo.Text = "No"
        '
        'btnYes
        '
        Me.btnYes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnYes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnYes.Location = New System.Drawing.Point(169, 65)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(67, 23)
        Me.btnYes.TabIndex = 1
        Me.btnYes.Text = "Yes"
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.Location = New System.Drawing.Point(21, 11)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(230, 13)
        Me.lblError.TabIndex = 1
        Me.lblError.Text = "The following error has occured during execution:"
        '
        'txtError
        '
        Me.txtError.AutoSize = True
        Me.txtError.Location = New System.Drawing.Point(15, 170)
        Me.txtError.MaxLength = 255
        Me.txtError.Multiline = True
        Me.txtError.Name = "txtError"
        Me.txtError.Size = New System.Drawing.Size(297, 85)
        Me.txtError.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(15, 108)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(38, 13)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "E-Mail:"
        '
        'txtEmail
        '
        Me.txtEmail.AutoSize = True
        Me.txtEmail.Location = New System.Drawing.Point(15, 124)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Multiline = True
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(297, 20)
        Me.txtEmail.TabIndex = 4
        '
        'lblSave
        '
        Me.lblSave.AutoSize = True
        Me.lblSave.Location = New System.Drawing.Point(12, 154)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(71, 13)
        Me.lblSave.TabIndex = 0
        Me.lblSave.Text = "Save Report"
        '
        'chkSaveInternal
        '
        Me.chkSaveInternal.Location = New System.Drawing.Point(24, 270)
        Me.chkSaveInternal.Name = "chkSaveInternal"
        Me.chkSaveInternal.Size = New System.Drawing.Size(139, 14)
        Me.chkSaveInternal.TabIndex = 6
        Me.chkSaveInternal.Text = "Save Internally"
        '
        'chkSendEmail
        '
        Me.chkSendEmail.Location = New System.Drawing.Point(24, 296)
        Me.chkSendEmail.Name = "chkSendEmail"
        Me.chkSendEmail.Size = New System.Drawing.Size(139, 14)
        Me.chkSendEmail.TabIndex = 7
        Me.chkSendEmail.Text = "Send Email to Headquarters"
        '
        'lblFeedback
        '
        Me.lblFeedback.AutoSize = True
        Me.lblFeedback.Location = New System.Drawing.Point(12, 70)
        Me.lblFeedback.Name = "lblFeedback"
        Me.lblFeedback.Size = New System.Drawing.Size(72, 13)
        Me.lblFeedback.TabIndex = 9
        Me.lblFeedback.Text = "Give Feedback"
        '
        'cmdShowMore
        '
        Me.cmdShowMore.Image = AppResources.GetExpandImage()
        Me.cmdShowMore.Location = New System.Drawing.Point(90, 65)
        Me.cmdShowMore.Name = "cmdShowMore"
        Me.cmdShowMore.Size = New System.Drawing.Size(22, 23)
        Me.cmdShowMore.TabIndex = 8
        Me.cmdShowMore.Tag = "+"
        Me.cmdShowMore.UseVisualStyleBackColor = True
        '
        'PromptDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 322)
        Me.Controls.Add(Me.lblFeedback)
        Me.Controls.Add(Me.cmdShowMore)
        Me.Controls.Add(Me.chkSendEmail)
        Me.Controls.Add(Me.chkSaveInternal)
        Me.Controls.Add(Me.lblSave)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.lblError)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmError"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error 60427"
        Me.TopMost = True
        CType(Me.txtError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents btnNo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnYes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtError As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkSaveInternal As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSendEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblSave As System.Windows.Forms.Label
    Friend WithEvents cmdShowMore As System.Windows.Forms.Button
    Friend WithEvents lblFeedback As System.Windows.Forms.Label
End Class
