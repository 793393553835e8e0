Imports Xunit

''' <summary>The hardware key through the native stand-in that Mono maps from App.exe.config.</summary>
Public Class LicenceTests

    <Fact>
    Public Sub HardwareKeyCheckFailsWithNoKeyAttached()
        KeyGuard.UseDebugHook = True
        Try
            Assert.False(KeyGuard.CheckKey())
            KeyGuard.ResetState()
        Finally
            KeyGuard.UseDebugHook = False
        End Try
    End Sub

    <Fact>
    Public Sub ProgramLicenceStepRefusesAtStart()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' Start checks again and clears the flag; No to its no-user question ends the start there.
        ' (Load's refusal is MainWindowTests'; the Start button's handler is called as its Click
        ' would, since other tests may leave its page hidden.)
        form.IsLoadComplete = True
        ProgramHarness.Answer = System.Windows.Forms.DialogResult.No
        Try
            GetType(MainForm).GetMethod("StartWorkout", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(form, {form.GetCancelButton(), EventArgs.Empty})
            Assert.False(form.IsLoadComplete)
        Finally
            ProgramHarness.Answer = System.Windows.Forms.DialogResult.OK
            form.IsLoadComplete = False
        End Try
    End Sub

End Class
