''' <summary>
''' Dialog that links each checked user row to the workout of the tree's active node, loading the
''' users table on open and writing it back on close. Both buttons close the form, so the save in
''' FormClosing runs on OK and on Cancel alike.
''' </summary>
Public Class NodePickerForm

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        ' Read once before the loop, so every checked row gets the same workout.
        Dim workoutId As Integer = MainForm.GetTreeConfiguration().ActiveNode.DataKey

        For i = 0 To PagesGrid.Rows.Count - 1
            ' Checked cells hold "1", the column's TrueValue (Mono's grid stores True instead);
            ' unchecked cells hold "0", False or Nothing.
            If CBool(PagesGrid.Rows(i).Cells("Select").Value) Then
                ' The user id comes from the "LongDescription" column, converted with CInt.
                MainForm.AssignUserToWorkout(CInt(PagesGrid.Rows(i).Cells("LongDescription").Value), workoutId)
            End If
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelDialogButton.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub NodePickerForm_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing

        ' Validate and EndEdit commit a cell still being edited, so UpdateTable also saves that
        ' last change.
        Me.Validate()
        Me.BindingSource.EndEdit()
        Me.TableAdapter.UpdateTable(Me.DataSet.GetUsersTable())

    End Sub

    Private Sub NodePickerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the same users table that FormClosing later saves.
        Me.TableAdapter.FillAlternate(Me.DataSet.GetUsersTable())
    End Sub
End Class
