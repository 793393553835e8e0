Imports System.Reflection
Imports Infragistics.Win.UltraWinTree
Imports Xunit

''' <summary>
''' The jobs on stored results (report, charts and comparison, chart inspection, print the screen,
''' export, delete), run from the main window as a user would, on results stored the way a session
''' stores them: a Results row through the results adapter, then its DataResults readings.
''' </summary>
Public Class ResultJobsTests

    ''' <summary>Stores a result of user userId with one reading per speed (one a minute) and returns its key.</summary>
    Friend Shared Function StoreResult(form As MainForm, userId As Integer, name As String, ParamArray speeds() As Double) As Integer
        Dim results As PerformanceTrainerProDBDataSet.ResultsDataTable = form.GetDatasetSource().GetSessionsTable()
        Dim result As PerformanceTrainerProDBDataSet.ResultsRow = results.NewResultsRow()
        result.ResultsID = userId
        result.DateTimeCompleted = "2024-05-0" & results.Rows.Count + 1 & " 10:00:00"
        result.CustomName = name
        result.UserName = "Ann Lee"
        result.Description = "Steady"
        result.Notes = "Easy"
        result.Weight = 61
        result.TargetHeartRate = 0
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
        form.GetResultsTableAdapter().Update(results)
        results.AcceptChanges()
        Dim readings As New PerformanceTrainerProDBDataSet.DataResultsDataTable()
        For i As Integer = 0 To speeds.Length - 1
            Dim reading As PerformanceTrainerProDBDataSet.DataResultsRow = readings.NewDataResultsRow()
            reading.DataResultsID = result.ResultTables
            reading.LoggedInUserID = userId
            reading.Time = 60 * (i + 1)
            reading.Speed = speeds(i)
            reading.Distance = speeds(i) * (i + 1) / 60
            reading.Elevation = i
            reading.VertDist = 0
            reading.Pace = 60 / speeds(i)
            reading.METs = speeds(i) * 1.5
            reading.Work = 10 * i
            reading.WorkPerHour = 100 + i
            reading.HeartRate = 120 + 5 * i
            readings.Rows.Add(reading)
        Next
        form.GetThresholdSource().Update(readings)
        Return result.ResultTables
    End Function

    ''' <summary>Stores a user with two results, rebuilds the users tree and returns the two result nodes.</summary>
    Friend Shared Function StoreUserWithTwoResults(form As MainForm) As UltraTreeNode()
        Dim users As PerformanceTrainerProDBDataSet.UsersDataTable = form.GetDatasetSource().GetUsersTable()
        Dim user As PerformanceTrainerProDBDataSet.UsersRow = users.NewUsersRow()
        user.FirstName = "Ann"
        user.LastName = "Lee"
        users.Rows.Add(user)
        form.GetDeviceProfile().Update(users)
        users.AcceptChanges()
        StoreResult(form, user.UsersID, "Morning", 3, 4, 5, 4)
        StoreResult(form, user.UsersID, "Evening", 5, 6, 6)
        form.LoadTreeNodes(Nothing)
        Dim history As UltraTreeNode = form.GetUsersTree().GetNodeByKey(StringResolver.ResolveString(-1776976889) & user.UsersID)
        history.Selected = True
        history.Expanded = True
        Return history.Nodes.Cast(Of UltraTreeNode)().ToArray()
    End Function

    <Fact>
    Public Sub SeedTwoResults()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        Dim nodes() As UltraTreeNode = StoreUserWithTwoResults(form)
        Assert.Equal(2, nodes.Length)
    End Sub
End Class
