Imports System.Reflection
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Xunit

''' <summary>
''' The jobs on stored results (report, charts and comparison, chart inspection, print the screen,
''' export, delete), run from the main window's tools and explorer items, on results stored the way
''' a session stores them: a Results row through the results adapter, then its DataResults readings.
''' </summary>
Public Class ResultJobsTests

    ''' <summary>Stores a result of user userId with one reading a minute, one per speed, and returns its key.</summary>
    Friend Shared Function StoreResult(form As MainForm, userId As Integer, name As String, ParamArray speeds() As Double) As Integer
        ' The form's own results table and adapter are used, so the row is both in what the window
        ' shows and in the database.
        Dim results As PerformanceTrainerProDBDataSet.ResultsDataTable = form.GetDatasetSource().GetSessionsTable()
        Dim result As PerformanceTrainerProDBDataSet.ResultsRow = results.NewResultsRow()
        ' ResultsID carries the owning user's id; the result's key is ResultTables.
        result.ResultsID = userId
        ' The seconds are the table's row count, so results stored one after another get distinct
        ' completion times (":0", ":1" and so on).
        result.DateTimeCompleted = "2024-05-01 10:00:" & results.Rows.Count
        result.CustomName = name
        result.UserName = "Ann Lee"
        result.Description = "Steady"
        result.Notes = "Easy"
        result.Weight = 61
        result.TargetHeartRate = 0
        ' Each reading is sixty seconds, so four speeds give "240".
        result.TimeTotal = CStr(60 * speeds.Length)
        result.DistanceTotal = "1.5"
        result.WorkTotal = "20"
        result.DistanceUnits = "Miles"
        result.PaceUnits = "Min/Mile"
        result.VertDistUnits = "Feet"
        result.SpeedUnits = "MPH"
        result.WorkUnits = "kcal"
        result.WeightUnits = "Lbs"
        result.SampPerSecUnit = "1"
        results.Rows.Add(result)
        ' After the update and AcceptChanges, ResultTables is read from the row. It serves as the
        ' readings' key and as the return value.
        form.GetResultsTableAdapter().Update(results)
        results.AcceptChanges()
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable()
        For i As Integer = 0 To speeds.Length - 1
            Dim reading As PerformanceTrainerProDBDataSet.DataResultsRow = readings.NewDataResultsRow()
            reading.DataResultsID = result.ResultTables
            reading.LoggedInUserID = userId
            ' Reading i falls at minute i + 1. For Morning's speeds 3, 4, 5, 4, the distances are
            ' 3, 8, 15, 16, the paces are 60 / speed (20 for speed 3) and the METs are 1.5 × speed
            ' (4.5). The first reading has work 0, work per hour 100 and heart rate 120.
            reading.Time = 60 * (i + 1)
            reading.Speed = speeds(i)
            reading.Distance = speeds(i) * (i + 1)
            reading.Elevation = i
            reading.VertDist = 0
            reading.Pace = 60 / speeds(i)
            reading.METs = speeds(i) * 1.5
            reading.Work = 10 * i
            reading.WorkPerHour = 100 + i
            reading.HeartRate = 120 + 5 * i
            readings.Rows.Add(reading)
        Next
        ' GetThresholdSource is the readings adapter, a RecordTableAdapter2, and it writes the
        ' added readings.
        form.GetThresholdSource().Update(readings)
        Return result.ResultTables
    End Function

    ''' <summary>Stores a user with the results Morning (speeds 3, 4, 5, 4) and Evening (5, 6, 6), rebuilds the users tree and opens the user's history.</summary>
    Friend Shared Function StoreUserWithTwoResults(form As MainForm) As UltraTreeNode()
        Dim users As PerformanceTrainerProDBDataSet.UsersDataTable = form.GetDatasetSource().GetUsersTable()
        Dim user As PerformanceTrainerProDBDataSet.UsersRow = users.NewUsersRow()
        ' Appending the row count keeps first names distinct when one test stores several users.
        user.FirstName = "Ann" & users.Rows.Count
        user.LastName = "Lee"
        users.Rows.Add(user)
        form.GetDeviceProfile().Update(users)
        ' UsersID is read from the row after the update and becomes the owner of both results.
        users.AcceptChanges()
        StoreResult(form, user.UsersID, "Morning", 3, 4, 5, 4)
        StoreResult(form, user.UsersID, "Evening", 5, 6, 6)
        ' Rebuilding the tree adds the new user. Its history node's key is the resolved prefix
        ' followed by the user id.
        form.LoadTreeNodes(Nothing)
        Dim history As UltraTreeNode = form.GetUsersTree().GetNodeByKey(StringResolver.ResolveString(-1776976889) & user.UsersID)
        ' Activating the history node loads its results.
        form.GetUsersTree().ActiveNode = history
        ' These are the history's child nodes, Morning first and Evening second, as the tests
        ' index them.
        Return history.Nodes.Cast(Of UltraTreeNode)().ToArray()
    End Function

    ''' <summary>Starts the main window; modal windows are answered once the result workers are done.</summary>
    Private Shared Function Start(answer As DialogResult) As MainForm
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' Answer and FillIn are shared by every test, so each test sets them at its start through
        ' Start.
        ProgramHarness.Answer = answer
        ' The harness timer calls FillIn before it sets the answer. Waiting here lets background
        ' result work finish before a modal window closes.
        ProgramHarness.FillIn = Sub(dialog) WaitForWorkers(form)
        Return form
    End Function

    Private Shared Sub WaitForWorkers(form As MainForm)
        ' DoEvents lets the workers' completion handlers run on this thread. The loop has no time
        ' limit, so a worker that stays busy holds the test.
        Do While form.LoadWorker.IsBusy OrElse form.ResultsWorker.IsBusy OrElse form.ExportWorker.IsBusy OrElse form.RedrawWorker.IsBusy
            Application.DoEvents()
        Loop
    End Sub

    Private Shared Sub Run(form As MainForm, handler As String, ParamArray args() As Object)
        ' The handler is private and found by its exact name. The arguments must match its
        ' parameters in number and type.
        GetType(MainForm).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, args)
        Application.DoEvents()
    End Sub

    Private Shared Sub ClickTool(form As MainForm, key As Integer)
        ' This calls HandleToolClick with the tool the toolbars manager holds under the resolved
        ' key, rather than clicking a ToolStrip item as ProgramHarness.ClickTool does.
        Run(form, "HandleToolClick", form.GetToolbarsManager(), New ToolClickEventArgs(form.GetToolbarsManager().Tools(StringResolver.ResolveString(key))))
    End Sub

    Private Shared Sub ClickItem(form As MainForm, bar As UltraExplorerBar, handler As String, group As Integer, item As Integer)
        Run(form, handler, bar, New ItemEventArgs(bar.Groups(StringResolver.ResolveString(group)).Items(StringResolver.ResolveString(item))))
    End Sub

    Private Shared Function YValues(chart As Steema.TeeChart.TChart, series As Integer) As Double()
        ' This returns the series' y values in point order. Series 1 of each chart holds the
        ' speeds, as the asserts below show.
        Return Enumerable.Range(0, chart.Series(series).Count).Select(Function(i) chart.Series(series).YValues(i)).ToArray()
    End Function

    <Fact>
    Public Sub ReportOfAResultFillsTheReportRowTheChartAndTheViewer()
        Dim form As MainForm = Start(DialogResult.OK)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        ' With Evening active, Morning is right-clicked: its menu's report is Morning's.
        form.GetUsersTree().ActiveNode = nodes(1)
        ' The report is chosen from Morning's context menu while Evening is active, so the report
        ' follows the clicked node, not the active one.
        ProgramHarness.RightClickNode(form.GetUsersTree(), nodes(0), -1776959453)

        Dim report As PerformanceTrainerProDBDataSet.ReportsRow = form.GetDatasetSource().GetExercisesTable()(0)
        Assert.Equal("Morning", report.CustomName)
        ' The average of 3, 4, 5 and 4 is 4.00. The peak 5 comes at minute 3, hence "5.00 At
        ' 3.00".
        Assert.Equal("4.00 MPH", report.AverageSpeed)
        Assert.Equal("5.00 At 3.00", report.PeakSpeed)
        Assert.Equal({3.0, 4, 5, 4}, YValues(form.GetChart(), 1))
        ' The chart image is written under the name the code builds (the report reads it by the same name).
        Assert.True(IO.File.Exists(Global.My.Application.Info.DirectoryPath & "\graph.PNG"))
        Assert.Equal("TTLPReports.rpt_Target.rdlc", form.GetReportViewer().LocalReport.ReportEmbeddedResource)
        Assert.Equal("ReportsDataSource", form.GetReportViewer().LocalReport.DataSources(0).Name)
        ' The viewer's first control shows the rendered average.
        Assert.Contains("4.00 MPH", form.GetReportViewer().Controls(0).Text)
        Assert.Equal(StringResolver.ResolveString(-1776961930), form.GetDetailTabControl().SelectedTab.Key)
    End Sub

    <Fact>
    Public Sub AnalysisOfAResultStoredAtALowerSampleRateAsksAboutTheUnits()
        ' Cancel is the answer the units dialog gets below.
        Dim form As MainForm = Start(DialogResult.Cancel)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        Dim result As PerformanceTrainerProDBDataSet.ResultsRow = form.GetDatasetSource().GetSessionsTable().FindByResultID(CInt(nodes(0).DataKey))
        ' The result's units are set to the window's, so only the sample rate can differ.
        result.PaceUnits = form.GetPaceUnitsCombo().Text
        result.VertDistUnits = form.GetVertDistUnitsCombo().Text
        result.DistanceUnits = form.GetDistanceUnitsCombo().Text
        result.SpeedUnits = form.GetSpeedUnitsCombo().Text
        result.WorkUnits = form.GetWorkUnitsCombo().Text
        result.WeightUnits = form.GetModeCombo().Text
        form.GetUserTree().ActiveNode = nodes(0)
        Dim editUnits = Function() CBool(GetType(MainForm).GetMethod("EditUnitSettings", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing))
        ' With equal rates no dialog opens and the analysis may go on.
        result.SampPerSecUnit = CStr(form.GetNumericEditor3().Value)
        Assert.True(editUnits())
        ' A lower stored rate is a mismatch too: the units dialog asks, and its Cancel stops the analysis.
        result.SampPerSecUnit = CStr(form.GetNumericEditor3().Value - 1)
        Assert.False(editUnits())
    End Sub

    <Fact>
    Public Sub ReportWithSplitsUsesTheWorkoutReportAndFillsTheSplitSlots()
        Dim form As MainForm = Start(DialogResult.OK)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        form.GetUsersTree().ActiveNode = nodes(0)
        ' The split options must be set before the report runs. The Finally turns splits off again
        ' because later tests share the main window.
        form.GetSplitsCheckEditor().Checked = True
        form.GetSplitIntervalEditor().Value = 5
        Try
            ClickTool(form, -1776959453)
        Finally
            form.GetSplitsCheckEditor().Checked = False
        End Try

        ' Distances 3, 8, 15, 16: 5 is first reached at minute 2, 10 at minute 3, 15 at minute 4.
        Dim report As PerformanceTrainerProDBDataSet.ReportsRow = form.GetDatasetSource().GetExercisesTable()(0)
        Assert.Equal("TTLPReports.rpt_Workout.rdlc", form.GetReportViewer().LocalReport.ReportEmbeddedResource)
        Assert.Equal("2.00", report.SplitData1)
        Assert.Equal("3.00", report.SplitData2)
        Assert.Equal("4.00", report.SplitData3)
        ' Morning's distance stops at 16, so the fourth split (20) is never reached and reads
        ' 0.00.
        Assert.Equal("0.00", report.SplitData4)
    End Sub

    <Fact>
    Public Sub ReportWithNoResultSelectedBuildsNothing()
        Dim form As MainForm = Start(DialogResult.OK)
        ' Clearing first means a count of 0 shows the report drew nothing, not a leftover chart.
        form.GetChart().Series(1).Clear()
        form.GetUsersTree().ActiveNode = Nothing
        ClickTool(form, -1776959453)
        Assert.Equal(0, form.GetChart().Series(1).Count)
    End Sub

    <Fact>
    Public Sub ViewingTwoResultsComparesThemAndEachSlotLoadsAlone()
        Dim form As MainForm = Start(DialogResult.OK)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        form.GetUsersTree().ActiveNode = nodes(0)
        ' Each selection of the view item loads the active result. The later one ends in the
        ' primary chart and the earlier one in the secondary.
        ClickItem(form, form.SecondaryExplorerBar, "OnExplorerItemSelected", -1776997704, -1776959428)
        form.GetUsersTree().ActiveNode = nodes(1)
        ClickItem(form, form.SecondaryExplorerBar, "OnExplorerItemSelected", -1776997704, -1776959428)

        Assert.Equal(StringResolver.ResolveString(-1777001176), form.GetDetailTabControl().SelectedTab.Key)
        Assert.Equal({5.0, 6, 6}, YValues(form.GetPrimaryChart(), 1))
        Assert.Equal({3.0, 4, 5, 4}, YValues(form.GetSecondaryChart(), 1))
        ' The label names the secondary chart's result.
        Assert.Equal(StringResolver.ResolveString(-1776979946) & "Morning", form.GetLabel11().Text)

        ' Slot 1 replaces only the primary chart, slot 2 only the secondary.
        form.GetUsersTree().ActiveNode = nodes(0)
        ' Each slot tool loads the active result into its own chart only.
        ClickTool(form, -1776992586)
        Assert.Equal({3.0, 4, 5, 4}, YValues(form.GetPrimaryChart(), 1))
        form.GetUsersTree().ActiveNode = nodes(1)
        ClickTool(form, -1776992604)
        Assert.Equal({5.0, 6, 6}, YValues(form.GetSecondaryChart(), 1))
        Assert.Equal({3.0, 4, 5, 4}, YValues(form.GetPrimaryChart(), 1))
    End Sub

    <Fact>
    Public Sub SeriesAndChartTogglesAndTheCursorReadout()
        Dim form As MainForm = Start(DialogResult.OK)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        form.GetUsersTree().ActiveNode = nodes(0)
        ClickItem(form, form.SecondaryExplorerBar, "OnExplorerItemSelected", -1776997704, -1776959428)

        ' CheckBox5 shows or hides series 0 in both charts and keeps DisplayFlags.ShowSeries1 in
        ' step.
        form.GetCheckBox5().Checked = True
        Assert.True(form.GetPrimaryChart().Series(0).Visible And form.GetSecondaryChart().Series(0).Visible And form.DisplayFlags.ShowSeries1)
        form.GetCheckBox5().Checked = False
        Assert.False(form.GetPrimaryChart().Series(0).Visible Or form.GetSecondaryChart().Series(0).Visible Or form.DisplayFlags.ShowSeries1)
        ' CheckBox6 is turned on first, so turning it off is a real change that hides the primary
        ' chart.
        form.GetCheckBox6().Checked = True
        form.GetCheckBox6().Checked = False
        Assert.False(form.GetPrimaryChart().Visible)
        form.GetCheckBox6().Checked = True
        Assert.True(form.GetPrimaryChart().Visible)

        ' The readout interpolates each series between its points: speed 4 at minute 2, 5 at minute 3.
        Dim speed As Object = form.GetPrimaryChart().Series(1)
        Dim atX As MethodInfo = GetType(MainForm).GetMethod("GetYAtCursor", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' 2.5 × 0.01666 × 60 is 2.4988, so the readout falls just short of halfway from 4 to 5.
        ' The value 4.4988 still rounds to 4.50 at two decimals.
        Assert.Equal(4.5, CDbl(atX.Invoke(form, {speed, 2.5 * 0.01666 * 60})), 2)
        ' The cursor-change arguments are built through their non-public constructor with the same
        ' x. They are then passed to the handler as a moved cursor would pass them.
        Dim moved As Object = Activator.CreateInstance(GetType(Steema.TeeChart.Tools.CursorChangeEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {2.5 * 0.01666 * 60}, Nothing)
        form.OnChartCursorChanged(form.MainChartCursor, CType(moved, Steema.TeeChart.Tools.CursorChangeEventArgs))
        Assert.StartsWith(StringResolver.ResolveString(-1776980985), form.GetPrimaryChart().Header.Text)
    End Sub

    <Fact>
    Public Sub PrintScreenCapturesTheWindowAndPrintsTheCapture()
        Dim form As MainForm = Start(DialogResult.Cancel)
        ' With no printer installed, every repaint of the preview page says so in a message box.
        ProgramHarness.FillIn = Sub(dialog) If TypeOf dialog Is PrintPreviewDialog Then CType(dialog, PrintPreviewDialog).PrintPreviewControl.Visible = False
        ClickItem(form, form.HistoryBar, "HandleExplorerItemCommand", -1777001176, -1776998652)
        ' The capture is read from the private field that holds it after the command.
        Dim capture As Drawing.Bitmap = CType(GetType(MainForm).GetField("_captureBitmap", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Drawing.Bitmap)
        Assert.Equal(form.GetCaptureArea().ClientSize, capture.Size)
        ' Mono maps gdi32 to libgdiplus, whose BitBlt copies the window's pixels (SRCCOPY): the capture is not blank.
        Assert.True(Enumerable.Range(0, capture.Width).Select(Function(x) capture.GetPixel(x, capture.Height \ 2).ToArgb()).Distinct().Count() > 1)

        ' The page handler draws the capture at the page's hard margins.
        Using page As New Drawing.Bitmap(capture.Width + 50, capture.Height + 50), g As Drawing.Graphics = Drawing.Graphics.FromImage(page)
            ' Page and margin bounds are both the whole bitmap. OnPrintPage raises PrintPage, so
            ' the form's own page handler draws on g.
            Dim e As New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(0, 0, page.Width, page.Height), New Drawing.Rectangle(0, 0, page.Width, page.Height), form.GetPrintDocument().DefaultPageSettings)
            GetType(Drawing.Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.GetPrintDocument(), {e})
            ' Equal pixels at (10, 10) tie the printed page to the capture near its top-left
            ' corner.
            Assert.Equal(capture.GetPixel(10, 10).ToArgb(), page.GetPixel(10, 10).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesOneLinePerReadingToTheChosenFile()
        Dim form As MainForm = Start(DialogResult.OK)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        form.GetUsersTree().ActiveNode = nodes(0)
        ' The file dialog opens in the folder the code names and is accepted with the name it proposes (the result's).
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & StringResolver.ResolveString(-1776976709)
        IO.Directory.CreateDirectory(folder)
        ' The save dialog has an accept button, so it is confirmed. Other modal windows wait for
        ' the workers, as Start set up.
        ProgramHarness.FillIn = Sub(dialog) If dialog.AcceptButton IsNot Nothing Then dialog.AcceptButton.PerformClick() Else WaitForWorkers(form)
        ClickTool(form, -1776959204)
        Dim file As String = form.GetSaveFileDialog().FileName
        Dim lines() As String = IO.File.ReadAllLines(file)
        ' The folder is removed before the asserts, so a failing assert does not leave it behind.
        IO.Directory.Delete(folder, True)
        Assert.Equal(IO.Path.Combine(folder, "Morning"), file)
        ' Morning's four readings give five lines, so lines(1) is the first reading. It holds time
        ' 60, speed 3, distance 3, METs 4.5, pace 20, work per hour 100 and heart rate 120.
        Assert.Equal(5, lines.Length)
        Assert.Equal("60,3,3,4.5,0,0,0,20,100,120", lines(1))
    End Sub

    <Fact>
    Public Sub CancellingTheExportDialogWritesNothing()
        Dim form As MainForm = Start(DialogResult.Cancel)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        form.GetUsersTree().ActiveNode = nodes(1)
        Dim exported As Boolean
        ' A handler on DoWork records whether the export job ever starts. The Finally removes it
        ' because the form outlives this test.
        Dim watch As System.ComponentModel.DoWorkEventHandler = Sub(sender, e) exported = True
        AddHandler form.ExportWorker.DoWork, watch
        Try
            ClickTool(form, -1776959204)
        Finally
            RemoveHandler form.ExportWorker.DoWork, watch
        End Try
        Assert.False(exported)
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheResultItsReadingsAndItsNode()
        ' No is the answer to the first question.
        Dim form As MainForm = Start(DialogResult.No)
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        Dim key As Integer = CInt(nodes(0).DataKey)
        form.GetUsersTree().ActiveNode = nodes(0)
        Dim asked As Boolean
        ProgramHarness.FillIn = Sub(dialog) asked = True
        ' The Delete key on the tree asks first, and No keeps the result.
        Run(form, "HandleExplorerKeyDown", form.GetUsersTree(), New KeyEventArgs(Keys.Delete))
        Assert.True(asked)
        Assert.NotNull(form.GetDatasetSource().GetSessionsTable().FindByResultID(key))

        ProgramHarness.FillIn = Sub(dialog) WaitForWorkers(form)
        ProgramHarness.Answer = DialogResult.Yes
        ' With Yes the delete tool removes the result. Tables filled fresh from the database show
        ' that the row and its readings are gone, not just hidden.
        ClickTool(form, -1776959031)
        Dim stored As New PerformanceTrainerProDBDataSet.ResultsDataTable()
        form.GetResultsTableAdapter().Fill(stored)
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable()
        form.GetThresholdSource().FillByResultID(readings, key)
        Assert.Null(stored.FindByResultID(key))
        Assert.Equal(0, readings.Rows.Count)
        Assert.Null(nodes(0).Parent)
        ' The removed node's parent, the history node, becomes the active node.
        Assert.Same(nodes(1).Parent, form.GetUsersTree().ActiveNode)
    End Sub

    ''' <summary>Runs the export worker's job on this thread, the result of key to file, and returns its Result: the error the user is shown, empty once written.</summary>
    Private Shared Function Export(form As MainForm, key As Integer, file As String) As Object
        form.GetExportDialog().FileName = file
        ' The key goes in as the job's argument. The handler runs on this thread, so e.Result is
        ' set when Run returns.
        Dim e As New System.ComponentModel.DoWorkEventArgs(key)
        Run(form, "ExportResultsWork", form.ExportWorker, e)
        Return e.Result
    End Function

    <Fact>
    Public Sub ExportWritesDecimalPointsInAnyCultureAndTellsAFailedWrite()
        Dim form As MainForm = Start(DialogResult.OK)
        Dim key As Integer = StoreResult(form, 1, "Culture", 2.5)
        Dim file As String = IO.Path.GetTempFileName()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' German formats decimals with a comma, yet the written line keeps points, so commas only
        ' separate fields. The Finally restores the culture because the thread is shared.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal(String.Empty, Export(form, key, file))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim lines() As String = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        ' Speed 2.5 for a minute: distance 2.5, METs 3.75, pace 24.
        Assert.Equal("60,2.5,2.5,3.75,0,0,0,24,100,120", lines(1))
        ' A folder cannot be opened as the file (access denied): the error comes back to be shown.
        Assert.NotEqual(String.Empty, Export(form, key, IO.Path.GetTempPath()))
    End Sub

    <Fact>
    Public Sub AFailedSaveOfASessionsReadingsIsTold()
        Dim form As MainForm = Start(DialogResult.OK)
        ' This counts every modal window shown while the save job and its completion run.
        Dim told As Integer = 0
        ProgramHarness.FillIn = Sub(dialog) told += 1
        Dim readings As RecordTableAdapter2 = form.GetThresholdSource()
        ' The readings adapter's connection is kept and put back in the Finally before the
        ' completion runs, so later tests use the real database.
        Dim kept As Mono.Data.Sqlite.SqliteConnection = readings.Connection
        ' The readings' database cannot be opened, so their update fails.
        readings.Connection = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(IO.Path.GetTempPath(), "no such folder", "db.mdb"))
        ' The save worker's job and its completion, run on this thread one after the other.
        Dim e As New System.ComponentModel.DoWorkEventArgs(Nothing)
        Try
            Run(form, "SaveEditedResults", form.GetSaveWorker(), e)
        Finally
            readings.Connection = kept
        End Try
        ' The completion gets the job's Result with no error and no cancellation, so any message
        ' comes from what the job left in its Result.
        Run(form, "ResetAfterSave", form.GetSaveWorker(), New System.ComponentModel.RunWorkerCompletedEventArgs(e.Result, Nothing, False))
        ' Exactly one message is shown for the failed readings save.
        Assert.Equal(1, told)
    End Sub

    <Fact>
    Public Sub AResultsChartLoadsOnTheWindowsThread()
        Dim form As MainForm = Start(DialogResult.OK)
        ' Evening's report: speeds 5, 6, 6.
        form.GetUsersTree().ActiveNode = StoreUserWithTwoResults(form)(1)
        ' Windows Forms refuses a control's handle to other threads when it checks, as under a debugger.
        Dim checking As Boolean = Control.CheckForIllegalCrossThreadCalls
        ' The check is on only for this report's run and is then restored. The chart must reach
        ' its controls from the window's thread for the report to finish.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            ClickTool(form, -1776959453)
        Finally
            Control.CheckForIllegalCrossThreadCalls = checking
        End Try
        Assert.Equal({5.0, 6, 6}, YValues(form.GetChart(), 1))
        ' (5 + 6 + 6) / 3 is 5.666…, shown as 5.67 MPH.
        Assert.Equal("5.67 MPH", form.GetDatasetSource().GetExercisesTable()(0).AverageSpeed)
    End Sub
End Class
