<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveWorkoutDialog
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.WorkoutNameTextBox = New System.Windows.Forms.TextBox()
        Me.FobKeyTextBox = New System.Windows.Forms.TextBox()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelDialogButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.WorkoutNameTextBox.Location = New System.Drawing.Point(12, 12)
        Me.WorkoutNameTextBox.Size = New System.Drawing.Size(264, 20)
        Me.FobKeyTextBox.Location = New System.Drawing.Point(12, 38)
        Me.FobKeyTextBox.Size = New System.Drawing.Size(264, 20)
        Me.DescriptionTextBox.Location = New System.Drawing.Point(12, 64)
        Me.DescriptionTextBox.Multiline = True
        Me.DescriptionTextBox.Size = New System.Drawing.Size(264, 60)
        Me.SaveButton.Location = New System.Drawing.Point(120, 134)
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.Text = "OK"
        Me.CancelDialogButton.Location = New System.Drawing.Point(201, 134)
        Me.CancelDialogButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelDialogButton.Text = "Cancel"
        Me.AcceptButton = Me.SaveButton
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(288, 169)
        Me.Controls.Add(Me.WorkoutNameTextBox)
        Me.Controls.Add(Me.FobKeyTextBox)
        Me.Controls.Add(Me.DescriptionTextBox)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveWorkoutDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents WorkoutNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FobKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelDialogButton As System.Windows.Forms.Button
End Class
