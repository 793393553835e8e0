' Handles the main form's events and background work for stored results: a poll timer moves the
' gauge pointers, a chart is fed live samples, and the remaining methods have the BackgroundWorker
' DoWork and RunWorkerCompleted signatures. Each DoWork method that reads a result takes its
' result ID from e.Argument, fills a fresh readings table with FillByResultID and sorts it by
' DumbKeyColumn, so rows are read through DefaultView in key order. The matching completion method
' closes SplashForm; the export and save completions also show any message left in e.Result. The
' reading arrays, _resultsTable and _results are form fields shared across these methods.
' Exceptions are written to Logger.WriteLogEntry and never rethrown.
Imports System.IO
Imports System.Media
Imports System.Runtime.InteropServices
Imports Steema.TeeChart

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Moves focus to Button1 only while the filter-speed Yes option is checked; otherwise focus
    ''' stays where it is.
    ''' </summary>
    Private Sub SelectCheckedControl(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If GetFilterSpeedYes().Checked Then
                GetButton1().Select()
            End If
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each tick of a System.Timers timer; while the form is inactive it switches the
    ''' refresh timer off and returns before any pointer moves.
    ''' </summary>
    Private Sub OnPollTimerElapsed(sender As Object, e As System.Timers.ElapsedEventArgs)
        If _isActive = False Then
            GetRefreshTimer().Enabled = False
            Return
        End If

        ' Move the gauge pointers up
        If GaugeAdjuster.IsAdjusting = True Then
            If GetBothPointersOption().Checked Then
                GaugeAdjuster.MovePointersTowardTargets()
            ElseIf GetSecondPointerOption().Checked Then
                GaugeAdjuster.StepSecondPointerUp()
            ElseIf GetFirstPointerOption().Checked Then
                GaugeAdjuster.StepFirstPointerUp()
            End If
        Else
            ' Move the gauge pointers down
            If GetBothPointersOption().Checked Then
                GaugeAdjuster.DecrementPointers()
            ElseIf GetSecondPointerOption().Checked Then
                GaugeAdjuster.DecrementSecondPointer()
            ElseIf GetFirstPointerOption().Checked Then
                GaugeAdjuster.DecrementFirstPointer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the current sample as one point to each of the first three series of trgtChart, all
    ''' at X = _currentSample.tpm. Repainting is paused so the chart redraws once, after every
    ''' series is updated.
    ''' </summary>
    Private Sub UpdateChartSeries(ByVal trgtChart As TChart)

        trgtChart.AutoRepaint = False
        Dim dblX As Double = _currentSample.tpm
        Dim dblY As Double
        ' Series 0 plots the sample-interval editor's value against the sample's tpm rather than a
        ' field of the sample.
        dblY = CType(GetSampleIntervalEditor().Value, Double)
        trgtChart.Series(0).Add(dblX, dblY)

        dblY = _currentSample.Elevation
        trgtChart.Series(1).Add(dblX, dblY)

        dblY = _currentSample.Work
        trgtChart.Series(2).Add(dblX, dblY)

        ' Series 3 of the live chart is rebuilt as a horizontal line from X = 0 to the current X
        ' at the work editor's value. For example, work 150 at tpm 12 gives the points (0,150) and
        ' (12,150). It is cleared first, so only that line remains.
        If GetMainTabControl().SelectedTab.Key = "tabCurrent" Then
            'Replace the work line with the current work value
            GetLiveChart().Series(3).Clear()
            GetLiveChart().Series(3).Add(0, GetWorkEditor().Value)
            GetLiveChart().Series(3).Add(dblX, GetWorkEditor().Value)
        End If

        ' AutoRepaint must be switched back on here, or later additions to this chart would not
        ' redraw.
        trgtChart.AutoRepaint = True
        trgtChart.Refresh()
    End Sub

    Private Sub ShowHelpOnF1(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
        Try
            ' Any other key is ignored. The help file shown is whatever HelpNamespace the help
            ' provider holds.
            If e.KeyCode = Keys.F1 Then
                Help.ShowHelp(Me, GetHelpProvider().HelpNamespace)
            End If
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    Private Sub ToggleSoundOnChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Checking the box only sets _alertActive and does not start the sound here.
            ' Unchecking it also stops a sound that is already playing.
            If GetSoundCheck().Checked = True Then
                _alertActive = True
            Else
                _alertActive = False
                AlarmSound.Stop()
            End If
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the readings of a result into the chart and stores its averages and peaks.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LoadChartDataWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Builds a new table on every call, so readings from an earlier result never mix with
        ' these.
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable
        Dim resultId As Integer

        Try
            ' The chart belongs to the window's thread, so the worker hands the load to it.
            If InvokeRequired Then
                ' The same method is invoked again on the UI thread with the same arguments, and
                ' the worker-thread call then returns. The whole load, including the database
                ' fill, therefore runs on the UI thread.
                Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf LoadChartDataWork), sender, e)
                Exit Sub
            End If
            resultId = CInt(e.Argument)
            Call GetThresholdSource().FillByResultID(readings, resultId)

            readings.DefaultView.Sort = readings.DumbKeyColumn.ColumnName
            Dim row As PerformanceTrainerProDBDataSet.DataResultsRow
            ' Each array holds one slot per reading. With no readings the bounds are 0 To -1,
            ' which gives empty arrays, and the loop below does not run.
            Dim Times(0 To readings.Rows.Count - 1) As Single
            Dim Speed(0 To readings.Rows.Count - 1) As Double
            Dim Distance(0 To readings.Rows.Count - 1) As Double
            Dim Pace(0 To readings.Rows.Count - 1) As Double
            Dim Mets(0 To readings.Rows.Count - 1) As Double
            Dim VertDist(0 To readings.Rows.Count - 1) As Double
            Dim Work(0 To readings.Rows.Count - 1) As Double
            Dim Elevation(0 To readings.Rows.Count - 1) As Double
            Dim HR(0 To readings.Rows.Count - 1) As Double
            Dim WorkPerHour(0 To readings.Rows.Count - 1) As Double
            ' Series 0 stands in for all seven series. When it is already empty, the others are
            ' assumed empty too and are not cleared.
            If GetChart().Series(0).Count <> 0 Then
                GetChart().Series(0).Clear()
                GetChart().Series(1).Clear()
                GetChart().Series(2).Clear()
                GetChart().Series(3).Clear()
                GetChart().Series(4).Clear()
                GetChart().Series(5).Clear()
                GetChart().Series(6).Clear()
            End If

            Dim intRowIndex As Integer
            For intRowIndex = 0 To readings.Rows.Count - 1
                row = CType(readings.DefaultView.Item(intRowIndex).Row, PerformanceTrainerProDBDataSet.DataResultsRow)
                ' Time is scaled by 0.01666 for the X axis; for example, Time 120 becomes 1.9992.
                Times(intRowIndex) = CType(row.Time * 0.01666, Single)
                ' Format returns a string that is converted back to Double on assignment, so
                ' distance keeps only the precision gcstrDoubleFormat allows.
                Distance(intRowIndex) = Format(row.Distance, gcstrDoubleFormat)
                Speed(intRowIndex) = row.Speed
                Elevation(intRowIndex) = row.Elevation
                WorkPerHour(intRowIndex) = row.WorkPerHour
                HR(intRowIndex) = row.HeartRate
                Work(intRowIndex) = row.Work
                VertDist(intRowIndex) = row.VertDist
                Mets(intRowIndex) = row.METs
                Pace(intRowIndex) = row.Pace
            Next

            ' Any zoom left from an earlier result is undone so the new data is shown at full
            ' extent.
            Call GetChart().Page.Chart.Zoom.Undo()
            Call GetChart().Series(0).Add(Times, Distance) ' Distance
            Call GetChart().Series(1).Add(Times, Speed) ' Speed
            Call GetChart().Series(2).Add(Times, Elevation) 'Elevation
            Call GetChart().Series(3).Add(Times, HR) 'HR
            Call GetChart().Series(4).Add(Times, Pace) 'Pace
            Call GetChart().Series(5).Add(Times, Mets) 'Mets
            Call GetChart().Series(6).Add(Times, WorkPerHour) 'Work

            ' The right axis starts at -6 when any elevation value is negative, and at 0
            ' otherwise.
            If GetChart().Series(2).MinYValue < 0 Then
                GetChart().Axes.Right.Minimum = -6
            Else
                GetChart().Axes.Right.Minimum = 0
            End If

            ' Each series is shown or hidden to match its check box, so a newly loaded result
            ' keeps the user's current choice of visible lines.
            If GetShowDistanceCheck().Checked = False Then
                GetChart().Series(0).Visible = False
            Else
                GetChart().Series(0).Visible = True
            End If
            If GetShowSpeedCheck().Checked = False Then
                GetChart().Series(1).Visible = False
            Else
                GetChart().Series(1).Visible = True
            End If
            If GetShowElevationCheck().Checked = False Then
                GetChart().Series(2).Visible = False
            Else
                GetChart().Series(2).Visible = True
            End If
            If GetShowHeartRateCheck().Checked = False Then
                GetChart().Series(3).Visible = False
            Else
                GetChart().Series(3).Visible = True
            End If
            If GetShowPaceCheck().Checked = False Then
                GetChart().Series(4).Visible = False
            Else
                GetChart().Series(4).Visible = True
            End If
            If GetShowMetsCheck().Checked = False Then
                GetChart().Series(5).Visible = False
            Else
                GetChart().Series(5).Visible = True
            End If
            If GetShowWorkCheck().Checked = False Then
                GetChart().Series(6).Visible = False
            Else
                GetChart().Series(6).Visible = True
            End If
            GetChart().Refresh()
            ' Summary fields are written only when the sessions table holds a row for this result
            ' ID; otherwise the method ends once the chart is drawn.
            If GetDatasetSource().GetSessionsTable().FindByResultID(CInt(e.Argument.ToString)) Is Nothing Then
                Exit Sub
            Else
                Dim rowResults As PerformanceTrainerProDBDataSet.ResultsRow = GetDatasetSource().GetSessionsTable().FindByResultID(CInt(e.Argument.ToString))

                ' Averages are taken from the chart's own Y values (Total / Count), not from the
                ' readings table, so they cover exactly the points just plotted. Heart rate and
                ' work use the fixed "#0.00" format; the other averages use gcstrDoubleFormat.
                rowResults.AverageSpeed = Format(GetChart().Series(1).YValues.Total / GetChart().Series(1).YValues.Count, gcstrDoubleFormat)
                rowResults.AverageElevation = Format(GetChart().Series(2).YValues.Total / GetChart().Series(2).YValues.Count, gcstrDoubleFormat)
                rowResults.AverageHeartRate = Format(GetChart().Series(3).YValues.Total / GetChart().Series(3).YValues.Count, "#0.00")
                rowResults.AveragePace = Format(GetChart().Series(4).YValues.Total / GetChart().Series(4).YValues.Count, gcstrDoubleFormat)
                rowResults.AverageMets = Format(GetChart().Series(5).YValues.Total / GetChart().Series(5).YValues.Count, gcstrDoubleFormat)
                rowResults.AverageWork = Format(GetChart().Series(6).YValues.Total / GetChart().Series(6).YValues.Count, "#0.00")

                rowResults.PeakSpeed = Format(GetChart().Series(1).YValues.Maximum, gcstrDoubleFormat)
                ' The peak time is the X of the first point whose Y equals the maximum, because
                ' IndexOf returns the first match. For example, speeds 3, 5, 5 at times 0, 1, 2
                ' give PeakSpeed 5 and PeakSpeedTime 1.
                rowResults.PeakSpeedTime = Format(GetChart().Series(1).Item(GetChart().Series(1).YValues.IndexOf(GetChart().Series(1).YValues.Maximum)).X, gcstrDoubleFormat)
                rowResults.PeakElevation = Format(GetChart().Series(2).YValues.Maximum, gcstrDoubleFormat)
                rowResults.PeakElevationTime = Format(GetChart().Series(2).Item(GetChart().Series(2).YValues.IndexOf(GetChart().Series(2).YValues.Maximum)).X, gcstrDoubleFormat)
                ' PeakHeartRate is assigned the raw maximum with no Format call, unlike the other
                ' peaks.
                rowResults.PeakHeartRate = GetChart().Series(3).YValues.Maximum
                rowResults.PeakHeartRateTime = Format(GetChart().Series(3).Item(GetChart().Series(3).YValues.IndexOf(GetChart().Series(3).YValues.Maximum)).X, gcstrDoubleFormat)
                rowResults.PeakPace = Format(GetChart().Series(4).YValues.Maximum, gcstrDoubleFormat)
                rowResults.PeakPaceTime = Format(GetChart().Series(4).Item(GetChart().Series(4).YValues.IndexOf(GetChart().Series(4).YValues.Maximum)).X, gcstrDoubleFormat)
                rowResults.PeakMets = Format(GetChart().Series(5).YValues.Maximum, gcstrDoubleFormat)
                rowResults.PeakMetsTime = Format(GetChart().Series(5).Item(GetChart().Series(5).YValues.IndexOf(GetChart().Series(5).YValues.Maximum)).X, gcstrDoubleFormat)
                rowResults.PeakWork = Format(GetChart().Series(6).YValues.Maximum, gcstrDoubleFormat)
                rowResults.PeakWorkTime = Format(GetChart().Series(6).Item(GetChart().Series(6).YValues.IndexOf(GetChart().Series(6).YValues.Maximum)).X, gcstrDoubleFormat)
                ' Pending edits are committed to the sessions table before the adapter writes it.
                ' AcceptChanges comes after Update, because calling it first would clear the row
                ' states and leave nothing to save.
                GetScanSource().EndEdit()
                Call GetResultsTableAdapter().Update(GetDatasetSource().GetSessionsTable())
                Call GetDatasetSource().GetSessionsTable().AcceptChanges()
            End If
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    Private Sub CloseProgressAfterLoad(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            ' This runs on the UI thread after the load has finished, successfully or not, since
            ' the DoWork method catches its own errors.
            My.Forms.SplashForm.Close()
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the readings of a result to a CSV file.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ExportResultsWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable
        Dim dtrowResults As PerformanceTrainerProDBDataSet.DataResultsRow
        Dim resultId As Integer

        Try
            ' An empty result means success, which the completion method checks before showing a
            ' message.
            e.Result = String.Empty

            ' Load the results data
            resultId = CInt(e.Argument)
            Call GetThresholdSource().FillByResultID(readings, resultId)
            readings.DefaultView.Sort = readings.DumbKeyColumn.ColumnName

            ' Clear the data arrays
            _sampleTimes = Nothing
            _distances = Nothing
            _speeds = Nothing
            _elevations2 = Nothing
            _mets = Nothing
            _workPerHour = Nothing
            _heartRate = Nothing
            _pace = Nothing

            ' Create new data arrays
            ReDim _sampleTimes(0 To readings.Rows.Count - 1)
            ReDim _distances(0 To readings.Rows.Count - 1)
            ReDim _speeds(0 To readings.Rows.Count - 1)
            ReDim _elevations2(0 To readings.Rows.Count - 1)
            ReDim _mets(0 To readings.Rows.Count - 1)
            ReDim _workPerHour(0 To readings.Rows.Count - 1)
            ReDim _heartRate(0 To readings.Rows.Count - 1)
            ReDim _pace(0 To readings.Rows.Count - 1)

            ' Write the readings to the export file
            Dim objStreamWriter As System.IO.StreamWriter = Nothing
            Try
                ' Passing False for append replaces any existing file at the chosen path. Text is
                ' written in the system's default encoding.
                objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter(GetExportDialog().FileName, False, System.Text.Encoding.Default)

                ' Write column headers
                objStreamWriter.WriteLine("Time:,Distance (Miles),Speed (MPH),METs,Vertical Distance (Feet),Work,Elevation,Pace,Work Per Hour,Heart Rate")

                Dim intLoop As Integer
                ' Numbers are written with a decimal point whatever the culture, since a comma
                ' separates the fields.
                Dim inv As IFormatProvider = System.Globalization.CultureInfo.InvariantCulture
                For intLoop = 0 To readings.Rows.Count - 1
                    dtrowResults = CType(readings.DefaultView.Item(intLoop).Row, PerformanceTrainerProDBDataSet.DataResultsRow)
                    objStreamWriter.WriteLine(dtrowResults.Time.ToString(inv) & "," & dtrowResults.Distance.ToString(inv) & "," & dtrowResults.Speed.ToString(inv) & "," & _
                                                                  dtrowResults.METs.ToString(inv) & "," & dtrowResults.VertDist.ToString(inv) & "," & dtrowResults.Work.ToString(inv) & "," & dtrowResults.Elevation.ToString(inv) & "," & _
                                                                  dtrowResults.Pace.ToString(inv) & "," & dtrowResults.WorkPerHour.ToString(inv) & "," & dtrowResults.HeartRate.ToString(inv))
                Next
                objStreamWriter.Close()
            Catch ex As System.IO.IOException
                ' A file error returns its message for display without being logged. Any other
                ' error is logged by the outer Catch and also returned.
                e.Result = ex.Message
            Finally
                ' On success the writer is already closed, and closing it again has no effect.
                ' This line matters when a write throws partway through the file.
                If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
            End Try
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
            e.Result = ex.Message
        End Try
    End Sub

    Private Sub ShowExportError(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            My.Forms.SplashForm.Close()

            ' Because the DoWork method catches everything and sets e.Result to a string, reading
            ' e.Result here does not throw. Any non-empty text is shown as a warning.
            If e.Result <> String.Empty Then
                MsgBox(e.Result, MsgBoxStyle.Exclamation, AppException)
            End If
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the data arrays with the readings of a result.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrepareChartArrays(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Unlike LoadChartDataWork, nothing here is marshalled to the UI thread; it only fills the
        ' form's arrays for later use.
        Dim resultId As Integer
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable
        Dim dtrowResults As PerformanceTrainerProDBDataSet.DataResultsRow

        Try
            ' Load the results data
            resultId = CInt(e.Argument)
            Call GetThresholdSource().FillByResultID(readings, resultId)
            readings.DefaultView.Sort = readings.DumbKeyColumn.ColumnName

            _sampleTimes = Nothing
            _distances = Nothing
            _speeds = Nothing
            _elevations2 = Nothing
            _heartRate = Nothing
            _pace = Nothing
            _mets = Nothing
            _workPerHour = Nothing

            ' Every array gets one slot per reading, so an index is valid in all of them. A result
            ' with no readings leaves every array empty.
            ReDim _sampleTimes(0 To readings.Rows.Count - 1)
            ReDim _distances(0 To readings.Rows.Count - 1)
            ReDim _speeds(0 To readings.Rows.Count - 1)
            ReDim _elevations2(0 To readings.Rows.Count - 1)
            ReDim _mets(0 To readings.Rows.Count - 1)
            ReDim _workPerHour(0 To readings.Rows.Count - 1)
            ReDim _heartRate(0 To readings.Rows.Count - 1)
            ReDim _pace(0 To readings.Rows.Count - 1)

            Dim intLoop As Integer
            For intLoop = 0 To readings.Rows.Count - 1
                dtrowResults = CType(readings.DefaultView.Item(intLoop).Row, PerformanceTrainerProDBDataSet.DataResultsRow)
                ' The same scaling and rounding as LoadChartDataWork, so these arrays match what
                ' that method plots for the same result.
                _sampleTimes(intLoop) = CType(dtrowResults.Time * 0.01666, Single)
                _distances(intLoop) = CType(Format(dtrowResults.Distance, gcstrDoubleFormat), Double)
                _speeds(intLoop) = dtrowResults.Speed
                _elevations2(intLoop) = dtrowResults.Elevation
                _heartRate(intLoop) = dtrowResults.HeartRate
                _pace(intLoop) = dtrowResults.Pace
                _mets(intLoop) = dtrowResults.METs
                _workPerHour(intLoop) = dtrowResults.WorkPerHour
            Next
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the progress form when the data arrays are ready.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseProgressAfterPrepare(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Try
            ' Closing is the only step, so the progress form goes away even if preparing the
            ' arrays logged an error.
            My.Forms.SplashForm.Close()
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the result of the active tree node from the database.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DeleteSelectedResult(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' The tree's active node key is used as the result ID. If no row has that ID,
            ' FindByResultID returns Nothing, the call throws, and the error is only logged, so
            ' nothing is deleted.
            Call GetDatasetSource().GetSessionsTable().FindByResultID(CInt(GetResultsTree().ActiveNode.DataKey)).Delete()
            GetScanSource().EndEdit()
            ' The sessions table is saved first and the readings table second; AcceptChanges then
            ' marks the whole dataset as unchanged.
            Call GetResultsTableAdapter().Update(GetDatasetSource().GetSessionsTable())
            Call GetThresholdSource().Update(GetDatasetSource().GetDataResultsTable())
            Call GetDatasetSource().AcceptChanges()

        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the progress form when the delete operation has finished.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseProgressAfterDelete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        Try
            ' Runs once the delete work has finished, whether it succeeded or only logged an
            ' error.
            My.Forms.SplashForm.Close()
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the sessions table and the edited readings held in _resultsTable. On any save error,
    ''' the message is put in e.Result for ResetAfterSave to show.
    ''' </summary>
    Private Sub SaveEditedResults(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Try
            ' Save all changes
            Try
                GetScanSource().EndEdit()
                Call GetResultsTableAdapter().Update(GetDatasetSource().GetSessionsTable())
                Call GetThresholdSource().Update(_resultsTable)
                Call GetDatasetSource().AcceptChanges()

                ' _resultsTable is replaced with an empty table after both a successful and a
                ' failed save, so edits are never sent twice.
                _resultsTable = Nothing
                _resultsTable = New PerformanceTrainerProDBDataSet.DataResultsDataTable()
            Catch ex As Exception
                Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
                e.Result = ex.Message
                _resultsTable = Nothing
                _resultsTable = New PerformanceTrainerProDBDataSet.DataResultsDataTable()
            End Try

        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try


    End Sub

    Private Sub ResetAfterSave(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try

            ' Reload the result nodes and clear the selection.
            Call LoadResultNodes()
            _results = Nothing
            Call ClearResultTables()

            ' Hide progress
            My.Forms.SplashForm.Close()
            ' A failed save is told, as the export tells its error.
            If e.Result IsNot Nothing Then MsgBox(e.Result, MsgBoxStyle.Exclamation, AppException)

        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)

        End Try

    End Sub

    Private Sub DeleteAllResults(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' The edit table and the current result are reset before any deletion, so they are
            ' cleared even if a later step throws.
            _resultsTable = Nothing
            _resultsTable = New PerformanceTrainerProDBDataSet.DataResultsDataTable()
            _currentResult = Nothing

            ' _columnIndex is used as the ResultID of the row to delete; a missing row throws and
            ' skips every step below, including the database update.
            Call GetDatasetSource().GetSessionsTable().FindByResultID(_columnIndex).Delete()

            ' Rows listed in _results are deleted too, looked up by their ResultTables value, but
            ' only while the track-data box is checked. With _results set to Nothing, the loop
            ' throws and the error is only logged.
            If GetShowTrackDataCheck().Checked Then
                Dim row As PerformanceTrainerProDBDataSet.ResultsRow
                For Each row In _results
                    Call GetDatasetSource().GetSessionsTable().FindByResultID(row.ResultTables).Delete()
                Next
            End If

            _results = Nothing

            ' Update runs before AcceptChanges, so the deletions reach the database before the
            ' dataset stops tracking them.
            Call GetResultsTableAdapter().Update(GetDatasetSource().GetSessionsTable())
            Call GetDatasetSource().AcceptChanges()

            Call ClearResultTables()

        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub

    Private Sub CloseProgressAfterDeleteAll(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            ' Closing the progress form is the only step; errors from the deletion were already
            ' logged by DeleteAllResults.
            My.Forms.SplashForm.Close()
        Catch ex As Exception
            Call Logger.WriteLogEntry(ex.Message, ex.StackTrace, AppException)
        End Try
    End Sub
End Class
