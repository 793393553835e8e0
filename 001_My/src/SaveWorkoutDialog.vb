''' <summary>
''' Asks for the name, key fob and description of the workout in the designer and hands them to
''' MainForm.SaveWorkout, which closes this dialog once the workout is saved.
''' </summary>
Public Class SaveWorkoutDialog

    Friend Function GetWorkoutNameTextBox() As TextBox
        Return WorkoutNameTextBox
    End Function

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveButton.Click
        My.Forms.MainForm.SaveWorkout(WorkoutNameTextBox.Text, FobKeyTextBox.Text, DescriptionTextBox.Text)
    End Sub

    Private Sub CancelDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelDialogButton.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
