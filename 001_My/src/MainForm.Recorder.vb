' Edits the exercise recorder list (DragListView) and keeps a step chart and summary labels in
' step with it. Each row holds a two-digit number in column 0, a time text in column 1 and numeric
' values in columns 2 to 4. Explorer-bar items, editor change events and Return key presses lead
' to the row operations: add, insert, store, restore, cut, delete and modify. Each of these except
' storing ends in UpdateRecorderTable, which rebuilds the chart and totals from the list text.
' CbxIntensHR picks the mode. Unchecked, the stage time drives the column-4 value and the chart's
' x-axis is cumulative time; checked, the stage time is derived instead and the x-axis is the
' cumulative column-4 sum.
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Imports System.Data.OleDb

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the first selected row in _selectedItem for RestoreDataRecordEntry; with nothing
    ''' selected, the row stored earlier stays in place.
    ''' </summary>
    Private Sub StoreSelectedRecorderRow()
        Try
            ' And evaluates both counts; both must be nonzero for the row to be stored.
            If DragListView().SelectedItems.Count <> 0 And DragListView().Items.Count <> 0 Then
                _selectedItem = DragListView().SelectedItems(0)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Copies columns 1 to 4 of the stored row onto the first selected row, then rebuilds the chart
    ''' and totals even when nothing was copied.
    ''' </summary>
    Private Sub RestoreDataRecordEntry()
        Try
            ' And does not short-circuit, so if nothing was ever stored this line throws; the
            ' catch logs it and UpdateRecorderTable below is skipped.
            If DragListView().SelectedItems.Count <> 0 And DragListView().Items.Count <> 0 And _selectedItem.SubItems.Count > 3 Then
                DragListView().Items(DragListView().SelectedItems(0).Index).SubItems(1).Text = _selectedItem.SubItems(1).Text
                DragListView().Items(DragListView().SelectedItems(0).Index).SubItems(2).Text = _selectedItem.SubItems(2).Text
                DragListView().Items(DragListView().SelectedItems(0).Index).SubItems(3).Text = _selectedItem.SubItems(3).Text
                DragListView().Items(DragListView().SelectedItems(0).Index).SubItems(4).Text = _selectedItem.SubItems(4).Text
                LoadSelectedDetails()
            End If
            UpdateRecorderTable()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the row must be stored before RemoveExerciseRecorderRow deletes it and
    ''' moves the selection to the previous row.
    ''' </summary>
    Private Sub CutExerciseRecorderRow()
        Try
            StoreSelectedRecorderRow()
            RemoveExerciseRecorderRow()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a placeholder row named "Time" with zero values before the selected row. It copies
    ''' every row into newreccrd, clears the list and rebuilds it with fresh numbers, and the new
    ''' row ends up selected. Example: rows A, B, C with B selected (index 1) become A, Time, B, C
    ''' numbered 01 to 04, and index 1 is selected again.
    ''' </summary>
    Private Sub InsertExerciseRecorderRow()
        Dim listviewitmcnt As Integer 'exercise row count as array qty
        Dim newreccrd() As ListItemValues   'temp varible for relaying row data
        Dim i, j As Integer 'counter index
        Dim lstIdx As Integer 'saves selected exercise row index
        Dim listvwItems As ListView.ListViewItemCollection 'new working term for original object listing 
        Dim r As ListViewItem
        listviewitmcnt = DragListView().Items.Count
        ' An upper bound of n+1 leaves room for the n existing rows plus the inserted one; this
        ' runs before the selection check, so it also happens when the method exits early.
        ReDim newreccrd(listviewitmcnt + 1)
        Try
            If DragListView().SelectedItems.Count = 0 Or DragListView().Items.Count = 0 Then Exit Sub
            lstIdx = DragListView().SelectedItems(0).Index 'Saves selected index
            listvwItems = DragListView().Items
            '\\\\\copy all info to a temp array
            j = 0
            For Each r In listvwItems
                ' True only once, when i reaches the selected index, so the placeholder takes that
                ' slot and the current row shifts to i+1.
                If i = lstIdx Then
                    'replacement row data
                    newreccrd(i).fld_name = "Time"
                    newreccrd(i).fld_inten = 0.0!
                    newreccrd(i).fld_intensH = 0.0!
                    newreccrd(i).fld_intensL = 0.0!
                    i = i + 1
                End If
                newreccrd(i).fld_name = DragListView().Items(j).SubItems(1).Text
                ' CSng throws on non-numeric text; the catch then logs it and the list stays
                ' untouched, because Clear has not run yet.
                newreccrd(i).fld_inten = CSng(DragListView().Items(j).SubItems(2).Text)
                newreccrd(i).fld_intensH = CSng(DragListView().Items(j).SubItems(3).Text)
                newreccrd(i).fld_intensL = CSng(DragListView().Items(j).SubItems(4).Text)
                i = i + 1
                j = j + 1
            Next
            '\\\\\\saves data with new row info
            DragListView().Items.Clear()
            i = 0
            With listvwItems
                ' Writes exactly listviewitmcnt+1 rows, from array slot 0 to n.
                While (i <> listviewitmcnt + 1)
                    Dim itm1 As System.Windows.Forms.ListViewItem
                    itm1 = New System.Windows.Forms.ListViewItem(Format(i + 1, "00"))
                    itm1.SubItems.Add(newreccrd(i).fld_name)
                    itm1.SubItems.Add(Format(newreccrd(i).fld_inten, "#0.00"))
                    itm1.SubItems.Add(Format(newreccrd(i).fld_intensH, "#0.00"))
                    ' Column 4 is written unformatted with CStr, unlike columns 2 and 3.
                    itm1.SubItems.Add(CStr(newreccrd(i).fld_intensL))
                    DragListView().Items.Add(itm1)
                    itm1 = Nothing
                    i = i + 1
                End While
            End With
            ' lstIdx now points to the inserted placeholder.
            DragListView().Items(lstIdx).Selected = True
            DragListView().Items(lstIdx).Focused = True
            DragListView().Items(lstIdx).EnsureVisible()
            UpdateRecorderTable()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the first selected row, renumbers column 0, keeps at least one row and selects the
    ''' row before the deleted one, or the first row. Example: deleting index 2 of four rows leaves
    ''' rows 01 to 03 with index 1 selected; deleting index 0 selects the new index 0.
    ''' </summary>
    Private Sub RemoveExerciseRecorderRow()
        Dim j As Integer = 0, i As Integer
        Try
            If DragListView().SelectedItems.Count = 0 Or DragListView().Items.Count = 0 Then Exit Sub
            ' j is taken before Remove because the selection is gone afterwards.
            j = DragListView().SelectedItems(0).Index - 1
            DragListView().SelectedItems(0).Remove()

            'renumbers the remaining rows
            With DragListView().Items
                i = 1
                For Each o As ListViewItem In DragListView().Items
                    o.SubItems(0).Text = Format(i, "00")
                    i = i + 1
                Next
            End With
            '\\\\\set default
            If DragListView().Items.Count = 0 Then            'reload default item to empty listing
                Dim itm1 As New System.Windows.Forms.ListViewItem(Format(1, "00"))
                itm1.SubItems.Add(Format(0, "Blank"))
                itm1.SubItems.Add(Format(0, "#0.00"))
                itm1.SubItems.Add(Format(0, "#0.00"))
                itm1.SubItems.Add(CStr(0))
                DragListView().Items.Add(itm1)
            End If
            ' Removing the first row gives j = -1, which is clamped here.
            If j < 0 Then j = 0
            DragListView().Items(j).Selected = True
            DragListView().Items(j).Focused = True
            DragListView().Items(j).EnsureVisible()
            UpdateRecorderTable()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Writes the editor values into every selected row. The checkbox first decides which editor is
    ''' derived. Unchecked, IntensityBase is recomputed from speed and time; checked,
    ''' StageTimeEditor is recomputed from speed and IntensityBase.
    ''' </summary>
    Private Sub ModifySelectedExerciseRecorderRowData()
        Dim SelItems As ListView.SelectedListViewItemCollection
        Try
            If CbxIntensHR.Checked = False Then
                AdjustIntensityHR()
            Else
                AdjustIntensityBase()
            End If
            ' When several rows are selected, all of them get the same values.
            SelItems = DragListView().SelectedItems 'gather any selected rows
            For Each itm1 As ListViewItem In SelItems
                itm1.SubItems(1).Text = Me.StageTimeEditor.Text
                itm1.SubItems(2).Text = Format((IntensityHR.Value), "#0.00")
                itm1.SubItems(3).Text = Format((GetNumericEditor1().Value), "#0.00")
                itm1.SubItems(4).Text = CStr(IntensityBase.Value)
            Next
            UpdateRecorderTable()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#Region "MATH METHODS"
    ''' <summary>
    ''' Rebuilds the step chart from the list text. Each row gives two points carrying its column-2
    ''' and column-3 values, at the cumulative x before and after that row, so each row draws a flat
    ''' segment. Example: two rows whose AccumulatedTime contributions are 300 and 600 give x = 0,
    ''' 300, 300, 900 with values v0, v0, v1, v1.
    ''' </summary>
    Private Sub UpdateRecorderTable()
        'calculation recording formulas
        Try
            Dim i, j As Integer
            Dim p1(), p2(), intensityHRVals(), intensityBaseVals() As Double
            Dim indxholder() As Integer
            i = 0
            j = 0
            ' Two slots per row; with an empty list the upper bound is -1, which gives empty
            ' arrays, and the exit below is taken.
            ReDim indxholder((DragListView().Items.Count - 1) * 2 + 1)
            ReDim p1((DragListView().Items.Count - 1) * 2 + 1)
            ReDim p2((DragListView().Items.Count - 1) * 2 + 1)
            ReDim intensityHRVals((DragListView().Items.Count - 1) * 2 + 1)
            ReDim intensityBaseVals((DragListView().Items.Count - 1) * 2 + 1)
            If DragListView().Items.Count = 0 Then Exit Sub

            Dim Itmlst As ListView.ListViewItemCollection
            Itmlst = DragListView().Items
            Dim itm As ListViewItem
            itm = New ListViewItem
            'just initializing the graph for 1 time start up
            If CbxIntensHR.Checked = False Then p1(i) = 0 Else p2(i) = 0
            ' The text is converted to Double implicitly; non-numeric text throws, and the catch
            ' leaves the chart and labels as they were.
            intensityHRVals(i) = DragListView().Items(0).SubItems(2).Text
            intensityBaseVals(i) = CDbl(DragListView().Items(0).SubItems(3).Text)
            For Each itm In Itmlst
                ' The first row skips this block because its left point is the one set above. For
                ' later rows i is even here, so the left point repeats the previous right x.
                If i > 1 Then
                    If Not (Math.Abs(i) Mod 2) Then
                        If CbxIntensHR.Checked = False Then
                            p1(i) = p1(i - 1)
                        Else
                            p2(i) = p2(i - 1)
                        End If
                        intensityHRVals(i) = itm.SubItems(2).Text
                        intensityBaseVals(i) = itm.SubItems(3).Text
                        indxholder(i) = (j + 1)
                    Else
                        If CbxIntensHR.Checked = False Then
                            p1(i) = AccumulatedTime(j + 1)
                        Else
                            p2(i) = AccumulatedDistance(j + 1)
                        End If
                        intensityHRVals(i) = itm.SubItems(2).Text
                        intensityBaseVals(i) = itm.SubItems(3).Text
                        indxholder(i) = (j + 1)
                    End If
                End If
                ' This is the row's right point; AccumulatedTime or AccumulatedDistance with j+1
                ' sums rows 0 to j, which includes this row.
                i = i + 1
                If CbxIntensHR.Checked = False Then
                    p1(i) = AccumulatedTime(j + 1)
                Else
                    p2(i) = AccumulatedDistance(j + 1)
                End If
                intensityHRVals(i) = itm.SubItems(2).Text
                intensityBaseVals(i) = itm.SubItems(3).Text
                indxholder(i) = (j + 1)
                i = i + 1
                j = j + 1
            Next
            ' Without the chart, the labels below are not updated either.
            If GetSecondaryChart2() Is Nothing Then Exit Sub
            ' Count is used as a Boolean here: nonzero means there are old points to clear.
            If GetSecondaryChart2().Series(0).Count Then
                GetSecondaryChart2().Series(0).Clear()
                GetSecondaryChart2().Series(1).Clear()
            End If
            If CbxIntensHR.Checked = False Then
                GetSecondaryChart2().Series(0).Add(p1, intensityHRVals)
                GetSecondaryChart2().Series(1).Add(p1, intensityBaseVals)
            Else
                GetSecondaryChart2().Series(0).Add(p2, intensityHRVals)
                GetSecondaryChart2().Series(1).Add(p2, intensityBaseVals)
            End If
            GetDurationLabel().Text = Me.AddAllExerciseTime()
            ' After the loop, j equals the row count, so this shows the column-4 total of all
            ' rows.
            GetIntervalLabel().Text = Format(AccumulatedDistance(j), StringResolver.ResolveString(-1777001431))
            GetThresholdLabel().Text = Format(ToShownWork(CSng(GetTotalKcalBurnedEstimated())), StringResolver.ResolveString(-1776995008))
            GetSecondaryChart2().Refresh()
            EnableMainPanel()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Sets IntensityBase to the distance covered at the IntensityHR speed over the stage time. The
    ''' ToMph value divided by 3600 gives a per-second rate, which is multiplied by the seconds.
    ''' Example: 6 and 600 s give 1.0 before ToShownDistance.
    ''' </summary>
    Public Sub AdjustIntensityHR()
        Dim totzpoints As Single = 0
        totzpoints = ToMph(CSng(IntensityHR.Value)) / 60 / 60 * CSng(ParseTimeToSeconds(StageTimeEditor.Text))
        IntensityBase.Value = ToShownDistance(totzpoints)
        IntensityBase.Update()
    End Sub

    ''' <summary>
    ''' The inverse of AdjustIntensityHR: seconds = 3600 / speed × distance, written as a TimeSpan
    ''' string. Example: speed 6 and distance 1 give 600 s, shown as 00:10:00. A distance below 0.01
    ''' gives 00:00:00. Exceptions, such as CLng overflowing when ToMph returns 0, are not caught
    ''' here.
    ''' </summary>
    Public Sub AdjustIntensityBase()
        Dim finlzpwr As Single = 0
        If CSng(IntensityBase.Value) >= 0.01 Then
            'do this if value to high for value
            finlzpwr = (3600 / (ToMph(CSng(IntensityHR.Value)))) * ToMiles(CSng(IntensityBase.Value))
        Else
            'do this if value is under minimum
            finlzpwr = 0
        End If
        StageTimeEditor.Text = TimeSpan.FromSeconds(CLng(finlzpwr)).ToString()
    End Sub

    ''' <summary>
    ''' Sums estimated kilocalories over all rows. For each row, speed in metres per minute and
    ''' column 3 as a percentage grade give an oxygen cost. Dividing that cost by 3.5 gives METs,
    ''' and kcal per minute = METs × 3.5 × kg / 200, multiplied by the row's minutes. Example: 6
    ''' mph, grade 0, 70 kg, 30 min gives 160.9 m/min and 10.20 METs, so 12.49 kcal/min and about
    ''' 375 kcal. One unparsable row makes the whole result 0.
    ''' </summary>
    Private Function GetTotalKcalBurnedEstimated() As Double
        Dim lst As ListView.ListViewItemCollection
        Dim r As ListViewItem
        Dim minsin As Single = 0
        Dim kCalsRevBase As Single = 0, TotKcal As Single = 0, Fdat As Single = 0
        lst = DragListView().Items
        r = New ListViewItem
        Try
            For Each r In lst
                ' 26.822 converts miles per hour to metres per minute.
                minsin = ToMph(CSng(r.SubItems(2).Text)) * 26.822

                ' 5 mph is the threshold that selects between the two coefficient sets below.
                If ToMph(CSng(r.SubItems(2).Text)) >= 5 Then
                    ' The faster set weights speed twice as much (0.2 against 0.1) and grade half
                    ' as much (0.9 against 1.8).
                    Fdat = (3.5 + (minsin * 0.2) + (CDbl(r.SubItems(3).Text) * 0.01 * minsin * 0.9)) / 3.5
                Else
                    Fdat = (3.5 + (minsin * 0.1) + (CDbl(r.SubItems(3).Text) * 0.01 * minsin * 1.8)) / 3.5
                End If

                ' 0.4536 converts pounds to kilograms; the column-1 seconds divided by 60 give
                ' minutes.
                kCalsRevBase = Fdat * 3.5 * (ToPounds(CSng(txtBodyWeight.Value)) * 0.4536) / 200 * (ParseTimeToSeconds(r.SubItems(1).Text) / 60)
                TotKcal += kCalsRevBase
            Next
            GetTotalKcalBurnedEstimated = TotKcal
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            GetTotalKcalBurnedEstimated = 0
        End Try
    End Function

    ''' <summary>
    ''' Totals the column-1 time of all rows; if any row fails to parse, it returns "0" instead of a
    ''' formatted time.
    ''' </summary>
    Private Function AddAllExerciseTime() As String
        Dim lst As ListView.ListViewItemCollection
        Dim totSecs As Long
        Dim r As ListViewItem
        lst = DragListView().Items
        r = New ListViewItem
        totSecs = 0
        Try
            For Each r In lst
                totSecs = totSecs + ParseTimeToSeconds(r.SubItems(1).Text)
            Next
            AddAllExerciseTime = FormatSecondsAsTime(totSecs)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            AddAllExerciseTime = CStr(0)
        End Try
    End Function

    ''' <summary>
    ''' Sums column 1 over the first rowCount rows. A rowCount of 0 gives 0, and a rowCount beyond
    ''' the list throws, so the result is 0.
    ''' </summary>
    Private Function AccumulatedTime(ByVal rowCount As Integer) As Double
        Dim i As Integer
        Dim totTime As Double = 0
        i = 0
        Try
            For i = 0 To rowCount - 1
                totTime += ParseMinutesToSeconds(DragListView().Items(i).SubItems(1).Text)
            Next
            AccumulatedTime = totTime
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            AccumulatedTime = 0
        End Try
    End Function

    ''' <summary>
    ''' Sums column 4 over the first rowCount rows, with the same edge cases as AccumulatedTime; it
    ''' feeds both the chart x in checked mode and the total label.
    ''' </summary>
    Private Function AccumulatedDistance(ByVal rowCount As Integer) As Double
        Dim i As Integer
        Dim totPoints As Double = 0
        i = 0
        Try
            For i = 0 To rowCount - 1
                totPoints += CDbl(DragListView().Items(i).SubItems(4).Text)
            Next
            AccumulatedDistance = totPoints
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            AccumulatedDistance = 0
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Dispatches explorer-bar clicks by item key; the keys are resolved at run time, and a key
    ''' that matches none of the six cases does nothing.
    ''' </summary>
    Private Sub OnRecorderExplorerItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            Select Case e.Item.Key
                Case StringResolver.ResolveString(-1776998099)
                    AddListRow()
                Case StringResolver.ResolveString(-1776992561)
                    InsertExerciseRecorderRow()
                Case StringResolver.ResolveString(-1776992528)
                    StoreSelectedRecorderRow()
                Case StringResolver.ResolveString(-1776992541)
                    RestoreDataRecordEntry()
                Case StringResolver.ResolveString(-1776992619)
                    CutExerciseRecorderRow()
                Case StringResolver.ResolveString(-1776992635)
                    RemoveExerciseRecorderRow()
            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnRecorderTableValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Any editor change writes all the editor values into the selected rows, which also reruns the
    ''' derived-value step and redraws the chart.
    ''' </summary>
    Private Sub OnExerciseValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ModifySelectedExerciseRecorderRowData()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnIntensityValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ModifySelectedExerciseRecorderRowData()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnTimeValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ModifySelectedExerciseRecorderRowData()
            ' With quick add on, focus moves to GetButton1 after a time change, but only when
            ' CbxIntensHR is unchecked.
            If CbxQuickAdd.Checked And Not CbxIntensHR.Checked Then
                GetButton1().Select()
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnDurationValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ModifySelectedExerciseRecorderRowData()
            ' Unlike OnTimeValueChanged, this moves focus in either mode.
            If CbxQuickAdd.Checked Then
                GetButton1().Select()
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnAddRowClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            AddListRow()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnExerciseKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            ' Return applies the edits, then sends the resolved key sequence and waits until it
            ' has been processed.
            If e.KeyCode = Keys.Return Then
                ModifySelectedExerciseRecorderRowData()
                My.Computer.Keyboard.SendKeys(StringResolver.ResolveString(-1776979635), True)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnIntensityKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Return Then
                ModifySelectedExerciseRecorderRowData()
                My.Computer.Keyboard.SendKeys(StringResolver.ResolveString(-1776979635), True)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnTimeKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Return Then
                ModifySelectedExerciseRecorderRowData()
                My.Computer.Keyboard.SendKeys(StringResolver.ResolveString(-1776979635), True)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub OnDurationKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Unlike the other key handlers, this one has no Try block;
        ' ModifySelectedExerciseRecorderRowData still logs its own exceptions.
        If e.KeyCode = Keys.Return Then
            ModifySelectedExerciseRecorderRowData()
            My.Computer.Keyboard.SendKeys(StringResolver.ResolveString(-1776979635), True)
        End If
    End Sub

    ''' <summary>
    ''' ShowDialog throws on a form that is already visible, so the default instance is hidden
    ''' first.
    ''' </summary>
    Private Sub ShowRecorderDialog(ByVal sender As Object, ByVal e As EventArgs)
        My.Forms.RecorderOptionsDialog.Visible = False
        My.Forms.RecorderOptionsDialog.ShowDialog()
    End Sub

End Class
