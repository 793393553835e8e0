' Loads session results into two charts, looks up related data rows, and maintains a
' drag-reorderable stage list with its editors. PlotResults runs LoadResultsWorker with the result
' id behind a modal progress form. It then reads the shared arrays _sampleTimes, _distances,
' _speeds and the rest into seven series on the primary or secondary chart. The lookup functions
' filter a DataView by id and return either child rows or a sorted view, and they return Nothing
' when nothing matches. The list routines (RefreshList, AddListRow, ReorderItems) rebuild numbered
' ListView rows and then call UpdateRecorderTable, while the event handlers route keys, selection
' changes and drops to them. Exceptions in the method bodies are written through
' Logger.WriteLogEntry and are not rethrown.
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinTree

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Main Routines... "
    ''' <summary>
    ''' The method exits without feedback when the result id has no row. ShowDialog blocks until the
    ''' progress form is closed, so every chart update below runs only after that, reading the
    ''' shared sample arrays. chartIndex chooses the target: 0 pushes the current primary plot into
    ''' the secondary chart before replotting primary, 1 replaces primary only, and any other value
    ''' replaces secondary only.
    ''' </summary>
    Private Sub PlotResults(ByVal resultId As Integer, ByVal chartIndex As Integer)
        Try
            Dim result As PerformanceTrainerProDBDataSet.ResultsRow = GetDatasetSource.GetSessionsTable.FindByResultID(resultId)
            If result Is Nothing = True Then Exit Sub
            '-- Show a progress form to notify the user that processing data... --
            LoadResultsWorker.RunWorkerAsync(resultId)
            AppContext.FormCache.ProgressForm.ShowDialog()
            '-- Call the plot results routine... --
            Select Case chartIndex
                Case 0
                    '-- Clear Previous Results... --
                    If GetSecondaryChart.Series(0).Count <> 0 Then
                        GetSecondaryChart.Series(0).Clear()
                        GetSecondaryChart.Series(1).Clear()
                        GetSecondaryChart.Series(2).Clear()
                        GetSecondaryChart.Series(3).Clear()
                        GetSecondaryChart.Series(4).Clear()
                        GetSecondaryChart.Series(5).Clear()
                        GetSecondaryChart.Series(6).Clear()
                    End If
                    ' The copy happens before the primary chart is cleared, and only if primary
                    ' has data. Otherwise the secondary chart stays empty after the clear above.
                    If GetPrimaryChart.Series(0).Count <> 0 Then
                        ' Zoom is undone on the secondary chart so the copied values are not shown
                        ' inside an old zoom window.
                        GetSecondaryChart.Page.Chart.Zoom.Undo()
                        GetSecondaryChart.Series(0).AssignValues(GetPrimaryChart.Chart.Series(0))
                        GetSecondaryChart.Series(1).AssignValues(GetPrimaryChart.Chart.Series(1))
                        GetSecondaryChart.Series(2).AssignValues(GetPrimaryChart.Chart.Series(2))
                        GetSecondaryChart.Series(3).AssignValues(GetPrimaryChart.Chart.Series(3))
                        GetSecondaryChart.Series(4).AssignValues(GetPrimaryChart.Chart.Series(4))
                        GetSecondaryChart.Series(5).AssignValues(GetPrimaryChart.Chart.Series(5))
                        GetSecondaryChart.Series(6).AssignValues(GetPrimaryChart.Chart.Series(6))
                    End If
                    ' The box is checked only when the secondary chart now has points and the
                    ' apply button is disabled; in every other case it is unchecked.
                    If GetSecondaryChart.Series(0).Count <> 0 And Not GetApplyButton.Enabled Then
                        GetCheckBox7.Checked = True
                    Else
                        GetCheckBox7.Checked = False
                    End If

                    '-- Clear The Values... --
                    If GetPrimaryChart.Series(0).Count <> 0 Then
                        GetPrimaryChart.Series(0).Clear()
                        GetPrimaryChart.Series(1).Clear()
                        GetPrimaryChart.Series(2).Clear()
                        GetPrimaryChart.Series(3).Clear()
                        GetPrimaryChart.Series(4).Clear()
                        GetPrimaryChart.Series(5).Clear()
                        GetPrimaryChart.Series(6).Clear()
                    End If
                    ' The primary zoom is undone before the new points are added, so the fresh
                    ' session is not drawn at the previous zoom level.
                    GetPrimaryChart.Page.Chart.Zoom.Undo()
                    ' Each series takes the shared sample times as X and one metric array as Y.
                    ' Series indexes 0 to 6 line up with DisplayFlags.ShowSeries1 to ShowSeries7
                    ' and the check boxes set below, so changing the order here means changing
                    ' those too.
                    GetPrimaryChart.Series(0).Add(_sampleTimes, _distances)
                    GetPrimaryChart.Series(1).Add(_sampleTimes, _speeds)
                    GetPrimaryChart.Series(2).Add(_sampleTimes, _elevations2)
                    GetPrimaryChart.Series(3).Add(_sampleTimes, _heartRate)
                    GetPrimaryChart.Series(4).Add(_sampleTimes, _pace)
                    GetPrimaryChart.Series(5).Add(_sampleTimes, _mets)
                    GetPrimaryChart.Series(6).Add(_sampleTimes, _workPerHour)

                    ' The captions shift in step with the series copy: the old primary captions
                    ' move to the secondary labels before the new user and custom names are
                    ' written to the primary labels.
                    GetLabel15.Text = GetLabel16.Text
                    GetLabel16.Text = StringResolver.ResolveString(-1776979867) & result.UserName
                    GetLabel11.Text = GetLabel12.Text
                    GetLabel12.Text = StringResolver.ResolveString(-1776979946) & result.CustomName

                ' Unlike case 0, the primary chart is cleared without checking for data and
                ' nothing is copied to the secondary chart.
                Case 1
                    '-- Clear Previous Results... --
                    GetPrimaryChart.Series(0).Clear()
                    GetPrimaryChart.Series(1).Clear()
                    GetPrimaryChart.Series(2).Clear()
                    GetPrimaryChart.Series(3).Clear()
                    GetPrimaryChart.Series(4).Clear()
                    GetPrimaryChart.Series(5).Clear()
                    GetPrimaryChart.Series(6).Clear()

                    GetPrimaryChart.Series(0).Add(_sampleTimes, _distances)
                    GetPrimaryChart.Series(1).Add(_sampleTimes, _speeds)
                    GetPrimaryChart.Series(2).Add(_sampleTimes, _elevations2)
                    GetPrimaryChart.Series(3).Add(_sampleTimes, _heartRate)
                    GetPrimaryChart.Series(4).Add(_sampleTimes, _pace)
                    GetPrimaryChart.Series(5).Add(_sampleTimes, _mets)
                    GetPrimaryChart.Series(6).Add(_sampleTimes, _workPerHour)

                    GetLabel16.Text = StringResolver.ResolveString(-1776979867) & result.UserName
                    GetLabel12.Text = StringResolver.ResolveString(-1776979946) & result.CustomName
                    GetCheckBox6.Checked = True

                ' Any chartIndex other than 0 or 1, for example 2 or -1, plots into the secondary
                ' chart only.
                Case Else
                    '-- Clear Previous Results... --
                    GetSecondaryChart.Series(0).Clear()
                    GetSecondaryChart.Series(1).Clear()
                    GetSecondaryChart.Series(2).Clear()
                    GetSecondaryChart.Series(3).Clear()
                    GetSecondaryChart.Series(4).Clear()
                    GetSecondaryChart.Series(5).Clear()
                    GetSecondaryChart.Series(6).Clear()

                    GetSecondaryChart.Series(0).Add(_sampleTimes, _distances)
                    GetSecondaryChart.Series(1).Add(_sampleTimes, _speeds)
                    GetSecondaryChart.Series(2).Add(_sampleTimes, _elevations2)
                    GetSecondaryChart.Series(3).Add(_sampleTimes, _heartRate)
                    GetSecondaryChart.Series(4).Add(_sampleTimes, _pace)
                    GetSecondaryChart.Series(5).Add(_sampleTimes, _mets)
                    GetSecondaryChart.Series(6).Add(_sampleTimes, _workPerHour)

                    GetLabel15.Text = StringResolver.ResolveString(-1776979867) & result.UserName
                    GetLabel11.Text = StringResolver.ResolveString(-1776979946) & result.CustomName
                    GetCheckBox7.Checked = True
            End Select

            '-- Set the check boxes correctly... --
            GetCheckBox5.Checked = DisplayFlags.ShowSeries1
            GetCheckBox1.Checked = DisplayFlags.ShowSeries2
            GetCheckBox4.Checked = DisplayFlags.ShowSeries3
            GetCheckBox9.Checked = DisplayFlags.ShowSeries4
            GetCheckBox8.Checked = DisplayFlags.ShowSeries5
            GetCheckBox2.Checked = DisplayFlags.ShowSeries6
            GetCheckBox3.Checked = DisplayFlags.ShowSeries7
            GetPrimaryChart.Series(0).Visible = DisplayFlags.ShowSeries1
            GetPrimaryChart.Series(1).Visible = DisplayFlags.ShowSeries2
            GetPrimaryChart.Series(2).Visible = DisplayFlags.ShowSeries3
            GetPrimaryChart.Series(3).Visible = DisplayFlags.ShowSeries4
            GetPrimaryChart.Series(4).Visible = DisplayFlags.ShowSeries5
            GetPrimaryChart.Series(5).Visible = DisplayFlags.ShowSeries6
            GetPrimaryChart.Series(6).Visible = DisplayFlags.ShowSeries7
            GetSecondaryChart.Series(0).Visible = DisplayFlags.ShowSeries1
            GetSecondaryChart.Series(1).Visible = DisplayFlags.ShowSeries2
            GetSecondaryChart.Series(2).Visible = DisplayFlags.ShowSeries3
            GetSecondaryChart.Series(3).Visible = DisplayFlags.ShowSeries4
            GetSecondaryChart.Series(4).Visible = DisplayFlags.ShowSeries5
            GetSecondaryChart.Series(5).Visible = DisplayFlags.ShowSeries6
            GetSecondaryChart.Series(6).Visible = DisplayFlags.ShowSeries7

            '-- Decide whether the right axis starts at 0, or below it... --
            If GetPrimaryChart.Series(2).MinYValue < 0 Then
                GetPrimaryChart.Axes.Right.Minimum = -6
            Else
                GetPrimaryChart.Axes.Right.Minimum = 0
            End If

            If GetSecondaryChart.Series(2).MinYValue < 0 Then
                GetSecondaryChart.Axes.Right.Minimum = -6
            Else
                GetSecondaryChart.Axes.Right.Minimum = 0
            End If

        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Answering No to the confirmation leaves the tree and data untouched. DeleteWorker runs with
    ''' no argument behind the modal progress form. Only after the dialog closes is the tree node
    ''' removed and a neighbour activated, so the tree changes after the background work.
    ''' </summary>
    Private Sub DeleteSelectedNode()
        Try
            '-- Confirm they want to do it... --
            If MsgBox(StringResolver.ResolveString(-1776979911) & UsersTree.ActiveNode.Text & StringResolver.ResolveString(-1776979518), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            Dim node As UltraTreeNode
            '-- Set the activenode... --
            node = UsersTree.ActiveNode
            '-- Change the caption on the Progress form... --
            AppContext.FormCache.ProgressForm.CaptionLabel.Text = StringResolver.ResolveString(-1776979462)
            '-- Do work... --
            DeleteWorker.RunWorkerAsync()
            '-- Show a progress form to notify the user that processing data... --
            AppContext.FormCache.ProgressForm.ShowDialog()

            ' The neighbour is taken before Remove because it is reached from ActiveNode. The
            ' previous visible node is preferred and the next one is used only when there is no
            ' previous.
            node = UsersTree.ActiveNode.PrevVisibleNode
            '-- Set the new active node... --
            If node Is Nothing Then node = UsersTree.ActiveNode.NextVisibleNode
            '-- Remove the active node... --
            UsersTree.ActiveNode.Remove()
            '-- Activate the new node... --
            If node Is Nothing = True Then
            Else
                UsersTree.ActiveNode = node
                node.Selected = True
            End If
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' The id is joined into the filter as an integer, giving for example "[key] = 42". Only the
    ''' first matching parent row is used. A missing parent gives Nothing, while a parent with no
    ''' children gives an empty array, so callers must check for Nothing.
    ''' </summary>
    Private Function GetUserResultRows(ByVal id As Integer) As System.Data.DataRow()
        Try
            '-- Return the child data.... --
            Dim view As New DataView(GetDatasetSource.GetTableCollection()(StringResolver.ResolveString(-1776969708)))
            view.RowFilter = "[" & StringResolver.ResolveString(-1776961199) & "] = " & id
            If view.Count = 0 Then Return Nothing
            Return view(0).Row.GetChildRows(StringResolver.ResolveString(-1776969125))
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The typed table is created here and filled only with rows for this id through
    ''' GetThresholdSource.FillByID. The returned view is then the only reference that keeps that
    ''' table. A fill or filter error is logged and gives Nothing, the same as no rows.
    ''' </summary>
    Private Function GetSortedView(ByVal id As Integer) As Data.DataView
        '-- Get the results... --
        Dim table As New PerformanceTrainerProDBDataSet.DataResultsDataTable
        Try
            GetThresholdSource.FillByID(table, id)
            table.DefaultView.Sort = StringResolver.ResolveString(-1776960414)
            Dim view As New Data.DataView(table)
            ' The filter repeats the id condition on the DataResultsIDColumn over the rows the
            ' fill loaded.
            view.RowFilter = "[" & table.DataResultsIDColumn.ColumnName & "] = " & id
            view.Sort = StringResolver.ResolveString(-1776960414)
            If view.Count = 0 Then Return Nothing
            Return view
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as GetUserResultRows but follows a different child relation. It has the same Nothing
    ''' results for no parent row or an error.
    ''' </summary>
    Private Function GetUserWorkoutRows(ByVal id As Integer) As System.Data.DataRow()
        Try
            '-- Return the child data.... --
            Dim view As New DataView(GetDatasetSource.GetTableCollection()(StringResolver.ResolveString(-1776969708)))
            view.RowFilter = "[" & StringResolver.ResolveString(-1776961199) & "] = " & id
            If view.Count = 0 Then Return Nothing
            Return view(0).Row.GetChildRows(StringResolver.ResolveString(-1776961974))
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The shared ResultsDetailsTable is cleared and refilled on each call, so rows from an earlier
    ''' id are gone and any other view over that table sees only the new id's rows. RefreshList
    ''' depends on this to show one workout's stages.
    ''' </summary>
    Private Function LoadStagesView(ByVal id As Integer) As System.Data.DataView
        Try
            '-- Clear the existing data.. --
            GetDatasetSource.GetResultsDetailsTable.Clear()
            '-- Refill the data.. --
            GetAlarmSource.FillByID(GetDatasetSource.GetResultsDetailsTable, id)

            Dim view As DataView
            view = New DataView(GetDatasetSource.GetTableCollection()(StringResolver.ResolveString(-1776969140)))
            ' The filter column name comes from GetResultsDetailsTable, so the table fetched by
            ' name above must contain that column or the filter throws and Nothing is returned.
            view.RowFilter = "[" & GetDatasetSource.GetResultsDetailsTable.WorkoutIdColumn.ColumnName & "] = " & id
            view.Sort = StringResolver.ResolveString(-1776969109)

            ' Returning Nothing for an empty view lets RefreshList keep the list it already shows
            ' instead of clearing it.
            If view.Count = 0 Then Return Nothing

            Return view
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetUserResultRows on a different parent table and relation. It returns Nothing
    ''' when there is no match or on error.
    ''' </summary>
    Private Function GetWorkoutUserRows(ByVal id As Integer) As System.Data.DataRow()
        Try
            '-- Return the child data.... --
            Dim view As New DataView(GetDatasetSource.GetTableCollection()(StringResolver.ResolveString(-1776970779)))
            ' The key column name comes from GetSettingsTable, so the table fetched by name must
            ' have a column with that name.
            view.RowFilter = "[" & GetDatasetSource.GetSettingsTable.GetKeyColumn.ColumnName & "] = " & id
            If view.Count = 0 Then Return Nothing
            Return view(0).Row.GetChildRows(StringResolver.ResolveString(-1776961875))
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The tab and the navigation group are looked up by the same resolved key. After the reset the
    ''' list holds exactly one default row from AddListRow, which also redraws the grid, and both
    ''' comment boxes are empty.
    ''' </summary>
    Private Sub ResetPanel()
        Try
            '-- Activate the correct tab... --
            MainTabs.Tabs(StringResolver.ResolveString(-1777000467)).Visible = True
            MainTabs.Tabs(StringResolver.ResolveString(-1777000467)).Selected = True
            NavigationBar.Groups(StringResolver.ResolveString(-1777000467)).Visible = True
            NavigationBar.Groups(StringResolver.ResolveString(-1777000467)).EnsureGroupInView()
            '-- Clear the listview... --
            DragListView.Items.Clear()
            '-- Add the new item... --
            AddListRow()
            '-- Clear the comments... --
            txtComments.Text = String.Empty
            txtTechnique.Text = String.Empty
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Appends a default row numbered one past the current count, then selects, focuses and scrolls
    ''' to it. UpdateRecorderTable runs after the row exists so the grid includes it.
    ''' </summary>
    Private Sub AddListRow()
        Try
            Dim item As New ListViewItem(Format(DragListView.Items.Count + 1, StringResolver.ResolveString(-1776979630)))
            ' The sub-items follow the same column order as RefreshList: a zero TimeSpan shown as
            ' "00:00:00", then three numeric columns set to 0.
            item.SubItems.Add(TimeSpan.Zero.ToString())
            item.SubItems.Add(CStr(0))
            item.SubItems.Add(CStr(0))
            item.SubItems.Add(CStr(0))
            '-- Add the item... --
            DragListView.Items.Add(item)
            ' The last item is the one just added, so selecting it also fires the selection
            ' handler that loads it into the editors.
            DragListView.Items(DragListView.Items.Count - 1).Selected = True
            DragListView.Items(DragListView.Items.Count - 1).Focused = True
            DragListView.Items(DragListView.Items.Count - 1).EnsureVisible()
            '-- Draw The Grid... --
            UpdateRecorderTable()

        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' When LoadStagesView returns Nothing, because there are no rows or there was an error, the
    ''' method exits before clearing, so the previous items stay on screen. Otherwise one item is
    ''' added per row in the view's sort order, and the last one is selected.
    ''' </summary>
    Private Sub RefreshList(ByVal id As Integer)
        Try
            '-- This routine updates the list view with the data data.. --
            Dim view As Data.DataView
            Dim item As ListViewItem
            Dim row As System.Data.DataRow
            Dim index As Integer = 0
            '-- Get the data... --
            view = LoadStagesView(id)
            If view Is Nothing = True Then Exit Sub
            DragListView.Items.Clear()
            '-- Reset the summary... --
            ResetSummaryDisplay()
            For index = 0 To view.Count - 1
                row = view(index).Row
                '-- Show the value... --
                item = New ListViewItem(Format(row(StringResolver.ResolveString(-1776969109)), StringResolver.ResolveString(-1776979630)))
                ' The stored seconds are shown as a TimeSpan string; for example, 125 becomes
                ' "00:02:05". A DBNull in this or the following columns throws, and the exception
                ' is logged, leaving only the rows added so far.
                item.SubItems.Add(TimeSpan.FromSeconds(CLng(row(StringResolver.ResolveString(-1776969187)))).ToString())
                item.SubItems.Add(CStr(row(StringResolver.ResolveString(-1776969205))))
                item.SubItems.Add(CStr(row(StringResolver.ResolveString(-1776969160))))
                ' This column passes through CSng before CStr, so it is shown at single precision.
                item.SubItems.Add(CStr(CSng(row(StringResolver.ResolveString(-1776969171)))))
                DragListView.Items.Add(item)
                '-- Clean Up... --
                item = Nothing
            Next
            '-- Select the target... --
            If DragListView.Items.Count > 0 Then
                DragListView.Items(DragListView.Items.Count - 1).Selected = True
                DragListView.Items(DragListView.Items.Count - 1).Focused = True
                DragListView.Items(DragListView.Items.Count - 1).EnsureVisible()
                '-- Update the grid... --
                UpdateRecorderTable()
            End If

        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' All item values are captured first, and the list is cleared only after the capture loop
    ''' finishes. If any numeric column fails CSng, the exception is logged and the list is left as
    ''' it was. The rebuild keeps the current order and rewrites only the first column as 1 to
    ''' count.
    ''' </summary>
    Private Sub ReorderItems()
        '-- This Method Renumbers The Items... --
        Dim count As Integer = DragListView.Items.Count
        Dim values() As ListItemValues = New ListItemValues(count + 1) {}
        Dim index As Integer = 0
        Dim item As ListViewItem
        Try
            '-- Add the items to the structure... --
            For Each item In DragListView.Items
                ' Items are read by index rather than through the loop variable, and index
                ' advances once per pass, so each slot matches the item at that position.
                values(index).fld_name = DragListView.Items.Item(index).SubItems(1).Text
                values(index).fld_inten = CSng(DragListView.Items.Item(index).SubItems(2).Text)
                values(index).fld_intensH = CSng(DragListView.Items.Item(index).SubItems(3).Text)
                values(index).fld_intensL = CSng(DragListView.Items.Item(index).SubItems(4).Text)
                index += 1
            Next
            '-- Clear Items... --
            DragListView.Items.Clear()
            For index = 0 To count - 1
                item = New ListViewItem(Format(index + 1, StringResolver.ResolveString(-1776979630)))
                item.SubItems.Add(values(index).fld_name)
                ' Values go back in as text from a Single, so the shown text can change form; for
                ' example, "2.50" comes back as "2.5".
                item.SubItems.Add(CStr(values(index).fld_inten))
                item.SubItems.Add(CStr(values(index).fld_intensH))
                item.SubItems.Add(CStr(values(index).fld_intensL))
                DragListView.Items.Add(item)
                item = Nothing
            Next
            '-- Update the grid... --
            UpdateRecorderTable()
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' The fields are filled once per selected item, so with several items selected the last one in
    ''' the collection wins. chkToday decides which of txtDesc and txtDate is editable.
    ''' </summary>
    Private Sub LoadSelectedDetails()
        Try
            '-- Manage Changing The Selected Item... --
            Dim selected As ListView.SelectedListViewItemCollection
            Dim item As ListViewItem

            '-- Initialize The Structures... --
            selected = DragListView.SelectedItems
            '-- Assign selection change values... --
            For Each item In selected
                '-- Enable Necessary Elements... --
                nmbHours.Enabled = True
                GetNumericEditor1.Enabled = True
                '-- Fill the fields... --
                If chkToday.Checked = False Then
                    txtDesc.Enabled = True
                    txtDate.Enabled = False
                Else
                    txtDesc.Enabled = False
                    txtDate.Enabled = True
                End If

                txtDesc.Text = item.SubItems(1).Text
                nmbHours.Value = item.SubItems(2).Text
                GetNumericEditor1.Value = item.SubItems(3).Text
                txtDate.Text = item.SubItems(4).Text
            Next
            '-- Disable All Fields... --
            If selected.Count = 0 Then
                txtDesc.Enabled = False
                nmbHours.Enabled = False
                GetNumericEditor1.Enabled = False
                txtDate.Enabled = False
                txtDesc.Text = FormatSecondsAsTime(0)
                nmbHours.Value = 0
                GetNumericEditor1.Value = 0
                txtDate.Value = 0
            End If
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' KeyData includes the modifier keys, so Ctrl+C matches only with Control alone held;
    ''' Ctrl+Shift+C and any unlisted key do nothing here.
    ''' </summary>
    Private Sub HandleShortcutKeys(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            '-- Handle Application Shortcuts... --
            Select Case e.KeyData
                Case Keys.Delete
                    RemoveExerciseRecorderRow()
                Case Keys.Control Or Keys.C
                    StoreSelectedRecorderRow()
                Case Keys.Control Or Keys.V
                    RestoreDataRecordEntry()
                Case Keys.Control Or Keys.X
                    CutExerciseRecorderRow()
                Case Keys.Control Or Keys.I
                    InsertExerciseRecorderRow()
            End Select
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Any change in the list selection refreshes the editors from the new selection, including an
    ''' empty one.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            LoadSelectedDetails()
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' ReorderItems renumbers the items in their current list order; it does not move the dropped
    ''' item itself.
    ''' </summary>
    Private Sub OnDragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Try
            ReorderItems()
        Catch ex As Exception
            '-- Update the error log... --
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

End Class
