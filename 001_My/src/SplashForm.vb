''' <summary>
''' The layout and the borderless, topmost window settings are in the designer file.
''' </summary>
Friend Class SplashForm

    ''' <summary>The one label of this wait window, under the names the progress callers use.</summary>
    Friend Function GetStatusLabel() As Label
        Return TitleLabel
    End Function

    Friend Function GetMessageLabel() As Label
        Return TitleLabel
    End Function

    Friend ReadOnly Property CaptionLabel As Label
        Get
            Return TitleLabel
        End Get
    End Property

End Class
