' Configures the Visual Basic application framework for a single-instance Windows Forms app that
' saves My.Settings on exit, starts on MainForm and shows AboutForm as its splash screen.
Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' A second launch hands control to the running instance instead of opening another
            ' main window.
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            ' The application ends when MainForm closes, even if other forms are still open.
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.MainForm
        End Sub

        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = My.Forms.AboutForm
        End Sub
    End Class
End Namespace
