' Drives a treadmill session from the main form. ResetWorkout loads the first interval's speed and
' incline into _currentSample and calls StartSession, which enables the poll timer whose elapsed
' handler is OnSessionTick. Each tick starts one of two background workers: RunSpeedControl when
' the manual incline toggle is checked, which pushes speed and incline to the machine, or
' ReadMachineState otherwise, which reads speed back. Either worker raises the shared _commsLost
' flag when TestComms returns 58; a later tick then stops polling and shows the failure dialog,
' and OnCommsCheck undoes this once TestComms stops returning 58. While the manual mode toggle is
' unchecked, each tick also logs result rows, steps interval state and advances charts.
Imports System.Media
Imports System.Runtime.InteropServices
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports TMCommLib

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Re-enables the menu items, explorer groups, toolbar manager and input controls. On the tab
    ''' picked by the first key, each value editor is enabled only if its checkbox is checked, so
    ''' unchecked options stay greyed out. An exception is logged and ends the method, so controls
    ''' after the failing line keep their state.
    ''' </summary>
    Private Sub EnableControls()

        Try

            GetMenuExplorerBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776958575)).Settings.Enabled = DefaultableBoolean.True
            GetMenuExplorerBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776998288)).Settings.Enabled = DefaultableBoolean.True
            GetMenuExplorerBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776998390)).Settings.Enabled = DefaultableBoolean.True
            GetMenuExplorerBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776997927)).Settings.Enabled = DefaultableBoolean.True
            GetExplorerBar().NavigationOverflowButtonAreaUIElement.Enabled = True
            Dim groups As UltraExplorerBarGroupsCollection
            Dim groupEnumerator As UltraExplorerBarGroupsCollection.UltraExplorerBarGroupEnumerator
            groups = GetExplorerBar().Groups
            groupEnumerator = groups.GetEnumerator

            ' Visits every group in the collection through its enumerator rather than naming each
            ' one.
            Do While groupEnumerator.MoveNext
                groupEnumerator.Current.Enabled = True
            Loop

            ' Invalidate makes the overflow button area repaint with its new enabled state.
            GetExplorerBar().NavigationOverflowButtonAreaUIElement.Invalidate()
            GetToolbarsManager().Enabled = True
            If GetMainTabControl().Tabs(StringResolver.ResolveString(-1776958618)).IsInView Then
                GetJogCheckBox().Enabled = True
                GetThresholdCheckBox().Enabled = True
                GetTargetCheckBox().Enabled = True
                GetPrevSpeedsCheckBox().Enabled = True
                If GetJogCheckBox().CheckState = CheckState.Checked Then
                    GetJogEditor().Enabled = True
                End If
                If GetThresholdCheckBox().CheckState = CheckState.Checked Then
                    GetThresholdEditor().Enabled = True
                End If
                If GetThresholdCheckBox().CheckState = CheckState.Checked Then
                    GetThresholdEditor().Enabled = True
                End If
                If GetTargetCheckBox().CheckState = CheckState.Checked Then
                    GetTargetEditor().Enabled = True
                End If
                If GetPrevSpeedsCheckBox().CheckState = CheckState.Checked Then
                    GetPrevSpeedEditor().Enabled = True
                End If
            End If
            GetUserWeightEditor().Enabled = True
            GetEnglishUnitsOption().Enabled = True
            GetSpeedStringEditor().Enabled = True
            GetOptionSet().Enabled = True
            GetTmCheckBox().Enabled = True
            GetUserSearchPicture().Enabled = True
            GetUserSearchEditor().Enabled = True
            GetUserSearchTextBox().Enabled = True
            GetOptionsPanel().Enabled = True

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Marks the device connected and active and enables the poll timer, so OnSessionTick starts
    ''' firing. The refresh timer is left alone here, though StopSession disables it.
    ''' </summary>
    Friend Sub StartSession()
        Try

            IsConnected = True
            _isActive = True
            GetPollTimer().Enabled = True
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Clears the active flag and stops both the poll and refresh timers; IsConnected stays True.
    ''' </summary>
    Friend Sub StopSession()
        Try

            _isActive = False

            GetPollTimer().Enabled = False
            GetRefreshTimer().Enabled = False
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Handles each poll timer elapse. Workers are started only after load completes, but the
    ''' recording and chart section below runs on every tick whenever the manual mode toggle is
    ''' unchecked.
    ''' </summary>
    Private Sub OnSessionTick(sender As Object, e As System.Timers.ElapsedEventArgs)
        Try
            If IsLoadComplete Then

                ' A worker set _commsLost on an earlier tick. Polling stops, manual mode is
                ' switched on so the recording block is skipped, gauges and the current speed are
                ' zeroed, and the export timer is enabled. OnCommsCheck stops that timer again on
                ' recovery. ShowDialog blocks this handler until the dialog is closed.
                If _commsLost Then
                    GetPollTimer().Enabled = False
                    GetManualModeToggle().Checked = True
                    GetExportTimer().Enabled = True
                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0
                    GetSampleIntervalEditor().Value = 0
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0
                    _currentSample.Speed = 0
                    ConnectionFailure.ShowDialog()
                    Exit Sub
                End If

                If GetManualInclineToggle().Checked Then

                    ' RunWorkerAsync throws if the worker is still busy, so a tick that finds the
                    ' last run unfinished skips this machine update.
                    If Not GetControlWorker().IsBusy Then
                        GetControlWorker().RunWorkerAsync()
                    End If
                    ' In this mode the gauges show the speed being commanded, not a value read
                    ' from the machine.
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Speed
                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Speed

                Else
                    If Not GetBackgroundWorker().IsBusy Then
                        GetBackgroundWorker().RunWorkerAsync()
                    End If
                End If
            End If
            ' Recording depends only on manual mode, so it also runs before IsLoadComplete is set.
            If Not GetManualModeToggle().Checked Then
                OnTimerTick()
                ' A row is added only when both flags are set, the logged time
                ' _elapsedMilliseconds still trails the real elapsed time and no row add is in
                ' progress. Each add advances the counter by _elapsedIncrement, so rows are spaced
                ' by that step. Example: with a 1000 ms step, a 3500 ms elapsed time and a counter
                ' at 0, one row is added per tick until the counter reaches 4000.
                If IsDirty2 And IsWorkoutRunning And _elapsedMilliseconds < _elapsed.TotalMilliseconds And Not _isAddingRow Then

                    Dim NewDataRow = _resultsTable.NewDataResultsRow()

                    NewDataRow.DataResultsID = _columnIndex
                    NewDataRow.LoggedInUserID = _userId
                    NewDataRow.VertDist = _currentSample.DistBike
                    NewDataRow.Speed = _currentSample.Speed
                    NewDataRow.Elevation = _currentSample.Elevation
                    NewDataRow.Time = _currentSample.Time
                    NewDataRow.Pace = _currentSample.Pace
                    NewDataRow.METs = _currentSample.WalkFact
                    NewDataRow.Work = _currentSample.Work
                    NewDataRow.WorkPerHour = _currentSample.WorkPerHour
                    NewDataRow.Distance = _currentSample.HorzDist
                    NewDataRow.HeartRate = _currentSample.HeartRate
                    _resultsTable.Rows.Add(NewDataRow)


                    ' When checked, a second row is logged under _dataResultsId. Live speed,
                    ' elevation, pace, METs factor and work per hour are first copied into
                    ' Samples(_currentIndex). Vertical distance, distance and work come from the
                    ' stored sample unchanged.
                    If GetTmCheckBox().Checked Then
                        NewDataRow = _resultsTable.NewDataResultsRow()

                        NewDataRow.DataResultsID = _dataResultsId
                        NewDataRow.LoggedInUserID = _userId
                        NewDataRow.Time = _currentSample.Time
                        NewDataRow.VertDist = Samples(_currentIndex).DistBike

                        Samples(_currentIndex).Speed = _currentSample.Speed
                        NewDataRow.Speed = Samples(_currentIndex).Speed


                        Samples(_currentIndex).Elevation = _currentSample.Elevation
                        NewDataRow.Elevation = Samples(_currentIndex).Elevation

                        Samples(_currentIndex).Pace = _currentSample.Pace
                        NewDataRow.Pace = _currentSample.Pace
                        Samples(_currentIndex).WalkFact = _currentSample.WalkFact
                        NewDataRow.METs = Samples(_currentIndex).WalkFact

                        NewDataRow.Work = Samples(_currentIndex).Work
                        Samples(_currentIndex).WorkPerHour = _currentSample.WorkPerHour
                        NewDataRow.WorkPerHour = Samples(_currentIndex).WorkPerHour
                        NewDataRow.Distance = Samples(_currentIndex).HorzDist
                        NewDataRow.HeartRate = _currentSample.HeartRate

                        _resultsTable.Rows.Add(NewDataRow)

                    End If

                    _elapsedMilliseconds += _elapsedIncrement
                End If
                ' _elapsedSeconds2 counts chart points already drawn, so each tick adds at most
                ' one point; after a stall the chart catches up one point per tick.
                If _elapsedSeconds2 < _elapsed.TotalSeconds Then
                    UpdateChartSeries(GetLiveChart())
                    _elapsedSeconds2 = _elapsedSeconds2 + 1
                End If

                ' On this tab, once the sample time reaches the current interval's finish time,
                ' that interval's stored elevation is applied. The distance gauges then show
                ' distance run since the interval's baseline, and _intervalIndex moves on. The
                ' Length - 1 bound stops the step at the last entry. Example: with finish times
                ' 60, 120 and 180, the index advances at 60 and 120 and then stays at 2.
                If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776999744) Then
                    If _currentSample.Time >= _finishTimes(_intervalIndex) And
                    _intervalIndex < _finishTimes.Length - 1 Then
                        If _currentSample.Elevation <> _elevations(_intervalIndex) Then
                            _currentSample.Elevation = _elevations(_intervalIndex)
                        End If
                        GetDistanceGauge().LinearGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.HorzDist - _baselineDistances(_intervalIndex)

                        GetBackupGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _baselineDistances(_intervalIndex)
                        GetDistanceGauge().NumericIndicators(StringResolver.ResolveString(-1776996225)).Value = _currentSample.HorzDist - _baselineDistances(_intervalIndex)

                        _intervalIndex += 1
                    End If
                End If
                If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776958712) Then
                    If GetSpeedGraphOption().Checked Then
                        GaugeAdjuster.UpdateTimerIntervals()

                    ElseIf GetInclineGraphOption().Checked Then
                        GaugeAdjuster.UpdateSecondTimerIntervals()

                    ElseIf GetWorkGraphOption().Checked Then
                        GaugeAdjuster.UpdateTertiaryTimerIntervals()
                    End If
                End If
                ' Records the sample time seen on this tick.
                _previousTime = _currentSample.Time

            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Sub
