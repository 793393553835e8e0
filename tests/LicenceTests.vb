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

End Class
