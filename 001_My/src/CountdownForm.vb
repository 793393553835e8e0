''' <summary>
''' Runs a five-second countdown. Load sets the label to 5, plays a beep to completion and then
''' starts the timer. Each tick lowers the label's number with a background beep until it reaches 1
''' or less. At that point the form shows "Go!", plays the final beep and closes.
''' </summary>
Public Class CountdownForm

#Region "Event Handlers"
#Region "Timer"
    Private Sub tmrCountdown_Tick(sender As Object, e As EventArgs) Handles tmrCountdown.Tick
        'Countdown from 5 seconds and then beep loud beep
        If lblCountDown.Text <= 1 Then
            tmrCountdown.Stop()
            lblCountDown.Text = "Go!"
            ' Lets the "Go!" text paint before the blocking playback of the final beep.
            Application.DoEvents()
            My.Computer.Audio.Play(AppResources.GetGoBeepSound(), AudioPlayMode.WaitToComplete)
            Me.Close()
        Else
            lblCountDown.Text -= 1
            My.Computer.Audio.Play(AppResources.GetCountdownBeepSound(), AudioPlayMode.Background)
        End If
    End Sub
#End Region
#Region "Form"
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblCountDown.Text = 5
        My.Computer.Audio.Play(AppResources.GetCountdownBeepSound(), AudioPlayMode.WaitToComplete)
        tmrCountdown.Start()
    End Sub
#End Region
#End Region
End Class
