' Loads a stored workout's stages into per-stage arrays and draws them on a chart as a stepped
' speed and elevation profile, and builds and renders reports for a finished result. ShowWorkout
' fills the shared arrays _intervalSeconds and _intervalDistances, which SumTimeUpTo and
' SumDistanceUpTo then read to place each step's right-hand edge, so those arrays must be filled
' before either helper is called. On the report side, ExportReport calls UpdateReportFromResult,
' which fills the single report row, runs the background worker behind a modal progress form and
' then calls PrepareReport. PrepareReport picks the report template and, when splits are on, calls
' FillSplitValues. Every routine here catches its own exceptions and logs them instead of passing
' them up.
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting.WinForms

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Report and Multi-Report Generation Routines"
    ''' <summary>
    ''' Renders Graph
    ''' </summary>
    ''' <param name="dr">Workouts data row</param>
    Private Sub ShowWorkout(dr As PerformanceTrainerProDBDataSet.WorkoutsRow)
        Try
            ' The gauges are reset and the tabs switched before the null check, so the view
            ' changes even when no workout row is given.
            ResetGauges()
            If GetMainTabControl().ActiveTab.Key <> StringResolver.ResolveString(-1776999716) Then GetExplorerBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()
            GetDetailTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
            GetMainTabControl().Tabs(StringResolver.ResolveString(-1776999716)).Selected = True
            If dr Is Nothing Then Return
            GetStatusBar().Panels("Workout").Text = "Workout: " & dr.WorkoutName
            Dim j As Integer = 0
            Dim k As Integer = 0
            ' _isLoaded picks the x axis for the rest of this method: elapsed time for interval
            ' programs and distance for "Steady State" programs.
            If dr.ProgramType = "Steady State" Then
                _isLoaded = False
            Else
                _isLoaded = True
            End If
            Dim dv As DataView = LoadStagesView(dr.WorkoutsID)
            ' A stages view with no rows makes dv(0) below throw, and the Catch at the end only
            ' logs it.
            If dv Is Nothing Then Return
            _workoutDescription = dr.Description
            _intervalSeconds = Nothing
            _intervalSpeeds = Nothing
            _inclineProfile = Nothing
            _intervalDistances = Nothing
            Dim splt(dv.Count - 1) As Integer
            ReDim _intervalSeconds(dv.Count - 1)
            ReDim _intervalSpeeds(dv.Count - 1)
            ReDim _inclineProfile(dv.Count - 1)
            ReDim _intervalDistances(dv.Count - 1)
            ' Each value goes through Format and back through CDbl to round it: time and speed to
            ' two decimals, and distance to a whole number, so 12.6 becomes 13.
            For j = 0 To dv.Count - 1
                Dim drg As DataRow = dv(j).Row
                _intervalSeconds(j) = CDbl(Format(CType(drg, PerformanceTrainerProDBDataSet.StagesRow).lngTime, "###0.##"))
                _intervalSpeeds(j) = CDbl(Format(CType(drg, PerformanceTrainerProDBDataSet.StagesRow).sngSpeed, "###0.00"))
                _inclineProfile(j) = CDbl(Format(CType(drg, PerformanceTrainerProDBDataSet.StagesRow).sngElevation, "###0.00"))
                _intervalDistances(j) = CDbl(Format(CSng(CType(drg, PerformanceTrainerProDBDataSet.StagesRow).sngDistance), "#####"))
                splt(j) = j + 1
            Next
            Dim row As PerformanceTrainerProDBDataSet.StagesRow = CType(dv(0).Row, PerformanceTrainerProDBDataSet.StagesRow)
            ' The auxiliary labels start at the first stage's target, shown as a clock time for
            ' time-based programs and as a distance otherwise.
            If _isLoaded = True Then
                GetAuxCaptionLabel().Text = FormatSecondsAsTime(CSng(row.lngTime))
                GetAuxValueLabel().Text = GetAuxCaptionLabel().Text
                GetHintLabel().Text = "HH:MM:SS:FF"
            Else
                GetAuxCaptionLabel().Text = row.sngDistance
                GetAuxValueLabel().Text = GetAuxCaptionLabel().Text
                GetHintLabel().Text = "##.##"
            End If
            j = 0
            _minTime = 0
            ' The condition j - 1 < UBound is the same as j <= UBound, so every stage is summed;
            ' _minTime ends as the total seconds of the workout.
            Do While j - 1 < UBound(_intervalSeconds)
                _minTime = _minTime + _intervalSeconds(j)
                j = j + 1
            Loop
            j = 0
            _totalDistance = 0
            ' The running distance total is rounded to a whole number after each stage is added,
            ' which matches the rounding in SumDistanceUpTo.
            Do While j - 1 < UBound(_intervalDistances)
                _totalDistance = CDbl(Format(CDbl(_totalDistance + _intervalDistances(j)), "#####"))
                j = j + 1
            Loop
            ' Each stage needs two chart points, one where it starts and one where it ends, so the
            ' arrays have upper bound 2n-1 for n stages.
            Dim xvalue((dv.Count - 1) * 2 + 1) As Integer
            Dim xvalueD((dv.Count - 1) * 2 + 1) As Double
            Dim xvalueD2((dv.Count - 1) * 2 + 1) As Double
            Dim ydata((dv.Count - 1) * 2 + 1) As Double
            Dim ydata2((dv.Count - 1) * 2 + 1) As Double
            j = 0
            If _isLoaded = True Then
                GetPrimaryChart2().Chart.Axes.Bottom.Title.Text = "Time"
                GetPrimaryChart2().Chart.Axes.Bottom.Increment = 0.25
                GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = "##00.0"
                xvalueD(j) = 0
            Else
                GetPrimaryChart2().Chart.Axes.Bottom.Title.Text = "Distance"
                If Settings.Mode = "Steady State" Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 0.001
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = "###0.###"
                ElseIf Settings.Mode = "Steady State" Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 1
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = "##00.0"
                ElseIf Settings.Mode = "Split Mode" Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 0.001
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = "###0.###"
                ElseIf Settings.Mode = "Target Mode" Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 1
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = "##00.0"
                End If
                xvalueD2(j) = 0
            End If
            ' Point 0 sits at x = 0 and carries stage 0's speed and elevation, which is where the
            ' step profile begins.
            Dim drw As DataRow = dv(j).Row
            ydata(j) = CDbl(Format(CType(drw, PerformanceTrainerProDBDataSet.StagesRow).sngSpeed, "###0.00"))
            ydata2(j) = CDbl(Format(CType(drw, PerformanceTrainerProDBDataSet.StagesRow).sngElevation, "###0.00"))
            ' Every pass handles one stage k. When j > 1 it first adds a start point that copies
            ' the previous end's x with this stage's y values, and then it adds an end point at
            ' the cumulative time or distance. For stages of 120 s and 180 s at speeds a and b,
            ' the time x values are 0, 2, 2, 5 minutes and the y values are a, a, b, b.
            For Each drv As DataRowView In dv
                If j > 1 Then
                    If System.Math.Abs(j) Mod 2 = 0 Then
                        If _isLoaded = True Then
                            xvalueD(j) = xvalueD(j - 1)
                        Else
                            xvalueD2(j) = xvalueD2(j - 1)
                        End If
                        ydata(j) = CDbl(Format(CType(drv.Row, PerformanceTrainerProDBDataSet.StagesRow).sngSpeed, "###0.00"))
                        ydata2(j) = CDbl(Format(CType(drv.Row, PerformanceTrainerProDBDataSet.StagesRow).sngElevation, "###0.00"))
                        xvalue(j) = k + 1
                    Else
                        If _isLoaded = True Then
                            xvalueD(j) = SumTimeUpTo(k + 1)
                        Else
                            xvalueD2(j) = SumDistanceUpTo(k + 1)
                        End If
                        ydata(j) = CDbl(Format(CType(drv.Row, PerformanceTrainerProDBDataSet.StagesRow).sngSpeed, "###0.00"))
                        ydata2(j) = CDbl(Format(CType(drv.Row, PerformanceTrainerProDBDataSet.StagesRow).sngElevation, "###0.00"))
                        xvalue(j) = k + 1
                    End If
                End If
                j = j + 1
                If _isLoaded = True Then
                    xvalueD(j) = SumTimeUpTo(k + 1)
                Else
                    xvalueD2(j) = SumDistanceUpTo(k + 1)
                End If
                ydata(j) = CDbl(Format(CType(drv.Row, PerformanceTrainerProDBDataSet.StagesRow).sngSpeed, "###0.00"))
                ydata2(j) = CDbl(Format(CType(drv.Row, PerformanceTrainerProDBDataSet.StagesRow).sngElevation, "###0.00"))
                xvalue(j) = k + 1
                j = j + 1
                k = k + 1
            Next

            ' The chart is cleared only when it already holds points, so a workout loaded earlier
            ' does not stay under the new one.
            If GetPrimaryChart2() Is Nothing Then Return
            If GetPrimaryChart2().Series(0).Count <> 0 Then
                GetPrimaryChart2().Series(0).Clear()
                GetPrimaryChart2().Series(1).Clear()
                GetPrimaryChart2().Series(2).Clear()
            End If
            If _isLoaded = True Then
                GetPrimaryChart2().Series(0).Add(xvalueD, ydata)
                GetPrimaryChart2().Series(1).Add(xvalueD, ydata2)
            Else
                GetPrimaryChart2().Series(0).Add(xvalueD2, ydata)
                GetPrimaryChart2().Series(1).Add(xvalueD2, ydata2)
            End If
            ' A negative elevation anywhere in the profile drops the left axis to -10, so points
            ' below zero remain visible.
            If GetPrimaryChart2().Series(1).MinYValue < 0 Then
                GetPrimaryChart2().Chart.Axes.Left.Minimum = -10
            Else : GetPrimaryChart2().Chart.Axes.Left.Minimum = 0
            End If
            GetPrimaryChart2().Refresh()
            GetLiveChart().Refresh()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, "MainForm.vb")
        End Try
    End Sub

    ''' <summary>
    ''' Time for graph
    ''' </summary>
    ''' <param name="xpos">x position</param>
    ''' <returns>totaled values divided by 60</returns>
    Private Function SumTimeUpTo(xpos As Integer) As Double
        ' Adds up the first xpos stage durations and divides each by 60, so the result is in
        ' minutes. For example, xpos = 2 with 120 s and 180 s gives 5. An index past the array
        ' throws, which is logged, and the function returns 0.
        Dim lntt As Double = 0
        Dim i As Integer = 0
        Try
            For i = 0 To xpos - 1
                lntt = lntt + (_intervalSeconds(i) / 60)
            Next
            Return lntt
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, "MainForm.vb")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Distance for graph
    ''' </summary>
    ''' <param name="xpos">x position</param>
    ''' <returns>totaled distance rounded off to whole numbers</returns>
    Private Function SumDistanceUpTo(xpos As Integer) As Double
        ' Adds up the first xpos stage distances and rounds the running total to a whole number
        ' after every addition. An index past the array returns 0 after logging.
        Dim lntt As Double = 0
        Dim i As Integer = 0
        Try
            For i = 0 To xpos - 1
                lntt = CDbl(Format(CDbl(lntt + (_intervalDistances(i))), "#####"))
            Next
            Return lntt
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, "MainForm.vb")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Exports Graph to file
    ''' </summary>
    Private Sub ExportReport()
        Try
            ' The viewer stays hidden while the report row is rebuilt and the chart image is
            ' written, and it is shown and refreshed only after both are done.
            GetDetailTabControl().Cursor = Cursors.WaitCursor
            GetReportViewer().Visible = False
            GetDetailTabControl().Tabs.Item(StringResolver.ResolveString(-1776961930)).Visible = True
            GetDetailTabControl().Tabs.Item(StringResolver.ResolveString(-1776961930)).Selected = True
            GetExplorerBar().Groups(StringResolver.ResolveString(-1776961930)).Visible = True
            AppContext.Forms.ProgressForm.GetStatusLabel().Text = "Building Report"
            ' The report is built for whichever result node is active in the results tree.
            UpdateReportFromResult(CType(GetResultsTree().ActiveNode.DataKey, Integer))
            ' The chart is saved in colour as a 785 by 314 PNG named graph.PNG in the application
            ' directory; PrepareReport turns on external images for the local report.
            GetChart().Export.Image.PNG.GrayScale = False
            CType(GetChart().Export.Image.PNG, Steema.TeeChart.Export.ImageExportFormat).Width = 785
            CType(GetChart().Export.Image.PNG, Steema.TeeChart.Export.ImageExportFormat).Height = 314
            CType(GetChart().Export.Image.PNG, Steema.TeeChart.Export.ImageExportFormat).Save(My.Application.Info.DirectoryPath & "\graph.PNG")
            GetReportViewer().Visible = True
            GetReportViewer().RefreshReport()
            GetDetailTabControl().Cursor = Cursors.Default
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, "MainForm.vb")
        End Try
    End Sub

    ''' <summary>
    ''' Builds report from selected workout results
    ''' </summary>
    ''' <param name="ID">row id</param>
    Private Sub UpdateReportFromResult(ID As Integer)
        Try
            ' An ID with no matching result leaves the report row unchanged.
            Dim rr As PerformanceTrainerProDBDataSet.ResultsRow = GetDatasetSource().GetSessionsTable().FindByResultID(ID)
            If rr Is Nothing Then Return
            ' The report uses only one row, the first row of the table's default view, and each
            ' call overwrites it.
            Dim rw As PerformanceTrainerProDBDataSet.ReportsRow = GetDatasetSource().GetExercisesTable().DefaultView(0).Row
            rw.UserName = rr.UserName
            rw.CustomName = rr.CustomName
            rw.DateTimeCompleted = rr.DateTimeCompleted
            rw.TimeTotal = FormatSecondsAsTime(CSng(rr.TimeTotal))
            rw.DistanceTotal = rr.DistanceTotal & " " & rr.DistanceUnits
            rw.WorkTotal = rr.WorkTotal & " " & rr.WorkUnits
            rw.Notes = rr.Notes
            GetTitleLabel2().Text = rr.DistanceUnits
            ' ShowDialog blocks here until the progress form closes, so PrepareReport and the
            ' averages and peaks below run only after that.
            GetReportWorker().RunWorkerAsync(ID)
            AppContext.Forms.ProgressForm.ShowDialog()
            PrepareReport()
            ' Each average and peak is stored as text with its units or "At" time added, so the
            ' report shows ready-made strings.
            rw.AverageHeartRate = rr.AverageHeartRate & " " & "BPM"
            rw.AverageSpeed = rr.AverageSpeed & " " & rr.SpeedUnits
            rw.AverageElevation = rr.AverageElevation & " " & "Feet"
            rw.AverageWork = rr.AverageWork & " " & rr.WorkUnits & " " & "Calories"
            rw.AveragePace = rr.AveragePace & " " & rr.PaceUnits
            rw.AverageMets = rr.AverageMets & " " & "METs"
            rw.PeakHeartRate = rr.PeakHeartRate & " " & "At" & " " & rr.PeakHeartRateTime
            rw.PeakSpeed = rr.PeakSpeed & " " & "At" & " " & rr.PeakSpeedTime
            rw.PeakElevation = rr.PeakElevation & " " & "At" & " " & rr.PeakElevationTime
            rw.PeakPace = rr.PeakPace & " " & "At" & " " & rr.PeakPaceTime
            rw.PeakMets = rr.PeakMets & " " & "At" & " " & rr.PeakMetsTime
            rw.PeakWork = rr.PeakWork & " " & "At" & " " & rr.PeakWorkTime
            ' The edit is ended and the table passed to Update before AcceptChanges, so the rows
            ' still carry their modified state when Update receives them.
            GetSettingsSource().EndEdit()
            GetChannelSettingsSource().Update(GetDatasetSource().GetExercisesTable())
            GetDatasetSource().GetExercisesTable().AcceptChanges()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, "MainForm.vb")
        End Try
    End Sub

    ''' <summary>
    ''' Prepares report for rendering
    ''' </summary>
    Private Sub PrepareReport()
        Try
            ' Reset gives the viewer a fresh local report, so the data source added below does not
            ' pile up across calls.
            GetReportViewer().Reset()
            If GetSplitsCheckEditor().Checked = True Then
                ' ReportPath is cleared so that the embedded resource picks the template. The
                ' splits check box chooses between the workout template, which also gets split
                ' values, and the target template.
                GetReportViewer().LocalReport.ReportPath = String.Empty
                GetReportViewer().LocalReport.ReportEmbeddedResource = "TTLPReports.rpt_Workout.rdlc"
            Else
                GetReportViewer().LocalReport.ReportPath = String.Empty
                GetReportViewer().LocalReport.ReportEmbeddedResource = "TTLPReports.rpt_Target.rdlc"
            End If
            GetReportViewer().LocalReport.EnableExternalImages = True
            ' The data source name has to match the dataset name that the RDLC template expects,
            ' or the report cannot bind its fields.
            _reportDataSource.Name = "ReportsDataSource"
            _reportDataSource.Value = GetSettingsSource()
            GetReportViewer().LocalReport.DataSources.Add(_reportDataSource)
            If GetSplitsCheckEditor().Checked = True Then
                FillSplitValues()
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, "MainForm.vb")
        End Try
    End Sub

    ''' <summary>
    ''' Formats splits to report
    ''' </summary>
    Private Sub FillSplitValues()
        Dim rr As PerformanceTrainerProDBDataSet.ReportsRow = GetDatasetSource().GetExercisesTable().Item(0)
        ' Slots 1 to 10 hold up to ten splits, and slot 0 is left unused. A split that is never
        ' reached stays 0 and is formatted as such.
        Dim ServiceInfo(10) As Double
        Dim ServiceNum(10) As Double
        Dim currnum As Integer = 1
        Dim cpos As Double = 0
        Try
            ' cpos is the next threshold, which starts at one split interval. When a point's Y
            ' value reaches it, that point's X and Y go into the next slot, and the threshold
            ' moves to interval times the new slot number. With an interval of 1 and Y values 0.4,
            ' 1.1, 1.5 and 2.2, slot 1 gets the point at 1.1 and slot 2 gets the point at 2.2.
            cpos = CDbl(GetSplitIntervalEditor().Value)
            For i As Integer = 0 To GetChart().Series(0).Count - 1
                ' An interval of 0 records nothing, so every split field gets zero.
                If GetSplitIntervalEditor().Value <> 0 Then
                    If GetChart().Series(0).YValues(i) >= cpos And currnum <= 10 Then
                        ServiceInfo(currnum) = GetChart().Series(0).XValues.Item(i)
                        ServiceNum(currnum) = GetChart().Series(0).YValues.Item(i)
                        currnum = currnum + 1
                        cpos = GetSplitIntervalEditor().Value * currnum
                    End If
                End If
            Next
            ' SplitData holds the X value of each split point and SplitName holds the Y value that
            ' crossed the threshold, formatted differently.
            rr.SplitData1 = Format(ServiceInfo(1), "###0.00")
            rr.SplitData2 = Format(ServiceInfo(2), "###0.00")
            rr.SplitData3 = Format(ServiceInfo(3), "###0.00")
            rr.SplitData4 = Format(ServiceInfo(4), "###0.00")
            rr.SplitData5 = Format(ServiceInfo(5), "###0.00")
            rr.SplitData6 = Format(ServiceInfo(6), "###0.00")
            rr.SplitData7 = Format(ServiceInfo(7), "###0.00")
            rr.SplitData8 = Format(ServiceInfo(8), "###0.00")
            rr.SplitData9 = Format(ServiceInfo(9), "###0.00")
            rr.SplitData10 = Format(ServiceInfo(10), "###0.00")
            rr.SplitName1 = Format(ServiceNum(1), "##00.0")
            rr.SplitName2 = Format(ServiceNum(2), "##00.0")
            rr.SplitName3 = Format(ServiceNum(3), "##00.0")
            rr.SplitName4 = Format(ServiceNum(4), "##00.0")
            rr.SplitName5 = Format(ServiceNum(5), "##00.0")
            rr.SplitName6 = Format(ServiceNum(6), "##00.0")
            rr.SplitName7 = Format(ServiceNum(7), "##00.0")
            rr.SplitName8 = Format(ServiceNum(8), "##00.0")
            rr.SplitName9 = Format(ServiceNum(9), "##00.0")
            rr.SplitName10 = Format(ServiceNum(10), "##00.0")
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, "MainForm.vb")
        End Try
    End Sub

    ''' <summary>
    ''' Renders report
    ''' </summary>
    ''' <param name="wkID">row id</param>
    Private Sub LoadWorkoutForTab(wkID As Integer)
        Try
            ' Both charts show a wait cursor while PlotResults runs for the active result node and
            ' the given workout, and the default cursor comes back after it.
            GetPrimaryChart().Cursor = Cursors.WaitCursor
            GetSecondaryChart().Cursor = Cursors.WaitCursor
            AppContext.Forms.ProgressForm.GetStatusLabel().Text = "Rendering Report!"
            GetDetailTabControl().Tabs.Item(StringResolver.ResolveString(-1777001176)).Visible = True
            GetDetailTabControl().Tabs.Item(StringResolver.ResolveString(-1777001176)).Selected = True
            GetExplorerBar().Groups(StringResolver.ResolveString(-1777001176)).Visible = True
            PlotResults(CType(GetResultsTree().ActiveNode.DataKey, Integer), wkID)
            GetPrimaryChart().Cursor = Cursors.Default
            GetSecondaryChart().Cursor = Cursors.Default
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, "MainForm.vb")
        End Try
    End Sub
#End Region
End Class
