' Drives the main form's tab navigation, explorer-bar shortcuts, field check boxes, user selection
' and status-bar text. Tab selection events keep the navigation bar's groups, the more-tabs button
' and the Cancel button in step with the selected explorer tab. Leaving the settings tab saves
' settings, which depends on the shared _previousTabKey field. The selected user is held in two
' places at once: _userId, and the text of status panel 0. That text is a prefix plus last name,
' separator and first name, and GetUserName, SelectUser and FindUserId parse it back. Every
' handler catches any exception, logs it and carries on, so a failure can leave the UI partly
' updated.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports TMCommLib
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win
Imports Microsoft.VisualBasic.FileIO
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'outlook style tabs
    Private Sub OnFirstTabSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Selects a main tab by its resolved key; any exception while looking up or selecting
            ' it is logged and the selection is left as it was.
            Me.GetMainTabControl().Tabs(StringResolver.ResolveString(-1776999716)).Selected = True
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as OnFirstTabSelected, for a second main tab key.
    ''' </summary>
    Private Sub OnSecondTabSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.GetMainTabControl().Tabs(StringResolver.ResolveString(-1776999744)).Selected = True
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub OnExplorerItemClicked(sender As Object, e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            Dim str As String
            ' The clicked item's Key chooses the action; a key that matches no Case does nothing.
            str = e.Item.Key
            Select Case str
                Case StringResolver.ResolveString(-1776958575)
                    Call ResetSelection()

                Case StringResolver.ResolveString(-1776976510)
                    ' The explorer tab is selected before Cancel is clicked, so
                    ' OnSelectedTabChanged runs first. If the settings tab was being left, that
                    ' handler saves settings and re-enables Cancel before this click.
                    Me.GetExplorerTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
                    Me.GetCancelButton().PerformClick()

                Case StringResolver.ResolveString(-1776976458)
                    Me.GetApplyButton().PerformClick()

                ' These two cases only scroll a navigation bar group into view and change no tab.
                Case StringResolver.ResolveString(-1776998288)

                    Me.GetNavigationBar().Groups(StringResolver.ResolveString(-1776969708)).EnsureGroupInView()

                Case StringResolver.ResolveString(-1776998390)

                    Me.GetNavigationBar().Groups(StringResolver.ResolveString(-1776958615)).EnsureGroupInView()


                Case StringResolver.ResolveString(-1776997927)

                    Call ResetGauges()


            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try


    End Sub

    Private Sub OnHideInactiveGroup(sender As System.Object, e As System.EventArgs)

        Try
            ' Navigation groups are looked up by the active explorer tab's key, so each tab that
            ' can be hidden needs a group with the same key; a missing group throws and the
            ' exception is logged.
            If Me.GetExplorerTabControl().ActiveTab.Key <> StringResolver.ResolveString(-1776959283) Then
                ' A group shown as an overflow button is reached through its overflow UI element,
                ' otherwise through its normal UI element; both routes lead to the same group,
                ' which is hidden.
                If Me.GetNavigationBar().Groups(Me.GetExplorerTabControl().ActiveTab.Key).NavigationOverflowButtonUIElement IsNot Nothing Then

                    Me.GetNavigationBar().Groups(Me.GetExplorerTabControl().ActiveTab.Key).NavigationOverflowButtonUIElement.Group.Visible = False
                Else
                    Me.GetNavigationBar().Groups(Me.GetExplorerTabControl().ActiveTab.Key).UIElement.Group.Visible = False

                End If

            End If
            ' The tab itself is hidden only if it is neither the tab that OnExplorerItemClicked
            ' selects before Cancel nor the settings tab. For those two the previous tab is
            ' selected instead, and they stay visible.
            If GetExplorerTabControl().ActiveTab.Key <> StringResolver.ResolveString(-1776958470) And GetExplorerTabControl().ActiveTab.Key <> StringResolver.ResolveString(-1776959283) Then

                GetExplorerTabControl().ActiveTab.Visible = False
            Else
                Me.GetExplorerTabControl().PerformAction(UltraTabControlAction.SelectPreviousTab)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub OnSelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs)
        Try
            ' _previousTabKey still holds the previous tab's key, because it is only overwritten at
            ' the end of this handler. A match here means the settings tab is being left. Settings
            ' are saved, and Cancel is re-enabled after being disabled on entry below.
            If _previousTabKey = StringResolver.ResolveString(-1776959283) Then

                SaveSettings()
                Me.GetCancelButton().Enabled = True

            End If

            ' The more-tabs button is hidden for the first key only and shown for the other four.
            Select Case e.Tab.Key
                Case StringResolver.ResolveString(-1776958470)
                    Me.GetMoreTabsButton().Visible = False
                    RefreshStatLabels()

                    ' Groups are reached by index here and by key in other cases. These indexes
                    ' must match the ones in OnActiveTabChanged, which are 2 and 3 for these two
                    ' keys.
                    Me.GetNavigationBar().Groups(2).EnsureGroupInView()

                Case StringResolver.ResolveString(-1777000467)

                    Me.GetNavigationBar().Groups(3).EnsureGroupInView()

                    Me.GetMoreTabsButton().Visible = True
                    UpdateChartAxis()
                    ' If the drag list is empty on entry, one row is added, so this tab never
                    ' opens with zero rows.
                    If DragListView().Items.Count = 0 Then
                        AddListRow()
                    End If


                Case StringResolver.ResolveString(-1777001176)

                    Me.GetMoreTabsButton().Visible = True
                    ' Both charts have the gradient middle turned off each time this tab is
                    ' entered.
                    Me.GetPrimaryChart().Panel.Gradient.UseMiddle = False
                    Me.GetSecondaryChart().Panel.Gradient.UseMiddle = False

                    Me.GetExplorerTabControl().Tabs(StringResolver.ResolveString(-1777001176)).Selected = True
                    Me.GetNavigationBar().Groups(StringResolver.ResolveString(-1777001176)).EnsureGroupInView()
                Case StringResolver.ResolveString(-1776961930)
                    Me.GetMoreTabsButton().Visible = True

                    Me.GetNavigationBar().Groups(StringResolver.ResolveString(-1776961930)).EnsureGroupInView()

                Case StringResolver.ResolveString(-1776959283)

                    Me.GetMoreTabsButton().Visible = True

                    ' Settings are loaded on entry and Cancel is disabled. When this tab is left,
                    ' the check at the top of this handler saves them and re-enables Cancel.
                    LoadSettings()

                    Me.GetCancelButton().Enabled = False
            End Select
            ' The settings tab is hidden whenever any other tab is selected, so it is visible only
            ' while it is the selected tab.
            If e.Tab.Key <> StringResolver.ResolveString(-1776959283) Then

                GetExplorerTabControl().Tabs(StringResolver.ResolveString(-1776959283)).Visible = False

            End If
            ' Stored last, so that on the next call the check at the top still sees this tab's
            ' key.
            _previousTabKey = e.Tab.Key
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub OnActiveTabChanged(sender As Object, e As System.EventArgs)
        Try
            ' Maps each tab key to a navigation group index from 2 to 5. The settings key matches
            ' a Case but does nothing, and unknown keys fall through.
            Select Case Me.GetExplorerTabControl().ActiveTab.Key

                Case StringResolver.ResolveString(-1776958470)
                    Me.GetNavigationBar().Groups(2).EnsureGroupInView()
                Case StringResolver.ResolveString(-1777000467)
                    Me.GetNavigationBar().Groups(3).EnsureGroupInView()
                Case StringResolver.ResolveString(-1777001176)
                    Me.GetNavigationBar().Groups(4).EnsureGroupInView()
                Case StringResolver.ResolveString(-1776961930)
                    Me.GetNavigationBar().Groups(5).EnsureGroupInView()
                Case StringResolver.ResolveString(-1776959283)
            End Select

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    'end outlook style tabs

#Region "Field check boxes"

    Private Sub UpdatePanelVisibility()
        Try
            Dim count As Integer = 0
            ' The progress bar in the first status panel is reset to 0 on every check box change,
            ' before the panels are swapped.
            Me.GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).ProgressBarInfo.Value = 0
            If GetFirstCheckBox().CheckState = CheckState.Checked Then
                count += 1
            End If
            If GetSecondCheckBox().CheckState = CheckState.Checked Then
                count += 1
            End If
            If GetThirdCheckBox().CheckState = CheckState.Checked Then
                count += 1
            End If
            If GetFourthCheckBox().CheckState = CheckState.Checked Then
                count += 1
            End If
            ' The first panel shows only when exactly one box is checked and it is one of the
            ' first three. For example, with only the fourth box checked the count is 1 but the
            ' bracket is False, so the second panel shows. Two checked boxes, or none, also show
            ' the second panel.
            If count = 1 And (GetFirstCheckBox().CheckState = CheckState.Checked Or GetSecondCheckBox().CheckState = CheckState.Checked Or GetThirdCheckBox().CheckState = CheckState.Checked) Then
                Me.GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).Visible = True
                Me.GetStatusBar().Panels(StringResolver.ResolveString(-1777007246)).Visible = False
            Else
                Me.GetStatusBar().Panels(StringResolver.ResolveString(-1777007193)).Visible = False
                Me.GetStatusBar().Panels(StringResolver.ResolveString(-1777007246)).Visible = True
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub OnFirstCheckChanged(sender As Object, e As EventArgs)
        Try
            ' Each check box enables or disables its own editor, and UpdatePanelVisibility runs in
            ' both branches.
            If GetFirstCheckBox().CheckState = CheckState.Checked Then
                Me.GetDatePicker().Enabled = True
                UpdatePanelVisibility()
            Else
                Me.GetDatePicker().Enabled = False
                UpdatePanelVisibility()
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub


    ''' <summary>
    ''' Same pattern as OnFirstCheckChanged, for the threshold editor.
    ''' </summary>
    Private Sub OnSecondCheckChanged(sender As Object, e As EventArgs)
        Try
            If GetSecondCheckBox().CheckState = CheckState.Checked Then
                Me.GetThresholdEditor().Enabled = True
                UpdatePanelVisibility()
            Else
                Me.GetThresholdEditor().Enabled = False
                UpdatePanelVisibility()
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for the target editor.
    ''' </summary>
    Private Sub OnThirdCheckChanged(sender As Object, e As EventArgs)
        Try
            If GetThirdCheckBox().CheckState = CheckState.Checked Then
                Me.GetTargetEditor().Enabled = True
                UpdatePanelVisibility()
            Else
                Me.GetTargetEditor().Enabled = False
                UpdatePanelVisibility()
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, for the fourth editor. Its box alone never shows the first status panel.
    ''' </summary>
    Private Sub OnFourthCheckChanged(sender As Object, e As EventArgs)
        Try
            If GetFourthCheckBox().CheckState = CheckState.Checked Then
                Me.GetOtherEditor().Enabled = True
                UpdatePanelVisibility()
            Else
                Me.GetOtherEditor().Enabled = False
                UpdatePanelVisibility()
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

