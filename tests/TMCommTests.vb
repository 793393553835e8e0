Imports TMCommLib
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>TMComm as the program drives it, against the treadmill on COM1.</summary>
Public Class TMCommTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds one instance per test and calls Dispose after each, so every test gets its own
    ''' TMComm.
    ''' </summary>
    Private ReadOnly tm As New TMComm()

    Public Sub New()
        ' Each test starts with COM1 open. A failed open fails the test here, in the constructor.
        Assert.True(tm.SetAndOpenCommPort("COM1"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The belt is stopped before the port is closed, so it does not keep running after a test.
        tm.StopTM()
        tm.CloseCommPort()
    End Sub

    <Fact>
    Public Sub OpenPortAndTestCommsReportsStatus()
        ' A working link reports the character code of "0". The port-error test below sees -1
        ' instead.
        Assert.Equal(AscW("0"c), tm.TestComms())
    End Sub

    <Fact>
    Public Sub StartAndStopTheBelt()
        Assert.True(tm.StartTM())
        Assert.True(tm.StopTM())
        Assert.True(tm.StartTM(True))
        Assert.True(tm.SetDynamicMode())
    End Sub

    <Fact>
    Public Sub SetSpeedIsReadBackForwardAndReverse()
        Assert.True(tm.StartTM())
        Assert.True(tm.SetSpeed(3.2))
        Assert.Equal(3.2, tm.GetSpeed())
        ' The second argument of 3 runs the belt in reverse, and GetSpeed reads that back as a
        ' negative speed.
        Assert.True(tm.SetSpeed(12.5, 3))
        Assert.Equal(-12.5, tm.GetSpeed())
        Assert.True(tm.SetSpeed(0.5))
        Assert.Equal(0.5, tm.GetSpeed())
    End Sub

    <Fact>
    Public Sub SetInclineIsAcknowledgedAndReadBack()
        Assert.True(tm.SetIncline(4.5))
        Assert.Equal(4.5, tm.GetElevation())
        Assert.True(tm.SetIncline(-2.5))
        Assert.Equal(-2.5, tm.GetElevation())
        ' A culture whose decimal separator is a comma reads the same elevation.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.True(tm.SetIncline(4.5))
            Assert.Equal(4.5, tm.GetElevation())
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub HeartRateFollowsTheBelt()
        ' The rate is 70 with the belt at rest and 100 once it runs at speed 5.
        Assert.Equal(70, tm.GetHR())
        tm.StartTM()
        tm.SetSpeed(5)
        Assert.Equal(100, tm.GetHR())
    End Sub

    <Fact>
    Public Sub PortNamesAreNumberedAndPortErrorsAreReported()
        ' Linux counts from 0: /dev/ttyS0 is port 1 (the treadmill's), /dev/ttyS1 port 2.
        Dim other As New TMComm()
        Assert.True(other.SetAndOpenCommPort("/dev/ttyS0"))
        Assert.Equal(AscW("0"c), other.TestComms())
        other.CloseCommPort()
        Assert.True(other.SetAndOpenCommPort("/dev/ttyS1"))
        ' This port opens, but the test expects -1 from TestComms on it.
        Assert.Equal(-1, other.TestComms())
        other.CloseCommPort()
        ' COM2 opens, but starting fails, TestComms gives -1, and GetSpeed gives 0.0 rather than
        ' an error.
        Assert.True(other.SetAndOpenCommPort("COM2"))
        Assert.False(other.StartTM())
        Assert.Equal(-1, other.TestComms())
        Assert.Equal(0.0, other.GetSpeed())
    End Sub
End Class
