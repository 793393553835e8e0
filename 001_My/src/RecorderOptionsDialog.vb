''' <summary>The workout designer's options dialog: nothing in it is read back, so it only closes.</summary>
Public Class RecorderOptionsDialog
    Inherits System.Windows.Forms.Form

    Private WithEvents CloseDialogButton As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}

    Public Sub New()
        Me.Name = "RecorderOptionsDialog"
        Me.ClientSize = New Size(240, 80)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.Add(CloseDialogButton)
    End Sub

    Private Sub CloseDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseDialogButton.Click
        Me.Close()
    End Sub
End Class