#End Region

    Friend Sub ResetSelection()
        Try
            ' Only the prefix is left in status panel 0. GetUserName then returns an empty string
            ' and FindUserId returns 0, which matches the _userId reset below.
            Me.GetStatusBar().Panels(0).Text = StringResolver.ResolveString(-1776976549)
            _userId = 0
            Me.GetUserTree().CollapseAll()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub SelectUser(ByVal userName As String)
        Dim row As PerformanceTrainerProDBDataSet.UsersRow
        Dim table As PerformanceTrainerProDBDataSet.UsersDataTable
        Try
            ' Text after the first separator is taken as the first name, and text before it as the
            ' last name. If the separator is absent, Remove(-1) throws, so the catch logs it and
            ' nothing is selected.
            Dim firstName As String = userName.Substring(userName.IndexOf(StringResolver.ResolveString(-1776957921)) + StringResolver.ResolveString(-1776957921).Length).Trim()
            Dim lastName As String = userName.Remove(userName.IndexOf(StringResolver.ResolveString(-1776957921))).Trim()
            ' The split name is queried through the device profile adapter. With no match the
            ' method returns without touching the status text or _userId.
            table = Me.GetDeviceProfile().GetDataByName(firstName, lastName)
            If table.Rows.Count = 0 Then
                Exit Sub
            End If
            ' The first match's ID is looked up in the locally loaded Users table, and that row is
            ' the one changed and saved. If the ID is not there, row is Nothing: the status text
            ' is still set on the next line, and the exception comes at the _userId assignment.
            row = Me.GetDatasetSource().GetUsersTable().FindByUserID(CType(table.Rows(0), PerformanceTrainerProDBDataSet.UsersRow).UsersID)
            Me.GetStatusBar().Panels(0).Text = StringResolver.ResolveString(-1776976549) & userName
            _userId = row.UsersID
            ' Format(Now) with no style argument stores the current date and time as text in its
            ' default form.
            row.LastLoggedIn = Format(Now)
            Me.GetLastLoginLabel().Text = row.LastLoggedIn
            Me.GetWeightEditor().Value = row.Weight
            ' EndEdit pushes pending binding-source edits into the table before Update writes the
            ' changed rows to the database. AcceptChanges then marks them unchanged, so they are
            ' not sent again.
            Me.GetUsersBindingSource().EndEdit()
            Me.GetDeviceProfile().Update(Me.GetDatasetSource().GetUsersTable())
            Me.GetDatasetSource().GetUsersTable().AcceptChanges()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub ProcessUserEntry(ByVal entry As String)
        Try
            ' The entry is tried first as a user code and, if that gives no rows, as a workout
            ' code.
            Dim users As PerformanceTrainerProDBDataSet.UsersDataTable = Me.GetDeviceProfile().GetDataByCode(entry)
            ' And binds tighter than Or, so the rows are kept when (auto-start checked And
            ' IsDirty2 And _isActive) Or Not _isActive is true. With _isActive False the rows are
            ' kept. With _isActive True they are kept only if auto-start is checked and IsDirty2
            ' is True; otherwise they are cleared and the entry is handled as a workout code.
            If Not (Me.GetAutoStartCheckBox().Checked And IsDirty2 And _isActive Or Not _isActive) Then
                users.Clear()
            End If
            Dim user As PerformanceTrainerProDBDataSet.UsersRow
            If users.Rows.Count = 0 Then
                Dim workouts As PerformanceTrainerProDBDataSet.SettingsDataTable = Me.GetWorkoutsAdapter().GetDataByCode(entry)
                If workouts.Rows.Count = 0 Then
                    ' The not-found message is shown only when no session is active and the
                    ' message form is not already open, so unknown entries do not stack dialogs.
                    ' Afterwards focus returns to the selected explorer tab's control.
                    If Not _isActive And Not AppContext.GetForms().GetMessageForm().Visible Then
                        AppContext.GetForms().GetMessageForm().GetMessageLabel().Text = StringResolver.ResolveString(-1776976520) & entry
                        AppContext.GetForms().GetMessageForm().ShowDialog()
                        Me.GetExplorerTabControl().Tabs(Me.GetExplorerTabControl().SelectedTab.Key).TabControl.Select()
                    End If
                Else
                    ' An active session is finished before the workout is shown. IsWorkoutRunning is
                    ' cleared before FinishSession, and IsDirty2 is cleared after it.
                    If _isActive Then
                        IsWorkoutRunning = False
                        FinishSession()
                        IsDirty2 = False
                    End If
                    ' The ID of the first matching row, as a string, is the key of the workouts
                    ' tree node made active; PlotWorkoutChart then draws from that tree.
                    GetWorkoutsTree().ActiveNode = GetWorkoutsTree().GetNodeByKey(CStr(CType(workouts.Rows(0), PerformanceTrainerProDBDataSet.WorkoutsRow).WorkoutsID))
                    PlotWorkoutChart(GetWorkoutsTree())
                    ' With the auto-start toggle on, Cancel is clicked after the chart is plotted.
                    If Me.GetAutoStartToggle().Checked Then
                        Me.GetCancelButton().PerformClick()
                    End If
                End If
                ' Both a workout match and a not-found entry end here, so the user-row code below
                ' runs only for a user code.
                Exit Sub
            End If
            user = Me.GetDatasetSource().GetUsersTable().FindByUserID(CType(users.Rows(0), PerformanceTrainerProDBDataSet.UsersRow).UsersID)
            ' The name is written as last name, separator, first name, the same form that
            ' SelectUser and FindUserId split apart.
            Me.GetStatusBar().Panels(0).Text = StringResolver.ResolveString(-1776976549) & user.LastName & StringResolver.ResolveString(-1776957921) & user.FirstName
            user.LastLoggedIn = Format(Now)
            _userId = user.UsersID
            Me.GetLastLoginLabel().Text = user.LastLoggedIn
            Me.GetWeightEditor().Value = user.Weight
            Me.GetUsersBindingSource().EndEdit()
            Me.GetDeviceProfile().Update(Me.GetDatasetSource().GetUsersTable())
            Me.GetDatasetSource().GetUsersTable().AcceptChanges()
            ' A session is started or recorded only when auto-start is checked and a session is
            ' active. By the check near the top, reaching this point with a session active also
            ' means IsDirty2 was True.
            If Me.GetAutoStartCheckBox().Checked And _isActive Then
                StartOrRecordSession()
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Returns the text of status panel 0 after the prefix, trimmed; with no user selected this is
    ''' an empty string.
    ''' </summary>
    Friend Function GetUserName() As String
        Dim userName As String
        Try
            ' A panel text shorter than the prefix throws, and the fallback string is returned.
            userName = Me.GetStatusBar().Panels(0).Text.Substring(StringResolver.ResolveString(-1776976549).Length).Trim()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            userName = StringResolver.ResolveString(-1776956206)
        End Try
        Return userName
    End Function

    Private Function FindUserId() As Integer
        Dim userName As String
        Dim rows As DataRowView()
        ' The view is sorted on two columns, and FindRows matches the key array against them in
        ' sort order. The array below lists the last name first, so the first sort column has to
        ' hold last names.
        Dim view As New DataView(Me.GetDatasetSource().GetUsersTable(), String.Empty, StringResolver.ResolveString(-1776969683) & "," & StringResolver.ResolveString(-1776969254), DataViewRowState.CurrentRows)
        Try
            userName = Me.GetStatusBar().Panels(0).Text.Substring(StringResolver.ResolveString(-1776976549).Length).Trim()
            ' Exit Function here returns the Integer default 0, the same value given for no match
            ' or an error.
            If userName = String.Empty Then
                Exit Function
            End If
            ' The name is split on the first separator, as in SelectUser; a name without the
            ' separator throws, and 0 is returned.
            Dim firstName As String = userName.Substring(userName.IndexOf(StringResolver.ResolveString(-1776957921)) + StringResolver.ResolveString(-1776957921).Length).Trim()
            Dim lastName As String = userName.Remove(userName.IndexOf(StringResolver.ResolveString(-1776957921))).Trim()
            rows = view.FindRows(New Object() {lastName, firstName})
            If rows.Length = 0 Then
                Return 0
            End If
            ' If names are duplicated, only the first row in sort order is used.
            Return CType(rows(0).Row, PerformanceTrainerProDBDataSet.UsersRow).UsersID
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            Return 0
        End Try
    End Function

    Private Sub OpenPromptDialog()
        Try
            ' The edit form is shown modally and disposed by Using when it closes.
            Using form As New UserEditForm()
                form.ShowDialog()
            End Using
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Panel 3 is reset to just its prefix, which keeps the prefix-plus-message layout that
    ''' SetStatusPanel writes and GetStatusMessage reads.
    ''' </summary>
    Private Sub ClearStatusPanel()
        Try
            Me.GetStatusBar().Panels(3).Text = StringResolver.ResolveString(-1777007350)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub SetStatusPanel(ByVal message As String)
        Try
            Me.GetStatusBar().Panels(3).Text = StringResolver.ResolveString(-1777007350) & message
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Function GetStatusMessage() As String
        Dim message As String
        Try
            ' The first 15 characters are dropped; text shorter than 15 characters throws, and the
            ' fallback string is returned.
            message = Me.GetStatusBar().Panels(3).Text.Remove(0, 15)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            message = StringResolver.ResolveString(-1776956206)
        End Try
        Return message
    End Function

    ''' <summary>
    ''' There is no Try here, so any exception reaches the caller. Every counter, gain and scale
    ''' goes back to 0 and the current sample is emptied; only _elapsedSeconds2 starts at 1.
    ''' </summary>
    Private Sub ResetState()
        IsConnected = False
        _previousTime = 0
        _isAlerting = False
        _defaultText = CStr(0)
        _barWidth = 0
        _runningDistance = 0
        _barHeight = 0
        _runningWork = 0
        _runningVertDist = 0
        _lapCaloriesStart = 0
        _intervalIndex = 0
        _distanceDelta = 0
        _marginTop = 0
        _marginRight = 0
        _marginBottom = 0
        _gainA = 0
        _scaleX = 0
        _gainB = 0
        _scaleY = 0
        _lastTickSeconds = 0
        _elapsedSeconds2 = 1
        _elapsedMilliseconds = 0
        GaugeAdjuster.CycleCount = 0
        _currentSample.Value1 = 0
        _currentSample.Value2 = 0
        _currentSample.Text1 = StringResolver.ResolveString(-1776956206)
        _currentSample.Value3 = 0
        _currentSample.Value4 = 0
        _currentSample.Value5 = 0
        _currentSample.Value6 = 0
        _currentSample.Value7 = 0
        _currentSample.Value8 = 0
        _currentSample.Value9 = 0
        _currentSample.Count = 0
    End Sub

    Private Sub DisableAllGroups()
        Try
            ' The four shortcut items and every navigation group are disabled, and the overflow
            ' area is invalidated so that it repaints as disabled.
            Me.GetShortcutBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776958575)).Settings.Enabled = DefaultableBoolean.False
            Me.GetShortcutBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776998288)).Settings.Enabled = DefaultableBoolean.False
            Me.GetShortcutBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776998390)).Settings.Enabled = DefaultableBoolean.False
            Me.GetShortcutBar().Groups(StringResolver.ResolveString(-1776997899)).Items(StringResolver.ResolveString(-1776997927)).Settings.Enabled = DefaultableBoolean.False
            Me.GetNavigationBar().NavigationOverflowButtonAreaUIElement.Enabled = False
            For Each group As UltraExplorerBarGroup In Me.GetNavigationBar().Groups
                group.Enabled = False
            Next
            Me.GetNavigationBar().NavigationOverflowButtonAreaUIElement.Invalidate()
            Me.GetToolbarsManager().Enabled = False
            ' Apply and Reset stay enabled. The auto-start and manual boxes are enabled here and
            ' disabled again further down in the same call, so they end disabled unless an
            ' exception stops the method in between.
            Me.GetApplyButton().Enabled = True
            Me.GetResetButton().Enabled = True
            Me.GetAutoStartCheckBox().Enabled = True
            Me.GetManualCheckBox().Enabled = True
            ' The field check boxes and their editors are disabled only while that main tab is in
            ' view; otherwise they keep their current state.
            If Me.GetMainTabControl().Tabs(StringResolver.ResolveString(-1776958618)).IsInView Then
                Me.GetFirstCheckBox().Enabled = False
                Me.GetSecondCheckBox().Enabled = False
                Me.GetThirdCheckBox().Enabled = False
                Me.GetFourthCheckBox().Enabled = False
                Me.GetDatePicker().Enabled = False
                Me.GetThresholdEditor().Enabled = False
                Me.GetTargetEditor().Enabled = False
                Me.GetOtherEditor().Enabled = False
            End If
            Me.GetFirstEntryEditor().Enabled = False
            Me.GetSecondEntryEditor().Enabled = False
            Me.GetThirdEntryEditor().Enabled = False
            Me.GetFourthEntryEditor().Enabled = False
            Me.GetAutoStartCheckBox().Enabled = False
            Me.GetManualCheckBox().Enabled = False
            Me.GetWeightEditor().Enabled = False
            Me.GetFirstOptionCheckBox().Enabled = False
            Me.GetSecondOptionCheckBox().Enabled = False
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

End Class
