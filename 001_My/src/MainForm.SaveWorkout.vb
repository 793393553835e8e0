' Saves, edits and deletes workouts and their stages for the main form, keeping the dataset
' tables, the database adapters and the two Infragistics trees in step. SaveWorkout and
' OnEditWorkoutClick both rebuild a workout's stages from the rows of DragListView. Each loads the
' stored stage rows, marks them deleted, adds one row per list item and writes them through
' UpdateStages with constraints switched off. LinkWorkoutToUser then records the workout against
' the current user and adds a users-tree node, and AddWorkoutTreeNode keeps the workouts tree in
' step. DeleteTreeItem and DeleteActiveTreeNode do the reverse through the same adapters, and
' every adapter update is followed by AcceptChanges.
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinTree

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Creates a new workout, or overwrites one that matches by name or by a non-empty fob key,
    ''' then replaces its stages with the list view's rows. An empty WorkoutName shows a message and
    ''' exits with nothing saved. If the user declines the overwrite prompt, the method also exits
    ''' with nothing saved and the save dialog stays open.
    ''' </summary>
    Friend Sub SaveWorkout(ByVal WorkoutName As String, ByVal FobKey As String, ByVal Description As String)

        Dim dvWorkouts As DataView
        Dim dvWorkoutsByFobKey As DataView
        Dim NameRows As DataRowView() = Nothing
        Dim FOBRows As DataRowView() = Nothing
        Dim drWorkoutSaved As PerformanceTrainerProDBDataSet.WorkoutsRow
        Dim ListItem As ListViewItem
        Dim b As Integer
        Dim drLastStageSaved As PerformanceTrainerProDBDataSet.StagesRow

        ClearResultTables()
        ' Two views over the same workouts table, each sorted on a different resolved key, so
        ' FindRows can look a workout up by name through dvWorkouts and by fob key through
        ' dvWorkoutsByFobKey.
        dvWorkouts = New DataView(GetDatasetSource().GetSettingsTable(), String.Empty, StringResolver.ResolveString(-1776970862), DataViewRowState.CurrentRows)
        dvWorkoutsByFobKey = New DataView(GetDatasetSource().GetSettingsTable(), String.Empty, StringResolver.ResolveString(-1776970934), DataViewRowState.CurrentRows)

        ' Accepting the stage table first sets the point that the catch's RejectChanges rolls back
        ' to.
        GetDatasetSource().GetResultsDetailsTable().AcceptChanges()
        b = 0

        Dim ListItemCount As Integer = DragListView().Items.Count
        Try
            If WorkoutName = String.Empty Then
                MsgBox(StringResolver.ResolveString(-1776979591))
                Exit Sub
            End If
            GetDatasetSource().GetSettingsTable().DefaultView.AllowEdit = True
            GetDatasetSource().GetResultsDetailsTable().DefaultView.AllowEdit = True
            NameRows = dvWorkouts.FindRows(WorkoutName)
            'check to see if there is a fob key
            FOBRows = Nothing
            FOBRows = dvWorkoutsByFobKey.FindRows(FobKey)
            ' A fob key counts only when it is non-empty, so an empty key never matches rows whose
            ' key is also empty. VB's Or and And evaluate both sides, and FindRows returns an
            ' empty array when nothing matches, so reading Length does not fail.
            If NameRows.Length <> 0 Or (FOBRows.Length <> 0 And FobKey <> String.Empty) Then
                'workout already exists
                If NameRows.Length <> 0 Then
                    ' When both lookups hit, the name match wins. For example, if name A matches
                    ' row 1 and fob K matches row 2, row 1 is overwritten and the prompt names the
                    ' workout rather than the key.
                    drWorkoutSaved = CType(NameRows(0).Row, PerformanceTrainerProDBDataSet.WorkoutsRow)
                Else
                    drWorkoutSaved = CType(FOBRows(0).Row, PerformanceTrainerProDBDataSet.WorkoutsRow)
                End If
                If NameRows.Length <> 0 Then
                    ' b holds the MsgBox result, and only Yes goes on to the overwrite.
                    b = MsgBox(StringResolver.ResolveString(-1776979613) _
                       & drWorkoutSaved.WorkoutName & StringResolver.ResolveString(-1776979654), _
                        MsgBoxStyle.YesNo)
                Else
                    b = MsgBox(StringResolver.ResolveString(-1776980227) _
                      & drWorkoutSaved.FobKey & StringResolver.ResolveString(-1776979654), _
                       MsgBoxStyle.YesNo)
                End If

                ' Focus goes back to the dialog's name box after either answer, so after a No the
                ' user can type another name into the still-open dialog.
                AppContext.GetForms().GetSaveWorkoutDialog().GetWorkoutNameTextBox().Focus()

                If b = MsgBoxResult.Yes Then
                    ' A workout found by its fob key takes the new name. Its users' nodes are keyed by
                    ' the name plus the user ID, so key and text change together.
                    If NameRows.Length = 0 Then
                        For Each user As PerformanceTrainerProDBDataSet.UsersRow In GetDatasetSource().GetUsersTable().Rows
                            ' The row still holds the old name here because it is renamed only
                            ' after this loop. Renaming earlier would make every lookup miss.
                            Dim userNode As UltraTreeNode = GetUsersTree().GetNodeByKey(drWorkoutSaved.WorkoutName & user.UsersID.ToString)
                            If userNode IsNot Nothing Then userNode.Text = WorkoutName : userNode.Key = WorkoutName & user.UsersID.ToString
                        Next
                    End If
                    drWorkoutSaved.Description = Description
                    ' CStr of the current time stores the date as text formatted by the current
                    ' culture.
                    drWorkoutSaved.ModifyDate = CStr(DateAndTime.Now)
                    drWorkoutSaved.WorkoutName = WorkoutName
                    drWorkoutSaved.FobKey = FobKey
                    GetWorkoutsBindingSource().EndEdit()
                    GetWorkoutsAdapter().UpdateWorkouts(GetDatasetSource().GetSettingsTable())
                    ' After the adapter update, AcceptChanges marks the row unchanged, so a later
                    ' failure in this method does not roll back the new name or fob key in memory.
                    GetDatasetSource().GetSettingsTable().AcceptChanges()
                    'delete all of this workout's stages
                    GetDatasetSource().GetResultsDetailsTable().Clear()
                    ' The stage table is cleared and refilled with only this workout's stored
                    ' stages, so the delete loop and the UpdateStages call after it affect this
                    ' workout alone.
                    GetAlarmSource().FillWorkoutStages(GetDatasetSource().GetResultsDetailsTable(), drWorkoutSaved.WorkoutsID)
                    ' Stages are reached through a resolved relation from the workout row. Delete
                    ' only marks each row, and UpdateStages then removes them from the database
                    ' before the new stages are added.
                    For Each row As PerformanceTrainerProDBDataSet.StagesRow In drWorkoutSaved.GetChildRows(StringResolver.ResolveString(-1776969631))
                        row.Delete()
                    Next

                    GetRecordSource().EndEdit()
                    GetAlarmSource().UpdateStages(GetDatasetSource().GetResultsDetailsTable())
                    ' Accepting here drops the deleted rows from the table, so the rows added
                    ' below are the only pending stage changes when UpdateStages runs again.
                    GetDatasetSource().GetResultsDetailsTable().AcceptChanges()

                Else
                    Exit Sub
                End If
            Else
                drWorkoutSaved = GetDatasetSource().GetSettingsTable().NewWorkoutsRow
                drWorkoutSaved.WorkoutName = WorkoutName
                ' ProgramType is one of two resolved strings chosen by the check box.
                ' SelectWorkoutNode compares against the same two strings to set the box back.
                drWorkoutSaved.ProgramType = If(GetProgramTypeCheckBox().Checked, StringResolver.ResolveString(-1777005687), StringResolver.ResolveString(-1777006398))
                drWorkoutSaved.Description = Description
                drWorkoutSaved.CreationDate = CStr(DateAndTime.Now)
                drWorkoutSaved.ModifyDate = CStr(DateAndTime.Now)
                drWorkoutSaved.DistanceUnits = Settings.DistanceUnits
                drWorkoutSaved.PaceUnits = Settings.PaceUnits
                drWorkoutSaved.VertDistUnits = Settings.VertDistUnits 'vert dist units here
                drWorkoutSaved.SpeedUnits = Settings.SpeedUnits
                drWorkoutSaved.WorkUnits = Settings.WorkUnits
                drWorkoutSaved.FobKey = FobKey
                drWorkoutSaved.WeightUnits = Settings.Metricsystem
                GetDatasetSource().GetSettingsTable().Rows.Add(drWorkoutSaved)
                GetWorkoutsAdapter().UpdateWorkouts(GetDatasetSource().GetSettingsTable())
                ' The database assigns the ID, so it is read back by name after the insert. The
                ' name check above keeps names unique in the table. If no row is found, .Value
                ' throws on the empty Nullable and the catch rolls back.
                drWorkoutSaved.WorkoutsID = GetWorkoutsAdapter().GetWorkoutIdByName(WorkoutName).Value
                GetDatasetSource().GetSettingsTable().AcceptChanges()
            End If

            'Save the stages of the workout to db
            b = 0
            ' Each list item becomes one stage row, numbered from 1 in list order, and b indexes
            ' the same item as ListItem. For example, three items give StageNumber 1, 2 and 3, all
            ' tagged with the workout's ID. Subitem 1 is time text converted to seconds; subitems
            ' 2 to 4 go through CDbl, so a non-numeric cell throws into the catch.
            For Each ListItem In DragListView().Items
                drLastStageSaved = GetDatasetSource().GetResultsDetailsTable().NewStagesRow
                drLastStageSaved.StagesTag = drWorkoutSaved.WorkoutsID
                drLastStageSaved.StageNumber = b + 1
                drLastStageSaved.lngTime = ParseTimeToSeconds(DragListView().Items(b).SubItems(1).Text)
                drLastStageSaved.sngSpeed = CDbl(DragListView().Items(b).SubItems(2).Text)
                drLastStageSaved.sngElevation = CDbl(DragListView().Items(b).SubItems(3).Text)
                drLastStageSaved.sngDistance = CDbl(DragListView().Items(b).SubItems(4).Text)
                GetDatasetSource().GetResultsDetailsTable().AddStagesRow(drLastStageSaved)
                drLastStageSaved = Nothing
                b = b + 1
            Next
            GetRecordSource().EndEdit()
            ' Constraints are off only around the stage update and accept. The catch switches them
            ' back on, so a failure here does not leave them disabled.
            GetDatasetSource().EnforceConstraints = False
            GetAlarmSource().UpdateStages(GetDatasetSource().GetResultsDetailsTable())
            GetDatasetSource().GetResultsDetailsTable().AcceptChanges()
            GetDatasetSource().EnforceConstraints = True

            ' ChannelIndex tracks the workout now loaded in the editor, as SelectWorkoutNode also
            ' sets it.
            ChannelIndex = drWorkoutSaved.WorkoutsID

            ' LinkWorkoutToUser returns early when the link already exists, so overwriting a
            ' workout adds no second user node.
            LinkWorkoutToUser(drWorkoutSaved.WorkoutsID)
            ' AddWorkoutTreeNode only renames a workout's existing node, so saving over an
            ' existing workout adds no duplicate.
            AddWorkoutTreeNode(drWorkoutSaved)

            ' OnEditWorkoutClick later looks the workout up by WorkoutNameLabel's text, so this
            ' label decides which workout a later edit saves to.
            GetWorkoutNameLabel().Text = WorkoutName
            GetDescriptionLabel().Text = Description
            ' The dialog closes only on success; the early exits and the catch leave it open.
            AppContext.GetForms().GetSaveWorkoutDialog().Close()

        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
            ' RejectChanges reverts only what was not yet accepted. Rows already written and
            ' accepted earlier in the method keep their new values.
            GetDatasetSource().RejectChanges()
            GetDatasetSource().EnforceConstraints = True
            MsgBox(StringResolver.ResolveString(-1776957912) & eX.TargetSite.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the list view's stages over the workout named in WorkoutNameLabel. The save dialog
    ''' opens instead when the label is empty, when the adapter finds no ID for that name, or when
    ''' updating the workout row fails. Unlike SaveWorkout, only ModifyDate and ProgramType change
    ''' on the workout row; name, description and fob key stay as stored.
    ''' </summary>
    Private Sub OnEditWorkoutClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim drLastStageSaved As PerformanceTrainerProDBDataSet.StagesRow
        Dim drWorkoutSaved As PerformanceTrainerProDBDataSet.WorkoutsRow
        Dim b As Integer
        Dim ListItemCount As Integer

        b = 0
        ListItemCount = DragListView().Items.Count


        If GetWorkoutNameLabel().Text = String.Empty Then
            AppContext.GetForms().GetSaveWorkoutDialog().Visible = False
            AppContext.GetForms().GetSaveWorkoutDialog().ShowDialog()
            Exit Sub
        End If

        Try

            GetStatusBar().Panels(3).Text.IndexOf(StringResolver.ResolveString(-1776976627))

            Try


                ' The ID comes from the database by name, and FindByWorkoutsID then takes the
                ' in-memory row. If that row is missing, drWorkoutSaved is Nothing and the next
                ' assignment throws into the inner catch, which also falls back to the save
                ' dialog.
                If GetWorkoutsAdapter().GetWorkoutIdByName(GetWorkoutNameLabel().Text).HasValue = False Then
                    AppContext.GetForms().GetSaveWorkoutDialog().Visible = False
                    AppContext.GetForms().GetSaveWorkoutDialog().ShowDialog()
                    Exit Sub
                Else
                    drWorkoutSaved = GetDatasetSource().GetSettingsTable().FindByWorkoutsID(CInt(GetWorkoutsAdapter().GetWorkoutIdByName(GetWorkoutNameLabel().Text)))
                End If

                drWorkoutSaved.ModifyDate = CStr(DateAndTime.Now)
                drWorkoutSaved.ProgramType = If(GetProgramTypeCheckBox().Checked, StringResolver.ResolveString(-1777005687), StringResolver.ResolveString(-1777006398))

                GetWorkoutsBindingSource().EndEdit()
                GetWorkoutsAdapter().UpdateWorkouts(GetDatasetSource().GetSettingsTable())
                GetDatasetSource().GetSettingsTable().AcceptChanges()
            Catch
                AppContext.GetForms().GetSaveWorkoutDialog().Visible = False
                AppContext.GetForms().GetSaveWorkoutDialog().ShowDialog()
                Exit Sub
            End Try

            'first delete the existing stages and then save them.
            GetDatasetSource().GetResultsDetailsTable().Clear()
            ' This follows SaveWorkout's replace pattern, except that the deletions and the new
            ' rows go to the database together in the single UpdateStages call below.
            GetAlarmSource().FillWorkoutStages(GetDatasetSource().GetResultsDetailsTable(), drWorkoutSaved.WorkoutsID)
            For Each row As PerformanceTrainerProDBDataSet.StagesRow In drWorkoutSaved.GetChildRows(StringResolver.ResolveString(-1776969631))
                row.Delete()
            Next

            'and then save them.

            For Each ListItem As ListViewItem In DragListView().Items
                ' Numbering and parsing match SaveWorkout's loop. b starts at 0 from the top of
                ' the method, and a bad cell throws into the outer catch.
                drLastStageSaved = GetDatasetSource().GetResultsDetailsTable().NewStagesRow
                drLastStageSaved.StagesTag = drWorkoutSaved.WorkoutsID
                drLastStageSaved.StageNumber = b + 1
                drLastStageSaved.lngTime = ParseTimeToSeconds(DragListView().Items(b).SubItems(1).Text)
                drLastStageSaved.sngSpeed = CDbl(DragListView().Items(b).SubItems(2).Text)
                drLastStageSaved.sngElevation = CDbl(DragListView().Items(b).SubItems(3).Text)
                drLastStageSaved.sngDistance = CDbl(DragListView().Items(b).SubItems(4).Text)
                GetDatasetSource().GetResultsDetailsTable().AddStagesRow(drLastStageSaved)
                drLastStageSaved = Nothing
                b = b + 1
            Next
            GetRecordSource().EndEdit()
            ' Constraints are switched off only around the stage update and accept.
            GetDatasetSource().EnforceConstraints = False
            GetAlarmSource().UpdateStages(GetDatasetSource().GetResultsDetailsTable())
            GetDatasetSource().GetResultsDetailsTable().AcceptChanges()
            GetDatasetSource().EnforceConstraints = True
            ' Collapsing and then expanding leaves every node of the workouts tree expanded after
            ' the save.
            GetWorkoutsTree().CollapseAll()

            GetWorkoutsTree().ExpandAll()
            ChannelIndex = drWorkoutSaved.WorkoutsID

            'this creates them in the user's programs table
            LinkWorkoutToUser(drWorkoutSaved.WorkoutsID)

            ' After a save, GetButton2 is disabled; EnableMainPanel turns it back on.
            DisableMainPanel()

        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
            MsgBox(StringResolver.ResolveString(-1776957912) & eX.TargetSite.ToString)
            GetDatasetSource().RejectChanges()
        End Try

    End Sub

    ''' <summary>
    ''' Records that the current user has WorkoutsID in the link table and adds a node for it under
    ''' that user in the users tree. It does nothing when the status bar's first panel shows a
    ''' resolved text or FindUserId returns 0. An existing link exits before the tree is touched, so
    ''' repeated calls add no duplicate node.
    ''' </summary>
    Friend Sub LinkWorkoutToUser(ByVal WorkoutsID As Integer)

        Dim dvUsersPrograms As DataView
        Dim LinkRows As DataRowView()
        Dim drUsersPrograms As PerformanceTrainerProDBDataSet.RefUsersProgramsRow

        ' The view is sorted on UsersID then WorkoutsID, so FindRows takes a two-value key in that
        ' order.
        dvUsersPrograms = New DataView(GetDatasetSource().GetReportsTable(), String.Empty, GetDatasetSource().GetReportsTable().UsersIDColumn.ColumnName & "," & GetDatasetSource().GetReportsTable().WorkoutsIDColumn.ColumnName, DataViewRowState.CurrentRows)

        Try

            Dim UserID As Integer = FindUserId()

            If GetStatusBar().Panels(0).Text = StringResolver.ResolveString(-1776980289) Or _
               UserID = 0 Then
                Exit Sub
            End If

            Try

                ' For example, user 3 and workout 12 give the key {3, 12}. One match means the
                ' link exists and nothing is added.
                LinkRows = dvUsersPrograms.FindRows(New Object() {UserID, WorkoutsID})
                If LinkRows.Length = 0 Then

                    drUsersPrograms = GetDatasetSource().GetReportsTable().NewRefUsersProgramsRow
                    drUsersPrograms.UsersID = UserID
                    drUsersPrograms.WorkoutsID = WorkoutsID
                    GetDatasetSource().GetReportsTable().Rows.Add(drUsersPrograms)
                    GetUsersProgramsBindingSource().EndEdit()
                    GetReadingSource().UpdateUsersPrograms(GetDatasetSource().GetReportsTable())
                    GetDatasetSource().GetReportsTable().AcceptChanges()

                Else
                    Exit Sub
                End If

                Dim nod As UltraTreeNode
                Dim e As PerformanceTrainerProDBDataSet.WorkoutsRow

                ' The link row is already saved at this point. A workout missing from the table
                ' only skips the tree node.
                e = GetDatasetSource().GetSettingsTable().FindByWorkoutsID(WorkoutsID)
                If e Is Nothing Then Exit Sub

                ' The parent user node is keyed by a resolved prefix plus the user ID. If it is
                ' absent, nod is Nothing and Add throws into the inner catch, with the link row
                ' already stored.
                nod = GetUsersTree().GetNodeByKey(StringResolver.ResolveString(-1776976844) & CStr(UserID))
                ' The child key is workout name plus user ID. SaveWorkout and DeleteTreeItem
                ' rebuild this key to find the node.
                nod = nod.Nodes.Add(e.WorkoutName.ToString & UserID.ToString, e.WorkoutName)
                ' DataKey carries the workout ID that SelectWorkoutNode and DeleteActiveTreeNode
                ' read back.
                nod.DataKey = e.WorkoutsID
                ' One resolved program type gets the bitmap resource, and every other type gets
                ' image 4 from the tree image list.
                If e.ProgramType = StringResolver.ResolveString(-1777005687) Then
                    nod.Override.NodeAppearance.Image = AppResources.GetBitmapResource4()
                Else
                    nod.Override.NodeAppearance.Image = GetTreeImageList().Images(4)
                End If

            Catch eX As Exception
                Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
                MsgBox(StringResolver.ResolveString(-1776957912) & eX.TargetSite.ToString)
            End Try

        Catch eX As Exception
            ' Failures outside the inner block, such as in FindUserId or the status bar check, are
            ' only logged, with no message shown.
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Adds or renames the workout's node under the first root of the workouts tree, so that root
    ''' must exist or the call fails and is only logged. New nodes carry the workout ID as DataKey.
    ''' Only the resolved program type gets the bitmap and a re-sort; other new nodes keep the
    ''' default image and are not re-sorted.
    ''' </summary>
    Friend Sub AddWorkoutTreeNode(ByVal e As PerformanceTrainerProDBDataSet.WorkoutsRow)

        Dim parent As UltraTreeNode
        'added key search functionality, removed linear search

        Dim workoutKey As String

        Try
            parent = GetWorkoutsTree().Nodes(0)

            workoutKey = CStr(e.WorkoutsID)

            ' Nodes are keyed by the workout ID as text. DeleteTreeItem finds them with the same
            ' CStr(WorkoutID) key. An existing node only takes the workout's current name.
            If parent.Nodes.Exists(workoutKey) Then parent.Nodes(workoutKey).Text = e.WorkoutName : Exit Sub

            parent = parent.Nodes.Add(workoutKey, e.WorkoutName)
            parent.DataKey = e.WorkoutsID
            If e.ProgramType = StringResolver.ResolveString(-1777005687) Then
                parent.Override.NodeAppearance.Image = AppResources.GetBitmapResource4()
                GetWorkoutsTree().RefreshSort()

            End If
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Adds result nodes to the users tree, keyed by DateTimeCompleted, with CustomName as text and
    ''' ResultTables as DataKey. With the all-users box checked, it adds _currentResult under the
    ''' node for ID 1, then one node per row of _results under a node found by the resolved prefix
    ''' plus that row's ResultsID. Otherwise it adds only _currentResult under the node for
    ''' FindUserId. A missing parent node throws and is logged, and nodes added before the failure
    ''' stay.
    ''' </summary>
    Friend Sub LoadResultNodes()

        Try
            Dim ResultName As String
            Dim ResultKey As String
            Dim ResultTables As Integer

            If GetAllUsersCheckBox().Checked Then
                Dim UserNode As UltraTreeNode = GetUsersTree().GetNodeByKey(StringResolver.ResolveString(-1776976889) & CStr(1))
                ResultName = _currentResult.CustomName
                ResultKey = _currentResult.DateTimeCompleted
                ResultTables = _currentResult.ResultTables
                UserNode.Nodes.Add(ResultKey, ResultName).DataKey = ResultTables

                For Each Result As PerformanceTrainerProDBDataSet.ResultsRow In _results
                    Dim ResultNode As UltraTreeNode = GetUsersTree().GetNodeByKey(StringResolver.ResolveString(-1776976889) & CStr(Result.ResultsID))
                    ResultName = Result.CustomName
                    ResultKey = Result.DateTimeCompleted
                    ResultTables = Result.ResultTables
                    ResultNode.Nodes.Add(ResultKey, ResultName).DataKey = ResultTables
                Next
            Else
                Dim UserNode As UltraTreeNode = GetUsersTree().GetNodeByKey(StringResolver.ResolveString(-1776976889) & CStr(FindUserId()))
                ResultName = _currentResult.CustomName
                ResultKey = _currentResult.DateTimeCompleted
                ResultTables = _currentResult.ResultTables
                UserNode.Nodes.Add(ResultKey, ResultName).DataKey = ResultTables
            End If

        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Removes the link between the active users-tree node's workout and its parent user after a
    ''' Yes/No prompt. The parent's DataKey and the node's DataKey form the {UsersID, WorkoutsID}
    ''' key. If no link row matches, nothing leaves the tree; otherwise the row is deleted and
    ''' saved, and selection moves to a neighbouring node.
    ''' </summary>
    Friend Sub DeleteActiveTreeNode()

        Dim dvUsersPrograms As DataView
        dvUsersPrograms = New DataView(GetDatasetSource().GetReportsTable(), String.Empty, GetDatasetSource().GetReportsTable().UsersIDColumn.ColumnName & "," & GetDatasetSource().GetReportsTable().WorkoutsIDColumn.ColumnName, DataViewRowState.CurrentRows)

        Try
            If MsgBox(StringResolver.ResolveString(-1776980316) & GetUsersTree().ActiveNode.Text & StringResolver.ResolveString(-1776980376), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim trwNodes As UltraTreeNode = GetUsersTree().ActiveNode
            Dim SelectedFOBRow() As DataRowView
            SelectedFOBRow = dvUsersPrograms.FindRows(New Object() {trwNodes.Parent.DataKey, GetUsersTree().ActiveNode.DataKey})
            If SelectedFOBRow.Length = 0 Then Exit Sub
            SelectedFOBRow(0).Delete()
            GetReadingSource().UpdateUsersPrograms(GetDatasetSource().GetReportsTable())
            GetDatasetSource().GetReportsTable().AcceptChanges()

            ' The neighbour is picked before Remove while ActiveNode still exists, trying the
            ' previous visible node first and then the next. With neither, nothing is selected.
            trwNodes = GetUsersTree().ActiveNode.PrevVisibleNode
            If trwNodes Is Nothing Then
                trwNodes = GetUsersTree().ActiveNode.NextVisibleNode
            End If
            GetUsersTree().ActiveNode.Remove()
            If Not trwNodes Is Nothing Then
                GetUsersTree().ActiveNode = trwNodes
                trwNodes.Selected = True
            End If

        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
            MsgBox(StringResolver.ResolveString(-1776957912) & eX.TargetSite.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the active node's workout into the editor: the check box from ProgramType, the list
    ''' through RefreshList, ChannelIndex, and the name and description labels. A ProgramType equal
    ''' to neither resolved string leaves the check box as it was. A DataKey that finds no workout
    ''' exits with nothing changed.
    ''' </summary>
    Private Sub SelectWorkoutNode(ByVal tree As UltraTree)

        Try
            Dim drWorkout As PerformanceTrainerProDBDataSet.WorkoutsRow = GetDatasetSource().GetSettingsTable().FindByWorkoutsID(CInt(tree.ActiveNode.DataKey))
            If drWorkout Is Nothing Then Exit Sub

            If drWorkout.ProgramType = StringResolver.ResolveString(-1777005687) Then
                GetProgramTypeCheckBox().Checked = True
            ElseIf drWorkout.ProgramType = StringResolver.ResolveString(-1777006398) Then
                GetProgramTypeCheckBox().Checked = False
            End If

            RefreshList(drWorkout.WorkoutsID)
            ChannelIndex = drWorkout.WorkoutsID

            ' The name and description are copied from different labels depending on the tree.
            ' This sets WorkoutNameLabel, which OnEditWorkoutClick uses to find the workout to
            ' save.
            If tree Is GetWorkoutsTree() Then
                GetWorkoutNameLabel().Text = GetWorkoutTitleLabel().Text
                GetDescriptionLabel().Text = GetLiveTimeLabel().Text
            Else
                GetWorkoutNameLabel().Text = GetUserWorkoutNameLabel().Text
                GetDescriptionLabel().Text = GetUserWorkoutDescriptionLabel().Text
            End If

        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Zeroes the total time and the three editors, and clears the first two series of the second
    ''' chart. A failure partway leaves the earlier resets in place and is only logged.
    ''' </summary>
    Private Sub ResetSummaryDisplay()

        Try
            GetTotalTimeLabel().Text = Me.FormatSecondsAsTime(0)
            GetTimeEditor().Value = 0
            GetNumericEditor1().Value = 0
            GetNumericEditor2().Value = 0
            GetSecondaryChart2().Series(0).Clear()
            GetSecondaryChart2().Series(1).Clear()
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the active node of either tree after a prompt. In the workouts tree it deletes the
    ''' workout itself, removing its node from every user and from the workouts tree. In the users
    ''' tree, a workout with no link rows for that user is removed entirely; otherwise only that
    ''' user's link row is deleted. All row changes go to the database together at the end.
    ''' </summary>
    Private Sub DeleteTreeItem(ByVal tree As UltraTree)

        Dim trwNodes As UltraTreeNode
        Dim drUsersPrograms As PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable
        Dim ResultButt As MsgBoxResult
        Dim dataview As DataView

        dataview = New DataView(GetDatasetSource().GetReportsTable(), String.Empty, GetDatasetSource().GetReportsTable().UsersIDColumn.ColumnName & "," & GetDatasetSource().GetReportsTable().WorkoutsIDColumn.ColumnName, DataViewRowState.CurrentRows)
        Try
            ' Name and ID are read before any node is removed, since removals change ActiveNode.
            Dim WorkoutNodeName As String = tree.ActiveNode.Text
            Dim WorkoutID As Integer = CInt(tree.ActiveNode.DataKey)
            If tree Is GetWorkoutsTree() Then
                drUsersPrograms = GetReadingSource().GetDataByWorkoutsID(WorkoutID)
                ' The prompt includes the number of users linked to this workout, counted from the
                ' database.
                ResultButt = MsgBox(StringResolver.ResolveString(-1776979989) & tree.ActiveNode.Text & StringResolver.ResolveString(-1776980033) & drUsersPrograms.Rows.Count.ToString & StringResolver.ResolveString(-1776980100), MsgBoxStyle.YesNo)
                If ResultButt = MsgBoxResult.No Then Exit Sub

                For Each Row As PerformanceTrainerProDBDataSet.UsersRow In GetDatasetSource().GetUsersTable().Rows
                    ' The name-plus-user-ID key is the one LinkWorkoutToUser builds, so each
                    ' user's copy of the workout is found without a search.
                    trwNodes = GetUsersTree().GetNodeByKey(WorkoutNodeName & Row.UsersID.ToString)
                    If Not trwNodes Is Nothing Then
                        trwNodes.Remove()
                    End If
                Next

                trwNodes = tree.ActiveNode.PrevVisibleNode
                If trwNodes Is Nothing Then
                    trwNodes = tree.ActiveNode.NextVisibleNode
                End If
                tree.ActiveNode.Remove()
                If Not trwNodes Is Nothing Then
                    tree.ActiveNode = trwNodes
                    trwNodes.Selected = True
                End If

                ' The workout row is only marked deleted here. It reaches the database through
                ' UpdateWorkouts at the end.
                GetDatasetSource().GetSettingsTable().FindByWorkoutsID(WorkoutID).Delete()
            Else

                ' The parent node's DataKey is the user ID, passed as a nullable Integer.
                drUsersPrograms = GetReadingSource().GetDataByWorkoutsIDAndUsersID(WorkoutID, CType(GetUsersTree().ActiveNode.Parent.DataKey, Integer?))

                If drUsersPrograms.Rows.Count <> 0 Then

                    ResultButt = MsgBox(StringResolver.ResolveString(-1776979989) & tree.ActiveNode.Text & StringResolver.ResolveString(-1776980798) _
                                        & drUsersPrograms.Rows.Count.ToString & StringResolver.ResolveString(-1776980862), _
                                        MsgBoxStyle.YesNo)
                    If ResultButt = MsgBoxResult.No Then Exit Sub
                Else
                    ResultButt = MsgBox(StringResolver.ResolveString(-1776979989) & tree.ActiveNode.Text & StringResolver.ResolveString(-1776979518), MsgBoxStyle.YesNo)
                    If ResultButt = MsgBoxResult.No Then Exit Sub
                End If

                If drUsersPrograms.Rows.Count = 0 Then

                    ' The workouts-tree key is CStr(WorkoutID), as AddWorkoutTreeNode sets it. The
                    ' workout row is deleted only when that node is found.
                    trwNodes = GetWorkoutsTree().GetNodeByKey(CStr(WorkoutID))
                    If Not trwNodes Is Nothing Then
                        trwNodes.Remove()
                        trwNodes = Nothing
                        GetDatasetSource().GetSettingsTable().FindByWorkoutsID(WorkoutID).Delete()
                    End If
                Else

                    trwNodes = GetUsersTree().ActiveNode
                    Dim SelectedFOBRow() As DataRowView
                    ' The key order {user, workout} matches the view's sort on UsersID then
                    ' WorkoutsID.
                    SelectedFOBRow = dataview.FindRows(New Object() {trwNodes.Parent.DataKey, GetUsersTree().ActiveNode.DataKey})
                    If SelectedFOBRow.Length = 0 Then Exit Sub
                    SelectedFOBRow(0).Delete()
                End If

                ' The neighbour is chosen before removal, previous visible first and then next, as
                ' in DeleteActiveTreeNode.
                trwNodes = GetUsersTree().ActiveNode.PrevVisibleNode
                If trwNodes Is Nothing Then
                    trwNodes = GetUsersTree().ActiveNode.NextVisibleNode
                End If
                GetUsersTree().ActiveNode.Remove()
                If Not trwNodes Is Nothing Then
                    GetUsersTree().ActiveNode = trwNodes
                    trwNodes.Selected = True
                    trwNodes = Nothing
                End If
            End If

            GetWorkoutsBindingSource().EndEdit()
            ' Workouts are updated before links, and one AcceptChanges then settles the whole
            ' dataset.
            GetWorkoutsAdapter().UpdateWorkouts(GetDatasetSource().GetSettingsTable())
            GetReadingSource().UpdateUsersPrograms(GetDatasetSource().GetReportsTable())
            GetDatasetSource().AcceptChanges()
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
            ' RejectChanges restores the dataset rows, but tree nodes already removed are not put
            ' back.
            GetDatasetSource().RejectChanges()
            MsgBox(StringResolver.ResolveString(-1776957912) & eX.TargetSite.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Turns on only GetButton2, reversing DisableMainPanel.
    ''' </summary>
    Private Sub EnableMainPanel()


        Try
            GetButton2().Enabled = True

        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Turns off only GetButton2. OnEditWorkoutClick calls this after a successful save.
    ''' </summary>
    Friend Sub DisableMainPanel()


        Try
            GetButton2().Enabled = False
        Catch eX As Exception
            Logger.WriteLogEntry(eX.Message, eX.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

End Class
