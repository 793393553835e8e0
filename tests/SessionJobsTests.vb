Imports System.Reflection
Imports System.Windows.Forms
Imports MSCommLib
Imports Xunit

''' <summary>
''' The training session jobs from the main window: modes and goals, start, the live loop, speed and
''' incline changes, pause, stop with save or discard, group, race, auto-adjust, lost communication,
''' pace alarm. The licence stays refused, so the session runs without treadmill control as the
''' program does; the treadmill part runs behind the check (IsLoadComplete and the belt started as
''' Start does once the check passes) against the treadmill stand-in.
''' </summary>
Public Class SessionJobsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so each test gets the window from
    ''' StartMainForm with the setup below applied and the teardown in Dispose run after it.
    ''' </summary>
    Private ReadOnly form As MainForm = ProgramHarness.StartMainForm()
    ''' <summary>
    ''' Holds the type name of each dialog the harness passes to FillIn, in order; tests check it to
    ''' learn which dialogs appeared.
    ''' </summary>
    Private ReadOnly captions As New List(Of String)
    ''' <summary>
    ''' Resolved once and used by SelectNewUser to build the users tree key from the last name, this
    ''' separator and the first name.
    ''' </summary>
    Private ReadOnly separator As String = StringResolver.ResolveString(-1776957921)

    Public Sub New()
        ' By default every dialog is only recorded; tests that must type into a dialog swap in
        ' their own handler and put this one back.
        ProgramHarness.FillIn = Sub(dialog) captions.Add(dialog.GetType().Name)
        ' Auto-save is on for every test; the tests that need the save question at Stop set it to
        ' Unchecked themselves.
        form.AutoSaveCheckBox.CheckState = CheckState.Checked
        ' Each F11 press or primary arrow moves the speed by this step, and each F8 press or
        ' secondary arrow moves the incline by the next; two F11 presses give 2 × 1.5 = 3, one F8
        ' press gives 2.
        form.PrimaryStepEditor.Value = 1.5
        form.SecondaryStepEditor.Value = 2
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Start is disabled while a session runs, so a disabled Start here means the test left a
        ' session live; it is stopped, and its save or delete awaited, before the shared settings
        ' are reset.
        If Not form.GetCancelButton().Enabled Then
            form.AutoSaveCheckBox.CheckState = CheckState.Indeterminate
            StopSession()
        End If
        ' Clears the hooks so a dialog shown after the test is neither filled in nor answered with
        ' a test's choice.
        ProgramHarness.FillIn = Nothing
        ProgramHarness.Answer = DialogResult.OK
        ' Undoes StartTheBelt: the licence flag goes back to refused, the port is closed and the
        ' port list rebuilt, which drops the COM entry that StartTheBelt added.
        form.IsLoadComplete = False
        form.ClosePort()
        form.RefreshPortList()
        form.GetPortCombo().SelectedItem = StringResolver.ResolveString(-1777003854)
        ' Puts the treadmill back in its idle state so a later test's belt checks start from a
        ' stopped belt with no safety stop.
        Treadmill.Running = False
        Treadmill.SafetyStop = False
        form.AutoSaveCheckBox.CheckState = CheckState.Unchecked
        form.checkMinutes.Checked = False
        form.InvertCheck.Checked = False
        form.EnableAlarmCheck.Checked = False
        form.ManualModeToggle.Checked = False
        form.refreshTimer.Enabled = False
        ' -1776958618 is the mode tool most sessions here start in; -1776958575 is the tool
        ' StartWithNoUserAsksAndNoOpensTheUsersInstead clicks before it starts.
        ClickTool(-1776958618)
        ClickTool(-1776958575)
    End Sub

    ''' <summary>
    ''' Returns Nothing for a name MainForm does not declare as a private instance field, so a wrong
    ''' name fails in GetValue with a NullReferenceException.
    ''' </summary>
    Private Function Field(ByVal name As String) As FieldInfo
        Return GetType(MainForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    Private Function Sample() As AppSettings
        ' Tests read Speed and Elevation here as the set points the session is holding, not as
        ' measured values.
        Return CType(Field("_currentSample").GetValue(form), AppSettings)
    End Function

    ''' <summary>A value as the treadmill took it: tenths after the direction digit.</summary>
    Private Shared Function Belt(ByVal digits As String) As Double
        ' Drops the first character and reads the rest as tenths; for example "0030" becomes
        ' "030", then 30, then 3.0. Any character the integer conversion cannot read makes it
        ' throw.
        Return CInt(digits.Substring(1)) / 10
    End Function

    Private Function RunPrivate(ByVal name As String, ByVal ParamArray args() As Object) As Object
        ' Any exception the private method throws arrives wrapped in a TargetInvocationException,
        ' and an overloaded name makes GetMethod throw an AmbiguousMatchException.
        Return GetType(MainForm).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function

    ''' <summary>Adds a user through the user dialog and selects them, as the users tools do; returns the user id.</summary>
    Private Function SelectNewUser(ByVal first As String, ByVal last As String) As Integer
        ' Only the user dialog is filled and saved; any other dialog opened during the add is left
        ' as the harness shows it.
        ProgramHarness.FillIn = Sub(open)
                                    Dim dialog = TryCast(open, UserEditForm)
                                    If dialog Is Nothing Then Return
                                    dialog.FirstNameEditor.Text = first
                                    dialog.LastNameEditor.Text = last
                                    dialog.SaveButton.PerformClick()
                                End Sub
        ClickTool(-1776958678)
        ' Puts back the recording handler once the add is done, so later dialogs are recorded
        ' again.
        ProgramHarness.FillIn = Sub(dialog) captions.Add(dialog.GetType().Name)
        ' The node is found by its key; for example Gail Goal is looked up as "Goal", then the
        ' separator, then "Gail".
        Dim node = form.GetUsersTree().GetNodeByKey(last & separator & first)
        form.GetUsersTree().ActiveNode = node
        ' The tool acts on the active node, so the node must be made active before the click.
        ClickTool(-1776959333)
        ' The node's data key holds the new user's id, which StoredResults then matches against
        ' ResultsID.
        Return CInt(node.DataKey)
    End Function

    Private Sub Wait(ByVal milliseconds As Integer, Optional ByVal done As Func(Of Boolean) = Nothing)
        ' Polls until the deadline or until done returns True, whichever comes first. Running out
        ' of time does not fail the test, so callers assert the condition again afterwards; with
        ' no done it is a fixed delay.
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until AndAlso (done Is Nothing OrElse Not done())
            ' Lets timers, background worker callbacks and posted messages run on this thread,
            ' since the form lives on it.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Whether the loop has recorded a reading at this speed and incline.</summary>
    Private Function Recorded(ByVal speed As Single, ByVal incline As Single) As Boolean
        ' The form's in-memory readings for the current session, read before anything is stored.
        Dim live = CType(Field("_resultsTable").GetValue(form), PerformanceTrainerProDBDataSet.DataResultsDataTable)
        ' Exact comparison is used; the values tested here (1.5, 2, 3, 4) are exactly
        ' representable, so no tolerance is needed.
        Return live.Any(Function(r) r.Speed = speed AndAlso r.Elevation = incline)
    End Function

    Private Sub Press(ByVal target As Control, ByVal key As Keys)
        ' Calls the protected OnKeyDown directly, so the control's KeyDown handling runs at once
        ' without focus or the message queue.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Starts a session in the given mode with the Start button.</summary>
    Private Sub StartSession(ByVal modeTool As Integer)
        ClickTool(modeTool)
        ' The cancel button acts as Start; DoEvents then lets the work that Start posts run before
        ' the test goes on.
        form.GetCancelButton().PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Stops with the Stop button and waits for the save or delete the stop starts.</summary>
    Private Sub StopSession(Optional ByVal key As Keys = Keys.None)
        ' The apply button acts as Stop; a key such as F7 instead goes through the form's key
        ' handling.
        If key = Keys.None Then form.GetApplyButton().PerformClick() Else Press(form, key)
        WaitForSaving()
    End Sub

    Private Sub WaitForSaving()
        ' Spins until both workers are idle, whichever one the stop started, so stored rows can be
        ' read right after.
        Do While form.SaveWorker.IsBusy OrElse form.CleanupWorker.IsBusy
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Behind the licence: the belt started on the treadmill's port, as Start does when the check passes.</summary>
    Private Sub StartTheBelt()
        ' The port name is built from the treadmill's port number, and the new entry is selected
        ' so the belt starts on that port.
        form.GetPortCombo().Items.Add("COM" & Treadmill.AttachedPort)
        form.GetPortCombo().SelectedIndex = form.GetPortCombo().Items.Count - 1
        ' Marks the check as passed, which is the state in which Start would have started the
        ' belt.
        form.IsLoadComplete = True
        Assert.True(CBool(RunPrivate("TryStartTreadmill")))
    End Sub

    Private Function StoredResults(ByVal userId As Integer) As PerformanceTrainerProDBDataSet.ResultsRow()
        ' Fills the whole results table and keeps the rows whose ResultsID matches the given user
        ' id.
        Dim results As New PerformanceTrainerProDBDataSet.ResultsDataTable()
        form.GetResultsTableAdapter().Fill(results)
        Return results.Where(Function(r) r.ResultsID = userId).ToArray()
    End Function

    Private Function StoredReadings(ByVal result As PerformanceTrainerProDBDataSet.ResultsRow) As PerformanceTrainerProDBDataSet.DataResultsRow()
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable()
        ' Readings are fetched by the result's ResultTables value, not by its ResultsID.
        form.GetThresholdSource().FillByResultID(readings, result.ResultTables)
        Return readings.ToArray()
    End Function

    ' Job 20, and the automatic finish of job 23
    <Fact>
    Public Sub TimeGoalEnablesItsEditorAndEndsTheSavedSession()
        Dim userId As Integer = SelectNewUser("Gail", "Goal")
        ClickTool(-1776958618)
        form.checkMinutes.Checked = True
        Assert.True(form.GetDatePicker().Enabled)
        ' The goal is taken from the date picker as two seconds past midnight; the session should
        ' end on its own after about two seconds.
        form.GetDatePicker().Value = Today.AddSeconds(2)
        form.GetCancelButton().PerformClick()
        ' The poll timer is the sign that a session is running; it stops when the session ends.
        Assert.True(form.GetPollTimer().Enabled)
        Wait(6000, Function() Not form.GetPollTimer().Enabled)
        WaitForSaving()
        Assert.False(form.GetPollTimer().Enabled)
        Assert.True(form.GetCancelButton().Enabled)
        Dim result = StoredResults(userId).Single()
        ' Allows 2 to 4 seconds for timer granularity around the 2-second goal.
        Assert.InRange(CDbl(result.TimeTotal), 2, 4)
    End Sub

    ' Job 20: the preset quick start begins at the limit editors' speed and incline
    <Fact>
    Public Sub PresetQuickStartBeginsAtTheLimitEditorsValues()
        SelectNewUser("Quinn", "Quick")
        ClickTool(-1776958714)
        ' The limit editors hold the quick start's speed (2.5) and incline (1); Start copies both
        ' into the sample and shows the speed in the interval editor.
        form.MinEditor.Value = 2.5
        form.MaxEditor.Value = 1
        form.GetCancelButton().PerformClick()
        Assert.Equal(2.5F, Sample().Speed)
        Assert.Equal(1.0F, Sample().Elevation)
        Assert.Equal(2.5, CDbl(form.SampleIntervalEditor.Value))
    End Sub

    ' Job 23 in program mode: the stages' speed and incline in turn, and the last stage's end finishes the session
    <Fact>
    Public Sub ProgramRunsItsStagesInTurnAndItsEndFinishesTheSession()
        Dim userId As Integer = SelectNewUser("Paula", "Program")
        Dim workouts = form.GetDatasetSource().GetSettingsTable()
        Dim workout = workouts.NewWorkoutsRow()
        workout.WorkoutName = "Two quick stages"
        workout.ProgramType = StringResolver.ResolveString(-1777006398)
        workout.Description = "3 s at 2, then 2 s at 4"
        workouts.Rows.Add(workout)
        form.GetWorkoutsAdapter().UpdateWorkouts(workouts)
        ' The database assigns the id, so it is read back by name before the stages can point to
        ' it.
        workout.WorkoutsID = form.GetWorkoutsAdapter().GetWorkoutIdByName(workout.WorkoutName).Value
        workouts.AcceptChanges()
        Dim stages As New PerformanceTrainerProDBDataSet.ResultsDetailsDataTable()
        ' Stage 1 runs 3 s at speed 2, incline 1; stage 2 runs 2 s at speed 4, incline 2; that is
        ' 5 s in all, so TimeTotal is checked between 5 and 7.
        For number As Integer = 1 To 2
            Dim stage = stages.NewStagesRow()
            stage.StagesTag = workout.WorkoutsID
            stage.StageNumber = number
            stage.lngTime = 4 - number
            stage.sngSpeed = 2 * number
            stage.sngElevation = number
            stage.sngDistance = 0
            stages.AddStagesRow(stage)
        Next
        form.GetAlarmSource().UpdateStages(stages)
        form.AddWorkoutTreeNode(workout)
        ' The root is expanded before the lookup so the workout's node can be found and made
        ' active.
        form.GetWorkoutsTree().Nodes(0).Expanded = True
        form.GetWorkoutsTree().ActiveNode = form.GetWorkoutsTree().GetNodeByKey(CStr(workout.WorkoutsID))
        ClickTool(-1776958979)
        form.GetCancelButton().PerformClick()
        ' Right after Start the sample already holds stage 1's speed.
        Assert.Equal(2.0F, Sample().Speed)
        Wait(9000, Function() Not form.GetPollTimer().Enabled)
        WaitForSaving()
        Assert.False(form.GetPollTimer().Enabled)
        Dim result = StoredResults(userId).Single()
        Assert.InRange(CDbl(result.TimeTotal), 5, 7)
        Dim readings = StoredReadings(result)
        Assert.Contains(readings, Function(r) r.Speed = 2 AndAlso r.Elevation = 1)
        Assert.Contains(readings, Function(r) r.Speed = 4 AndAlso r.Elevation = 2)
    End Sub

    ' Job 23: the mistake the code checks for
    <Fact>
    Public Sub StartWithNoUserAsksAndNoOpensTheUsersInstead()
        ClickTool(-1776958575)
        Dim count As Integer = form.GetDatasetSource().GetSessionsTable().Rows.Count
        ' No turns down running without a user, so Start ends by showing the users group instead
        ' of starting the loop.
        ProgramHarness.Answer = DialogResult.No
        StartSession(-1776958618)
        Assert.False(form.GetPollTimer().Enabled)
        Assert.True(form.GetExplorerBar().Groups(StringResolver.ResolveString(-1776969708)).Visible)

        ' Yes runs the session without a user, and nothing is stored; F7 typed after the question stops it.
        ProgramHarness.Answer = DialogResult.Yes
        form.GetCancelButton().PerformClick()
        Assert.True(form.GetPollTimer().Enabled)
        ' Lets the loop run for a moment so there is a session to stop.
        Wait(1200)
        TypeKeys(Keys.F7)
        WaitForSaving()
        Assert.False(form.GetPollTimer().Enabled)
        ' A session run without a user adds no session row.
        Assert.Equal(count, form.GetDatasetSource().GetSessionsTable().Rows.Count)
    End Sub

    ' Jobs 23 and 26 on a scrolled run page: Start keeps the page laid out, so Stop stays where the user clicks
    <Fact>
    Public Sub StartKeepsTheScrolledRunPageLaidOutAndStopEndsTheSession()
        SelectNewUser("Stan", "Scroll")
        ClickTool(-1776958618)
        Dim page = CType(form.GetApplyButton().Parent, ScrollableControl)
        ' Scrolls the run page so the Stop button sits at the top of the view, then records where
        ' it is.
        page.AutoScrollPosition = New Drawing.Point(0, form.GetApplyButton().Top - page.AutoScrollPosition.Y)
        Dim stopBounds = form.GetApplyButton().Bounds
        form.GetCancelButton().PerformClick()
        Application.DoEvents()
        ' Start must leave Stop exactly where the user saw it before clicking Start.
        Assert.Equal(stopBounds, form.GetApplyButton().Bounds)
        StopSession()
        Assert.False(form.GetPollTimer().Enabled)
    End Sub

    ' Jobs 23, 24 and 26: the loop records what the editors set; F7 stops and the dialog saves
    <Fact>
    Public Sub SessionRecordsTheSetSpeedAndInclineAndStopSavesItUnderTheGivenName()
        Dim userId As Integer = SelectNewUser("Rita", "Runner")
        ' With auto-save off, Stop asks; Yes saves the result under the name typed into the
        ' prompt.
        form.AutoSaveCheckBox.CheckState = CheckState.Unchecked
        ProgramHarness.Answer = DialogResult.Yes
        ProgramHarness.FillIn = Sub(dialog)
                                    If TypeOf dialog Is PromptDialog Then CType(dialog, PromptDialog).GetNameEditor().Text = "Morning run"
                                End Sub
        StartSession(-1776958618)
        ' From zero, one F11 press gives speed 1.5 and one F8 press gives incline 2.
        Press(form, Keys.F11)
        Press(form, Keys.F8)
        Wait(5000, Function() Recorded(1.5, 2))
        Dim spinUp As Object = form.SampleIntervalEditor.ButtonsRight(StringResolver.ResolveString(-1776958488))
        ' Reaches the spin button's private control and clicks it directly; this raises the speed
        ' by the primary step, from 1.5 to 3.
        Dim label As Control = CType(spinUp.GetType().GetField("Button", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(spinUp), Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(label, {EventArgs.Empty})
        ' Up in the count editor raises the incline by the secondary step, from 2 to 4.
        Press(form.SampleCountEditor, Keys.Up)
        Assert.Equal(3.0F, Sample().Speed)
        Assert.Equal(4.0F, Sample().Elevation)
        Wait(5000, Function() Recorded(3, 4))
        StopSession(Keys.F7)

        Dim result = StoredResults(userId).Single()
        Assert.Equal("Morning run", result.CustomName)
        ' Both speeds ran for a while, so the stored distance must be above zero.
        Assert.True(CDbl(result.DistanceTotal) > 0)
        Dim readings = StoredReadings(result)
        Assert.Contains(readings, Function(r) r.Speed = 1.5 AndAlso r.Elevation = 2)
        Assert.Contains(readings, Function(r) r.Speed = 3 AndAlso r.Elevation = 4)
        ' After the stop the set speed is back at zero.
        Assert.Equal(0, Sample().Speed)
    End Sub

    ' Job 26: the other answer discards the result
    <Fact>
    Public Sub StopWithDiscardDeletesTheStartedResult()
        Dim userId As Integer = SelectNewUser("Dora", "Discard")
        form.AutoSaveCheckBox.CheckState = CheckState.Unchecked
        ProgramHarness.Answer = DialogResult.No
        StartSession(-1776958618)
        ' The result row exists as soon as the session starts; the No answer at Stop deletes it.
        Assert.Single(StoredResults(userId))
        Wait(1200)
        StopSession()
        Assert.Empty(StoredResults(userId))
    End Sub

    ' Jobs 23, 24 and 25 behind the licence: the belt takes the set points, pause stops it, resume restarts it
    <Fact>
    Public Sub BehindTheLicenceTheBeltFollowsTheSetPointsAndPauseStopsIt()
        SelectNewUser("Tom", "Belt")
        StartSession(-1776958618)
        StartTheBelt()
        Press(form, Keys.F11)
        Press(form, Keys.F11)
        Press(form, Keys.F8)
        ' Waits until the treadmill has taken speed 3 and incline 2; both checks below use a
        ' one-decimal precision.
        Wait(5000, Function() Belt(Treadmill.SpeedDigits) = 3 AndAlso Belt(Treadmill.InclineDigits) = 2)
        Assert.Equal(3.0, Belt(Treadmill.SpeedDigits), 1)
        Assert.Equal(2.0, Belt(Treadmill.InclineDigits), 1)

        form.GetPauseCheck().Checked = True
        ' Pausing sends speed 0 to the belt, and resuming sends back the set speed of 3.
        Wait(5000, Function() Belt(Treadmill.SpeedDigits) = 0)
        Assert.Equal(0.0, Belt(Treadmill.SpeedDigits))
        form.GetPauseCheck().Checked = False
        Wait(5000, Function() Belt(Treadmill.SpeedDigits) = 3)
        Assert.Equal(3.0, Belt(Treadmill.SpeedDigits), 1)

        StopSession()
        Assert.False(Treadmill.Running)
    End Sub

    ' Job 30
    <Fact>
    Public Sub SafetyStopShowsTheConnectionFailureUntilTheTreadmillAnswersAgain()
        SelectNewUser("Sal", "Safety")
        StartSession(-1776958618)
        StartTheBelt()
        ' The treadmill stops answering; the filler below clears the stop as soon as the failure
        ' dialog appears, so the treadmill answers again.
        Treadmill.SafetyStop = True
        ProgramHarness.FillIn = Sub(dialog)
                                    captions.Add(dialog.GetType().Name)
                                    If TypeOf dialog Is ConnectionFailure Then Treadmill.SafetyStop = False
                                End Sub
        Wait(6000, Function() captions.Contains(GetType(ConnectionFailure).Name))
        Assert.Contains(GetType(ConnectionFailure).Name, captions)
        ' Once communication is back the export timer stops and manual mode is off, while the poll
        ' timer shows the session itself is still running.
        Wait(5000, Function() Not form.GetExportTimer().Enabled)
        Assert.False(form.GetExportTimer().Enabled)
        Assert.False(form.ManualModeToggle.Checked)
        Assert.True(form.GetPollTimer().Enabled)
    End Sub

    ' Job 27
    <Fact>
    Public Sub GroupSessionFilesTheResultUnderTheGroupUserAndOneForTheParticipant()
        Dim userId As Integer = SelectNewUser("Pat", "Group")
        ' User id 1 is the one the group results are counted under; the count is taken before the
        ' session adds one.
        Dim groupResults As Integer = StoredResults(1).Length
        form.InvertCheck.Checked = True
        StartSession(-1776958618)
        Press(form, Keys.F11)
        ' Runs a little over two seconds so the participant's own result records at least one
        ' second.
        Wait(2200)
        StopSession()
        Assert.Equal(groupResults + 1, StoredResults(1).Length)
        Dim own = StoredResults(userId).Single()
        Assert.True(CDbl(own.TimeTotal) >= 1)
        Assert.NotEmpty(StoredReadings(own))
    End Sub

    ' Jobs 28 and 32: race against a stored result; behind the pacer the alarm is raised
    <Fact>
    Public Sub RaceAgainstAStoredResultLoadsItsPaceAndAlarmsWhileBehind()
        SelectNewUser("Ray", "Racer")
        form.GetUsersTree().ActiveNode = ResultJobsTests.StoreUserWithTwoResults(form)(0)
        ClickTool(-1776959465)
        ' The race data is loaded on a background worker, so the test waits for it before checking
        ' the tab and finish times.
        Do While form.CalcWorker.IsBusy
            Application.DoEvents()
        Loop
        Assert.Equal(StringResolver.ResolveString(-1776999744), form.GetMainTabControl().ActiveTab.Key)
        ' The stored result gives four finish times, 60 s apart.
        Assert.Equal({60.0F, 120.0F, 180.0F, 240.0F}, CType(Field("_finishTimes").GetValue(form), Single()))
        ' Loading the race does not pass the licence check.
        Assert.False(form.IsLoadComplete)

        form.EnableAlarmCheck.Checked = True
        ' Ticking the alarm box arms it; the alarm only sounds once the session starts and falls
        ' behind the pacer.
        Assert.True(CBool(Field("_alertActive").GetValue(form)))
        form.GetCancelButton().PerformClick()
        Wait(5000, Function() CBool(Field("_isAlerting").GetValue(form)))
        Assert.True(CBool(Field("_isAlerting").GetValue(form)))
        form.EnableAlarmCheck.Checked = False
        Assert.False(CBool(Field("_alertActive").GetValue(form)))
    End Sub

    ' Job 27 when the participant was registered before the start, as a code entered at the keypad does
    <Fact>
    Public Sub GroupSessionStartedAfterTheParticipantWasRegisteredStillRecordsThem()
        Dim userId As Integer = SelectNewUser("Reg", "Group")
        ' Registers the selected user as the participant before group mode is on and before Start,
        ' as the keypad path does.
        RunPrivate("StartOrRecordSession")
        form.InvertCheck.Checked = True
        StartSession(-1776958618)
        Press(form, Keys.F11)
        Wait(2200)
        StopSession()
        ' The highest ResultTables value is taken as the newest result for this user.
        Dim own = StoredResults(userId).OrderBy(Function(r) r.ResultTables).Last()
        Assert.True(CDbl(own.TimeTotal) >= 1)
        Assert.NotEmpty(StoredReadings(own))
    End Sub

    ' Job 24 with the primary editor below zero: the arrows store the magnitude of the editor's new value
    <Fact>
    Public Sub PrimaryArrowsBelowZeroStoreTheNewValuesMagnitude()
        Dim editor = form.SampleIntervalEditor
        Dim minimum As Object = editor.MinValue
        ' The minimum is lowered so the editor can hold negative values; the finally block
        ' restores it whatever happens.
        editor.MinValue = -5
        Try
            editor.Value = -3
            ' Up from -3 gives -1.5 and the sample stores 1.5; Down from -1.5 gives -3 and the
            ' sample stores 3.
            Press(editor, Keys.Up)
            Assert.Equal(1.5F, Sample().Speed)
            editor.Value = -1.5
            Press(editor, Keys.Down)
            Assert.Equal(3.0F, Sample().Speed)
        Finally
            editor.Value = 0
            editor.MinValue = minimum
        End Try
    End Sub

    ' Job 29
    <Fact>
    Public Sub HeartRateModeStepsTheTargetWithTheAdjustTimerAndTheBeltFollows()
        SelectNewUser("Hal", "Heart")
        form.SpeedGraphOption.Checked = True
        form.FirstPointerOption.Checked = True
        StartSession(-1776958712)
        form.TargetHeartRateEditor.Value = 120
        form.numMaxTarget1.Value = 8
        StartTheBelt()
        Press(form, Keys.F11)
        Press(form, Keys.F11)
        Wait(6000, Function() form.TimerAutoChange().Enabled)
        Assert.True(form.TimerAutoChange().Enabled)
        ' One poll tick is run by hand with the refresh timer as sender; it moves the set speed
        ' from the 3 the two F11 presses gave to 4, and the belt then takes 4.
        RunPrivate("OnPollTimerElapsed", form.refreshTimer, Nothing)
        Assert.Equal(4.0F, Sample().Speed)
        Wait(5000, Function() Belt(Treadmill.SpeedDigits) = 4)
        Assert.Equal(4.0, Belt(Treadmill.SpeedDigits), 1)
    End Sub

End Class