#Region "SetSpeed"
    ''' <summary>
    ''' Runs as the control worker's DoWork. It reads heart rate, then sends the speed, using one of
    ''' two converters chosen by the metric toggle. While paused it sends speed 0 and skips the
    ''' incline and comms test, so _commsLost cannot be raised then. When TestComms returns 58, a
    ''' zero speed is sent and the flag is left for OnSessionTick to act on.
    ''' </summary>
    Private Sub RunSpeedControl(sender As Object, e As System.ComponentModel.DoWorkEventArgs)

        _currentSample.HeartRate = TmCommClient.GetHR()
        If _isPaused Then
            TmCommClient.SetSpeed(0, _mode)
        Else
            If Not GetMetricSpeedToggle().Checked Then
                TmCommClient.SetSpeed((SpeedToMotorConverter(_currentSample.Speed)), _mode)
            Else
                TmCommClient.SetSpeed((KPHConverter(_currentSample.Speed)), _mode)
            End If

            TmCommClient.SetIncline(_currentSample.Elevation, 0)

            If TmCommClient.TestComms() = 58 Then
                TmCommClient.SetSpeed(0, _mode)
                _commsLost = True
            End If
        End If

    End Sub
#End Region
#Region "GetSpeed"
    ''' <summary>
    ''' The counterpart of RunSpeedControl for the other mode. Speed flows from the machine into
    ''' _currentSample through the inverse converters, while incline is still pushed out. A 58
    ''' result only raises _commsLost; no stop command is sent.
    ''' </summary>
    Private Sub ReadMachineState(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        _currentSample.HeartRate = TmCommClient.GetHR
        If Not _isPaused Then
            If Not GetMetricSpeedToggle().Checked Then

                _currentSample.Speed = MotorToSpeedConverter(TmCommClient.GetSpeed())
            Else
                _currentSample.Speed = KPHToSpeedConverter(TmCommClient.GetSpeed())
            End If

            TmCommClient.SetIncline(_currentSample.Elevation, 0)
            If TmCommClient.TestComms() = 58 Then
                _commsLost = True
            End If
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Runs TestComms on every call. When the result is not 58, it stops the export timer, clears
    ''' the flag and manual mode, and closes the failure dialog, which ends the ShowDialog call in
    ''' OnSessionTick. It then re-enables polling.
    ''' </summary>
    Private Sub OnCommsCheck(sender As Object, e As System.Timers.ElapsedEventArgs)

        If TmCommClient.TestComms() <> 58 Then
            GetExportTimer().Enabled = False
            _commsLost = False
            GetManualModeToggle().CheckedValue = False
            ConnectionFailure.Close()
            GetPollTimer().Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns what SetDynamicMode reports. If loading is not complete, or the outer handler
    ''' catches, the function reaches its end and returns False, the Boolean default. An exception
    ''' from the call itself is shown in a message box and logged.
    ''' </summary>
    Private Function TrySetDynamicMode() As Boolean

        Try
            If IsLoadComplete Then
                Try
                    If Not TmCommClient.SetDynamicMode() Then
                        Return False
                    End If
                    Return True
                Catch ex As Exception

                    MsgBox(StringResolver.ResolveString(-1776976635) & System.Environment.NewLine & System.Environment.NewLine & ex.TargetSite.ToString & StringResolver.ResolveString(-1776976606) + ex.Source.ToString, MsgBoxStyle.OkOnly, Nothing)
                    Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
                    Return False
                End Try
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Function
    ''' <summary>
    ''' Opens the port named by the selected combo entry, then starts the treadmill with the manual
    ''' incline setting. A failed open shows the message dialog and returns False without calling
    ''' StartTM. An incomplete load also yields False.
    ''' </summary>
    Private Function TryStartTreadmill() As Boolean

        Try
            If IsLoadComplete Then
                Try

                    ' With no port selected, reading DisplayText throws, and the inner handler
                    ' reports the error and returns False.
                    Dim proceed As Boolean = TryOpenPort(GetPortCombo().SelectedItem.DisplayText)
                    If Not proceed Then

                        MessageDialog.GetMessageLabel().Text = StringResolver.ResolveString(-1776975983)

                        MessageDialog.ShowDialog()

                        Return False
                    End If
                    Return TmCommClient.StartTM(GetManualInclineToggle().Checked, 160)
                Catch ex As Exception
                    MsgBox(StringResolver.ResolveString(-1776976635) & System.Environment.NewLine & System.Environment.NewLine & ex.TargetSite.ToString & StringResolver.ResolveString(-1776976606) + ex.Source.ToString, MsgBoxStyle.OkOnly, Nothing)
                    Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
                    Return False
                End Try
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Function

