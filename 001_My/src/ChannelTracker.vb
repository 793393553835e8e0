''' <summary>The main form's channel tracker (MainForm.ActiveTracker). Nothing else of it is used.</summary>
Friend NotInheritable Class ChannelTracker
End Class
