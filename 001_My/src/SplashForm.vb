''' <summary>
''' The layout and the borderless, topmost window settings are in the designer file.
''' </summary>
Friend Class SplashForm

End Class
