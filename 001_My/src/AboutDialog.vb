' Fills an about box from the assembly's application info when it loads, and closes it from the OK
' button. A link click plays a sound from the app resources, marks the link visited and starts a
' process from a resolved string. The click handler catches any error from that sequence and
' reports it in a message box.
Imports System.IO
Imports System.Media

Partial Public NotInheritable Class AboutDialog

    Private Sub AboutDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty title falls back to the assembly name without its extension.
        If My.Application.Info.Title <> String.Empty Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format(StringResolver.ResolveString(-1776955893), applicationTitle)
        TitleLabel.Text = My.Application.Info.ProductName
        VersionLabel.Text = My.Application.Info.Version.ToString
        CopyrightLabel.Text = My.Application.Info.Copyright
        CompanyLabel.Text = My.Application.Info.CompanyName
        DescriptionBox.Text = My.Application.Info.Description
    End Sub


    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    ' Open the corresponding URL when a user clicks on the link
    Private Sub WebsiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLink.LinkClicked
        Try
            PlayAndOpenLink()
        Catch ' An error occurred (the User is displayed a message)
            ' Any exception from PlayAndOpenLink lands here, including one thrown after the sound
            ' has already started.
            System.Windows.Forms.MessageBox.Show(StringResolver.ResolveString(-1776955859))
        End Try
    End Sub
    Public Sub PlayAndOpenLink()
        Dim player As SoundPlayer = New SoundPlayer With {
            .Stream = AppResources.GetLinkClickSound()
        }
        player.LoadAsync()
        player.Play()
        ' This is set before Process.Start, so the link shows as visited even if starting the
        ' process fails.
        WebsiteLink.LinkVisited = True
        Process.Start(StringResolver.ResolveString(-1776955399))

    End Sub

End Class
