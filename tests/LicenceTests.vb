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
    Public Sub ProgramLicenceStepRefusesAtLoadAndAtStart()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        Assert.False(form.IsLoadComplete)
        ' Start checks again and clears the flag; No to its no-user question ends the start there.
        form.IsLoadComplete = True
        ProgramHarness.Answer = System.Windows.Forms.DialogResult.No
        Try
            form.GetCancelButton().PerformClick()
        Finally
            ProgramHarness.Answer = System.Windows.Forms.DialogResult.OK
        End Try
        Assert.False(form.IsLoadComplete)
    End Sub

End Class
