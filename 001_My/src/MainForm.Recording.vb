' Runs the form's workout recording: chart cursor readouts, file pickers, reloading the dataset
' tables, saving session rows, and the per-tick goal checks that end a workout.
' StartOrRecordSession keeps the arrays _results, _intervals and Samples indexed by _currentIndex,
' with one slot per user id it has seen, and appends DataResults rows under the session id held in
' _dataResultsId. OnTimerTick adds wall-clock time to _elapsed and to the current user's interval,
' calls RunUpdateCycle, then checks the goal for the active tab and calls FinishSession once a
' goal is met or progress becomes NaN. SaveResults writes one Results row and, with
' enableSpeedChange checked, resets the arrays so that StartOrRecordSession starts over.
' _isAddingRow is held True while StartOrRecordSession changes those arrays, and the tick skips
' interval accumulation during that time.
Imports System.Media
Imports System.Runtime.InteropServices

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the secondary chart's header as a readout at the cursor's X. It stores X in
    ''' _cursorX, then appends the title of each Custom series and its Y value at that X, taken from
    ''' GetYAtX and formatted with the same format string as X. Series of other types are skipped,
    ''' but index still counts them, so the index = 3 test refers to the chart's fourth series, not
    ''' the fourth Custom one.
    ''' </summary>
    Friend Sub OnCursorChanged(ByVal sender As Object, ByVal e As Steema.TeeChart.Tools.CursorChangeEventArgs)
        Try
            Dim index As Integer = 0
            Me._cursorX = e.XValue
            ' Clearing the header first makes each cursor move replace the previous readout
            ' instead of adding to it.
            Me.GetSecondaryChart.Header.Text = String.Empty
            Me.GetSecondaryChart.Header.Text += StringResolver.ResolveString(-1776980985) + e.XValue.ToString(StringResolver.ResolveString(-1776980939)) + StringResolver.ResolveString(-1776980958)

            While index < Me.GetSecondaryChart.Series.Count
                If TypeOf Me.GetSecondaryChart.Series(index) Is Steema.TeeChart.Styles.Custom Then
                    Me.GetSecondaryChart.Header.Text += Me.GetSecondaryChart.Series(index).Title + StringResolver.ResolveString(-1776980526)
                    Me.GetSecondaryChart.Header.Text += GetYAtX(CType(Me.GetSecondaryChart.Series(index), Steema.TeeChart.Styles.Custom), e.XValue).ToString(StringResolver.ResolveString(-1776980939)) + StringResolver.ResolveString(-1776980529)
                    ' The extra resolved string is appended only after the value of the series at
                    ' position 3, so it appears once per readout.
                    If index = 3 Then
                        Me.GetSecondaryChart.Header.Text += StringResolver.ResolveString(-1776980485)
                    End If
                End If
                index += 1
            End While
        Catch ex As Exception
            ' The error is logged and not rethrown, so a failure partway leaves the header holding
            ' only the text built so far.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnRenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs)

    End Sub

    ''' <summary>
    ''' Starts the second dialog at whatever path the editor currently holds. The chosen file name
    ''' is copied back only when the result is not Cancel, so cancelling keeps the typed text.
    ''' </summary>
    Private Sub OnBrowseFileButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Try
            GetOpenFileDialog2.InitialDirectory = GetFileNameEditor.Text
            If GetOpenFileDialog2.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
                GetFileNameEditor.Text = GetOpenFileDialog2.FileName
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' The dialog result is not read here. OnFileNameValidating later copies
    ''' GetOpenFileDialog.FileName into an editor.
    ''' </summary>
    Private Sub OnDialogButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Try
            GetOpenFileDialog.ShowDialog(Me)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same GetOpenFileDialog as OnDialogButtonClick, so its FileName holds whichever of
    ''' the two buttons picked a file last.
    ''' </summary>
    Private Sub OnOtherDialogButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Try
            GetOpenFileDialog.ShowDialog(Me)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Sends the dialog's current FileName to one of two editors. DistanceFileName gets it while
    ''' that editor is in edit mode, and GetTextEditor1 gets it otherwise.
    ''' </summary>
    Private Sub OnFileNameValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            If DistanceFileName.IsInEditMode Then
                DistanceFileName.Text = GetOpenFileDialog.FileName
            Else
                GetTextEditor1.Text = GetOpenFileDialog.FileName
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnEditorValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            Dim fileText As String = GetTextEditor1.Text
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnEditorValidated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim fileText As String = GetTextEditor1.Text
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' A point with no matching list row makes the Items indexer throw ArgumentOutOfRangeException,
    ''' and the catch below logs it.
    ''' </summary>
    Private Sub OnSeriesListMouseDown(ByVal sender As Object, ByVal series As Steema.TeeChart.Styles.Series, ByVal valueIndex As Integer, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' UpdateRecorderTable draws two points a row (its start and end), so the clicked
            ' point's valueIndex \ 2 is the row; the chart and the list keep the same order.
            DragListView.Items(valueIndex \ 2).Selected = True
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Empties six dataset tables and refills four of them from their adapters: users, settings,
    ''' sessions and reports. ResultsDetails and DataResults stay empty here. Clearing first means
    ''' rows deleted from the database do not remain beside the freshly filled ones.
    ''' </summary>
    Friend Sub ClearResultTables()
        Try
            GetDatasetSource.GetResultsDetailsTable.Clear()
            GetDatasetSource.GetReportsTable.Clear()
            GetDatasetSource.GetSettingsTable.Clear()
            GetDatasetSource.GetDataResultsTable.Clear()
            GetDatasetSource.GetSessionsTable.Clear()
            GetDatasetSource.GetUsersTable.Clear()
            GetDeviceProfile.Fill(GetDatasetSource.GetUsersTable)
            SettingsTableAdapter.Fill(GetDatasetSource.GetSettingsTable)
            ResultsTableAdapter.Fill(GetDatasetSource.GetSessionsTable)
            GetReadingSource.Fill(GetDatasetSource.GetReportsTable)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Builds a Results row from _workoutDescription and the current unit settings, saves it, then
    ''' reads back its ResultTables value by querying with the row's DateTimeCompleted text. That
    ''' value goes to both the row and _columnIndex.
    ''' </summary>
    Private Sub SaveResults()
        Try
            _currentResult = Nothing
            _currentResult = GetDatasetSource.GetSessionsTable.NewResultsRow()
            _currentResult.Description = _workoutDescription
            If enableSpeedChange.Checked Then
                ' With enableSpeedChange checked, the row is stored under ResultsID 1 instead of
                ' the id returned by FindUserId.
                _currentResult.ResultsID = 1
            Else
                _currentResult.ResultsID = FindUserId()
            End If
            ' Format(Now) without a format string gives the default date-time text. CustomName
            ' reuses that exact string, so the name and the completion time match.
            _currentResult.DateTimeCompleted = Format(Now)
            _currentResult.CustomName = _currentResult.DateTimeCompleted
            _currentResult.DistanceUnits = Settings.DistanceUnits
            _currentResult.PaceUnits = Settings.PaceUnits
            _currentResult.VertDistUnits = Settings.VertDistUnits
            _currentResult.SpeedUnits = Settings.SpeedUnits
            _currentResult.WorkUnits = Settings.WorkUnits
            _currentResult.WeightUnits = Settings.Metricsystem
            _currentResult.SampPerSecUnit = Settings.SampPerSecUnit
            ' The order matters. The row is added, pending binding edits are committed, the
            ' sessions table is written to the database, and AcceptChanges marks its rows
            ' unchanged so a later Update does not insert them a second time.
            GetDatasetSource.GetSessionsTable.Rows.Add(_currentResult)
            GetScanSource.EndEdit()
            ResultsTableAdapter.Update(GetDatasetSource.GetSessionsTable)
            GetDatasetSource.GetSessionsTable.AcceptChanges()
            ' The lookup is keyed on the DateTimeCompleted text just saved, so the string passed
            ' must be the same one written by the Update above.
            _currentResult.ResultTables = ResultsTableAdapter.GetResultTablesByDate(_currentResult.DateTimeCompleted.ToString()).Value
            _columnIndex = _currentResult.ResultTables
            ' _results is cleared with them: StartOrRecordSession takes its first-call path only
            ' when _results is Nothing, and starts the fresh recording there.
            If enableSpeedChange.Checked Then
                _results = Nothing
                Samples = Nothing
                _intervals = Nothing
                StartOrRecordSession()
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' The first call, when _results is Nothing, allocates one-slot arrays and starts user 0 at
    ''' zero time. A later call first closes the outgoing user's segment with a DataResults row,
    ''' then searches _results for _userId. If it finds the user, it switches _currentIndex and
    ''' _dataResultsId to that user and adds one row. If not, it grows the arrays and then, as on
    ''' the first call, saves a new Results row and adds two opening DataResults rows.
    ''' </summary>
    Private Sub StartOrRecordSession()
        ' _isAddingRow is cleared on both the success path and the error path. OnTimerTick leaves
        ' _intervals alone while it is set, because _currentIndex and the arrays may be changing.
        _isAddingRow = True
        Dim dataRow As PerformanceTrainerProDBDataSet.DataResultsRow
        Dim currentTime As DateTime
        Dim found As Boolean = False
        Dim position As Integer = 0
        Dim user As PerformanceTrainerProDBDataSet.UsersRow
        Try
            If _results Is Nothing Then
                ' ReDim x(0) creates a one-element array with upper bound 0, so slot 0 exists for
                ' the first user.
                ReDim _results(0)
                _currentIndex = 0
                ReDim Samples(0)
                Samples(0) = New AppSettings
                ReDim _intervals(0)
                _intervals(0) = New TimeSpan(0)
                ' _segmentStart is set to currentTime just before the subtraction, so the
                ' difference is zero, _intervals(0) stays at 0 and _elapsedSeconds becomes 0.
                currentTime = DateTime.Now
                _segmentStart = currentTime
                _intervals(0) = _intervals(0).Add(currentTime.Subtract(_segmentStart))
                _elapsedSeconds = CSng(_intervals(0).TotalSeconds)
            Else
                ' This row is written before the search, so it carries the previous _dataResultsId
                ' and the user at the old _currentIndex. It records the Time and Distance of
                ' _currentSample at the moment that user's segment ends.
                dataRow = _resultsTable.NewDataResultsRow()
                dataRow.DataResultsID = _dataResultsId
                dataRow.LoggedInUserID = _results(_currentIndex).ResultsID
                dataRow.VertDist = 0
                dataRow.Speed = 0
                dataRow.Elevation = 0
                dataRow.Time = _currentSample.Time
                dataRow.Pace = 0
                dataRow.METs = 0
                dataRow.Work = 0
                dataRow.WorkPerHour = 0
                dataRow.Distance = _currentSample.Distance
                dataRow.HeartRate = 0
                _resultsTable.Rows.Add(dataRow)
                ' This is a linear search on ResultsID, which the creation path sets to _userId.
                ' position counts slots, so on the first match _currentIndex becomes that slot and
                ' the loop exits.
                For Each result As PerformanceTrainerProDBDataSet.ResultsRow In _results
                    If result.ResultsID = _userId Then
                        _currentIndex = position
                        _dataResultsId = _results(_currentIndex).ResultTables
                        found = True
                        Exit For
                    End If
                    position += 1
                Next
                If Not found Then
                    ' ReDim Preserve _results(_results.Length) raises the upper bound by one. For
                    ' example, bounds 0..1 become 0..2 and GetUpperBound(0) gives 2, the new empty
                    ' slot. _intervals and Samples are then resized to upper bound 3, the new
                    ' Length, so index 2 is valid in them too.
                    ReDim Preserve _results(_results.Length)
                    _currentIndex = _results.GetUpperBound(0)
                    ReDim Preserve _intervals(_results.Length)
                    _intervals(_currentIndex) = New TimeSpan(0)
                    currentTime = DateTime.Now
                    _segmentStart = currentTime
                    _intervals(_currentIndex) = _intervals(_currentIndex).Add(currentTime.Subtract(_segmentStart))
                    _elapsedSeconds = CSng(_intervals(_currentIndex).TotalSeconds)
                    ReDim Preserve Samples(_results.Length)
                    Samples(_currentIndex) = New AppSettings
                End If
            End If
            ' Runs on the first call and when the user had no slot yet. It creates that user's
            ' Results row in slot _currentIndex.
            If Not found Then
                _results(_currentIndex) = GetDatasetSource.GetSessionsTable.NewResultsRow()
                ' The UserName assignment below dereferences this row, so _userId must be present
                ' in the users table loaded by ClearResultTables.
                user = GetDatasetSource.GetUsersTable.FindByUserID(_userId)
                _results(_currentIndex).Description = _workoutDescription
                _results(_currentIndex).ResultsID = _userId
                ' DateTimeCompleted is taken one second after CustomName. The read-back query
                ' further down searches by this DateTimeCompleted text.
                _results(_currentIndex).DateTimeCompleted = Format(Now.AddSeconds(1))
                _results(_currentIndex).CustomName = Format(Now)
                _results(_currentIndex).DistanceUnits = Settings.DistanceUnits
                _results(_currentIndex).PaceUnits = Settings.PaceUnits
                _results(_currentIndex).VertDistUnits = Settings.VertDistUnits
                _results(_currentIndex).SpeedUnits = Settings.SpeedUnits
                _results(_currentIndex).WorkUnits = Settings.WorkUnits
                _results(_currentIndex).WeightUnits = Settings.Metricsystem
                _results(_currentIndex).SampPerSecUnit = Settings.SampPerSecUnit
                _results(_currentIndex).UserName = user.FirstName + StringResolver.ResolveString(-1776976606) + user.LastName
                _results(_currentIndex).Weight = CInt(WeightEditor.Value)
                ' This is the same add, EndEdit, Update, AcceptChanges sequence as in SaveResults.
                ' AcceptChanges keeps the row from being inserted again by the next Update.
                GetDatasetSource.GetSessionsTable.Rows.Add(_results(_currentIndex))
                GetScanSource.EndEdit()
                ResultsTableAdapter.Update(GetDatasetSource.GetSessionsTable)
                GetDatasetSource.GetSessionsTable.AcceptChanges()
                ' The id read back becomes _dataResultsId, which the two rows below and later
                ' closing rows are filed under.
                _results(_currentIndex).ResultTables = ResultsTableAdapter.GetResultTablesByDate(_results(_currentIndex).DateTimeCompleted.ToString()).Value
                _dataResultsId = _results(_currentIndex).ResultTables
                ' Two opening rows, both with distance 0: the first at time 0, the second at the
                ' current sample time.
                dataRow = _resultsTable.NewDataResultsRow()
                dataRow.DataResultsID = _dataResultsId
                dataRow.LoggedInUserID = _userId
                dataRow.VertDist = 0
                dataRow.Speed = 0
                dataRow.Elevation = 0
                dataRow.Time = 0
                dataRow.Pace = 0
                dataRow.METs = 0
                dataRow.Work = 0
                dataRow.WorkPerHour = 0
                dataRow.Distance = 0
                dataRow.HeartRate = 0
                _resultsTable.Rows.Add(dataRow)
                dataRow = _resultsTable.NewDataResultsRow()
                dataRow.DataResultsID = _dataResultsId
                dataRow.LoggedInUserID = _userId
                dataRow.VertDist = 0
                dataRow.Speed = 0
                dataRow.Elevation = 0
                dataRow.Time = _currentSample.Time
                dataRow.Pace = 0
                dataRow.METs = 0
                dataRow.Work = 0
                dataRow.WorkPerHour = 0
                dataRow.Distance = 0
                dataRow.HeartRate = 0
                _resultsTable.Rows.Add(dataRow)
            Else
                ' The user already has a slot. Restarting _segmentStart adds nothing to the stored
                ' interval, so _elapsedSeconds becomes that user's accumulated total. For example,
                ' a slot holding 90 s gives 90.
                currentTime = DateTime.Now
                _segmentStart = currentTime
                _intervals(_currentIndex) = _intervals(_currentIndex).Add(currentTime.Subtract(_segmentStart))
                _elapsedSeconds = CSng(_intervals(_currentIndex).TotalSeconds)
                dataRow = _resultsTable.NewDataResultsRow()
                dataRow.DataResultsID = _dataResultsId
                dataRow.LoggedInUserID = _userId
                dataRow.VertDist = 0
                dataRow.Speed = 0
                dataRow.Elevation = 0
                dataRow.Time = _currentSample.Time
                dataRow.Pace = 0
                dataRow.METs = 0
                dataRow.Work = 0
                dataRow.WorkPerHour = 0
                dataRow.Distance = 0
                dataRow.HeartRate = 0
                _resultsTable.Rows.Add(dataRow)
            End If
            _isAddingRow = False
        Catch ex As Exception
            ' Cleared here as well, so a failed insert does not leave the tick's interval
            ' accumulation paused.
            _isAddingRow = False
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per timer tick. It advances the clocks, calls RunUpdateCycle, then checks the goal
    ''' for the active tab. Each finishing path in this method clears IsWorkoutRunning, calls
    ''' FinishSession and clears IsDirty2.
    ''' </summary>
    Private Sub OnTimerTick()
        Dim percentDone As Double
        Try
            Dim currentTime As DateTime = DateTime.Now
            ' Measuring wall time since _lastTick means a late tick still counts the real gap. If
            ' 1.3 s passed, _elapsed grows by 1.3 s.
            _elapsed = _elapsed.Add(currentTime.Subtract(_lastTick))
            _lastTick = currentTime
            If enableSpeedChange.Checked And Not _isAddingRow And IsDirty2 And IsWorkoutRunning Then
                ' Adding the slice since _segmentStart and then moving _segmentStart to now means
                ' each tick adds only its own slice, so no time is counted twice.
                _intervals(_currentIndex) = _intervals(_currentIndex).Add(currentTime.Subtract(_segmentStart))
                _segmentStart = currentTime
            End If

            RunUpdateCycle()
            ' On this tab, each checked goal box (time, watts, heart rate, pulses) can end the
            ' session. The first goal found to be met exits the method.
            If GetMainTabControl.ActiveTab.Key = StringResolver.ResolveString(-1776958618) Then
                If checkMinutes.CheckState = CheckState.Checked Then
                    ' For example, a Time of 150 with ParseTimeToSeconds returning 300 gives 50.
                    percentDone = _currentSample.Time / ParseTimeToSeconds(TimeMinutes.Text) * 100
                    ' NaN compares unequal to itself with =, so the string forms are compared
                    ' instead. NaN arises from 0 / 0, for example a Time of 0 with a target of 0,
                    ' and ends the session at once.
                    If percentDone.ToString = Double.NaN.ToString Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    Else
                        ' Values above 100 are not written to the bar. A positive Time over a zero
                        ' target gives Infinity rather than NaN, which skips the bar, and the >=
                        ' test below then finishes the session.
                        If percentDone <= 100 Then StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = percentDone
                    End If
                    If _currentSample.Time >= ParseTimeToSeconds(TimeMinutes.Text) Then
                        StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 100
                        ' Every finishing path does the same steps in order. It clears
                        ' IsWorkoutRunning before FinishSession, which stops the interval
                        ' accumulation above. It clears IsDirty2 afterwards. It then exits, so no
                        ' other goal is checked in the same tick.
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    End If
                End If
                If checkWatts.CheckState = CheckState.Checked Then
                    ' Progress divides the gauge reading by the editor's Value, while the finish
                    ' test below parses the editor's Text with CDbl.
                    percentDone = GetTempGauge.NumericIndicators(StringResolver.ResolveString(-1776995547)).Value / GetThresholdEditor.Value * 100
                    If percentDone.ToString = Double.NaN.ToString Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    Else
                        If percentDone <= 100 Then StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = percentDone
                    End If
                    If GetTempGauge.NumericIndicators(StringResolver.ResolveString(-1776995547)).Value >= CDbl(GetThresholdEditor.Text) Then
                        StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 100
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    End If
                End If
                If checkHR.CheckState = CheckState.Checked Then
                    If percentDone.ToString = Double.NaN.ToString Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    Else
                        If percentDone <= 100 Then StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = percentDone
                    End If
                End If
                If checkPulses.CheckState = CheckState.Checked Then
                    ' Finishes when the heart rate gauge reading reaches HeartRateEditor's value.
                    ' This goal does not update the progress bar.
                    If HeartRateGauge.NumericIndicators(StringResolver.ResolveString(-1776995547)).Value >= CDbl(HeartRateEditor.Text) Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    End If
                End If
            End If
            ' Interval program. It is timed when _isLoaded is True and uses distance otherwise.
            ' Series 2 of the chart is redrawn as a two-point line at the left axis maximum, from
            ' 0 to the current position.
            If GetMainTabControl.ActiveTab.Key = StringResolver.ResolveString(-1776999716) Then
                If _isLoaded Then
                    ' Progress is the share of _minTime reached by the sample time.
                    percentDone = (_currentSample.Time / _minTime) * 100
                    GetPrimaryChart2.Series(2).Clear()
                    GetPrimaryChart2.Series(2).Add(0.0, GetPrimaryChart2.Chart.Axes.Left.MaxYValue)
                    GetPrimaryChart2.Series(2).Add(CDbl(_currentSample.tpm), GetPrimaryChart2.Chart.Axes.Left.MaxYValue)

                    If percentDone.ToString = Double.NaN.ToString Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    Else
                        If percentDone <= 100 Then StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = percentDone
                    End If
                    ' _cumulativeTime is the end of the current interval. When Time reaches it,
                    ' the last interval (index = UBound) finishes the session, and otherwise the
                    ' next interval's speed and incline are loaded and its seconds extend the
                    ' boundary. For example, a boundary of 60 followed by an entry of 120 moves
                    ' the boundary to 180.
                    If _cumulativeTime <= _currentSample.Time Then
                        If _intervalIndex = UBound(_intervalSeconds) Then
                            StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 100
                            If _alertActive Then AlarmSound.Stop()
                            ' The chime plays unless _isAlerting and _alertActive are both True.
                            If Not _isAlerting Or Not _alertActive Then ChimeSound.Play()
                            ' The interval-program finishes also clear IsConnected, which the
                            ' other goals here do not.
                            IsConnected = False
                            IsWorkoutRunning = False
                            FinishSession()
                            IsDirty2 = False
                            Exit Sub
                        Else
                            If Not _isAlerting Or Not _alertActive Then ChimeSound.Play()
                            _intervalIndex = _intervalIndex + 1
                            ' Shows the interval as a 1-based number. The Integer is converted to
                            ' text implicitly.
                            counterIndex.Text = _intervalIndex + 1
                            GetAuxCaptionLabel.Text = Me.FormatSecondsAsTime(CSng(_intervalSeconds(_intervalIndex)))
                            ' _intervalSpeeds and _inclineProfile are read at the same index as
                            ' _intervalSeconds, so they need at least as many entries.
                            _currentSample.Speed = _intervalSpeeds(_intervalIndex)
                            _currentSample.Incline = _inclineProfile(_intervalIndex)
                            RefreshGauges()

                            _cumulativeTime = CSng(_cumulativeTime + _intervalSeconds(_intervalIndex))
                            partialWorkDone.Text = Me.FormatSecondsAsTime(_cumulativeTime)
                        End If
                    End If
                Else
                    ' The distance variant: progress is Distance / _totalDistance, and the
                    ' interval boundaries come from _intervalDistances.
                    percentDone = _currentSample.Distance / _totalDistance * 100
                    GetPrimaryChart2.Series(2).Clear()
                    GetPrimaryChart2.Series(2).Add(0.0, GetPrimaryChart2.Chart.Axes.Left.MaxYValue)
                    GetPrimaryChart2.Series(2).Add(CDbl(_currentSample.Distance), GetPrimaryChart2.Chart.Axes.Left.MaxYValue)

                    If percentDone.ToString = Double.NaN.ToString Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                        Exit Sub
                    Else
                        If percentDone <= 100 Then StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = percentDone
                    End If
                    If _cumulativeDistance <= _currentSample.Distance Then
                        If _intervalIndex = UBound(_intervalDistances) Then
                            StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 100
                            If _alertActive Then AlarmSound.Stop()
                            IsConnected = False
                            IsWorkoutRunning = False
                            FinishSession()
                            IsDirty2 = False
                            ' On this path the chime plays after FinishSession, while in the timed
                            ' variant it plays before.
                            If Not _isAlerting Or Not _alertActive Then ChimeSound.Play()
                            Exit Sub
                        Else
                            If Not _isAlerting Or Not _alertActive Then ChimeSound.Play()
                            _intervalIndex = _intervalIndex + 1
                            counterIndex.Text = _intervalIndex + 1
                            GetAuxCaptionLabel.Text = Format(_intervalDistances(_intervalIndex), StringResolver.ResolveString(-1776977190))
                            _currentSample.Speed = _intervalSpeeds(_intervalIndex)
                            _currentSample.Incline = _inclineProfile(_intervalIndex)
                            RefreshGauges()
                            _cumulativeDistance = CSng((_cumulativeDistance + _intervalDistances(_intervalIndex)))
                            partialWorkDone.Text = Format(_cumulativeDistance, StringResolver.ResolveString(-1776977190))
                        End If
                    End If
                End If
                ' _alarmLooping latches after PlayLooping, so the loop is not restarted on every
                ' tick. It is reset only when _alertActive is False.
                If _alertActive Then
                    If _isAlerting And Not _alarmLooping Then
                        AlarmSound.PlayLooping()
                        _alarmLooping = True
                    End If
                Else
                    If _alertActive Then AlarmSound.Stop()
                    _alarmLooping = False
                End If

            ElseIf GetMainTabControl.ActiveTab.Key = StringResolver.ResolveString(-1776999744) Then
                ' Comparison tab. Progress is the sample time as a share of _baseline, and the
                ' session ends once Time reaches the last entry of _finishTimes.
                percentDone = (_currentSample.Time / _baseline) * 100
                If percentDone.ToString = Double.NaN.ToString Then
                    IsWorkoutRunning = False
                    FinishSession()
                    IsDirty2 = False
                    Exit Sub
                Else
                    If percentDone <= 100 Then StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = percentDone
                End If
                If _finishTimes(UBound(_finishTimes)) <= _currentSample.Time Then
                    ' The gauges receive the gap to the baseline distance at _intervalIndex. For
                    ' example, a Distance of 1500 against 1400 shows 100.
                    ComparisonGauge.LinearGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Distance - _baselineDistances(_intervalIndex)
                    ComparisonGauge.StateIndicators(StringResolver.ResolveString(-1776996341)).Value = _currentSample.Distance - _baselineDistances(_intervalIndex)
                    GetBackupGauge.NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _baselineDistances(_intervalIndex)
                    ComparisonGauge.NumericIndicators(StringResolver.ResolveString(-1776996225)).Value = _currentSample.Distance - _baselineDistances(_intervalIndex)
                    StatusBar.Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 100
                    If _alertActive Then AlarmSound.Stop()
                    IsWorkoutRunning = False
                    FinishSession()
                    IsDirty2 = False
                End If
            End If

        Catch ex As System.Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry lets typing replace the whole value.
    ''' </summary>
    Private Sub OnFirstEditorEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            FirstMaskedEditor.SelectAll()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all on entry for the second masked editor.
    ''' </summary>
    Private Sub OnSecondEditorEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SecondMaskedEditor.SelectAll()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all on entry for the numeric editor.
    ''' </summary>
    Private Sub OnThirdEditorEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            GetNumericEditor1.SelectAll()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. Validate commits the focused control's value, EndEdit pushes pending
    ''' binding edits into the row, and only then does Update write the DataResults table. Skipping
    ''' either earlier step leaves the last edit unsaved.
    ''' </summary>
    Private Sub SaveSettings(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Validate()
            GetChannelSource.EndEdit()
            GetThresholdSource.Update(GetDatasetSource.GetDataResultsTable)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
End Class
