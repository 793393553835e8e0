Imports Mono.Data.Sqlite

''' <summary>
''' Reads and writes one table of the typed DataSet in a SQLite file. The SQL is built from the
''' DataTable's own TableName and columns (quoted, since they are ids), and values always go in as
''' parameters. A table's AutoIncrement column is its key: the database assigns it on insert, and
''' UPDATE and DELETE find the row by its original value. A file without tables gets every table of
''' the DataSet, and the rows the program takes as present, the first time an adapter opens it.
''' </summary>
Public MustInherit Class DataSetTableAdapter
    Inherits System.ComponentModel.Component

    Private _connection As SqliteConnection

    ''' <summary>True (the default): Fill empties the table first.</summary>
    Public Property ClearBeforeFill As Boolean = True

    ''' <summary>By default the file named by the setting's Data Source, |DataDirectory| being the application folder.</summary>
    Public Property Connection As SqliteConnection
        Get
            If _connection Is Nothing Then
                Dim setting As New System.Data.Common.DbConnectionStringBuilder() With {.ConnectionString = My.Settings.PerformanceTrainerProDBConnectionString}
                _connection = New SqliteConnection("Data Source=" & IO.Path.GetFullPath(CStr(setting("Data Source")).Replace("|DataDirectory|", AppDomain.CurrentDomain.BaseDirectory).Replace("\"c, "/"c)))
            End If
            Return _connection
        End Get
        Set(ByVal value As SqliteConnection)
            _connection = value
        End Set
    End Property

    Public Function Fill(ByVal table As DataTable) As Integer
        Return FillWhere(table, KeyOf(table))
    End Function

    ''' <summary>Writes the table's added, changed and deleted rows and accepts them. A deleted row takes its children along, also those the DataSet has not loaded.</summary>
    Public Function Update(ByVal table As DataTable) As Integer
        Dim rows() As DataRow = table.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted)
        Return Run(Function()
                       For Each row As DataRow In rows
                           Save(row, KeyOf(table))
                       Next
                       Return rows.Length
                   End Function)
    End Function

    ''' <summary>Fills the table with the rows whose filter columns hold the given values (pairs of column and value), ordered by order.</summary>
    Protected Function FillWhere(ByVal table As DataTable, ByVal order As DataColumn, ByVal ParamArray filter() As Object) As Integer
        If ClearBeforeFill Then table.Clear()
        Return Run(Function()
                       Dim rows As SqliteCommand = Query(table, "*", filter)
                       rows.CommandText &= " ORDER BY " & Quote(order.ColumnName)
                       Return New SqliteDataAdapter(rows).Fill(table)
                   End Function)
    End Function

    ''' <summary>The newest key of the rows that match the filter, or Nothing.</summary>
    Protected Function LookupKey(ByVal table As DataTable, ByVal ParamArray filter() As Object) As Integer?
        Dim value As Object = Run(Function() Query(table, "MAX(" & Quote(KeyOf(table).ColumnName) & ")", filter).ExecuteScalar())
        If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
        Return CInt(value)
    End Function

    ''' <summary>The result column of the first row that matches the filter, or Nothing.</summary>
    Protected Function LookupText(ByVal table As DataTable, ByVal result As DataColumn, ByVal ParamArray filter() As Object) As String
        Dim value As Object = Run(Function() Query(table, Quote(result.ColumnName), filter).ExecuteScalar())
        Return If(IsDBNull(value), Nothing, CStr(value))
    End Function

    Private Function Run(Of T)(ByVal work As Func(Of T)) As T
        Dim wasClosed As Boolean = Connection.State <> ConnectionState.Open
        Try
            If wasClosed Then Connection.Open() : CreateTables()
            Return work()
        Finally
            If wasClosed Then Connection.Close()
        End Try
    End Function

    Private Sub Save(ByVal row As DataRow, ByVal key As DataColumn)
        Dim table As DataTable = row.Table
        Dim columns() As DataColumn = table.Columns.Cast(Of DataColumn)().Where(Function(c) c IsNot key).ToArray()
        Select Case row.RowState
            Case DataRowState.Deleted
                For Each child As DataRelation In table.ChildRelations
                    Command("DELETE FROM " & Quote(child.ChildTable.TableName) & " WHERE " & Quote(child.ChildColumns(0).ColumnName) & " = @p0", {row(child.ParentColumns(0), DataRowVersion.Original)}).ExecuteNonQuery()
                Next
                Command("DELETE FROM " & Quote(table.TableName) & " WHERE " & Quote(key.ColumnName) & " = @p0", {row(key, DataRowVersion.Original)}).ExecuteNonQuery()
            Case DataRowState.Added
                Command("INSERT INTO " & Quote(table.TableName) & " (" & String.Join(", ", columns.Select(Function(c) Quote(c.ColumnName))) & ") VALUES (" &
                        String.Join(", ", columns.Select(Function(c, i) "@p" & i)) & ")", columns.Select(Function(c) row(c))).ExecuteNonQuery()
                Dim id As Integer = CInt(Command("SELECT last_insert_rowid()", {}).ExecuteScalar())
                If table.PrimaryKey.Length = 0 OrElse table.Rows.Find(id) Is Nothing Then row(key) = id
            Case DataRowState.Modified
                Command("UPDATE " & Quote(table.TableName) & " SET " & String.Join(", ", columns.Select(Function(c, i) Quote(c.ColumnName) & " = @p" & i)) &
                        " WHERE " & Quote(key.ColumnName) & " = @p" & columns.Length, columns.Select(Function(c) row(c)).Concat({row(key, DataRowVersion.Original)})).ExecuteNonQuery()
        End Select
        row.AcceptChanges()
    End Sub

    ''' <summary>A file without tables gets the DataSet's tables, then the group user (key 1) and the single report row.</summary>
    Private Sub CreateTables()
        If CLng(Command("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table'", {}).ExecuteScalar()) > 0 Then Return
        Dim data As New PerformanceTrainerProDBDataSet()
        For Each table As DataTable In data.Tables
            Command("CREATE TABLE " & Quote(table.TableName) & " (" & String.Join(", ", table.Columns.Cast(Of DataColumn)().Select(Function(c) Quote(c.ColumnName) & " " & SqlType(c))) & ")", {}).ExecuteNonQuery()
        Next
        Dim user As PerformanceTrainerProDBDataSet.UsersRow = data.GetUsersTable().NewUsersRow()
        user.LastName = StringResolver.ResolveString(-1776960261)
        user.FirstName = StringResolver.ResolveString(-1776965726)
        data.GetUsersTable().AddUsersRow(user)
        data.GetExercisesTable().Rows.Add(data.GetExercisesTable().NewRow())
        Update(data.GetUsersTable())
        Update(data.GetExercisesTable())
    End Sub

    ''' <summary>INTEGER PRIMARY KEY numbers new rows one past the highest key, as the DataSet's AutoIncrement columns do.</summary>
    Private Shared Function SqlType(ByVal column As DataColumn) As String
        If column.AutoIncrement Then Return "INTEGER PRIMARY KEY"
        If column.DataType Is GetType(Integer) Then Return "INTEGER"
        If column.DataType Is GetType(Double) Then Return "REAL"
        Return "TEXT"
    End Function

    Private Function Query(ByVal table As DataTable, ByVal what As String, ByVal filter() As Object) As SqliteCommand
        Dim sql As String = "SELECT " & what & " FROM " & Quote(table.TableName)
        For i As Integer = 0 To filter.Length - 1 Step 2
            sql &= If(i = 0, " WHERE ", " AND ") & Quote(CType(filter(i), DataColumn).ColumnName) & " IS @p" & i \ 2
        Next
        Return Command(sql, filter.Where(Function(value, i) i Mod 2 = 1))
    End Function

    Private Function Command(ByVal sql As String, ByVal values As IEnumerable(Of Object)) As SqliteCommand
        Dim result As New SqliteCommand(sql, Connection)
        For Each value As Object In values
            result.Parameters.Add(New SqliteParameter("@p" & result.Parameters.Count, If(value, DBNull.Value)))
        Next
        Return result
    End Function

    Private Shared Function KeyOf(ByVal table As DataTable) As DataColumn
        Return table.Columns.Cast(Of DataColumn)().First(Function(c) c.AutoIncrement)
    End Function

    Private Shared Function Quote(ByVal name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function
End Class

''' <summary>Users.</summary>
Public Class OleDbTableAdapter
    Inherits DataSetTableAdapter

    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        ClearBeforeFill = value
    End Sub

    Public Function FillAlternate(ByVal table As PerformanceTrainerProDBDataSet.UsersDataTable) As Integer
        Return Fill(table)
    End Function

    Public Function UpdateTable(ByVal table As PerformanceTrainerProDBDataSet.UsersDataTable) As Integer
        Return Update(table)
    End Function

    Public Function GetDataByName(ByVal firstName As String, ByVal lastName As String) As PerformanceTrainerProDBDataSet.UsersDataTable
        Dim table As New PerformanceTrainerProDBDataSet.UsersDataTable()
        FillWhere(table, table.GetColumn01(), table.GetColumn04(), firstName, table.GetColumn03(), lastName)
        Return table
    End Function

    ''' <summary>The users whose identification number is the code read.</summary>
    Public Function GetDataByCode(ByVal code As String) As PerformanceTrainerProDBDataSet.UsersDataTable
        Dim table As New PerformanceTrainerProDBDataSet.UsersDataTable()
        FillWhere(table, table.GetColumn01(), table.GetColumn02(), code)
        Return table
    End Function

    Public Function LoginQuery(ByVal firstName As String, ByVal lastName As String) As Integer?
        Dim table As New PerformanceTrainerProDBDataSet.UsersDataTable()
        Return LookupKey(table, table.GetColumn04(), firstName, table.GetColumn03(), lastName)
    End Function
End Class

''' <summary>Results.</summary>
Public Class RecordTableAdapter3
    Inherits DataSetTableAdapter

    Public Function UpdateRouteCatalog(ByVal table As PerformanceTrainerProDBDataSet.ResultsDataTable) As Integer
        Return Update(table)
    End Function

    Public Function GetResultTablesByDate(ByVal dateTimeCompleted As String) As Integer?
        Dim table As New PerformanceTrainerProDBDataSet.ResultsDataTable()
        Return LookupKey(table, table.ResultsColumn06(), dateTimeCompleted)
    End Function

    ''' <summary>The description of the result completed at that time.</summary>
    Public Function FindName(ByVal dateTimeCompleted As String) As String
        Dim table As New PerformanceTrainerProDBDataSet.ResultsDataTable()
        Return LookupText(table, table.ResultsColumn07(), table.ResultsColumn06(), dateTimeCompleted)
    End Function

    Public Function GetProgramNotes(ByVal dateTimeCompleted As String) As String
        Dim table As New PerformanceTrainerProDBDataSet.ResultsDataTable()
        Return LookupText(table, table.ResultsColumn37(), table.ResultsColumn06(), dateTimeCompleted)
    End Function
End Class

''' <summary>Workouts.</summary>
Public Class RecordTableAdapter4
    Inherits DataSetTableAdapter

    Public Function UpdateWorkouts(ByVal table As PerformanceTrainerProDBDataSet.SettingsDataTable) As Integer
        Return Update(table)
    End Function

    Public Function UpdateWorkoutCatalog(ByVal table As PerformanceTrainerProDBDataSet.SettingsDataTable) As Integer
        Return Update(table)
    End Function

    ''' <summary>The workouts whose fob key is the code read.</summary>
    Public Function GetDataByCode(ByVal code As String) As PerformanceTrainerProDBDataSet.SettingsDataTable
        Dim table As New PerformanceTrainerProDBDataSet.SettingsDataTable()
        FillWhere(table, table.GetKeyColumn(), table.GetTextColumn11(), code)
        Return table
    End Function

    Public Function GetWorkoutIdByName(ByVal workoutName As String) As Integer?
        Dim table As New PerformanceTrainerProDBDataSet.SettingsDataTable()
        Return LookupKey(table, table.GetTextColumn1(), workoutName)
    End Function

    ''' <summary>The program type of the named workout.</summary>
    Public Function FindLabel(ByVal workoutName As String) As String
        Dim table As New PerformanceTrainerProDBDataSet.SettingsDataTable()
        Return LookupText(table, table.GetTextColumn2(), table.GetTextColumn1(), workoutName)
    End Function

    ''' <summary>The description of the named workout (the workouts keep no other notes).</summary>
    Public Function GetWorkoutNotes(ByVal workoutName As String) As String
        Dim table As New PerformanceTrainerProDBDataSet.SettingsDataTable()
        Return LookupText(table, table.GetTextColumn5(), table.GetTextColumn1(), workoutName)
    End Function

    ''' <summary>The description of the named workout: its label text is later shown as the description.</summary>
    Public Function GetWorkoutDuration(ByVal workoutName As String) As String
        Return GetWorkoutNotes(workoutName)
    End Function
