''' <summary>The main form's settings object (MainForm.CurrentSettings). Nothing else of it is used.</summary>
Friend NotInheritable Class SettingsModel
End Class
