Imports System.Reflection
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTree
Imports Xunit

''' <summary>
''' Workout jobs run through the main window the way a user drives them: toolbar tools, the stage
''' list's keys, its value editors and buttons, the save, user picker and message dialogs, the tree's
''' label edit. Each test makes its own workouts under its own names.
''' </summary>
Public Class WorkoutJobsTests
    Private ReadOnly form As MainForm = ProgramHarness.StartMainForm()

    Private Shared Function Id(ByVal key As Integer) As String
        Return StringResolver.ResolveString(key)
    End Function

    ''' <summary>Raises a control's event as the control itself does (its protected On... method).</summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Private Sub Key(ByVal keys As Keys)
        Raise(form.DragListView(), "OnKeyDown", New KeyEventArgs(keys))
    End Sub

    ''' <summary>Selects a stage row and types its time, speed and incline, each editor left as a user tabs on.</summary>
    Private Sub EnterStage(ByVal row As Integer, ByVal time As String, ByVal speed As Double, ByVal incline As Double)
        form.DragListView().Items(row).Selected = True
        form.StageTimeEditor.Text = time
        Raise(form.StageTimeEditor, "OnValidated", EventArgs.Empty)
        form.IntensityHR.Value = speed
        Raise(form.IntensityHR, "OnValidated", EventArgs.Empty)
        form.NumericEditor1.Value = incline
        Raise(form.NumericEditor1, "OnValidated", EventArgs.Empty)
    End Sub

    Private Function Cells(ByVal row As Integer) As String
        Return String.Join("|", form.DragListView().Items(row).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) s.Text))
    End Function

    ''' <summary>A new workout of two stages in the designer: 5 min at 3.5 incline 1, 3 min at 5 incline 2.</summary>
    Private Sub DesignTwoStages()
        form.CbxIntensHR.Checked = False
        ClickTool(-1776959269)
        EnterStage(0, "00:05:00", 3.5, 1)
        form.GetButton1().PerformClick()
        EnterStage(1, "00:03:00", 5, 2)
    End Sub

    ''' <summary>Saves through the save button and its dialog, typing name, fob key and description.</summary>
    Private Sub Save(ByVal name As String, ByVal fob As String)
        Dim typed As Boolean = False
        ProgramHarness.Answer = DialogResult.No
        ProgramHarness.FillIn = Sub(dialog)
                                    Dim save = TryCast(dialog, SaveWorkoutDialog)
                                    If save Is Nothing OrElse typed Then Exit Sub
                                    typed = True
                                    save.WorkoutNameTextBox.Text = name
                                    save.FobKeyTextBox.Text = fob
                                    save.DescriptionTextBox.Text = name & " stages"
                                    save.SaveButton.PerformClick()
                                End Sub
        Try
            form.GetButton2().PerformClick()
        Finally
            ProgramHarness.FillIn = Nothing
            ProgramHarness.Answer = DialogResult.OK
        End Try
    End Sub

    Private Function Stored(ByVal name As String) As PerformanceTrainerProDBDataSet.WorkoutsRow
        Dim table As New PerformanceTrainerProDBDataSet.SettingsDataTable()
        form.GetWorkoutsAdapter().Fill(table)
        Return table.Cast(Of PerformanceTrainerProDBDataSet.WorkoutsRow)().FirstOrDefault(Function(r) r.WorkoutName = name)
    End Function

    Private Function StoredStages(ByVal workout As Integer) As String
        Dim table As New PerformanceTrainerProDBDataSet.ResultsDetailsDataTable()
        form.GetAlarmSource().FillByID(table, workout)
        Return String.Join(";", table.Cast(Of PerformanceTrainerProDBDataSet.StagesRow)().Select(Function(s) s.StageNumber & ":" & s.lngTime & "/" & s.sngSpeed & "/" & s.sngElevation & "/" & Math.Round(s.sngDistance, 3)))
    End Function

    Private Function Links(ByVal workout As Integer) As Integer
        Return form.GetReadingSource().GetDataByWorkoutsID(workout).Rows.Count
    End Function

    ''' <summary>A user row stored as the users' editor does, then the users tree reloaded by its F5 key.</summary>
    Private Function AddUser(ByVal first As String, ByVal last As String) As Integer
        Dim users As PerformanceTrainerProDBDataSet.UsersDataTable = form.GetDatasetSource().GetUsersTable()
        Dim row As PerformanceTrainerProDBDataSet.UsersRow = users.NewUsersRow()
        row.FirstName = first
        row.LastName = last
        users.Rows.Add(row)
        form.GetDeviceProfile().Update(users)
        Dim user As Integer = row.UsersID
        Raise(form.GetUsersTree(), "OnKeyDown", New KeyEventArgs(Keys.F5))
        Return user
    End Function

    Private Function SelectWorkout(ByVal name As String) As UltraTreeNode
        form.GetWorkoutsTree().Nodes(0).Expanded = True
        Dim node As UltraTreeNode = form.GetWorkoutsTree().GetNodeByKey(CStr(Stored(name).WorkoutsID))
        form.GetWorkoutsTree().ActiveNode = node
        Return node
    End Function

    <Fact>
    Public Sub NewWorkoutStagesAreEditedByEditorsKeysAndDragging()
        DesignTwoStages()
        ' The distance column follows speed and time (3.5 mph for 5 minutes), the chart two points a stage.
        Assert.Equal("00:05:00|3.50|1.00|0.2916667", Cells(0))
        Assert.Equal("00:03:00|5.00|2.00|0.25", Cells(1))
        Assert.Equal(4, form.GetSecondaryChart2().Series(0).Count)
        ' Selecting a row loads it into the editors and leaves the other rows as they are.
        form.DragListView().Items(0).Selected = True
        Assert.Equal(3.5, CDbl(form.IntensityHR.Value))
        Assert.Equal("00:03:00|5.00|2.00|0.25", Cells(1))
        ' Copy stage 1 onto a new third row, cut it again, insert a blank row before stage 2 and delete it.
        Key(Keys.Control Or Keys.C)
        form.GetButton1().PerformClick()
        Key(Keys.Control Or Keys.V)
        Assert.Equal(Cells(0), Cells(2))
        Key(Keys.Control Or Keys.X)
        Assert.Equal(2, form.DragListView().Items.Count)
        form.DragListView().Items(1).Selected = True
        Key(Keys.Control Or Keys.I)
        Assert.Equal("Time|0.00|0.00|0", Cells(1))
        Assert.Equal("03", form.DragListView().Items(2).Text)
        Key(Keys.Delete)
        Assert.Equal("00:03:00|5.00|2.00|0.25", Cells(1))
        ' Dragging stage 2 onto stage 1 puts it first and renumbers the rows.
        Dim list As ListView = form.DragListView()
        list.Items(1).Selected = True
        Dim target As Drawing.Point = list.PointToScreen(list.Items(0).Bounds.Location)
        Raise(list, "OnDragDrop", New DragEventArgs(New DataObject(list), 0, target.X + 2, target.Y + 2, DragDropEffects.Move, DragDropEffects.Move))
        Assert.Equal("00:03:00|5|2|0.25", Cells(0))
        Assert.Equal(5, form.GetSecondaryChart2().Series(0).YValues(0))
    End Sub

    <Fact>
    Public Sub SaveWorkoutWithItsStagesAndRejectAnEmptyName()
        DesignTwoStages()
        ' The dialog hands its texts to SaveWorkout, which answers an empty name with a message only.
        form.SaveWorkout(String.Empty, String.Empty, String.Empty)
        Assert.True(String.IsNullOrEmpty(form.GetWorkoutNameLabel().Text))
        Save("Save test", "S1")
        Dim row As PerformanceTrainerProDBDataSet.WorkoutsRow = Stored("Save test")
        Assert.Equal(Id(-1777006398), row.ProgramType)
        Assert.Equal("S1", row.FobKey)
        Assert.Equal("1:300/3.5/1/0.292;2:180/5/2/0.25", StoredStages(row.WorkoutsID))
        Assert.True(form.GetWorkoutsTree().Nodes(0).Nodes.Exists(CStr(row.WorkoutsID)))
        ' Saving again under the loaded name replaces the stages of that workout.
        form.DragListView().Items(1).Selected = True
        Key(Keys.Delete)
        form.GetButton2().PerformClick()
        Assert.Equal("1:300/3.5/1/0.292", StoredStages(row.WorkoutsID))
    End Sub

    <Fact>
    Public Sub NewAfterASaveAsksForANameAndOpenSavesUnderTheOpenedName()
        DesignTwoStages()
        Save("New first", String.Empty)
        DesignTwoStages()
        Key(Keys.Delete)
        Save("New second", String.Empty)
        Dim first As Integer = Stored("New first").WorkoutsID
        Assert.Equal("1:300/3.5/1/0.292;2:180/5/2/0.25", StoredStages(first))
        Assert.Equal("1:300/3.5/1/0.292", StoredStages(Stored("New second").WorkoutsID))
        ' The tree's details show the selected workout; Open loads it, and Save stores under its name.
        SelectWorkout("New first")
        Assert.Equal("New first", form.GetWorkoutTitleLabel().Text)
        Assert.Equal("New first stages", form.GetLiveTimeLabel().Text)
        ClickTool(-1776958993)
        form.DragListView().Items(0).Selected = True
        Key(Keys.Delete)
        form.GetButton2().PerformClick()
        Assert.Equal("1:180/5/2/0.25", StoredStages(first))
    End Sub

    <Fact>
    Public Sub DistanceWorkoutIsStoredAndOpensAsDistance()
        DesignTwoStages()
        form.CbxIntensHR.Checked = True
        Save("Distance test", String.Empty)
        Assert.Equal(Id(-1777005687), Stored("Distance test").ProgramType)
        DesignTwoStages()
        SelectWorkout("Distance test")
        ClickTool(-1776958993)
        Assert.True(form.CbxIntensHR.Checked)
        Assert.Equal("00:05:00|3.5|1|0.2916667", Cells(0))
        Assert.Equal("00:03:00|5|2|0.25", Cells(1))
    End Sub

    <Fact>
    Public Sub RenameRejectsDuplicateAndEmptyNamesThenSavesTheNewOne()
        DesignTwoStages()
        Save("Rename test", String.Empty)
        DesignTwoStages()
        Save("Rename other", String.Empty)
        Dim tree As UltraTree = form.GetWorkoutsTree()
        Dim node As UltraTreeNode = SelectWorkout("Rename test")
        For Each label As String In {"Rename other", String.Empty, "Renamed test"}
            ClickTool(-1776959195)
            Raise(tree, "OnAfterLabelEdit", New NodeLabelEditEventArgs(node, label))
            node.EndEdit(True)
        Next
        Assert.Equal("Renamed test", node.Text)
        Assert.NotNull(Stored("Renamed test"))
        Assert.Null(Stored("Rename test"))
        Assert.NotNull(Stored("Rename other"))
    End Sub

    <Fact>
    Public Sub AssignToUsersThenRemoveFromOne()
        DesignTwoStages()
        Save("Assign test", String.Empty)
        Dim workout As Integer = Stored("Assign test").WorkoutsID
        Dim user As Integer = AddUser("Tester", "Assign")
        SelectWorkout("Assign test")
        Dim picked As Boolean = False
        ProgramHarness.FillIn = Sub(dialog)
                                    Dim picker = TryCast(dialog, NodePickerForm)
                                    If picker Is Nothing OrElse picked Then Exit Sub
                                    picked = True
                                    For Each row As DataGridViewRow In picker.PagesGrid.Rows
                                        ' What a click on the check box stores in Mono's grid.
                                        If CInt(row.Cells("LongDescription").Value) = user Then row.Cells("Select").Value = True
                                    Next
                                    picker.OkButton.PerformClick()
                                End Sub
        Try
            ClickTool(-1776959088)
        Finally
            ProgramHarness.FillIn = Nothing
        End Try
        Assert.Equal(1, Links(workout))
        Dim userNode As UltraTreeNode = form.GetUsersTree().GetNodeByKey("Assign test" & user)
        Assert.Equal(workout, CInt(userNode.DataKey))
        ' Opened from the users tree, it saves under its own name without asking and keeps its description.
        form.GetUsersTree().ActiveNode = userNode
        RightClickNode(form.GetUsersTree(), userNode, -1776959322)
        form.DragListView().Items(0).Selected = True
        Key(Keys.Delete)
        form.GetButton2().PerformClick()
        Assert.Equal("1:180/5/2/0.25", StoredStages(workout))
        Assert.Equal("Assign test stages", Stored("Assign test").Description)
        ' Renamed from the users tree, the workout takes the new name in both trees and the table.
        form.GetUsersTree().ActiveNode = userNode
        ClickTool(-1776959221)
        Raise(form.GetUsersTree(), "OnAfterLabelEdit", New NodeLabelEditEventArgs(userNode, "Assign renamed"))
        userNode.EndEdit(True)
        Assert.Equal("Assign renamed", Stored("Assign renamed").WorkoutName)
        Assert.Equal("Assign renamed", form.GetWorkoutsTree().GetNodeByKey(CStr(workout)).Text)
        Assert.Equal("Assign renamed" & user, userNode.Key)
        ' The user's workout node, removed with the tool: its link row goes, the workout stays.
        form.GetUsersTree().ActiveNode = userNode
        ProgramHarness.Answer = DialogResult.Yes
        Try
            ClickTool(-1776959423)
        Finally
            ProgramHarness.Answer = DialogResult.OK
        End Try
        Assert.Equal(0, Links(workout))
        Assert.NotNull(Stored("Assign renamed"))
    End Sub

    <Fact>
    Public Sub DeleteWorkoutAndDeleteAllUnused()
        DesignTwoStages()
        Save("Delete test", String.Empty)
        DesignTwoStages()
        Save("Unused test", String.Empty)
        Dim node As UltraTreeNode = SelectWorkout("Delete test")
        SelectWorkout("Unused test")
        ProgramHarness.Answer = DialogResult.Yes
        Try
            ' The right-clicked node, not the active one, is deleted by its menu.
            RightClickNode(form.GetWorkoutsTree(), node, -1776959099)
            Assert.Null(Stored("Delete test"))
            Assert.NotNull(Stored("Unused test"))
            ClickTool(-1776959237)
        Finally
            ProgramHarness.Answer = DialogResult.OK
        End Try
        Assert.Null(Stored("Unused test"))
        Assert.Equal(0, form.GetWorkoutsTree().Nodes(0).Nodes.Cast(Of UltraTreeNode)().Count(Function(n) n.Text = "Unused test"))
    End Sub

    <Fact>
    Public Sub LoadWorkoutToRunDrawsItsProfile()
        DesignTwoStages()
        Save("Run test", "R1")
        SelectWorkout("Run test")
        ClickTool(-1776958979)
        Assert.True(form.GetMainTabControl().Tabs(Id(-1776999716)).Selected)
        Dim speed = form.GetPrimaryChart2().Series(0)
        Assert.Equal({0, 5, 5, 8}, Enumerable.Range(0, speed.Count).Select(Function(i) speed.XValues(i)).ToArray())
        Assert.Equal({3.5, 3.5, 5, 5}, Enumerable.Range(0, speed.Count).Select(Function(i) speed.YValues(i)).ToArray())
        Assert.Equal(2, form.GetPrimaryChart2().Series(1).YValues(3))
        ' The key fob path draws the same profile.
        form.GetPrimaryChart2().Series(0).Clear()
        GetType(MainForm).GetMethod("ProcessUserEntry", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {"R1"})
        Assert.Equal(4, form.GetPrimaryChart2().Series(0).Count)
    End Sub
End Class