End Class

''' <summary>RefUsersPrograms: which workouts are given to which user.</summary>
Public Class ItemsTableAdapter
    Inherits DataSetTableAdapter

    Public Function UpdateUsersPrograms(ByVal table As PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable) As Integer
        Return Update(table)
    End Function

    Public Function GetDataByWorkoutsID(ByVal workoutsID As Integer?) As PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable
        Dim table As New PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable()
        FillWhere(table, table.RefProgramsIDColumn, table.WorkoutsIDColumn, workoutsID)
        Return table
    End Function

    Public Function GetDataByWorkoutsIDAndUsersID(ByVal workoutsID As Integer?, ByVal usersID As Integer?) As PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable
        Dim table As New PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable()
        FillWhere(table, table.RefProgramsIDColumn, table.WorkoutsIDColumn, workoutsID, table.UsersIDColumn, usersID)
        Return table
    End Function
End Class

''' <summary>Reports: the single row behind the report.</summary>
Public Class RecordTableAdapter5
    Inherits DataSetTableAdapter
End Class

''' <summary>DataResults: the readings of a result, in reading order.</summary>
Public Class RecordTableAdapter2
    Inherits DataSetTableAdapter

    Public Function FillByID(ByVal table As PerformanceTrainerProDBDataSet.DataResultsDataTable, ByVal resultID As Integer) As Integer
        Return FillWhere(table, table.DumbKeyColumn, table.DataResultsIDColumn, resultID)
    End Function

    Public Function FillByResultID(ByVal table As PerformanceTrainerProDBDataSet.DataResultsDataTable, ByVal resultID As Integer) As Integer
        Return FillByID(table, resultID)
    End Function

    Public Function UpdateTable(ByVal table As PerformanceTrainerProDBDataSet.DataResultsDataTable) As Integer
        Return Update(table)
    End Function
End Class

''' <summary>Stages: the steps of a workout, in stage order.</summary>
Public Class RecordTableAdapter
    Inherits DataSetTableAdapter

    Public Function FillByID(ByVal table As PerformanceTrainerProDBDataSet.ResultsDetailsDataTable, ByVal workoutsID As Integer) As Integer
        Return FillWhere(table, table.StageNumberColumn, table.WorkoutIdColumn, workoutsID)
    End Function

    Public Function FillWorkoutStages(ByVal table As PerformanceTrainerProDBDataSet.ResultsDetailsDataTable, ByVal workoutsID As Integer) As Integer
        Return FillByID(table, workoutsID)
    End Function

    Public Function UpdateStages(ByVal table As PerformanceTrainerProDBDataSet.ResultsDetailsDataTable) As Integer
        Return Update(table)
    End Function
End Class
