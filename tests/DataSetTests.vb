Imports Xunit

''' <summary>The typed DataSet and its TableAdapters as the program drives them, on a fresh SQLite file in a temp folder.</summary>
Public Class DataSetTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets a new random folder under the temp path. xUnit builds the class afresh
    ''' for every test, so each test has its own database file and sees no rows from another test.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly data As New PerformanceTrainerProDBDataSet()
    ''' <summary>
    ''' The tests pair the adapters with tables like this. This one fills GetUsersTable.
    ''' RecordTableAdapter3 handles the Results rows of GetSessionsTable, and RecordTableAdapter2
    ''' the DataResults readings. RecordTableAdapter4 handles the Workouts rows of GetSettingsTable,
    ''' RecordTableAdapter the Stages rows of GetResultsDetailsTable, ItemsTableAdapter the
    ''' RefUsersPrograms rows of GetReportsTable, and RecordTableAdapter5 the Reports rows of
    ''' GetExercisesTable.
    ''' </summary>
    Private ReadOnly users As New OleDbTableAdapter()
    Private ReadOnly results As New RecordTableAdapter3()
    Private ReadOnly readings As New RecordTableAdapter2()
    Private ReadOnly workouts As New RecordTableAdapter4()
    Private ReadOnly stages As New RecordTableAdapter()
    Private ReadOnly links As New ItemsTableAdapter()
    Private ReadOnly reports As New RecordTableAdapter5()

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' Every adapter field must be listed here. One left out keeps its default connection, the
        ' app-folder file checked below, and would work outside this test's database. All seven
        ' share one file, so a workout saved by one adapter is seen by the stage and link
        ' adapters.
        For Each adapter As DataSetTableAdapter In New DataSetTableAdapter() {users, results, readings, workouts, stages, links, reports}
            adapter.Connection.ConnectionString = "Data Source=" & IO.Path.Combine(folder, "db.sqlite")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The delete is recursive, so the database file inside goes with the folder.
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub DefaultConnectionIsTheSettingsFileInTheAppFolder()
        ' A new adapter is used because the constructor repointed the fields' connections. The
        ' expected file is the one ProgramHarness deletes before it shows the main window.
        Assert.Equal("Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PerformanceTrainerProDB.mdb"), New OleDbTableAdapter().Connection.ConnectionString)
    End Sub

    <Fact>
    Public Sub FreshDatabaseHoldsTheGroupUserAndTheReportRow()
        users.Fill(data.GetUsersTable())
        reports.Fill(data.GetExercisesTable())
        ' Id 1 is the group user that a fresh database holds before any row is added.
        Dim group As PerformanceTrainerProDBDataSet.UsersRow = data.GetUsersTable().FindByUserID(1)
        Assert.Equal(StringResolver.ResolveString(-1776960261), group.LastName)
        Assert.Equal(StringResolver.ResolveString(-1776965726), group.FirstName)
        Assert.Equal(1, data.GetExercisesTable().Rows.Count)
        ' The single report row has no user name.
        Assert.True(data.GetExercisesTable().Item(0).IsUserNameNull())
    End Sub

    <Fact>
    Public Sub AddUserAndReadItBackByNameAndCode()
        ' Loading first puts the group user in the table beside the new row.
        users.Fill(data.GetUsersTable())
        Dim row As PerformanceTrainerProDBDataSet.UsersRow = data.GetUsersTable().NewUsersRow()
        row.FirstName = "Ann"
        row.LastName = "Lee"
        row.IdentificationNumber = "E42"
        row.Weight = 61
        data.GetUsersTable().Rows.Add(row)
        users.Update(data.GetUsersTable())
        ' The new id is read back by first and last name and set on the row. AcceptChanges then
        ' marks the row unchanged, so a later Update does not send it again.
        row.UsersID = users.LoginQuery("Ann", "Lee").Value
        data.GetUsersTable().AcceptChanges()

        ' The new user gets 2 because the group user holds 1.
        Assert.Equal(2, row.UsersID)
        Dim byName As PerformanceTrainerProDBDataSet.UsersRow = users.GetDataByName("Ann", "Lee").GetUsersRow(0)
        Assert.Equal(2, byName.UsersID)
        Assert.Equal(61, byName.Weight)
        Assert.Equal("Lee", users.GetDataByCode("E42").GetUsersRow(0).LastName)
        ' An unknown code gives an empty table, and LoginQuery gives a Nullable with no value,
        ' rather than an error.
        Assert.Equal(0, users.GetDataByCode("E43").Rows.Count)
        Assert.False(users.LoginQuery("Bob", "Lee").HasValue)
    End Sub

    <Fact>
    Public Sub StoreResultWithReadingsAndReadItsIdBackByDate()
        users.Fill(data.GetUsersTable())
        Dim result As PerformanceTrainerProDBDataSet.ResultsRow = data.GetSessionsTable().NewResultsRow()
        ' ResultsID carries the owning user's id, here the group user 1; the result's own key is
        ' ResultTables.
        result.ResultsID = 1
        result.DateTimeCompleted = "2024-05-01 10:00:00"
        data.GetSessionsTable().Rows.Add(result)
        results.Update(data.GetSessionsTable())
        data.GetSessionsTable().AcceptChanges()
        ' The key is looked up by the completion time as text. In a fresh database the first key
        ' is 1.
        result.ResultTables = results.GetResultTablesByDate(result.DateTimeCompleted.ToString()).Value
        Assert.Equal(1, result.ResultTables)

        Dim samples As New PerformanceTrainerProDBDataSet.DataResultsDataTable()
        For second As Integer = 1 To 3
            Dim sample As PerformanceTrainerProDBDataSet.DataResultsRow = samples.NewDataResultsRow()
            ' Each reading carries its result's key in DataResultsID, which FillByID selects on.
            sample.DataResultsID = result.ResultTables
            sample.Time = second
            samples.Rows.Add(sample)
        Next
        readings.Update(samples)
        Dim loaded As New PerformanceTrainerProDBDataSet.DataResultsDataTable()
        readings.FillByID(loaded, result.ResultTables)
        ' Time compares as Double, and the three rows come back in the order they were written.
        Assert.Equal({1.0, 2.0, 3.0}, loaded.Select(Function(r) r.Time))
    End Sub

    <Fact>
    Public Sub StoreWorkoutWithStagesAndReadItBackByIdAndName()
        Dim id As Integer = SaveWorkout("Hill", 2)

        ' A second DataSet makes the asserts read from the database, not from rows SaveWorkout
        ' left in data.
        Dim other As New PerformanceTrainerProDBDataSet()
        workouts.Fill(other.GetSettingsTable())
        stages.FillWorkoutStages(other.GetResultsDetailsTable(), id)
        Assert.Equal("F-Hill", other.GetSettingsTable().FindByWorkoutsID(id).FobKey)
        Assert.Equal({1, 2}, other.GetResultsDetailsTable().Select(Function(s) s.StageNumber))
        ' Stage speeds are number × 1.25, so stage 2 has 2.5.
        Assert.Equal(2.5, other.GetResultsDetailsTable()(1).sngSpeed)
        ' FindLabel returns the ProgramType text, which SaveWorkout stores as CStr(True), "True".
        Assert.Equal("True", workouts.FindLabel("Hill"))
        Assert.Equal(id, workouts.GetDataByCode("F-Hill").GetWorkoutsRowAt(0).WorkoutsID)
        Assert.False(workouts.GetWorkoutIdByName("Flat").HasValue)
    End Sub

    <Fact>
    Public Sub LinkUserToWorkout()
        Dim id As Integer = SaveWorkout("Hill", 1)
        users.Fill(data.GetUsersTable())
        links.Fill(data.GetReportsTable())
        Dim link As PerformanceTrainerProDBDataSet.RefUsersProgramsRow = data.GetReportsTable().NewRefUsersProgramsRow()
        link.UsersID = 1
        link.WorkoutsID = id
        data.GetReportsTable().Rows.Add(link)
        links.UpdateUsersPrograms(data.GetReportsTable())

        Assert.Equal(1, links.GetDataByWorkoutsID(id).Rows.Count)
        Assert.Equal(1, links.GetDataByWorkoutsIDAndUsersID(id, 1).Rows.Count)
        Assert.Equal(0, links.GetDataByWorkoutsIDAndUsersID(id, 2).Rows.Count)
    End Sub

    <Fact>
    Public Sub DeletingAWorkoutThroughUpdateTakesItsUnloadedStagesAlong()
        Dim id As Integer = SaveWorkout("Hill", 2)
        Dim kept As Integer = SaveWorkout("Flat", 1)

        Dim other As New PerformanceTrainerProDBDataSet()
        workouts.Fill(other.GetSettingsTable())
        ' Only the workout row is marked deleted. Hill's stages are never loaded into other, yet
        ' none are left below, so the Update's delete removes them in the database.
        other.GetSettingsTable().FindByWorkoutsID(id).Delete()
        workouts.Update(other.GetSettingsTable())

        ' After Update the deleted row has already left the table, so the refill shows only what
        ' the database still holds.
        workouts.Fill(other.GetSettingsTable())
        Assert.Equal({kept}, other.GetSettingsTable().Select(Function(w) w.WorkoutsID))
        ' FillByID returns the number of rows it added: none for Hill, one for Flat.
        Assert.Equal(0, stages.FillByID(other.GetResultsDetailsTable(), id))
        Assert.Equal(1, stages.FillByID(other.GetResultsDetailsTable(), kept))
    End Sub

    ''' <summary>Saves a workout and its stages the way the workout editor does; returns the workout's id.</summary>
    Private Function SaveWorkout(ByVal name As String, ByVal stageCount As Integer) As Integer
        ' SaveWorkout works on the shared data field, so calls within one test add to the same
        ' tables.
        Dim workout As PerformanceTrainerProDBDataSet.WorkoutsRow = data.GetSettingsTable().NewWorkoutsRow()
        workout.WorkoutName = name
        workout.ProgramType = CStr(True)
        workout.FobKey = "F-" & name
        data.GetSettingsTable().Rows.Add(workout)
        workouts.UpdateWorkouts(data.GetSettingsTable())
        ' The id is read back by name, so each test keeps its workout names distinct ("Hill",
        ' "Flat").
        workout.WorkoutsID = workouts.GetWorkoutIdByName(name).Value
        data.GetSettingsTable().AcceptChanges()
        For number As Integer = 1 To stageCount
            Dim stage As PerformanceTrainerProDBDataSet.StagesRow = data.GetResultsDetailsTable().NewStagesRow()
            ' StagesTag carries the owning workout's id, and FillWorkoutStages and FillByID read
            ' stages by it.
            stage.StagesTag = workout.WorkoutsID
            stage.StageNumber = number
            stage.lngTime = 60
            stage.sngSpeed = number * 1.25
            data.GetResultsDetailsTable().AddStagesRow(stage)
        Next
        stages.UpdateStages(data.GetResultsDetailsTable())
        ' This AcceptChanges is needed. Without it, a second SaveWorkout in the same test would
        ' send this call's stage rows again as new inserts.
        data.GetResultsDetailsTable().AcceptChanges()
        Return workout.WorkoutsID
    End Function
End Class