#Region "Starting a training session"
    ''' <summary>
    ''' Rewinds to interval 0 and starts a session. On the interval tab, _isLoaded chooses a
    ''' time-based plan or a distance-based plan. A missing plan calls FinishSession and returns
    ''' before StartSession. Otherwise the first interval's speed and incline go into
    ''' _currentSample, and its duration or distance seeds the cumulative target. Example: a plan
    ''' whose first interval is 90 s sets _cumulativeTime to 90.
    ''' </summary>
    Private Sub ResetWorkout()
        Try

            _intervalIndex = 0
            If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776999716) Then


                If _isLoaded Then

                    If _intervalSeconds Is Nothing Then
                        FinishSession()
                        Exit Sub
                    End If

                    ' The repetition label is one-based while _intervalIndex starts at 0.
                    GetRepetitionLabel().Text = _intervalIndex + 1


                    GetAuxCaptionLabel().Text = Me.FormatSecondsAsTime((_intervalSeconds(_intervalIndex)))
                    GetCaptionLabel().Text = GetAuxCaptionLabel().Text
                    _currentSample.Speed = _intervalSpeeds(_intervalIndex)
                    _currentSample.Elevation = _inclineProfile(_intervalIndex)

                    RefreshGauges()


                    _cumulativeTime = _intervalSeconds(_intervalIndex)

                Else

                    If _intervalDistances Is Nothing Then
                        FinishSession()
                        Exit Sub
                    End If

                    GetRepetitionLabel().Text = _intervalIndex + 1

                    GetAuxCaptionLabel().Text = Format(_intervalDistances(_intervalIndex), StringResolver.ResolveString(-1776977190))
                    GetCaptionLabel().Text = GetAuxCaptionLabel().Text

                    _currentSample.Speed = _intervalSpeeds(_intervalIndex)
                    _currentSample.Elevation = _inclineProfile(_intervalIndex)

                    RefreshGauges()
                    _cumulativeDistance = _intervalDistances(_intervalIndex)
                End If

                ' The status bar progress restarts at zero for the new workout.
                GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 0

                ChimeSound.Play()


            ElseIf GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776999744) Then


                GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 0


            ElseIf GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776958618) Then

            End If

            GetExplorerBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()

            ' The sample interval editor is enabled only when the manual incline toggle is
            ' unchecked.
            If Not GetManualInclineToggle().Checked Then
                GetSampleIntervalEditor().Enabled = True
            End If

            GetSampleCountEditor().Enabled = True
            ' Groups are disabled before StartSession turns on the poll timer.
            DisableAllGroups()
            StartSession()
            ' Mono's PictureBox lays its parent out on an image change, which stacks a scrolled run page.
            GetLogoPicture().Parent.SuspendLayout()
            GetLogoPicture().Image = AppResources.GetBitmapResource1()
            GetLogoPicture().Parent.ResumeLayout(False)

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Sub
#End Region
End Class
