' Modal message box that beeps on load, lets callers set the message through its label, and
' reports the button choice through DialogResult.
Imports System.Media

Public NotInheritable Class MessageDialog
#Region "Declarations"

#End Region

#Region "Constructors"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Initialization"

#End Region

#Region "Properties"

#End Region

#Region "Methods"
    ''' <summary>
    ''' Returns the label itself, not its text, so callers in the same assembly can set the message
    ''' before showing the dialog.
    ''' </summary>
    Friend Function GetMessageLabel() As Label
        Return MessageLabel
    End Function

#End Region

#Region "Events"
    Private Sub Button_OK_Click(sender As Object, e As EventArgs)
        ' Set before Close so ShowDialog returns OK to the caller.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Button_Cancel_Click(sender As Object, e As EventArgs)
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    Private Sub Load_MessageDialog(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs on every load, so each showing beeps once.
        My.Computer.Audio.PlaySystemSound(SystemSounds.Beep)
    End Sub
#End Region

End Class
