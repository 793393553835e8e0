''' <summary>
''' The options form: the settings panel, whose Tag keeps the selected option, and the two option
''' check boxes that the layout saves and loads.
''' </summary>
Public Class OptionsForm

    Friend Function GetSettingsPanel() As Panel
        Return SettingsPanel
    End Function

    Friend Function GetFirstOptionCheck() As CheckBox
        Return FirstOptionCheck
    End Function

    Friend Function GetSecondOptionCheck() As CheckBox
        Return SecondOptionCheck
    End Function
End Class
