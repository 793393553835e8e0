' Loads a stored result's rows into parallel arrays on a background worker, renames workouts and
' sessions edited in two tree views, converts between seconds and fixed-position time text, and
' links spin buttons to gauges. Renaming is a two-step protocol: a BeforeEdit handler saves the
' node text in _previousNodeText, and the matching Edited handler compares against it, validates,
' and then pushes the new name to the per-user toolbox nodes, the data row, the catalog and the
' dataset. Toolbox nodes for a workout are keyed by its name followed by a user ID, so text and
' key must change together. Most handlers catch exceptions and write them to the log instead of
' rethrowing.
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinTree

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' DoWork handler for the background worker. It finds the result row from the toolbox tree's
    ''' active node DataKey, reads its sorted view, and fills one entry per row in four parallel
    ''' arrays in the view's order. For a three-row view, each array gets length 3 and _baseline
    ''' becomes _finishTimes(2). A non-numeric DataKey makes CInt throw, and the exception is caught
    ''' and logged.
    ''' </summary>
    Private Sub LoadResultsInBackground(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim dr As PerformanceTrainerProDBDataSet.DataResultsRow
        Dim r As PerformanceTrainerProDBDataSet.ResultsRow
        Dim dv As DataView
        Dim index As Integer = 0


        Try

            r = GetDatasetSource().GetSessionsTable().FindByResultID(CInt(GetToolboxTree().ActiveNode.DataKey))

            If r Is Nothing Then

                Exit Sub

            End If

            dv = GetSortedView(r.ResultTables)

            If dv Is Nothing Then

                Exit Sub

            End If

            _workoutDescription = r.Description


            'Initialize all arrays
            _finishTimes = Nothing
            ' _inclineProfile is cleared here but not refilled by this method.
            _baselineDistances = Nothing
            _rawC = Nothing
            _elevations = Nothing
            _inclineProfile = Nothing

            ' Each array is sized to exactly dv.Count entries, with upper bound Count - 1, before
            ' the loop fills every index.
            ReDim _finishTimes(dv.Count - 1)
            ReDim _baselineDistances(dv.Count - 1)
            ReDim _rawC(dv.Count - 1)
            ReDim _elevations(dv.Count - 1)


            For index = 0 To dv.Count - 1

                dr = dv.Item(index).Row

                _finishTimes(index) = dr.Time
                _baselineDistances(index) = dr.Distance
                _rawC(index) = dr.Speed
                _elevations(index) = dr.Elevation

            Next index


            ' After the For loop, index equals dv.Count, so these ReDim Preserve calls keep the
            ' same bounds and all the filled values. For an empty view the loop never runs and
            ' index stays 0, so the read below at index -1 throws. That exception is logged, and
            ' _baseline keeps its earlier value.
            ReDim Preserve _finishTimes(index - 1)
            ReDim Preserve _baselineDistances(index - 1)
            ReDim Preserve _rawC(index - 1)
            ReDim Preserve _elevations(index - 1)


            ' _baseline takes the Time of the last row in the view's sort order, not the largest
            ' Time.
            _baseline = _finishTimes(index - 1)


        Catch ex As Exception

            ' If an exception is thrown partway through, the arrays keep whatever entries were
            ' filled before it.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    ''' <summary>
    ''' RunWorkerCompleted handler that closes the wait form once DoWork has returned.
    ''' </summary>
    Private Sub OnWorkerCompletedCloseForm(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)


        Try

            AppContext.GetForms().GetWaitForm().Close()

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    '#Region "workout Tree"
    Private Sub OnWorkoutsTreeNodeEdited(sender As Object, e As Infragistics.Win.UltraWinTree.NodeEventArgs)

        ' Rename handler for the workout tree, paired with OnWorkoutsTreeNodeBeforeEdit. It
        ' rejects an empty name or a duplicate name by restoring the saved text. Otherwise it
        ' renames the matching toolbox node for every user, then updates the editor, the workout
        ' row and the catalog, and accepts the changes.
        Dim node As UltraTreeNode

        Dim user As PerformanceTrainerProDBDataSet.UsersRow

        Dim workoutName As String

        Try

            ' Compares with the text captured in OnWorkoutsTreeNodeBeforeEdit. An unchanged name does
            ' nothing.
            If _previousNodeText <> GetWorkoutTree().ActiveNode.Text Then

                ' An empty name puts the old text back on the node and shows a message, so the
                ' data is never touched.
                If GetWorkoutTree().ActiveNode.Text = String.Empty Then

                    GetWorkoutTree().ActiveNode.Text = _previousNodeText

                    MsgBox(StringResolver.ResolveString(-1776980644))
                    Exit Sub

                End If

                workoutName = GetWorkoutTree().ActiveNode.Text

                'validate if workout already has that name
                Dim validateDv As New DataView(GetDatasetSource().GetSettingsTable(), String.Empty, StringResolver.ResolveString(-1776970862), DataViewRowState.CurrentRows)

                ' FindRows searches the view's sort column, so any existing row with the new name
                ' blocks the rename, and the node text is restored.
                If validateDv.FindRows(workoutName).Length <> 0 Then

                    GetWorkoutTree().ActiveNode.Text = _previousNodeText

                    MsgBox(StringResolver.ResolveString(-1776980709))
                    Exit Sub

                End If

                ' Each user has a separate toolbox node keyed by name plus user ID. For example,
                ' "Tempo" and user 7 give the key "Tempo7". Rewriting the key to the new name lets
                ' later lookups by the new name find the node.
                For Each user In GetDatasetSource().GetUsersTable().Rows

                    node = GetToolboxTree().GetNodeByKey(_previousNodeText & user.UsersID.ToString)

                    If Not node Is Nothing Then

                        node.Text = workoutName
                        node.Key = workoutName & user.UsersID.ToString

                    End If

                Next

                GetWorkoutNameEditor().Text = workoutName
                ' The row is found through the active node's DataKey. If no row matches, the
                ' result is Nothing and the assignment throws after the tree nodes have already
                ' been renamed, and the exception is logged.
                GetDatasetSource().GetSettingsTable().FindByWorkoutsID(CInt(GetWorkoutTree().ActiveNode.DataKey)).WorkoutName = workoutName

                ' EndEdit commits the properties group before the catalog is rebuilt from the
                ' settings table. AcceptChanges then marks every row in the dataset as unchanged.
                GetWorkoutPropertiesGroup().EndEdit()

                GetWorkoutList().UpdateWorkoutCatalog(GetDatasetSource().GetSettingsTable())

                GetDatasetSource().AcceptChanges()

            End If

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    Private Sub OnWorkoutsTreeNodeBeforeEdit(sender As Object, e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs)

        Try

            ' Saves the text before the edit so that OnWorkoutsTreeNodeEdited can detect a change
            ' and restore it if needed.
            _previousNodeText = GetWorkoutTree().ActiveNode.Text

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    ''' <summary>
    ''' Rename handler for the toolbox tree, paired with OnUsersTreeNodeBeforeEdit. The parent
    ''' node's key decides what is renamed. A key of the history prefix plus the parent DataKey
    ''' renames a session's CustomName. A key of the workouts prefix plus the parent DataKey renames
    ''' a workout, with the same validation and propagation as the workout tree handler.
    ''' </summary>
    Private Sub OnUsersTreeNodeEdited(sender As Object, e As Infragistics.Win.UltraWinTree.NodeEventArgs)

        Dim workoutName As String

        Dim currentNode As UltraTreeNode
        Dim parentNode As UltraTreeNode

        Dim user As PerformanceTrainerProDBDataSet.UsersRow

        Dim historyNodeKey As String
        Dim workoutsNodeKey As String


        Try

            If _previousNodeText <> GetToolboxTree().ActiveNode.Text Then

                If GetToolboxTree().ActiveNode.Text = String.Empty Then

                    GetToolboxTree().ActiveNode.Text = _previousNodeText

                    MsgBox(StringResolver.ResolveString(-1776980644))
                    Exit Sub

                End If

                workoutName = GetToolboxTree().ActiveNode.Text

                parentNode = GetToolboxTree().ActiveNode.Parent

                ' A root node has no parent, so the method exits and the edited text stays on the
                ' node without any data change.
                If parentNode Is Nothing Then
                    Exit Sub
                End If

                ' Both keys are built from the parent's own DataKey, so only children of that
                ' parent's history or workouts node match. A parent key that matches neither case
                ' changes no data.
                historyNodeKey = StringResolver.ResolveString(-1776976889) & parentNode.DataKey.ToString
                workoutsNodeKey = StringResolver.ResolveString(-1776976844) & parentNode.DataKey.ToString

                Select Case parentNode.Key
                    Case historyNodeKey
                        'this is a route pending change

                        GetDatasetSource().GetSessionsTable().FindByResultID(CInt(GetToolboxTree().ActiveNode.DataKey)).CustomName = workoutName

                        ' The session name is set first, then the binding source's edit is ended
                        ' before the route catalog is rebuilt from the sessions table.
                        GetScanSource().EndEdit()

                        GetRouteList().UpdateRouteCatalog(GetDatasetSource().GetSessionsTable())

                        GetDatasetSource().AcceptChanges()

                    Case workoutsNodeKey

                        'this is a workout pending change

                        Dim validateDv As New DataView(GetDatasetSource().GetSettingsTable(), String.Empty, StringResolver.ResolveString(-1776970862), DataViewRowState.CurrentRows)

                        ' Same duplicate check as in the workout tree. A name that already exists
                        ' is rejected and the old text restored.
                        If validateDv.FindRows(workoutName).Length <> 0 Then

                            GetToolboxTree().ActiveNode.Text = _previousNodeText

                            MsgBox(StringResolver.ResolveString(-1776980709))
                            Exit Sub

                        End If

                        'change workout names
                        For Each row As PerformanceTrainerProDBDataSet.WorkoutsRow In GetDatasetSource().GetSettingsTable().Rows
                            ' The workout tree node is looked up by the active toolbox node's
                            ' DataKey as text. For example, ID 12 gives the key "12".
                            currentNode = GetWorkoutTree().GetNodeByKey(CStr(GetToolboxTree().ActiveNode.DataKey))
                            If Not currentNode Is Nothing Then
                                currentNode.Text = workoutName
                            End If
                        Next


                        For Each user In GetDatasetSource().GetUsersTable().Rows

                            ' Same per-user key scheme as in OnWorkoutsTreeNodeEdited. Key and text must
                            ' change together.
                            currentNode = GetToolboxTree().GetNodeByKey(_previousNodeText & user.UsersID.ToString)

                            If Not currentNode Is Nothing Then

                                currentNode.Text = workoutName
                                currentNode.Key = workoutName & user.UsersID.ToString

                            End If
                        Next

                        ' Unlike the workout tree path, this path writes the name to the route
                        ' workout name editor.
                        GetRouteWorkoutNameEditor().Text = workoutName
                        GetDatasetSource().GetSettingsTable().FindByWorkoutsID(CInt(GetToolboxTree().ActiveNode.DataKey)).WorkoutName = workoutName

                        GetWorkoutPropertiesGroup().EndEdit()

                        GetWorkoutList().UpdateWorkoutCatalog(GetDatasetSource().GetSettingsTable())

                        GetDatasetSource().AcceptChanges()

                End Select

            End If

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    Private Sub OnUsersTreeNodeBeforeEdit(sender As Object, e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs)

        Try

            ' Saves the toolbox node text for OnUsersTreeNodeEdited to compare against and restore
            ' from.
            _previousNodeText = GetToolboxTree().ActiveNode.Text

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub
    '#End Region

    Private Function FormatSecondsAsTime(ByVal time As Single) As String

        ' Splits a count of seconds into hours, minutes and seconds. Each part below 10 gets the
        ' resolved padding prefix, and the three parts are joined with the resolved separator. For
        ' 3725, h = 1, m = 125 \ 60 = 2 and s = 5. CLng rounds to the nearest whole number, so
        ' fractional seconds are rounded rather than truncated. Hours of 100 or more just produce
        ' a longer first part.
        Dim value As String

        Dim hou, minu, sec As String

        Try

            hou = StringResolver.ResolveString(-1776956206) 'total hours
            minu = StringResolver.ResolveString(-1776956206) 'total minutes
            sec = StringResolver.ResolveString(-1776956206) 'total seconds

            Dim h As Long
            Dim m As Long
            Dim s As Long

            h = 0
            m = 0
            s = 0

            ' "\" is integer division, so 3725 \ 3600 gives 1.
            h = CLng(time) \ 3600 'convert to hours
            m = CLng(time - (h * 3600)) \ 60 'convert to minutes

            s = CLng(time - (h * 3600) - (m * 60))
            ' These lines convert the Long values to String implicitly. The padding branches below
            ' replace them only for values under 10.
            hou = h
            minu = m
            sec = s

            If h < 10 Then

                hou = StringResolver.ResolveString(-1776956206) & h

            End If

            If m < 10 Then

                minu = StringResolver.ResolveString(-1776956206) & m

            End If

            If s < 10 Then

                sec = StringResolver.ResolveString(-1776956206) & s

            End If

            value = hou & StringResolver.ResolveString(-1776976627) & minu & StringResolver.ResolveString(-1776976627) & sec

            Return value

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

            ' On any failure the method returns the padding string instead of a formatted time.
            Return StringResolver.ResolveString(-1776956206)

        End Try

    End Function
    ''' <summary>
    ''' Reads fixed positions: characters 0-1 are hours, 3-4 are minutes and 6-7 are seconds, and
    ''' the characters at 2 and 5 are skipped. For example, "01:02:03" gives 3600 + 120 + 3 = 3723.
    ''' An empty string returns 0.
    ''' </summary>
    Private Function ParseTimeToSeconds(ByVal timeText As String) As Double

        Dim result As Double

        Try

            Dim hou, minu, sec As Double

            hou = 0 'total hours, ex. 00
            minu = 0 'total minutes, ex. 00
            sec = 0 'total seconds, ex. 00

            If timeText.Length <> 0 Then

                hou = CDbl(timeText.Substring(0, 2)) * 3600
                minu = CDbl(timeText.Substring(3, 2)) * 60
                sec = CDbl(timeText.Substring(6, 2))

            End If

            result = hou + minu + sec

        Catch ex As Exception

            ' A string shorter than eight characters, or a non-numeric field, throws in Substring
            ' or CDbl. The exception is logged and the method returns 0.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))


            result = 0

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Reads fixed positions as minutes (0-1), seconds (3-4) and a third field (6-7) scaled by
    ''' 0.01666. For example, "02:30:30" gives 120 + 30 + 0.4998 = 150.4998. An empty string returns
    ''' 0, and a short or non-numeric string is logged and also returns 0.
    ''' </summary>
    Private Function ParseMinutesToSeconds(ByVal time As String) As Double

        Dim result As Double

        Try

            Dim minu, sec, fraction As Double

            minu = 0 'total minutes, ex. 00
            sec = 0 'total seconds, ex. 00
            fraction = 0

            If time.Length <> 0 Then

                minu = CDbl(time.Substring(0, 2)) * 60
                sec = CDbl(time.Substring(3, 2))
                fraction = CDbl(time.Substring(6, 2)) * 0.01666

            End If


            result = minu + sec + fraction

        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))


            result = 0

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Sets the series count editor's range and default from the selected text of the color editor.
    ''' Text that matches none of the three choices leaves the editor unchanged.
    ''' </summary>
    Private Sub OnScaleSelectionChanged(sender As Object, e As System.EventArgs)


        Try

            If GetWorkoutColorEditor().Text = StringResolver.ResolveString(-1777005050) Then

                ' The value drops to 1 before MaxValue changes, so it is inside the new range even
                ' when the limit falls, for example from 48.3 to 13.5.
                GetSeriesCountEditor().Value = 1
                GetSeriesCountEditor().MaxValue = 30.0
                GetSeriesCountEditor().Value = 12.5

            ElseIf GetWorkoutColorEditor().Text = StringResolver.ResolveString(-1777005015) Then

                GetSeriesCountEditor().Value = 1
                GetSeriesCountEditor().MaxValue = 13.5
                GetSeriesCountEditor().Value = 5.6

            ElseIf GetWorkoutColorEditor().Text = StringResolver.ResolveString(-1777004584) Then

                GetSeriesCountEditor().Value = 1
                GetSeriesCountEditor().MaxValue = 48.3
                GetSeriesCountEditor().Value = 20.1

            End If


        Catch ex As Exception

            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))

        End Try

    End Sub

    ''' <summary>
    ''' When the check box is unchecked, the target time editor is enabled and the axis steps by 1.
    ''' When it is checked, the average speed editor is enabled and the axis increment and label
    ''' format follow Settings.SpeedUnit. A unit matching none of the four cases keeps the previous
    ''' increment and format.
    ''' </summary>
    Private Sub UpdateChartAxis()

        If GetAverageSpeedCheckBox().Checked = False Then 'user wants average speed section to be in seconds


            GetMinimumTargetTimeEditor().Enabled = True
            GetAverageSpeedEditor().Enabled = False

            GetSecondaryChart2().Chart.Axes.Bottom.Title.Text = StringResolver.ResolveString(-1776995770)

            GetSecondaryChart2().Chart.Axes.Bottom.Increment = 1
            GetSecondaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776994403)

        Else  'user wants average speed section in minutes

            GetMinimumTargetTimeEditor().Enabled = False
            GetAverageSpeedEditor().Enabled = True


            GetSecondaryChart2().Chart.Axes.Bottom.Title.Text = StringResolver.ResolveString(-1776960034)

            If Settings.SpeedUnit = StringResolver.ResolveString(-1777004555) Then

                GetSecondaryChart2().Chart.Axes.Bottom.Increment = 0.001
                GetSecondaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776977190)

            ElseIf Settings.SpeedUnit = StringResolver.ResolveString(-1777004803) Then

                GetSecondaryChart2().Chart.Axes.Bottom.Increment = 1
                GetSecondaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776994403)

            ElseIf Settings.SpeedUnit = StringResolver.ResolveString(-1777004575) Then

                GetSecondaryChart2().Chart.Axes.Bottom.Increment = 0.001
                GetSecondaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776977190)

            ElseIf Settings.SpeedUnit = StringResolver.ResolveString(-1776979354) Then

                GetSecondaryChart2().Chart.Axes.Bottom.Increment = 1
                GetSecondaryChart2().Chart.Axes.Bottom.Labels.ValueFormat = StringResolver.ResolveString(-1776994403)

            End If

        End If

    End Sub

    ''' <summary>
    ''' The axis is updated first, and then the recorder table is refreshed.
    ''' </summary>
    Private Sub OnChartSettingsChanged(sender As Object, e As System.EventArgs)

        UpdateChartAxis()

        UpdateRecorderTable()

    End Sub

    ''' <summary>
    ''' One button key steps the editor down and the other steps it up, each by the max speed
    ''' percent value. Any other key does nothing. A step past MaxValue is ignored entirely, while a
    ''' step below MinValue is clamped to MinValue. With a value of 5, a step of 2, a minimum of 0
    ''' and a maximum of 10, up gives 7, and down from 1 gives 0.
    ''' </summary>
    Private Sub OnGaugeSpinButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)

        Dim maxgauge As Double


        If e.Button.Key = StringResolver.ResolveString(-1776958491) Then
            maxgauge = -GetMaxSpeedPercentEditor().Value
        ElseIf e.Button.Key = StringResolver.ResolveString(-1776958488) Then
            maxgauge = CDbl(GetMaxSpeedPercentEditor().Value)
        Else
            Exit Sub
        End If


        If Not (e.Button.Editor.Value + maxgauge > GetSampleIntervalEditor().MaxValue) Then
            Dim test As Decimal
            test = 0
            ' A value that cannot convert to Decimal ends the handler silently, so the editor,
            ' sample and gauges are left as they were.
            Try
                Dim src As Object = e.Button.Editor.Value

                If ((e.Button.Editor.Value + maxgauge) < (GetSampleIntervalEditor().MinValue)) Then

                    test = CDec(GetSampleIntervalEditor().MinValue)

                Else

                    test = Convert.ToDecimal(e.Button.Editor.Value)

                    test = test + maxgauge

                End If
            Catch
                Exit Sub
            End Try
            Dim edwm As Infragistics.Win.EditorWithMask = CType(e.Button.Editor, Infragistics.Win.EditorWithMask)
            Dim val As Object = test
            e.Button.Editor.Value = val
            If (edwm IsNot Nothing) Then
                ' Selecting all the text lets the next keystroke replace the new value.
                edwm.SelectAll()
            End If


            ' Speed keeps only the magnitude, so -3.5 is stored as 3.5, while the gauges below
            ' get the signed value.
            If GetSampleIntervalEditor().Value < 0 Then

                Dim temp As String
                temp = GetSampleIntervalEditor().Value.ToString()

                _currentSample.Speed = CSng(temp.TrimStart("-"c))

            Else

                _currentSample.Speed = GetSampleIntervalEditor().Value

            End If


            ' The gauges show the editor value.
            GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = CDbl(GetSampleIntervalEditor().Value)
            GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = CDbl(GetSampleIntervalEditor().Value)

        End If

    End Sub

    ''' <summary>
    ''' Works like OnGaugeSpinButtonClick, but steps by the minimum speed percent value within the
    ''' sample count editor's range. The result goes to the current sample's Elevation and to the
    ''' gauge container.
    ''' </summary>
    Private Sub OnIndicatorSpinButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)

        Dim maxgauge As Double

        If e.Button.Key = StringResolver.ResolveString(-1776958491) Then
            maxgauge = -GetMinimumSpeedPercentEditor().Value
        ElseIf e.Button.Key = StringResolver.ResolveString(-1776958488) Then
            maxgauge = CDbl(GetMinimumSpeedPercentEditor().Value)
        Else
            Exit Sub
        End If

        ' As in the other handler, a step past MaxValue is ignored, and a step below MinValue is
        ' clamped to it.
        If Not (e.Button.Editor.Value + maxgauge > GetSampleCountEditor().MaxValue) Then
            Dim test As Decimal
            test = 0
            Try
                Dim src As Object = e.Button.Editor.Value

                If ((e.Button.Editor.Value + maxgauge) < (GetSampleCountEditor().MinValue)) Then

                    test = CDec(GetSampleCountEditor().MinValue)

                Else

                    test = Convert.ToDecimal(e.Button.Editor.Value)

                    test = test + maxgauge

                End If
            Catch
                Exit Sub
            End Try
            Dim edwm As Infragistics.Win.EditorWithMask = CType(e.Button.Editor, Infragistics.Win.EditorWithMask)
            Dim val As Object = test
            e.Button.Editor.Value = val
            If (edwm IsNot Nothing) Then
                edwm.SelectAll()
            End If

            ' Here the stored value keeps its sign, and both gauges read back the stored value
            ' rather than the editor's.
            _currentSample.Elevation = CSng(GetSampleCountEditor().Value)

            ' The value is narrowed to Single when stored, so the gauges show the Single-rounded
            ' value.
            GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = CDbl(_currentSample.Elevation)
            GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = CDbl(_currentSample.Elevation)


        End If

    End Sub

End Class
