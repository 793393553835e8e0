''' <summary>
''' The splash screen for this program.
''' </summary>
Public NotInheritable Class AboutForm
    ''' <summary>
    ''' Setup the labels.
    ''' </summary>
    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub
End Class
