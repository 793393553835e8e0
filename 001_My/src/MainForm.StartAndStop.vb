' Starts, stops and finishes a treadmill training session on the main form, and keeps its gauges,
' editors and live chart in step with the current sample. StartWorkout runs a license or key check
' that decides whether the treadmill is actually commanded (IsLoadComplete). It then confirms a
' user, may show a countdown, starts the treadmill or dynamic mode, seeds the displays and timing
' fields, and sets IsWorkoutRunning. StopWorkout clears IsWorkoutRunning and calls FinishSession,
' which stops the session, waits for two background workers, zeroes the displays, and then either
' saves the results or discards them through a worker shown behind a modal splash form. IsDirty2
' is shared across these methods: StartWorkout sets it, the no-user prompt may clear it,
' FinishSession reads it to decide whether to record, and it is cleared at the end. RunUpdateCycle
' refreshes every readout on each update and adds lap updates only while a recorded session is
' running.
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinDataSource
Imports TMCommLib

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Start training button click event
    Private Sub StartWorkout(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every exception in this method is only logged, so a failure partway through keeps the
        ' IsLoadComplete and IsDirty2 values already set.
        Try
            Dim isValid As Boolean = True
            ' The first CheckLicense result chooses the path. A positive status triggers a second,
            ' parameterized CheckLicense whose result replaces status. Zero or below falls to
            ' KeyGuard.CheckKey instead, which sets isValid and leaves status unchanged.
            Dim status As Integer = LicenseChecker.CheckLicense()
            If status > 0 Then
                status = LicenseChecker.CheckLicense(1, CInt(ConfigValue), ConfigIndex)
            Else
                isValid = KeyGuard.CheckKey()
            End If
            ' Or evaluates both sides, and IsLoadComplete is true only if isValid holds and the
            ' final status is not negative. For example, a first status of 0 with a valid key
            ' gives True, while a first status of -1 gives False whatever CheckKey returns.
            If Not isValid Or status < 0 Then
                IsLoadComplete = False
            Else
                IsLoadComplete = True
            End If

            ' The session starts out marked for recording. The no-user prompt below can clear
            ' this, and SaveResults and FinishSession both read it.
            IsDirty2 = True

            ' On one particular tab the unit settings must be accepted first; if EditUnitSettings
            ' returns False the start is abandoned, with IsDirty2 already left true.
            If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776999744) AndAlso Not EditUnitSettings() Then
                Exit Sub
            End If

            ' FindUserId returning 0 means no user is selected. Yes continues without recording
            ' (IsDirty2 False). No keeps IsDirty2 True, reveals and scrolls to an explorer bar
            ' group, and abandons the start.
            If FindUserId() = 0 Then
                If MsgBox(StringResolver.ResolveString(-1776977272), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    IsDirty2 = False
                Else
                    IsDirty2 = True
                    GetExplorerBar().Groups(StringResolver.ResolveString(-1776969708)).Visible = True
                    GetExplorerBar().Groups(StringResolver.ResolveString(-1776969708)).EnsureGroupInView()
                    Exit Sub
                End If
            End If

            ' ShowDialog is modal, so the countdown form must close before the treadmill is
            ' started below.
            If GetPreStartDialogCheckBox().Checked Then
                My.Forms.CountdownForm.ShowDialog()
            End If

            ' The treadmill is commanded only when the check passed; otherwise the session still
            ' runs its displays and timing without driving the hardware.
            If IsLoadComplete Then
                Try
                    ' Dynamic mode and a normal treadmill start are alternatives. If either helper
                    ' returns False the start is abandoned before any state reset or
                    ' IsWorkoutRunning is set.
                    If GetDynamicModeCheckBox().Checked Then
                        If Not TrySetDynamicMode() Then
                            Exit Sub
                        End If
                    ElseIf Not TryStartTreadmill() Then
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' Unlike the outer handler, this one also shows the failing method and source
                    ' to the user before logging and abandoning the start.
                    MsgBox(StringResolver.ResolveString(-1776976635) & Environment.NewLine & Environment.NewLine & ex.TargetSite.ToString() & StringResolver.ResolveString(-1776976606) & ex.Source.ToString())
                    Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
                    Exit Sub
                End Try
            End If

            ' Previous session values are cleared before the new starting values are written,
            ' because ResetGauges zeroes the same interval and count editors that the block below
            ' fills in.
            ResetState()
            ResetGauges()

            ' Only on this tab are starting speed and elevation loaded into _currentSample from
            ' limit editors, then mirrored into the gauge container and the interval and count
            ' editors.
            If GetMainTabControl().SelectedTab.Key = StringResolver.ResolveString(-1776958714) Then
                ' The start button's caption picks the editor pair: one caption uses the lower and
                ' upper limit editors, and any other caption uses the alternate pair.
                If GetStartButton().Text = StringResolver.ResolveString(-1776997176) Then
                    _currentSample.Speed = GetLowerLimitEditor().Value
                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = GetSampleIntervalEditor().Value
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = GetSampleIntervalEditor().Value
                    _currentSample.Elevation = GetUpperLimitEditor().Value
                    GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Elevation
                    GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Elevation
                    GetSampleIntervalEditor().Value = _currentSample.Speed
                    GetSampleCountEditor().Value = _currentSample.Elevation
                Else
                    _currentSample.Speed = GetAltLowerLimitEditor().Value
                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = GetSampleIntervalEditor().Value
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = GetSampleIntervalEditor().Value
                    _currentSample.Elevation = GetAltUpperLimitEditor().Value
                    GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Elevation
                    GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Elevation
                    GetSampleIntervalEditor().Value = _currentSample.Speed
                    GetSampleCountEditor().Value = _currentSample.Elevation
                End If
            End If

            ' Results are saved only when the session is being recorded, that is, unless the
            ' no-user prompt was answered Yes.
            If IsDirty2 Then
                SaveResults()
            End If

            ' From here on, code that checks IsWorkoutRunning, such as the lap branch in
            ' RunUpdateCycle, treats the session as running.
            IsWorkoutRunning = True

            ' The Cancel button stays disabled while running. FinishSession uses that disabled
            ' state to know it must re-enable it and call EnableControls.
            If GetCancelButton().Enabled Then
                GetCancelButton().Enabled = False
            End If

            ' Elapsed time restarts at zero and is anchored to the current time. _elapsedIncrement
            ' is 1000 divided by the third numeric editor's value, so a value of 4 gives 250 and a
            ' value of 1 gives 1000.
            _elapsed = New TimeSpan
            _lastTick = Now
            _elapsedIncrement = 1000 / GetNumericEditor3().Value

            ResetWorkout()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#Region "Ending a training session"

    'End training
    Private Sub FinishSession()
        ' The outer handler only logs. The save-or-discard part below has its own handler that
        ' also rolls back dataset changes.
        Try

            ' The connection flag is cleared before the session is stopped and before the waits on
            ' the workers.
            IsConnected = False

            'Stopping the session
            StopSession()

            'Waiting for the background workers to finish
            While GetBackgroundWorker().IsBusy
                ' A BackgroundWorker's IsBusy is cleared only when its completion is processed on
                ' the UI thread, so without DoEvents these loops would never end.
                Application.DoEvents()
            End While
            While GetSecondBackgroundWorker().IsBusy
                Application.DoEvents()
            End While

            'Displaying the starting values
            _currentSample.Elevation = 0
            ' The editors and gauges are zeroed to match the zeroed _currentSample speed and
            ' elevation, using the same keys that RefreshGauges writes.
            GetSampleCountEditor().Value = 0
            GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = 0
            GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = 0
            GetLevelGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = 0
            _currentSample.Speed = 0
            GetSampleIntervalEditor().Value = 0
            GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = 0

            'Stopping the treadmill
            If (IsLoadComplete And Not GetDynamicModeCheckBox().Checked) Then TmCommClient.StopTM()

            ' A disabled Cancel button means a session was started. Re-enabling it here ensures
            ' EnableControls runs only once even if FinishSession is reached again.
            If Not GetCancelButton().Enabled Then
                GetCancelButton().Enabled = True
                EnableControls()
            End If

            'Setting panel icon
            GetLogoPicture().Parent.SuspendLayout()
            ' Layout is suspended around the image swap, and ResumeLayout(False) resumes it
            ' without forcing an immediate relayout.
            GetLogoPicture().Image = AppResources.GetBitmapResource2()
            GetLogoPicture().Parent.ResumeLayout(False)

            'If there is a chime and it's playing, turning it off
            If _alertActive Then AlarmSound.Stop()

            ' The looping flag is cleared whether or not the alarm was active.
            _alarmLooping = False

            Try
                ' Results are handled only for a recorded session with the apply button enabled.
                ' The auto-save box has three states: Unchecked asks through PromptDialog,
                ' Indeterminate discards without asking, and Checked saves without asking.
                If IsDirty2 And GetApplyButton().Enabled Then
                    ' Prefilling the name means that when the dialog is skipped, the existing
                    ' custom name is written back unchanged below.
                    My.Forms.PromptDialog.GetNameEditor().Text = _currentResult.CustomName
                    Dim answer As DialogResult
                    If GetAutoSaveCheckBox().CheckState = CheckState.Unchecked Then
                        answer = My.Forms.PromptDialog.ShowDialog()
                    ElseIf GetAutoSaveCheckBox().CheckState = CheckState.Indeterminate Then
                        answer = DialogResult.No
                    Else
                        answer = DialogResult.Yes
                    End If
                    If answer = DialogResult.Yes Then
                        ' Load user
                        Dim user As PerformanceTrainerProDBDataSet.UsersRow = GetDatasetSource().GetUsersTable().FindByUserID(_currentResult.ResultsID)

                        ' Sets new Training Session data
                        _currentResult.DistanceTotal = _currentSample.Distance
                        _currentResult.TimeTotal = _currentSample.Time
                        _currentResult.WorkTotal = _currentSample.Work
                        _currentResult.Notes = My.Forms.PromptDialog.GetNotesEditor().Text
                        _currentResult.UserName = user.FirstName & StringResolver.ResolveString(-1776976606) & user.LastName
                        _currentResult.CustomName = My.Forms.PromptDialog.GetNameEditor().Text
                        _currentResult.Weight = GetWeightEditor().Value ' sets the current weight
                        ' Target heart rate is stored only when this tab is active; on every other
                        ' tab it is stored as 0.
                        If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776958712) Then
                            _currentResult.TargetHeartRate = GetTargetHeartRateEditor().Value
                        Else
                            _currentResult.TargetHeartRate = 0
                        End If

                        ' Sets new Training Session Details data
                        Dim detailRow As PerformanceTrainerProDBDataSet.DataResultsRow = _resultsTable.NewDataResultsRow()
                        detailRow.DataResultsID = _columnIndex
                        detailRow.LoggedInUserID = _userId
                        detailRow.VertDist = _currentSample.DistBike
                        detailRow.Speed = _currentSample.Speed
                        detailRow.Elevation = _currentSample.Elevation
                        detailRow.Time = _currentSample.Time
                        detailRow.Pace = _currentSample.Pace
                        detailRow.METs = _currentSample.WalkFact
                        detailRow.Work = _currentSample.Work
                        detailRow.WorkPerHour = _currentSample.WorkPerHour
                        detailRow.Distance = _currentSample.Distance
                        detailRow.HeartRate = _currentSample.HeartRate
                        _resultsTable.Rows.Add(detailRow)

                        ' Updates External Training Sessions data
                        If GetExternalSessionsCheckBox().Checked Then
                            Dim index As Integer = 0
                            Dim extResult As PerformanceTrainerProDBDataSet.ResultsRow
                            For Each extResult In _results
                                ' Sets new Training Session data
                                extResult.DistanceTotal = Samples(index).Distance
                                extResult.TimeTotal = Samples(index).Time
                                extResult.WorkTotal = Samples(index).Work
                                extResult.Notes = My.Forms.PromptDialog.GetNotesEditor().Text
                                extResult.CustomName = My.Forms.PromptDialog.GetNameEditor().Text
                                If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776958712) Then
                                    extResult.TargetHeartRate = GetTargetHeartRateEditor().Value
                                Else
                                    extResult.TargetHeartRate = 0
                                End If

                                ' Sets new Training Session Details data
                                detailRow = _resultsTable.NewDataResultsRow()
                                ' Each external detail row is keyed by that result's ResultTables
                                ' and ResultsID rather than by the current session's keys.
                                detailRow.DataResultsID = _results(index).ResultTables
                                detailRow.LoggedInUserID = _results(index).ResultsID
                                detailRow.VertDist = 0
                                detailRow.Speed = 0
                                detailRow.Elevation = 0
                                detailRow.Time = _currentSample.Time
                                detailRow.Pace = 0
                                detailRow.METs = 0
                                detailRow.Work = 0
                                detailRow.WorkPerHour = 0
                                detailRow.Distance = 0
                                detailRow.HeartRate = 0
                                _resultsTable.Rows.Add(detailRow)
                                index += 1
                            Next
                        End If

                        'Keeping the new result ID before the result is cleared
                        Dim newResultID As Integer = _currentResult.ResultTables

                        ' Updates Training Sessions data
                        GetSaveWorker().RunWorkerAsync()
                        My.Forms.SplashForm.GetStatusLabel().Text = StringResolver.ResolveString(-1776959746)
                        My.Forms.SplashForm.Visible = False
                        My.Forms.SplashForm.ShowDialog()

                        ' The report is produced only when its PromptDialog box is ticked and
                        ' auto-save is Unchecked, meaning the dialog was actually shown. And
                        ' evaluates both sides.
                        If My.Forms.PromptDialog.GetPrintReportCheckBox().Checked And GetAutoSaveCheckBox().CheckState = CheckState.Unchecked Then
                            GetResultsTabControl().Cursor = Cursors.WaitCursor
                            GetReportViewer().Visible = False
                            GetResultsTabControl().Tabs(StringResolver.ResolveString(-1776961930)).Visible = True
                            GetResultsTabControl().Tabs(StringResolver.ResolveString(-1776961930)).Selected = True
                            GetExplorerBar().Groups(StringResolver.ResolveString(-1776961930)).Visible = True
                            My.Forms.SplashForm.GetStatusLabel().Text = StringResolver.ResolveString(-1776977211)
                            UpdateReportFromResult(newResultID)
                            ' The chart is saved as a 785 by 314 colour PNG in the application
                            ' directory under a resolved file name before PrepareReport and the
                            ' report refresh run.
                            GetChart().Export.Image.PNG.GrayScale = False
                            GetChart().Export.Image.PNG.Width = 785
                            GetChart().Export.Image.PNG.Height = 314
                            GetChart().Export.Image.PNG.Save(My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776976871))
                            PrepareReport()
                            GetReportViewer().Visible = True
                            GetReportViewer().RefreshReport()
                            GetResultsTabControl().Cursor = Cursors.Default
                        End If

                        ' The export follows the same rule as the report: its box must be ticked
                        ' and the dialog must have been shown.
                        If My.Forms.PromptDialog.GetExportCheckBox().Checked And GetAutoSaveCheckBox().CheckState = CheckState.Unchecked Then
                            GetPrimaryChart().Cursor = Cursors.WaitCursor
                            GetSecondaryChart().Cursor = Cursors.WaitCursor
                            My.Forms.SplashForm.GetStatusLabel().Text = StringResolver.ResolveString(-1776977170)
                            GetResultsTabControl().Tabs(StringResolver.ResolveString(-1777001176)).Visible = True
                            GetResultsTabControl().Tabs(StringResolver.ResolveString(-1777001176)).Selected = True
                            GetExplorerBar().Groups(StringResolver.ResolveString(-1777001176)).Visible = True
                            ExportResultToFile(newResultID)
                            GetPrimaryChart().Cursor = Cursors.Default
                            GetSecondaryChart().Cursor = Cursors.Default
                        End If

                        ' Both fields are cleared only on the save path; the discard path leaves
                        ' them as they are.
                        _currentResult = Nothing
                        _results = Nothing
                    Else
                        ' Discarding mirrors the save path: the delete worker runs while the
                        ' splash form is shown modally until it closes.
                        GetDeleteWorker().RunWorkerAsync()
                        My.Forms.SplashForm.GetStatusLabel().Text = StringResolver.ResolveString(-1776959855)
                        My.Forms.SplashForm.Visible = False
                        My.Forms.SplashForm.ShowDialog()
                    End If

                End If

                'Disabling the editors
                GetSampleCountEditor().Enabled = False
                GetSampleIntervalEditor().Enabled = False

                GetApplyButton().Enabled = False

                'Disabling the Start/Stop Training button
                GetRunToggle().Checked = False
                ' The run toggle is unchecked and disabled, and the paused flag is reset so the
                ' next session starts unpaused.
                GetRunToggle().Enabled = False

                _isPaused = False

                GetExternalSessionsCheckBox().Enabled = True

                GetPreStartDialogCheckBox().Enabled = True

                ' Clearing the flag stops the lap branch in RunUpdateCycle and marks no session as
                ' pending.
                IsDirty2 = False
            Catch ex As Exception
                ' On failure, all pending dataset changes are rejected, including detail rows
                ' added above, and the message is then shown to the user.
                GetDatasetSource().RejectChanges()

                MsgBox(StringResolver.ResolveString(-1776957912) & ex.Message.ToString)
            End Try

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Clearing IsWorkoutRunning before FinishSession stops RunUpdateCycle's lap updates while the
    ''' session is being wound down.
    ''' </summary>
    Private Sub StopWorkout(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' Set before FinishSession, whose worker waits pump events, so any update cycle that
            ' runs during those waits already sees the session as stopped.
            IsWorkoutRunning = False

            FinishSession()

            ' FinishSession clears IsDirty2 only on success; this line also clears it after that
            ' method's inner handler has caught a failure.
            IsDirty2 = False
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Puts every dial, pointer, numeric indicator and the status progress bar back to zero for a
    ''' new session. The kilojoules indicator is the exception: it is set to Double.NaN rather than
    ''' 0.
    ''' </summary>
    Private Sub ResetGauges()
        Try
            'Resetting gauges
            GetDialGauge().CircularGauges(StringResolver.ResolveString(-1777000812)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0
            GetDialGauge().CircularGauges(StringResolver.ResolveString(-1777000716)).Pointers(StringResolver.ResolveString(-1777000731)).Value = 0
            GetDialGauge().NumericIndicators(StringResolver.ResolveString(-1777000780)).Value = 0
            GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0
            GetSampleIntervalEditor().Value = 0
            GetSampleCountEditor().Value = 0
            GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0
            GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0
            GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0
            GetSecondaryGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0
            GetSecondaryGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0
            GetLinearGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = 0
            GetLinearGauge().StateIndicators.Item(StringResolver.ResolveString(-1776996341)).Value = 0
            GetBackupGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            GetKilojoulesGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = Double.NaN
            GetVoltageGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            GetExtraGauge1().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            GetPressureGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            GetTempGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            GetExtraGauge2().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            GetExtraGauge3().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0

            GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 0
            ' Each of the four live chart series is emptied and then seeded with the point (0, 0),
            ' so every line starts from the origin.
            GetLiveChart().Series(0).Clear()
            GetLiveChart().Series(1).Clear()
            GetLiveChart().Series(2).Clear()
            GetLiveChart().Series(3).Clear()

            GetLiveChart().Series(0).Add(0, 0)
            GetLiveChart().Series(1).Add(0, 0)
            GetLiveChart().Series(2).Add(0, 0)
            GetLiveChart().Series(3).Add(0, 0)

            ' On this tab, series 3 is replaced with a short horizontal segment from x 0 to 0.1 at
            ' the target heart rate editor's value, instead of the origin point.
            If GetMainTabControl().SelectedTab.Key = StringResolver.ResolveString(-1776958712) Then
                GetLiveChart().Series(3).Clear()
                GetLiveChart().Series(3).Add(0, GetTargetHeartRateEditor().Value)
                GetLiveChart().Series(3).Add(0.1, GetTargetHeartRateEditor().Value)
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors _currentSample into the same editors and gauge keys that StartWorkout seeds and
    ''' FinishSession zeroes: elevation goes to the count editor and the gauge container, and speed
    ''' goes to the interval editor and the level gauge. No range check is applied.
    ''' </summary>
    Private Sub RefreshGauges()
        Try
            ' Copies the current elevation and speed to their editors and gauges.
            GetSampleCountEditor().Value = _currentSample.Elevation
            GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Elevation
            GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Elevation
            GetSampleIntervalEditor().Value = _currentSample.Speed
            GetLevelGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Speed
            GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Speed
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub


#Region " Update Cycle "

    ''' <summary>
    ''' Calls every display helper in a fixed order on each cycle, with a single handler that logs
    ''' and drops the rest of the cycle if any step throws.
    ''' </summary>
    Private Sub RunUpdateCycle()
        Try
            UpdateElapsedDisplay()
            UpdateSpeedDisplay()
            UpdateInclineDisplay()
            UpdateMets()
            UpdateTotals()
            UpdateCalorieRate()
            UpdateOutputDisplay()
            UpdatePaceAndAlert()

            ' Lap updates run only when all four hold: external sessions are checked, no row is
            ' being added, the session is being recorded, and a workout is running. And evaluates
            ' every part.
            If GetExternalSessionsCheckBox().Checked And Not _isAddingRow And IsDirty2 And IsWorkoutRunning Then
                UpdateCurrentLap()
                UpdateLapTotals()
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

End Class
