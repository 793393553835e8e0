' Handles actions on the user tree: deleting a user and saving that delete through four table
' adapters, expanding a user's branch, starting a workout analysis, and plotting a workout's
' stages as a step chart. Each handler reads the tree's ActiveNode, or the sender tree's, and uses
' its DataKey to find a typed row in the shared dataset, so a node must be active before any of
' them is called. RunWorkoutAnalysis first calls EditUnitSettings, which may overwrite the unit
' controls with a session's stored units before the background worker starts. PlotWorkoutChart
' fills the form-level interval arrays, totals and time/distance flag that other members of the
' form read. Every method catches exceptions and logs them; only the delete also tells the user.
Imports Infragistics.Win.UltraWinTree

Partial Public NotInheritable Class MainForm
    Inherits Form

#Region " Events "

#Region " Context Menu Clicked "
    Private Sub DeleteSelectedUser()

        ' nextNode holds the root-level node that becomes active after the removal; it stays
        ' Nothing when no such node is found.
        Dim nextNode As Infragistics.Win.UltraWinTree.UltraTreeNode = Nothing
        Dim skipConfirm As Boolean = False

        Try
            If Not skipConfirm Then
                ' The prompt text is built around the active node's Key; answering No leaves both
                ' the data and the tree untouched.
                If MsgBox(StringResolver.ResolveString(-1776979036) + _
                                                    GetUserTree().ActiveNode.Key + _
                                                    StringResolver.ResolveString(-1776979081), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim userRow As PerformanceTrainerProDBDataSet.UsersRow

            ' Rows.Find looks up the primary key using the node's DataKey; if ActiveNode is
            ' Nothing, the NullReferenceException lands in the catch below.
            userRow = GetDatasetSource().GetUsersTable().Rows.Find(GetUserTree().ActiveNode.DataKey)

            ' With no matching row, the node stays in the tree and nothing is saved.
            If userRow Is Nothing Then
                Exit Sub
            End If

            ' Delete only marks the row as Deleted in the dataset; EndEdit commits any pending
            ' edit in the binding source so the adapters below see the change.
            userRow.Delete()
            GetUsersBindingSource().EndEdit()

            ' The adapters write the pending changes of the users, sessions, reports and settings
            ' tables, in that order.
            GetDeviceProfile().Update(GetDatasetSource().GetUsersTable())
            GetSessionsAdapter().Update(GetDatasetSource().GetSessionsTable())
            GetReadingSource().Update(GetDatasetSource().GetReportsTable())
            GetSettingsAdapter().Update(GetDatasetSource().GetSettingsTable())

            ' AcceptChanges drops the Deleted rows from the dataset, and it must come after the
            ' Updates because adapters only send rows whose state is not Unchanged.
            GetDatasetSource().AcceptChanges()

            ' When the deleted node carries the user name currently shown on the form, the status
            ' panel is reset and _userId is cleared to 0.
            If GetUserName() = GetUserTree().ActiveNode.Text Then
                GetStatusBar().Panels(0).Text = StringResolver.ResolveString(-1776976549)
                _userId = 0
            End If
            'Tests to see if node has a neighboring node
            If Not (GetUserTree().ActiveNode.PrevVisibleNode Is Nothing) Then

                ' The neighbour search must run before Remove below, since it walks from the
                ' active node; the previous direction is preferred, and the next direction is
                ' tried only when there is no previous visible node at all.
                nextNode = GetUserTree().ActiveNode.PrevVisibleNode

                'Goes to the next level 0 node to set this as active node when the active node is removed
                Do While Not (nextNode Is Nothing)
                    ' Child nodes are skipped until a level 0 node is reached; if the walk runs
                    ' off the top, nextNode ends as Nothing even when a later root node exists.
                    If nextNode.Level = 0 Then
                        Exit Do
                    End If
                    nextNode = nextNode.PrevVisibleNode
                Loop
            ElseIf Not (GetUserTree().ActiveNode.NextVisibleNode Is Nothing) Then

                nextNode = GetUserTree().ActiveNode.NextVisibleNode

                'Goes to the next level 0 node to set this as active node when the active node is removed
                Do While Not (nextNode Is Nothing)
                    ' For example, deleting the expanded root A steps over A's own visible
                    ' children, which are removed with it, and stops at the next root B.
                    If nextNode.Level = 0 Then
                        Exit Do
                    End If
                    nextNode = nextNode.NextVisibleNode
                Loop
            End If

            ' Remove takes the node and its children out of the tree; the data rows were already
            ' deleted above.
            GetUserTree().ActiveNode.Remove()

            ' Making nextNode both active and selected leaves the tree with a current node after
            ' the removal.
            If Not (nextNode Is Nothing) Then
                GetUserTree().ActiveNode = nextNode
                nextNode.Selected = True
            Else
                ' With no root node left, the tree gets a different context menu and the listed
                ' explorer-bar items in that group are disabled, so their actions cannot be
                ' started without a node.
                GetContextMenuManager().SetContextMenuUltra(GetUserTree(), StringResolver.ResolveString(-1776976860))
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                GetContextExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
            End If
        Catch ex As Exception
            ' If one Update throws, the earlier Updates are already saved, AcceptChanges is
            ' skipped and the tree node stays, so the user is told the delete failed.
            Me.Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            MsgBox("The user could not be deleted: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

#Region " Context Menu 2 "
    Private Sub ExpandSelectedUserNode()

        Try
            ' A node whose text matches this resolved string is only expanded, and the collapse of
            ' the rest of the tree is skipped.
            If (GetUserTree().ActiveNode.Text = StringResolver.ResolveString(-1776976226)) Then
                GetUserTree().ActiveNode.Expanded = True
                Exit Sub
            End If

            ' CollapseAll runs first so that only the branch handled below stays open.
            GetUserTree().CollapseAll()

            ' A node whose appearance image index is 1 is expanded without calling SelectUser.
            If GetUserTree().ActiveNode.Override.NodeAppearance.Image = 1 Then
                GetUserTree().ActiveNode.Expanded = True
                Exit Sub
            End If

            ' SelectUser receives the node's display text, not its DataKey.
            Me.SelectUser(GetUserTree().ActiveNode.Text)

            GetUserTree().ActiveNode.Expanded = True
            ' If the node has fewer than two children, this indexing throws after the node itself
            ' is already expanded, and the catch logs it.
            GetUserTree().ActiveNode.Nodes(0).Expanded = True
            GetUserTree().ActiveNode.Nodes(1).Expanded = True
        Catch e As Exception
            Me.Logger.WriteLogEntry(e.Message, e.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region

#End Region

#Region " Functions - Private "
    ''' <summary>
    ''' Returns True when the unit controls already match the session row behind the active node, or
    ''' when the user accepts the stored units in the dialog. Returns False when no row is found or
    ''' the dialog is cancelled, and also when an exception is logged, because a Boolean function
    ''' that leaves through the catch returns its default False.
    ''' </summary>
    Private Function EditUnitSettings() As Boolean

        Try
            ' CInt converts the node's DataKey, which is then looked up as a ResultID in the
            ' sessions table; a non-numeric key throws, so the function returns False.
            Dim resultRow As PerformanceTrainerProDBDataSet.ResultsRow = GetDatasetSource().GetSessionsTable().FindByResultID(CInt(GetUserTree().ActiveNode.DataKey))

            ' False here makes RunWorkoutAnalysis stop before any UI changes.
            If resultRow Is Nothing Then
                Return False
            End If

            ' A stored rate above or below the current value counts as a mismatch. Or does not
            ' short-circuit, so every column is read, and a null column in the typed row throws
            ' and ends in the catch.
            If resultRow.SampPerSecUnit <> GetNumericEditor3().Value Or resultRow.PaceUnits <> GetPaceUnitsCombo().Text _
                Or resultRow.VertDistUnits <> GetVertDistUnitsCombo().Text Or resultRow.DistanceUnits <> GetDistanceUnitsCombo().Text _
                Or resultRow.SpeedUnits <> GetSpeedUnitsCombo().Text Or resultRow.WorkUnits <> GetWorkUnitsCombo().Text _
                Or resultRow.WeightUnits <> GetModeCombo().Text Then

                'Load the current unit values to the dialog
                AppContext.GetForms().GetUnitsDialog().GetCurrentSampleRateLabel().Text = CType(GetNumericEditor3().Value, String)

                ' Current values come from the form's controls and stored values come from the
                ' row, so the dialog can show both sets.
                AppContext.GetForms().GetUnitsDialog().GetCurrentPaceUnitsLabel().Text = GetPaceUnitsCombo().Text
                AppContext.GetForms().GetUnitsDialog().GetCurrentVertDistUnitsLabel().Text = GetVertDistUnitsCombo().Text
                AppContext.GetForms().GetUnitsDialog().GetCurrentDistanceUnitsLabel().Text = GetDistanceUnitsCombo().Text
                AppContext.GetForms().GetUnitsDialog().GetCurrentSpeedUnitsLabel().Text = GetSpeedUnitsCombo().Text
                AppContext.GetForms().GetUnitsDialog().GetCurrentWorkUnitsLabel().Text = GetWorkUnitsCombo().Text
                AppContext.GetForms().GetUnitsDialog().GetCurrentWeightUnitsLabel().Text = GetModeCombo().Text
                AppContext.GetForms().GetUnitsDialog().GetStoredSampleRateLabel().Text = resultRow.SampPerSecUnit

                AppContext.GetForms().GetUnitsDialog().GetStoredPaceUnitsLabel().Text = resultRow.PaceUnits
                AppContext.GetForms().GetUnitsDialog().GetStoredVertDistUnitsLabel().Text = resultRow.VertDistUnits
                AppContext.GetForms().GetUnitsDialog().GetStoredDistanceUnitsLabel().Text = resultRow.DistanceUnits
                AppContext.GetForms().GetUnitsDialog().GetStoredSpeedUnitsLabel().Text = resultRow.SpeedUnits
                AppContext.GetForms().GetUnitsDialog().GetStoredWorkUnitsLabel().Text = resultRow.WorkUnits
                AppContext.GetForms().GetUnitsDialog().GetStoredWeightUnitsLabel().Text = resultRow.WeightUnits

                ' ShowDialog throws an InvalidOperationException on a form that is already
                ' visible, so the dialog is hidden first.
                AppContext.GetForms().GetUnitsDialog().Visible = False

                If AppContext.GetForms().GetUnitsDialog().ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' On OK the stored units replace the form's current ones, and the controls are
                    ' set before SaveSettings and RefreshStatLabels run.
                    GetNumericEditor3().Value = resultRow.SampPerSecUnit
                    GetPaceUnitsCombo().Text = resultRow.PaceUnits
                    GetVertDistUnitsCombo().Text = resultRow.VertDistUnits
                    GetDistanceUnitsCombo().Text = resultRow.DistanceUnits
                    GetSpeedUnitsCombo().Text = resultRow.SpeedUnits
                    GetWorkUnitsCombo().Text = resultRow.WorkUnits
                    GetModeCombo().Text = resultRow.WeightUnits

                    'Add save unit
                    Me.SaveSettings()
                    Me.RefreshStatLabels()
                    Return True
                Else
                    ' Any other dialog result, such as Cancel, keeps the current units and aborts
                    ' the analysis.
                    Return False
                End If

            Else
                ' All seven values match, so no dialog is shown.
                Return True
            End If
        Catch e As Exception
            Me.Logger.WriteLogEntry(e.Message, e.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Function
#End Region

#Region " Subroutines "
    ''' <summary>
    ''' Starts an analysis of the active session: the units are reconciled first, then the view
    ''' switches to the analysis tab and the background worker runs while a modal progress dialog is
    ''' shown.
    ''' </summary>
    Private Sub RunWorkoutAnalysis()

        Try
            ' A False result covers a missing row, a cancelled dialog or a logged error, and in
            ' each case nothing on screen changes.
            If Not Me.EditUnitSettings() Then
                Exit Sub
            End If

            Me.ResetGauges()

            ' The navigation group is scrolled into view only when the main tab is not already the
            ' analysis tab.
            If GetMainTabControl().ActiveTab.Key <> StringResolver.ResolveString(-1776999744) Then
                GetNavigationExplorerBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()
            End If

            GetNavigationTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
            GetMainTabControl().Tabs(StringResolver.ResolveString(-1776999744)).Selected = True
            GetStatusBar().Panels(StringResolver.ResolveString(-1777007257)).Text = StringResolver.ResolveString(-1777007350) + _
                                        GetUserTree().ActiveNode.Text
            ' The worker starts before ShowDialog because ShowDialog blocks this thread until the
            ' dialog closes; RunWorkerAsync throws if the worker is still busy, and the catch logs
            ' it.
            GetAnalysisWorker().RunWorkerAsync()

            AppContext.GetForms().GetProgressDialog().GetMessageLabel().Text = StringResolver.ResolveString(-1776979773)
            AppContext.GetForms().GetProgressDialog().ShowDialog()

        Catch e As Exception
            Me.Logger.WriteLogEntry(e.Message, e.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Builds a step chart for the workout behind the sender tree's active node. Stage values are
    ''' copied into the form-level arrays and totals, then each stage becomes two chart points, at
    ''' its start and end position, plotted against time or distance.
    ''' </summary>
    Private Sub PlotWorkoutChart(ByVal sender As UltraTree)

        Try

            Me.ResetGauges()

            GetNavigationExplorerBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()
            GetNavigationTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
            GetMainTabControl().Tabs(StringResolver.ResolveString(-1776999716)).Selected = True
            GetStatusBar().Panels(StringResolver.ResolveString(-1777007257)).Text = StringResolver.ResolveString(-1777007350) + _
                                        sender.ActiveNode.Text
            Dim pointIndex As Integer = 0
            Dim stageIndex As Integer = 0

            Dim workoutRow As PerformanceTrainerProDBDataSet.WorkoutsRow

            ' The workout is looked up in the settings table by the node's DataKey; with no match
            ' the chart series stay as they were.
            workoutRow = GetDatasetSource().GetSettingsTable().FindByWorkoutsId(CInt(sender.ActiveNode.DataKey))

            If workoutRow Is Nothing Then
                Exit Sub
            End If

            ' A ProgramType equal to this resolved string sets _isLoaded to False and the workout
            ' is plotted against distance; any other type is plotted against time.
            If workoutRow.ProgramType = StringResolver.ResolveString(-1777005687) Then
                _isLoaded = False
            Else
                _isLoaded = True
            End If

            ' A Nothing view ends the method after the gauges and tabs have already been reset.
            Dim stagesView As DataView = Me.LoadStagesView(workoutRow.WorkoutsID)

            If stagesView Is Nothing Then
                Exit Sub
            End If

            _workoutDescription = workoutRow.Description

            ' ReDim without Preserve creates fresh arrays, so each plot replaces the previous
            ' workout's values; an empty view gives arrays with an upper bound of -1.
            _intervalSeconds = Nothing
            _intervalSpeeds = Nothing
            _inclineProfile = Nothing
            _intervalDistances = Nothing

            Dim stageNumbers(stagesView.Count - 1) As Integer
            'Redimensioning the arrays
            ReDim _intervalSeconds(stagesView.Count - 1)
            ReDim _intervalSpeeds(stagesView.Count - 1)
            ReDim _inclineProfile(stagesView.Count - 1)
            ReDim _intervalDistances(stagesView.Count - 1)

            ' Row i of the view fills index i of each array, so the arrays follow the view's sort
            ' order.
            For pointIndex = 0 To stagesView.Count - 1

                Dim rstRow As DataRow = stagesView(pointIndex).Row

                'Reading all the test points into appropriate arrays
                _intervalSeconds(pointIndex) = rstRow(StringResolver.ResolveString(-1776969187))
                _intervalSpeeds(pointIndex) = rstRow(StringResolver.ResolveString(-1776969205))
                _inclineProfile(pointIndex) = rstRow(StringResolver.ResolveString(-1776969160))
                ' Only the distance column is converted explicitly with CSng; the other columns
                ' are converted to the array types implicitly on assignment.
                _intervalDistances(pointIndex) = CSng(rstRow(StringResolver.ResolveString(-1776969171)))
                stageNumbers(pointIndex) = pointIndex + 1
            Next pointIndex

            ' With an empty stages view this index throws, so nothing is plotted and the error is
            ' logged.
            Dim stage As PerformanceTrainerProDBDataSet.StagesRow = stagesView(0).Row

            If _isLoaded = True Then
                ' In time mode the first stage's lngTime is shown formatted as a time, and in
                ' distance mode its sngDistance is shown as is; the test length label copies the
                ' same text.
                GetAuxCaptionLabel().Text = Me.FormatSecondsAsTime(stage.lngTime)
                GetTestLengthLabel().Text = GetAuxCaptionLabel().Text
                GetHintLabel().Text = StringResolver.ResolveString(-1776995756)

            Else
                GetAuxCaptionLabel().Text = stage.sngDistance
                GetTestLengthLabel().Text = GetAuxCaptionLabel().Text
                GetHintLabel().Text = StringResolver.ResolveString(-1776979743)

            End If

            ' _minTime is the sum of all stage seconds and _totalDistance the sum of all stage
            ' distances; for stages of 60 and 120 seconds, _minTime is 180.
            _minTime = 0
            For pointIndex = 0 To UBound(_intervalSeconds)
                _minTime = _minTime + _intervalSeconds(pointIndex)
            Next

            _totalDistance = 0
            For pointIndex = 0 To UBound(_intervalDistances)
                _totalDistance = _totalDistance + _intervalDistances(pointIndex)
            Next

            ' Each stage needs two points, so the arrays get an upper bound of (n-1)*2+1, which is
            ' 2n elements; for example, 3 stages give indices 0 to 5.
            Dim stagePoints((stagesView.Count - 1) * 2 + 1) As Integer
            Dim timePoints((stagesView.Count - 1) * 2 + 1) As Double
            Dim distancePoints((stagesView.Count - 1) * 2 + 1) As Double
            Dim speedPoints((stagesView.Count - 1) * 2 + 1) As Double
            Dim inclinePoints((stagesView.Count - 1) * 2 + 1) As Double

            pointIndex = 0

            ' Time mode steps the bottom axis by 0.25, while distance mode picks the step from the
            ' distance unit setting.
            If _isLoaded = True Then
                GetPrimaryChart2().Chart.Axes.Bottom.Title.Text = StringResolver.ResolveString(-1776995770)
                GetPrimaryChart2().Chart.Axes.Bottom.Increment = 0.25

                GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776994403)
                timePoints(pointIndex) = 0.0#

            Else
                GetPrimaryChart2().Chart.Axes.Bottom.Title.Text = StringResolver.ResolveString(-1776960034)

                ' Two of the units use a 0.001 step and the other two a 1.0 step, each with its
                ' own label format; an unmatched unit keeps the axis step and format from the
                ' previous plot.
                If Settings.DistanceUnit = StringResolver.ResolveString(-1777004555) Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 0.001
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776977190)

                ElseIf Settings.DistanceUnit = StringResolver.ResolveString(-1777004803) Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 1.0
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776994403)

                ElseIf Settings.DistanceUnit = StringResolver.ResolveString(-1777004575) Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 0.001
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776977190)

                ElseIf Settings.DistanceUnit = StringResolver.ResolveString(-1776979354) Then
                    GetPrimaryChart2().Chart.Axes.Bottom.Increment = 1.0
                    GetPrimaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776994403)
                End If

                distancePoints(pointIndex) = 0.0#

            End If
            ' pointIndex is 0 here, so point 0 takes the first stage's speed and incline at an x
            ' of 0.
            Dim firstRow As DataRow = stagesView(pointIndex).Row

            speedPoints(pointIndex) = firstRow.Item(StringResolver.ResolveString(-1776969205))
            inclinePoints(pointIndex) = firstRow.Item(StringResolver.ResolveString(-1776969160))

            ' For stage k, counted from 0, the loop writes point 2k, which copies the previous
            ' point's x to start the stage, and point 2k+1, at the x that SumTimeUpTo or
            ' SumDistanceUpTo gives for k+1. Stage 0 skips the first write because point 0 is
            ' already seeded. For two stages, x runs 0, S(1), S(1), S(2) with the speeds of stages
            ' 1, 1, 2, 2.
            For Each Row As DataRowView In stagesView
                If pointIndex > 1 Then
                    ' pointIndex is even at this test because it starts at 0 and rises by two per
                    ' stage; this branch copies the preceding point's x, so the line rises or
                    ' falls vertically between stages.
                    If (Not (Math.Abs(pointIndex) Mod 2)) <> 0 Then
                        If _isLoaded Then
                            timePoints(pointIndex) = timePoints(pointIndex - 1)
                        Else
                            distancePoints(pointIndex) = distancePoints(pointIndex - 1)
                        End If
                        speedPoints(pointIndex) = Row(StringResolver.ResolveString(-1776969205))
                        inclinePoints(pointIndex) = Row(StringResolver.ResolveString(-1776969160))
                        stagePoints(pointIndex) = stageIndex + 1
                    Else
                        If _isLoaded Then
                            timePoints(pointIndex) = Me.SumTimeUpTo(stageIndex + 1)
                        Else
                            distancePoints(pointIndex) = Me.SumDistanceUpTo(stageIndex + 1)
                        End If
                        speedPoints(pointIndex) = Row(StringResolver.ResolveString(-1776969205))
                        inclinePoints(pointIndex) = Row(StringResolver.ResolveString(-1776969160))
                        stagePoints(pointIndex) = stageIndex + 1
                    End If
                End If
                ' pointIndex and stageIndex advance together, so after the loop pointIndex equals
                ' 2n, one past the last array element.
                pointIndex = pointIndex + 1
                If _isLoaded Then
                    timePoints(pointIndex) = Me.SumTimeUpTo(stageIndex + 1)
                Else
                    distancePoints(pointIndex) = Me.SumDistanceUpTo(stageIndex + 1)
                End If

                speedPoints(pointIndex) = Row(StringResolver.ResolveString(-1776969205))
                inclinePoints(pointIndex) = Row(StringResolver.ResolveString(-1776969160))
                stagePoints(pointIndex) = stageIndex + 1
                pointIndex = pointIndex + 1
                stageIndex = stageIndex + 1

            Next

            If GetPrimaryChart2() Is Nothing Then
                Exit Sub
            End If

            ' The three series are cleared only when series 0 already holds points.
            If GetPrimaryChart2().Series(0).Count <> 0 Then
                GetPrimaryChart2().Series(0).Clear()
                GetPrimaryChart2().Series(1).Clear()
                GetPrimaryChart2().Series(2).Clear()
            End If

            If _isLoaded = True Then
                ' Speed and incline share the same x array, so both series get 2n points.
                GetPrimaryChart2().Series(0).Add(timePoints, speedPoints)
                GetPrimaryChart2().Series(1).Add(timePoints, inclinePoints)
            Else
                GetPrimaryChart2().Series(0).Add(distancePoints, speedPoints)
                GetPrimaryChart2().Series(1).Add(distancePoints, inclinePoints)
            End If

            ' The left axis starts at -10 when any incline point is negative and at 0 otherwise.
            If GetPrimaryChart2().Series(1).MinYValue() < 0.0# Then
                GetPrimaryChart2().Chart.Axes.Left.Minimum = -10
            Else
                GetPrimaryChart2().Chart.Axes.Left.Minimum = 0
            End If

            GetPrimaryChart2().Refresh()

            GetLiveChart().Refresh()

        Catch e As Exception
            Me.Logger.WriteLogEntry(e.Message, e.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region

End Class
