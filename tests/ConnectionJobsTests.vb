Imports System.Windows.Forms
Imports MSCommLib
Imports Xunit

''' <summary>
''' The treadmill connection jobs from the main window: choose a port, find the port, dynamic and
''' reverse mode, belt creep. The licence stays refused, so the steps behind it run with the window
''' put where a granted licence leaves it (IsLoadComplete), against the treadmill stand-in.
''' </summary>
Public Class ConnectionJobsTests
    Implements IDisposable

    Private ReadOnly form As MainForm = ProgramHarness.StartMainForm()
    Private ReadOnly captions As New List(Of String)
    Private ReadOnly attachedPort As Integer = Treadmill.AttachedPort
    Private ReadOnly gaugeShown As Boolean = form.GetShowGaugeCheck().Checked

    Public Sub New()
        ProgramHarness.FillIn = Sub(dialog) captions.Add(dialog.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramHarness.FillIn = Nothing
        form.IsLoadComplete = False
        Treadmill.AttachedPort = attachedPort
        form.TmCheck.Checked = False
        form.ModeCheck.Checked = False
        form.GetShowGaugeCheck().Checked = gaugeShown
        form.ClosePort()
        form.RefreshPortList()
        form.GetPortCombo().SelectedItem = StringResolver.ResolveString(-1777003854)
        form.GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
        Treadmill.Running = False
        Treadmill.DynamicMode = False
    End Sub

    ''' <summary>Behind the licence, with the treadmill on port 1, which this machine lists as /dev/ttyS0.</summary>
    Private Sub BehindLicence()
        Treadmill.AttachedPort = 1
        form.IsLoadComplete = True
    End Sub

    Private Sub PressF6()
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {New KeyEventArgs(Keys.F6)})
    End Sub

    ' Job 21
    <Fact>
    Public Sub ChoosingThePortOpensItTestsTheLinkAndStopsTheBelt()
        Assert.Equal(StringResolver.ResolveString(-1777003854), form.GetPortCombo().SelectedItem.DisplayText)
        BehindLicence()
        Treadmill.Running = True
        form.GetPortCombo().SelectedItem = "/dev/ttyS0"
        Assert.False(Treadmill.Running)
        Assert.Equal({StringResolver.ResolveString(-1776981280)}, captions)

        ' The same port with the treadmill on port 2, through the validate tool.
        Treadmill.AttachedPort = 2
        ClickTool(-1776992541)
        Assert.Equal(StringResolver.ResolveString(-1776981430), captions.Last())
    End Sub

    ' Job 22
    <Fact>
    Public Sub FindingThePortSelectsTheListedPortThatAnswers()
        BehindLicence()
        ClickTool(-1776959283)
        form.ConnectButton.PerformClick()
        Assert.Equal("/dev/ttyS0", form.GetPortCombo().SelectedItem.DisplayText)
        Assert.Equal(StringResolver.ResolveString(-1777003854), form.GetPortCombo().Items(0).DisplayText)
        ' With the treadmill on port 2 no listed port answers.
        Treadmill.AttachedPort = 2
        ClickTool(-1776992528)
        Assert.Equal({StringResolver.ResolveString(-1776981280), StringResolver.ResolveString(-1776981430)}, captions)
    End Sub

    ' Job 31
    <Fact>
    Public Sub F6TurnsDynamicModeOnAndOffOnTheTreadmill()
        BehindLicence()
        form.GetPortCombo().SelectedItem = "/dev/ttyS0"
        PressF6()
        Assert.True(form.TmCheck.Checked)
        Assert.True(Treadmill.Running And Treadmill.DynamicMode)
        Assert.False(form.ModeCheck.Enabled)
        PressF6()
        Assert.False(Treadmill.Running)
        Assert.True(form.ModeCheck.Enabled)
    End Sub

    <Fact>
    Public Sub DynamicModeStaysOffTheTreadmillWhenNothingIsAttached()
        BehindLicence()
        Treadmill.AttachedPort = attachedPort + 1
        form.TmCheck.Checked = True
        ' The start is not acknowledged: the reverse-mode check stays usable.
        Assert.False(Treadmill.DynamicMode)
        Assert.True(form.ModeCheck.Enabled)
    End Sub

    <Fact>
    Public Sub ReverseModeExcludesDynamicModeAndLimitsTheSpeedEditor()
        ' As a settings save or load leaves it (the first run has no stored preset).
        form.Settings.DefaultDuration = String.Empty
        form.GetShowGaugeCheck().Checked = True
        form.ModeCheck.Checked = True
        Assert.False(form.TmCheck.Enabled)
        Assert.Equal(5, CInt(form.GetSampleIntervalEditor().MaxValue))
        PressF6()
        Assert.False(form.TmCheck.Checked)
        form.ModeCheck.Checked = False
        Assert.True(form.TmCheck.Enabled)
    End Sub

    ' Job 48
    <Fact>
    Public Sub CreepButtonsAndToolsNudgeTheBelt()
        BehindLicence()
        Assert.True(form.TryOpenPort("/dev/ttyS0"))
        ClickTool(-1776959283)
        form.ForwardCreepButton.PerformClick()
        Assert.Equal("0001", Treadmill.CreepDigits)
        form.ReverseCreepButton.PerformClick()
        Assert.Equal("3001", Treadmill.CreepDigits)
        ClickTool(-1776992619)
        Assert.Equal("0001", Treadmill.CreepDigits)
        ClickTool(-1776992561)
        ClickTool(-1776992635)
        Assert.Equal("3001", Treadmill.CreepDigits)
    End Sub
End Class
