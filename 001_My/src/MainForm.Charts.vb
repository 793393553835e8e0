' Links users to workouts and keeps the user tree in step, sets unit captions on the statistic
' labels, and drives the workout charts from tab, tree and checkbox events. AssignUserToWorkout
' checks the user and workout first, then hands off to AddAssignmentNode, which saves the new link
' row and adds a child node under the user's tree node. For the cursor, OnChartCursorChanged
' stores the cursor X in _cursorXValue and rebuilds the primary chart header, and
' DrawPrimaryMarkers later reads that field to place one dot per series. DrawSecondaryMarkers
' works the same way but reads _cursorX instead. Both use the same linear interpolation, which is
' written out twice.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports System.Runtime.InteropServices
Partial Public NotInheritable Class MainForm
    Inherits Form

#Region ":: Data Members"

#End Region

#Region ":: Methods"


    ''' <summary>
    ''' Entry point for an assignment. It returns quietly for user id 0, for an unknown workout id,
    ''' or for a user/workout pair that is already in the link table. Only then does it call
    ''' AddAssignmentNode.
    ''' </summary>
    Friend Sub AssignUserToWorkout(ByVal usrid As Integer, ByVal wrkID As Integer)
        Try
            ' A user id of 0 returns before any table lookup.
            If usrid = 0 Then Exit Sub

            Dim wrkrow As PerformanceTrainerProDBDataSet.WorkoutsRow = GetDatasetSource().GetSettingsTable().FindByWorkoutsID(wrkID)
            ' FindByWorkoutsID returns Nothing for an unknown id, so an assignment to a missing
            ' workout does nothing.
            If wrkrow Is Nothing Then Exit Sub

            'check first if userid is already assigned to the workoutsid
            For Each userwrk As PerformanceTrainerProDBDataSet.RefUsersProgramsRow In GetDatasetSource().GetReportsTable().Rows
                ' This scan reads every row in the link table, so its cost grows with the number
                ' of assignments.
                If userwrk.WorkoutsID = wrkrow.WorkoutsID AndAlso usrid = userwrk.UsersID Then
                    Exit Sub
                End If
            Next
            ' AddAssignmentNode runs its own duplicate check through a sorted view, so calling it
            ' directly cannot create a duplicate either.
            AddAssignmentNode(usrid, wrkID)
        Catch ex As Exception
            ' Errors are logged and shown to the user but not rethrown, so callers cannot tell a
            ' failure from a skipped assignment.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            MsgBox(StringResolver.ResolveString(-1776980865))
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one link row, writes it to the database through the adapter, then adds a matching
    ''' child node under the user's node in the user tree. The two nested Try blocks split error
    ''' handling: the inner one logs and shows a message, and the outer one only logs.
    ''' </summary>
    Friend Sub AddAssignmentNode(ByVal usrid As Integer, ByVal wrkID As Integer)

        ' The view is sorted by UsersID and then WorkoutsID, so FindRows must get its key values
        ' in that same order. With CurrentRows, rows marked as deleted are not matched.
        Dim findView As New DataView( _
                GetDatasetSource().GetReportsTable(), String.Empty, GetDatasetSource().GetReportsTable().UsersIDColumn.ColumnName & "," & GetDatasetSource().GetReportsTable().WorkoutsIDColumn.ColumnName, DataViewRowState.CurrentRows)
        Dim findRows() As DataRowView
        Try
            Try
                findRows = findView.FindRows(New Object() {usrid, wrkID})
                ' An existing pair returns before any row or node is added. This keeps the table
                ' and the tree free of duplicates.
                If findRows.Length <> 0 Then
                    Exit Sub
                End If

                ' Order matters here: add the row, end the binding edit, send it to the database
                ' with Update, and only then call AcceptChanges. If AcceptChanges ran first, the
                ' row would be marked unchanged and Update would have nothing to insert.
                Dim rowProgram As PerformanceTrainerProDBDataSet.RefUsersProgramsRow = GetDatasetSource().GetReportsTable().NewRefUsersProgramsRow()
                rowProgram.UsersID = usrid
                rowProgram.WorkoutsID = wrkID
                GetDatasetSource().GetReportsTable().Rows.Add(rowProgram)
                GetProgramBindingSource().EndEdit()
                GetReadingSource().Update(GetDatasetSource().GetReportsTable())
                GetDatasetSource().GetReportsTable().AcceptChanges()

                'add to treelist
                Dim wrkrow As PerformanceTrainerProDBDataSet.WorkoutsRow = GetDatasetSource().GetSettingsTable().FindByWorkoutsID(wrkID)
                ' If the workout is missing at this point, the link row is already saved but no
                ' tree node is added.
                If wrkrow Is Nothing Then Exit Sub

                ' The user node key is a fixed prefix followed by the user id, so user 7 gives the
                ' prefix plus "7". If no such node exists, userNode is Nothing and the Nodes.Add
                ' call below throws; the inner handler catches it.
                Dim userNode As UltraTreeNode = GetUserTree().GetNodeByKey(StringResolver.ResolveString(-1776976844) & usrid)

                Dim workoutName As String = wrkrow.WorkoutName
                ' The child key joins the workout name and the user id as text. For example,
                ' workout "Intervals" for user 12 gives "Intervals12".
                Dim nodeKey As String = wrkrow.WorkoutName.ToString + usrid.ToString
                Dim workoutId As Integer = wrkrow.WorkoutsID
                userNode = userNode.Nodes.Add(nodeKey, workoutName)
                ' The workout id is kept in DataKey so the node can later be tied back to its
                ' workout row.
                userNode.DataKey = workoutId

                'set the image of the tree node
                If wrkrow.ProgramType = StringResolver.ResolveString(-1777005687) Then
                    userNode.Override.NodeAppearance.Image = AppResources.GetBitmapResource4()
                Else
                    userNode.Override.NodeAppearance.Image = GetTreeImageList().Images(4)
                End If

            Catch ex As Exception
                Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
                ' The message adds the failing method's name, taken from TargetSite.
                MsgBox(StringResolver.ResolveString(-1776957912) & ex.TargetSite.ToString())
            End Try
        Catch ex As Exception
            ' The outer handler catches only what escapes the inner handler, for example an
            ' exception raised while building the message text. It logs and shows nothing.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Each caption is an opening string, then the unit currently set in Settings, then a closing
    ''' string. The units are read when this runs, so a later change of unit shows only after
    ''' another call.
    ''' </summary>
    Friend Sub RefreshStatLabels()
        Try
            GetDistanceLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.DistanceUnit + StringResolver.ResolveString(-1776980976)
            GetTotalDistanceLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.DistanceUnit + StringResolver.ResolveString(-1776980976)
            GetPowerLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.PowerUnit + StringResolver.ResolveString(-1776980976)
            GetStatusLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.SpeedUnit + StringResolver.ResolveString(-1776980976)
            ' This label alone uses a different closing string from the other nine.
            GetAuxFooterLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.TimeUnit + StringResolver.ResolveString(-1776980984)
            GetAxisLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.TimeUnit + StringResolver.ResolveString(-1776980976)
            GetSecondLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.TimeUnit + StringResolver.ResolveString(-1776980976)
            GetTempLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.TemperatureUnit + StringResolver.ResolveString(-1776980976)
            GetGaugeLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.ForceUnit + StringResolver.ResolveString(-1776980976)
            GetPeakForceLabel().Text = StringResolver.ResolveString(-1776980968) + Settings.ForceUnit + StringResolver.ResolveString(-1776980976)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Fires before the selected tab changes and reads the text of the tab about to be shown. The
    ''' first two matching texts show one status-bar panel and hide the other. The third turns on
    ''' live-chart series 3 and leaves the panels as they were. Any other tab swaps the panels and
    ''' turns series 3 off.
    ''' </summary>
    Private Sub OnSelectedTabChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangingEventArgs)
        Try

            Dim tabText As String = e.Tab.Text
            Select Case tabText
                ' The first two cases have the same body, and neither changes series 3, so it
                ' keeps whatever state it last had.
                Case StringResolver.ResolveString(-1776999716)
                    GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).Visible = True
                    GetStatusBar().Panels(StringResolver.ResolveString(-1777007246)).Visible = False
                Case StringResolver.ResolveString(-1776999744)
                    GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).Visible = True
                    GetStatusBar().Panels(StringResolver.ResolveString(-1777007246)).Visible = False

                Case StringResolver.ResolveString(-1776958712)
                    ' The live chart must have at least four series, otherwise Series(3) throws
                    ' and the handler only logs it.
                    GetLiveChart().Series(3).Active = True
                Case Else
                    GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).Visible = False
                    GetStatusBar().Panels(StringResolver.ResolveString(-1777007246)).Visible = True
                    GetLiveChart().Series(3).Active = False
            End Select
            ' Both option checkboxes are cleared on every tab change, whichever case ran.
            GetTabOptionCheckBox1().Checked = False
            GetTabOptionCheckBox2().Checked = False
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Clicks on the workout tree plot a chart only when the active node is at level 1. Clicks at
    ''' any other level, or with no active node, are ignored.
    ''' </summary>
    Private Sub OnTreeNodeClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try

            Dim activeNode As UltraTreeNode = GetWorkoutTree().ActiveNode
            If activeNode Is Nothing Then Exit Sub
            Dim nodeLevel As Integer = activeNode.Level

            If nodeLevel = 1 Then
                PlotWorkoutChart(GetWorkoutTree())
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Routes a click on the user tree by node level. At level 0 it expands the user node, except
    ''' for the one node whose text matches the excluded string. At level 2 it decides what to run
    ''' from the parent node's key. Level 1 clicks do nothing.
    ''' </summary>
    Private Sub HandleTreeSelection(ByVal sender As Object, ByVal e As MouseEventArgs)

        Try

            Dim activeNode As UltraTreeNode = GetUserTree().ActiveNode
            If activeNode Is Nothing Then Exit Sub
            Dim nodeLevel As Integer = activeNode.Level

            Select Case nodeLevel
                Case 0
                    If GetUserTree().ActiveNode.Text = StringResolver.ResolveString(-1776976226) Then Exit Sub
                    ExpandSelectedUserNode()
                Case 2
                    ' Both candidate keys are built from the parent's DataKey, so a parent with
                    ' DataKey 5 gives each prefix plus "5". Nodes added by AddAssignmentNode sit
                    ' under a parent keyed with the second prefix, so if that parent's DataKey
                    ' holds the user id, they take the PlotWorkoutChart branch.
                    Dim historyKey As String = StringResolver.ResolveString(-1776976889) + activeNode.Parent.DataKey.ToString
                    Dim workoutsKey As String = StringResolver.ResolveString(-1776976844) + activeNode.Parent.DataKey.ToString
                    Dim parentKey As String = activeNode.Parent.Key
                    ' If the parent key matches neither candidate, nothing runs.
                    Select Case parentKey
                        Case historyKey
                            RunWorkoutAnalysis()
                        Case workoutsKey
                            PlotWorkoutChart(GetUserTree())
                    End Select
            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the primary chart together with its two labels. The chart is refreshed only
    ''' when it is shown.
    ''' </summary>
    Private Sub OnStatsToggleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If GetCheckBox6().Checked = True Then
                GetPrimaryChart().Visible = True
                GetLabel12().Visible = True
                GetLabel16().Visible = True
                GetPrimaryChart().Refresh()
            Else
                GetPrimaryChart().Visible = False
                GetLabel12().Visible = False
                GetLabel16().Visible = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Same as the primary toggle but for the secondary chart, and with no Refresh call when it is
    ''' shown.
    ''' </summary>
    Private Sub OnSummaryToggleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If GetCheckBox7().Checked = True Then
                GetSecondaryChart().Visible = True
                GetLabel11().Visible = True
                GetLabel15().Visible = True
            Else
                GetSecondaryChart().Visible = False
                GetLabel11().Visible = False
                GetLabel15().Visible = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Each series toggle sets one series index on both charts at once and stores the choice in
    ''' DisplayFlags. The checkboxes do not follow index order: CheckBox5 drives series 0, CheckBox1
    ''' series 1, CheckBox4 series 2, CheckBox9 series 3, CheckBox8 series 4, CheckBox2 series 5 and
    ''' CheckBox3 series 6. Both charts need at least seven series, otherwise the toggle throws and
    ''' is only logged.
    ''' </summary>
    Private Sub OnFirstSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If GetCheckBox5().Checked = True Then
                GetPrimaryChart().Series(0).Visible = True
                GetSecondaryChart().Series(0).Visible = True
                ' The flag is set in the same branch as the chart visibility, so the two agree
                ' unless an earlier line throws.
                DisplayFlags.ShowSeries1 = True
            Else
                GetPrimaryChart().Series(0).Visible = False
                GetSecondaryChart().Series(0).Visible = False
                DisplayFlags.ShowSeries1 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnSecondSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CheckBox1 drives series index 1.
            If GetCheckBox1().Checked = True Then
                GetPrimaryChart().Series(1).Visible = True
                GetSecondaryChart().Series(1).Visible = True
                DisplayFlags.ShowSeries2 = True
            Else
                GetPrimaryChart().Series(1).Visible = False
                GetSecondaryChart().Series(1).Visible = False
                DisplayFlags.ShowSeries2 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnThirdSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CheckBox4 drives series index 2.
            If GetCheckBox4().Checked = True Then
                GetPrimaryChart().Series(2).Visible = True
                GetSecondaryChart().Series(2).Visible = True
                DisplayFlags.ShowSeries3 = True
            Else
                GetPrimaryChart().Series(2).Visible = False
                GetSecondaryChart().Series(2).Visible = False
                DisplayFlags.ShowSeries3 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnFourthSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CheckBox9 drives series index 3.
            If GetCheckBox9().Checked = True Then
                GetPrimaryChart().Series(3).Visible = True
                GetSecondaryChart().Series(3).Visible = True
                DisplayFlags.ShowSeries4 = True
            Else
                GetPrimaryChart().Series(3).Visible = False
                GetSecondaryChart().Series(3).Visible = False
                DisplayFlags.ShowSeries4 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnFifthSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CheckBox8 drives series index 4.
            If GetCheckBox8().Checked = True Then
                GetPrimaryChart().Series(4).Visible = True
                GetSecondaryChart().Series(4).Visible = True
                DisplayFlags.ShowSeries5 = True
            Else
                GetPrimaryChart().Series(4).Visible = False
                GetSecondaryChart().Series(4).Visible = False
                DisplayFlags.ShowSeries5 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnSixthSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CheckBox2 drives series index 5.
            If GetCheckBox2().Checked = True Then
                GetPrimaryChart().Series(5).Visible = True
                GetSecondaryChart().Series(5).Visible = True
                DisplayFlags.ShowSeries6 = True
            Else
                GetPrimaryChart().Series(5).Visible = False
                GetSecondaryChart().Series(5).Visible = False
                DisplayFlags.ShowSeries6 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnSeventhSeriesToggled(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' CheckBox3 drives series index 6.
            If GetCheckBox3().Checked = True Then
                GetPrimaryChart().Series(6).Visible = True
                GetSecondaryChart().Series(6).Visible = True
                DisplayFlags.ShowSeries7 = True
            Else
                GetPrimaryChart().Series(6).Visible = False
                GetSecondaryChart().Series(6).Visible = False
                DisplayFlags.ShowSeries7 = False
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub


    'Helper to get value at a given x-value using linear interpolation 
    Private Function InterpolateSeriesValue(ByVal series As Steema.TeeChart.Styles.Custom, ByVal firstIndex As Integer, ByVal lastIndex As Integer, ByVal xValue As Double) As Double

        ' The scan starts at index 0 and stops at the first point whose X is greater than xValue,
        ' or at lastIndex + 1. X values are assumed to rise in order. Example: X = {0, 10, 20}, Y
        ' = {0, 50, 100}, xValue = 15. The scan stops at idx 2, so dx = 10 and dy = 50, and the
        ' result is 50 * (5 / 10) + 50 = 75.
        Try
            Dim idx As Integer
            Dim dx As Double
            Dim dy As Double

            idx = 0
            ' An empty series returns 0, the function's default value. Any exception caught below
            ' also returns 0. A single point gives its own value.
            If series.XValues.Count <= 0 Then
                Exit Function
            End If
            If series.Count = 1 Then Return series.YValues.Value(0)

            Do While idx <= lastIndex AndAlso series.XValues.Value(idx) <= xValue
                idx += 1
            Loop

            ' The clamp ensures that both idx - 1 and idx are valid points. An xValue before the
            ' first point is extrapolated along the first segment, and one past the last point
            ' along the last segment. For example, with the data above, xValue 25 ends with idx 3,
            ' which is clamped to 2 and gives 125.
            If idx < 1 Then
                idx = 1
            ElseIf idx >= series.Count Then
                idx = series.Count - 1
            End If

            dx = series.XValues.Value(idx) - series.XValues.Value(idx - 1)
            dy = series.YValues.Value(idx) - series.YValues.Value(idx - 1)

            ' Two points with the same X give dx = 0. In that case the function returns 0 rather
            ' than dividing by zero.
            If dx <> 0 Then
                'linear interpolate 
                Return (((dy) * ((xValue - series.XValues.Value(idx - 1)) / dx)) + series.YValues.Value(idx - 1))
            Else
                Return 0.0
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Function

    'Helper to get value at a given x-value using linear interpolation 
    Private Function FindInterpolatedY(ByVal series As Steema.TeeChart.Styles.Custom, ByVal firstIndex As Integer, ByVal lastIndex As Integer, ByVal xValue As Double) As Double
        ' This is the same algorithm line for line as InterpolateSeriesValue, with the same
        ' clamping, the same zero-dx result and the same default of 0. It serves the secondary
        ' chart through GetYAtX, so a change to one copy must be made in the other too.
        Try
            Dim idx As Integer
            Dim dx As Double
            Dim dy As Double

            idx = 0
            If series.XValues.Count <= 0 Then
                Exit Function
            End If
            If series.Count = 1 Then Return series.YValues.Value(0)

            Do While idx <= lastIndex AndAlso series.XValues.Value(idx) <= xValue
                idx += 1
            Loop

            If idx < 1 Then
                idx = 1
            ElseIf idx >= series.Count Then
                idx = series.Count - 1
            End If

            dx = series.XValues.Value(idx) - series.XValues.Value(idx - 1)
            dy = series.YValues.Value(idx) - series.YValues.Value(idx - 1)

            If dx <> 0 Then
                'linear interpolate 
                Return (((dy) * ((xValue - series.XValues.Value(idx - 1)) / dx)) + series.YValues.Value(idx - 1))
            Else
                Return 0.0
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Function

    'Helper to get the interpolated value at the cursor position
    Private Function GetYAtCursor(ByVal series As Steema.TeeChart.Styles.Custom, ByVal xValue As Double) As Double

        Try

            ' The last index passed is Count - 1, so the scan can cover every point in the series.
            Return InterpolateSeriesValue(series, series.FirstVisibleIndex, series.Count - 1, xValue)

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Function
    'Helper to get the interpolated value at the cursor position
    Private Function GetYAtX(ByVal series As Steema.TeeChart.Styles.Custom, ByVal xValue As Double) As Double

        Try

            ' This is the secondary-chart twin of GetYAtCursor, calling the second copy of the
            ' interpolation.
            Return FindInterpolatedY(series, series.FirstVisibleIndex, series.Count - 1, xValue)

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try
    End Function


    'Draw a circle for each visible series at the cursor position
    Private Sub DrawPrimaryMarkers(ByVal sender As Object, ByVal e As Steema.TeeChart.Drawing.Graphics3D)
        ' The cursor X is converted to a pixel column once, and every dot is drawn in that column.
        ' Each dot's Y comes from the interpolated value, converted by that series' own vertical
        ' axis. Each circle is 8 pixels wide, placed at -4 so it is centred on the point.
        Dim markerX As Integer = GetPrimaryChart().Axes.Bottom.CalcXPosValue(_cursorXValue)
        Dim markerY As Integer

        ' The brush is set to visible and solid once, before the loop, so every ellipse is filled;
        ' only its colour changes per series.
        e.Brush.Visible = True
        e.Brush.Solid = True

        Dim serIx As Integer = 0
        Dim serLastValueIndex As Integer

        Try
            ' Only series 0 is type-checked before the loop. If the first series is not Custom, no
            ' markers are drawn at all. If the chart has no series, this line throws and is
            ' logged.
            If TypeOf (GetPrimaryChart().Series(serIx)) Is Steema.TeeChart.Styles.Custom Then
                While serIx < GetPrimaryChart().Series.Count
                    serLastValueIndex = GetPrimaryChart().Series(serIx).LastVisibleIndex
                    ' Inside the loop, each series is drawn only if it is Custom and currently
                    ' visible, so series hidden by the toggles above get no dot.
                    If (TypeOf (GetPrimaryChart().Series(serIx)) Is Steema.TeeChart.Styles.Custom) And GetPrimaryChart().Series(serIx).Visible Then
                        markerY = GetPrimaryChart().Series(serIx).GetVertAxis.CalcYPosValue(GetYAtCursor(CType(GetPrimaryChart().Series(serIx), Steema.TeeChart.Styles.Custom), _cursorXValue))

                        e.Brush.Color = GetPrimaryChart().Series(serIx).Color
                        e.Ellipse(New Rectangle(markerX - 4, markerY - 4, 8, 8))
                    End If
                    serIx += 1
                End While
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub
    'Draw a circle for each visible series at the cursor position
    Private Sub DrawSecondaryMarkers(ByVal sender As Object, ByVal e As Steema.TeeChart.Drawing.Graphics3D)
        ' The X position comes from _cursorX, not _cursorXValue, so these dots follow whatever
        ' last set that field.
        Dim markerX As Integer = GetSecondaryChart().Axes.Bottom.CalcXPosValue(_cursorX)
        Dim markerY As Integer

        e.Brush.Visible = True
        e.Brush.Solid = True

        Dim serIx As Integer = 0
        Dim serLastValueIndex As Integer

        Try
            ' As in DrawPrimaryMarkers, a first series that is not Custom means nothing is drawn.
            If TypeOf (GetSecondaryChart().Series(serIx)) Is Steema.TeeChart.Styles.Custom Then
                While serIx < GetSecondaryChart().Series.Count
                    serLastValueIndex = GetSecondaryChart().Series(serIx).LastVisibleIndex
                    If (TypeOf (GetSecondaryChart().Series(serIx)) Is Steema.TeeChart.Styles.Custom) And GetSecondaryChart().Series(serIx).Visible Then
                        markerY = GetSecondaryChart().Series(serIx).GetVertAxis.CalcYPosValue(GetYAtX(CType(GetSecondaryChart().Series(serIx), Steema.TeeChart.Styles.Custom), _cursorX))

                        e.Brush.Color = GetSecondaryChart().Series(serIx).Color
                        e.Ellipse(New Rectangle(markerX - 4, markerY - 4, 8, 8))
                    End If
                    serIx += 1
                End While
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub


    ''' <summary>
    ''' Stores the cursor X for DrawPrimaryMarkers and rebuilds the primary chart header from empty
    ''' each time. The header holds the formatted X, then for each Custom series its title and its
    ''' interpolated Y, with both numbers in the same format string. Only the primary chart is
    ''' updated here.
    ''' </summary>
    Friend Sub OnChartCursorChanged(ByVal sender As Object, ByVal e As Steema.TeeChart.Tools.CursorChangeEventArgs)

        Try

            _cursorXValue = e.XValue
            GetPrimaryChart().Header.Text = String.Empty
            Dim i As Integer = 0
            ' The header is cleared first so each cursor move replaces the old readout rather than
            ' adding to it.
            GetPrimaryChart().Header.Text += StringResolver.ResolveString(-1776980985) + e.XValue.ToString(StringResolver.ResolveString(-1776980939)) + StringResolver.ResolveString(-1776980958)
            While i < GetPrimaryChart().Series.Count
                If TypeOf (GetPrimaryChart().Series(i)) Is Steema.TeeChart.Styles.Custom Then
                    GetPrimaryChart().Header.Text += GetPrimaryChart().Series(i).Title + StringResolver.ResolveString(-1776980526)
                    GetPrimaryChart().Header.Text += GetYAtCursor(CType(GetPrimaryChart().Series(i), Steema.TeeChart.Styles.Custom), e.XValue).ToString(StringResolver.ResolveString(-1776980939)) + StringResolver.ResolveString(-1776980529)
                    ' The extra string is added only after the series at index 3, and only when
                    ' that series is Custom, because the check sits inside the type test.
                    If i = 3 Then
                        GetPrimaryChart().Header.Text += StringResolver.ResolveString(-1776980485)
                    End If

                End If
                i += 1
            End While
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    ' **********************end charts methods*********************************

#End Region

#Region ":: DLL Imports"

#End Region

End Class
