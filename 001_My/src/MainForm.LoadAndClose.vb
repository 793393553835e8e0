' Runs the main form's startup, shutdown and keyboard shortcuts, plus helpers for the serial port
' lists and for exporting one saved result. HandleFormLoad sets up the form in a fixed order:
' flags and sounds, port lists, the database connection and data, then registry settings and
' layout. After that come the license check and port opening, and finally toolbar and chart
' styling. The license check sets IsLoadComplete, which HandleFormClosing later reads to decide
' whether to close the port. ProcessKeyDown maps function keys to editor, gauge and sample
' updates, and builds InputBuffer from typed keys between a start key and an end key before
' handing it to a background worker. Errors inside each method's Try blocks are logged rather than
' rethrown.
Imports System.IO
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.AppStyling
Imports Infragistics.Win.AppStyling.Runtime
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinExplorerBar
Imports TMCommLib

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Declarations "
#End Region

#Region " Api Declarations "

#End Region


#Region " Functions "

    ''' <summary>
    ''' Runs two independent Select blocks on the same key: the first handles function keys F5 to
    ''' F12, and the second gathers characters into InputBuffer between a start key and an end key.
    ''' </summary>
    Private Sub ProcessKeyDown(ByVal e As Keys)

        Select Case e
            Case Keys.F5
                ' F5 exports the chart image only while the detail tab control's active tab has
                ' one particular key; on any other tab F5 does nothing.
                If GetDetailTabControl().Tabs.TabControl.ActiveTab.Key = StringResolver.ResolveString(-1776961930) Then ExportChartImage()

                'F6 - Independent Feedback Toggle
            Case Keys.F6
                ' F6 flips Checked only while the toggle is enabled; a disabled toggle keeps its
                ' state.
                If GetFeedbackToggle().Enabled Then
                    If GetFeedbackToggle().Checked = False Then
                        GetFeedbackToggle().Checked = True
                    Else
                        GetFeedbackToggle().Checked = False
                    End If
                End If
                'F7 - Apply
            Case Keys.F7
                ' PerformClick runs the Apply button's click handling, so F7 does the same work as
                ' a click, and only while the button is enabled.
                If GetApplyButton().Enabled Then GetApplyButton().PerformClick()
                'F8 - Quick Step Up
            Case Keys.F8
                ' F8 adds the quick step only when the sum stays within MaxValue; otherwise
                ' nothing changes, with no clamping. Example: value 10, step 5, max 12 gives 15,
                ' which is over 12, so the value stays 10.
                If GetSampleCountEditor().Value + GetQuickStepEditor().Value <= GetSampleCountEditor().MaxValue Then
                    GetSampleCountEditor().Value = GetSampleCountEditor().Value + GetQuickStepEditor().Value
                    ' The sample is read back from the editor so that it and both gauges hold the
                    ' editor's value.
                    _currentSample.Elevation = GetSampleCountEditor().Value
                    GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Elevation
                    GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Elevation
                End If
                'F9 Quick Step Down
            Case Keys.F9
                ' F9 subtracts the quick step when the result stays at or above MinValue. Example:
                ' value 8, step 5, min 0 gives 3.
                If GetSampleCountEditor().Value - GetQuickStepEditor().Value >= GetSampleCountEditor().MinValue Then
                    GetSampleCountEditor().Value = GetSampleCountEditor().Value - GetQuickStepEditor().Value
                    _currentSample.Elevation = GetSampleCountEditor().Value
                    GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Elevation
                    GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Elevation
                Else
                    ' Unlike F8, a step past the bottom clamps. Example: value 3, step 5, min 0
                    ' gives -2, so the editor is set to 0 and the sample and both gauges follow
                    ' it.
                    GetSampleCountEditor().Value = GetSampleCountEditor().MinValue
                    _currentSample.Elevation = GetSampleCountEditor().Value
                    GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Elevation
                    GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Elevation
                End If
                'F11 - Continuous Step Up
            Case Keys.F11
                ' F11 raises the interval editor only when the result stays within MaxValue and
                ' the mode toggle is unchecked; while the toggle is checked, F11 and F12 change
                ' nothing.
                If GetSampleIntervalEditor().Value + GetContinuousStepEditor().Value <= GetSampleIntervalEditor().MaxValue And Not GetModeToggle().Checked Then
                    GetSampleIntervalEditor().Value = GetSampleIntervalEditor().Value + GetContinuousStepEditor().Value
                    ' Speed keeps only the magnitude, so an editor value of -2.5 is
                    ' stored as 2.5. The gauges below still show the signed value.
                    If GetSampleIntervalEditor().Value < 0 Then
                        Dim Stepup As String = GetSampleIntervalEditor().Value.ToString
                        _currentSample.Speed = CSng(Stepup.TrimStart("-"c))
                    Else
                        _currentSample.Speed = GetSampleIntervalEditor().Value
                    End If
                    ' The interval value is shown on the level gauge, not on the gauge container
                    ' used by F8 and F9, though the indicator and pointer are looked up by the
                    ' same names.
                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = GetSampleIntervalEditor().Value
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = GetSampleIntervalEditor().Value
                End If
                'F12 - Continuous Step Down
            Case Keys.F12
                ' F12 mirrors F11 downward, with the same sign-stripping rule for Speed. Example:
                ' value -1, step 2, min -3 gives -3, stored as Speed 3.
                If GetSampleIntervalEditor().Value - GetContinuousStepEditor().Value >= GetSampleIntervalEditor().MinValue And Not GetModeToggle().Checked Then
                    GetSampleIntervalEditor().Value = GetSampleIntervalEditor().Value - GetContinuousStepEditor().Value
                    If GetSampleIntervalEditor().Value < 0 Then
                        Dim Stepdown As String = GetSampleIntervalEditor().Value.ToString
                        _currentSample.Speed = CSng(Stepdown.TrimStart("-"c))
                    Else
                        _currentSample.Speed = GetSampleIntervalEditor().Value
                    End If

                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = GetSampleIntervalEditor().Value
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = GetSampleIntervalEditor().Value
                ElseIf Not GetModeToggle().Checked Then
                    GetSampleIntervalEditor().Value = GetSampleIntervalEditor().MinValue
                    If GetSampleIntervalEditor().Value < 0 Then
                        Dim Stepdown As String = GetSampleIntervalEditor().Value.ToString
                        _currentSample.Speed = CSng(Stepdown.TrimStart("-"c))
                    Else
                        _currentSample.Speed = GetSampleIntervalEditor().Value
                    End If
                    GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = GetSampleIntervalEditor().Value
                    GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = GetSampleIntervalEditor().Value
                End If
        End Select

        ' The function keys above work even while paused or locked. _isPaused and InputLocked only
        ' suppress the typed-input capture below.
        If Not (_isPaused Or InputLocked) Then
            ' Each key is first checked against the start, end and Shift keys; any other key is
            ' appended below only while IsCollectingInput is set.
            Select Case e
                Case Keys.ShiftKey, Keys.LShiftKey, Keys.RShiftKey
                    ' A Shift key ends collection without submitting and without clearing
                    ' InputBuffer; the buffer is emptied only when the next start key arrives.
                    IsCollectingInput = False

                    'Starts taking input from keyboard
                Case Keys.OemSemicolon, Keys.Oemtilde
                    ' The start key enables the second refresh timer, and the end key below
                    ' submits only while that timer is enabled.
                    GetRefreshTimer2().Enabled = True
                    IsCollectingInput = True
                    InputBuffer = String.Empty
                    GetKeyboardInputBox().Focus()
                    ' Exit Sub keeps the start key itself out of InputBuffer, since the append
                    ' step below would otherwise run with IsCollectingInput now True.
                    Exit Sub

                Case Keys.OemMinus, Keys.OemQuestion

                    If GetRefreshTimer2().Enabled Then
                        ' Strings are immutable, so clearing InputBuffer afterwards does not
                        ' change the text the worker received. IsCollectingInput becomes False, so
                        ' the end key itself is not appended below. The timer is left enabled
                        ' here.
                        GetKeyboardInputWorker().RunWorkerAsync(InputBuffer)
                        InputBuffer = String.Empty
                        IsCollectingInput = False
                    End If

            End Select
            If IsCollectingInput = True Then
                ' This appends the key's character: a digit or a capital letter for the keys a card
                ' reader sends (Mono's KeysConverter names a digit key "D1" where .NET names it "1").
                InputBuffer += ChrW(e)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Stops the workout and clicks Apply whether or not the user then cancels. It asks for
    ''' confirmation unless SkipExitPrompt is set, and saves the layout and resets KeyGuard only
    ''' when the close goes ahead.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            IsWorkoutRunning = False
            ' These steps run before the confirmation prompt, so answering No still leaves
            ' IsWorkoutRunning and IsDirty2 False and the Apply click already done.
            GetApplyButton().PerformClick()

            IsDirty2 = False

            ' With SkipExitPrompt set, neither the prompt nor ClosePort runs here; the close goes
            ' straight to saving the layout.
            If SkipExitPrompt = False Then

                If MsgBox(StringResolver.ResolveString(-1777008473), MsgBoxStyle.YesNo, vbNullString) <> MsgBoxResult.Yes Then
                    ' Setting Cancel keeps the form open, and Exit Sub skips SaveLayout and
                    ' KeyGuard.ResetState.
                    e.Cancel = True
                    Exit Sub
                End If

                ' IsLoadComplete is True only when the license check in HandleFormLoad passed, so
                ' the port is closed only after a load that got that far.
                If IsLoadComplete = True Then
                    ClosePort()
                End If

            End If

            ' Reached on both the prompted and the unprompted close, after the port step.
            SaveLayout()

            KeyGuard.ResetState()

        Catch ex As Exception
            ' An exception is logged and swallowed, and the remaining steps in the Try are
            ' skipped; unless Cancel was already set, the form still closes.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' IsLoading is set at the start of the Try and cleared only as its last step, so the flag
    ''' brackets the whole setup.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'File version info
        Dim firstVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo _
        (System.IO.Path.Combine(Environment.CurrentDirectory, StringResolver.ResolveString(-1777008627)))
        ' Both version lookups sit outside the Try, so GetVersionInfo throwing on a missing file
        ' ends Load before anything is set up. Both files are looked for in the current directory.
        Dim secondVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo _
        (System.IO.Path.Combine(Environment.CurrentDirectory, StringResolver.ResolveString(-1777008593)))

        'Load Saved Theme
        StyleManager.Load(StringResolver.ResolveString(-1777008192))

        Try
            'Turn On Flag For Loading Form
            IsLoading = True

            Softgroup.NetResize.License.LicenseName = StringResolver.ResolveString(-1777008138)
            Softgroup.NetResize.License.LicenseUser = StringResolver.ResolveString(-1777008232)
            Softgroup.NetResize.License.LicenseKey = StringResolver.ResolveString(-1777008255)

            TmCommClient = New TMCommLib.TMComm

            _resultsTable = New PerformanceTrainerProDBDataSet.DataResultsDataTable

            KeyGuard.UseDebugHook = False

            ' Of the seven series flags, only 2 and 3 start on.
            DisplayFlags.ShowSeries1 = False
            DisplayFlags.ShowSeries2 = True
            DisplayFlags.ShowSeries3 = True
            DisplayFlags.ShowSeries4 = False
            DisplayFlags.ShowSeries5 = False
            DisplayFlags.ShowSeries6 = False
            DisplayFlags.ShowSeries7 = False

            'Sounds For Buttons
            AlarmSound = New Media.SoundPlayer
            AlarmSound.Stream = AppResources.GetAlarmSound()
            ' LoadAsync loads each sound in the background so the form does not wait for it.
            AlarmSound.LoadAsync()

            ChimeSound = New Media.SoundPlayer
            ChimeSound.Stream = AppResources.GetChimeSound()
            ChimeSound.LoadAsync()

            'Populate Comports
            RefreshPortList()

            'Set The Default Entry On Both Comm Selectors
            GetComPortCombo().SelectedItem = StringResolver.ResolveString(-1777003854)
            ' Both combos are set to the placeholder entry that RefreshPortList adds first, so
            ' this selection must follow that call.
            GetDeviceComPortCombo().SelectedItem = StringResolver.ResolveString(-1777003854)

            ' keyValid and port are filled by the license check further down; keyValid changes
            ' only in its KeyGuard branch.
            Dim keyValid As Boolean = True
            Dim port As Integer

            'Database Connection
            Try
                ' QueryValue yields the default when the key or the value is missing, so both
                ' cases store the adapters' own connection string.
                If _registry.QueryValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_LOCAL_MACHINE, _
                StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), String.Empty) = String.Empty Then

                    ' On the first run, the device profile adapter's connection string becomes the
                    ' stored value and is written to the registry, so later runs read it back in
                    ' the Else branch.
                    DatabaseConnection = GetDeviceProfile().Connection.ConnectionString

                    _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_LOCAL_MACHINE, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), DatabaseConnection)

                Else
                    'Get the current value of the database connection string
                    DatabaseConnection = _registry.QueryValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_LOCAL_MACHINE, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), String.Empty)

                End If

                ' All seven adapters get the same string before any Fill, so every fill below
                ' reads from one database. The threshold and alarm sources get the string but are
                ' not filled here.
                GetThresholdSource().Connection.ConnectionString = DatabaseConnection
                GetReadingSource().Connection.ConnectionString = DatabaseConnection
                GetChannelSettingsSource().Connection.ConnectionString = DatabaseConnection
                GetSessionsSource().Connection.ConnectionString = DatabaseConnection
                GetAlarmSource().Connection.ConnectionString = DatabaseConnection
                GetDeviceProfile().Connection.ConnectionString = DatabaseConnection
                GetWorkoutsAdapter().Connection.ConnectionString = DatabaseConnection

                ' Five tables are filled in this order before LoadTreeNodes runs.
                GetChannelSettingsSource().Fill(GetDatasetSource().GetExercisesTable())
                GetDeviceProfile().Fill(GetDatasetSource().GetUsersTable())
                GetWorkoutsAdapter().Fill(GetDatasetSource().GetSettingsTable())
                GetSessionsSource().Fill(GetDatasetSource().GetSessionsTable())
                GetReadingSource().Fill(GetDatasetSource().GetReportsTable())

                LoadTreeNodes(Nothing)

                ' One node, found by its key in the tree's top-level collection, is hidden once
                ' the tree is loaded.
                GetUsersTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible = False

            Catch ex As Exception
                ' A database failure is logged and shown but does not stop the load; the rest of
                ' the setup, including the license check, still runs.
                Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
                MsgBox(StringResolver.ResolveString(-1776976254) & ex.Message.ToString)
            End Try


            GetExplorerBar().CreationFilter = ExplorerBarFilter

            SaveSettingsToRegistry()

            LoadLayoutFromRegistry()

            LoadSettings()

            ' When the measurement setting matches this one value, the position editor starts at
            ' 70; otherwise it keeps its value.
            If Settings.Metricsystem = StringResolver.ResolveString(-1776957731) Then GetPositionEditor().Value = 70

            keyValid = True
            ' If the first check's result is positive, a second check with ConfigValue and
            ' ConfigIndex replaces it and keyValid stays True. If it is 0 or less,
            ' KeyGuard.CheckKey decides keyValid and port keeps the first result.
            port = LicenseChecker.CheckLicense()

            If port > 0 Then
                port = LicenseChecker.CheckLicense(1, CInt(ConfigValue), ConfigIndex)
            Else
                keyValid = KeyGuard.CheckKey()
            End If

            ' Load fails when either result says so. A first result of 2 followed by -1 fails on
            ' the port test. A first result of 0 with CheckKey False fails on keyValid. A first
            ' result below zero fails whatever CheckKey returns.
            If keyValid = False Or port < 0 Then
                My.Forms.MessageDialog.GetMessageLabel().Text = StringResolver.ResolveString(-1776976297) & Environment.NewLine & Environment.NewLine & StringResolver.ResolveString(-1776975933)
                My.Forms.MessageDialog.ShowDialog()
                ' IsLoadComplete stays False on failure, so HandleFormClosing will not call
                ' ClosePort.
                IsLoadComplete = False
            Else
                IsLoadComplete = True

                ' The port is opened only when the selected entry is not the placeholder chosen
                ' above, so it stays closed unless the selection has changed since then. A failed
                ' open shows a message, but the load continues.
                If GetComPortCombo().SelectedItem.DisplayText <> StringResolver.ResolveString(-1777003854) Then
                    If Not TryOpenPort(GetComPortCombo().SelectedItem.DisplayText) = True Then
                        My.Forms.MessageDialog.GetMessageLabel().Text = StringResolver.ResolveString(-1776975983)
                        My.Forms.MessageDialog.ShowDialog()
                    End If
                End If

            End If

            'Toolbar Docking
            Try
                ' The toolbar layout file is read from the application folder. Toolbars 0 and 1
                ' are then placed side by side on the top dock, in row 0 at columns 0 and 1.
                GetToolbarsManager().LoadFromXml(My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776976704))

                GetToolbarsManager().Toolbars(0).DockedColumn = 0
                GetToolbarsManager().Toolbars(0).DockedPosition = DockedPosition.Top
                GetToolbarsManager().Toolbars(0).DockedRow = 0
                GetToolbarsManager().Toolbars(1).DockedColumn = 1
                GetToolbarsManager().Toolbars(1).DockedPosition = DockedPosition.Top
                GetToolbarsManager().Toolbars(1).DockedRow = 0

            Catch
            End Try
            ' Any failure in the toolbar step, such as a missing layout file or fewer than two
            ' toolbars, is dropped silently and the load continues here.
            RefreshStatLabels()

            'Series Colors
            GetLiveChart().Series(0).Color = Color.Green
            GetLiveChart().Series(1).Color = Color.Red
            GetLiveChart().Series(2).Color = Color.Purple
            GetLiveChart().Series(3).Color = Color.Yellow

            ' Refresh redraws the live chart with the four series colors set above.
            GetLiveChart().Refresh()

            ' The area fill is drawn down to a fixed origin of 0. The left axis scales itself, the
            ' right and top axes are hidden, and the bottom axis computes its maximum
            ' automatically but not its minimum.
            Dim primaryArea As Steema.TeeChart.Styles.Area = CType(GetPrimaryChart2().Series(0), Steema.TeeChart.Styles.Area)
            primaryArea.UseOrigin = True
            primaryArea.Origin = 0
            GetPrimaryChart2().Chart.Axes.Left.Automatic = True
            GetPrimaryChart2().Chart.Axes.Left.Visible = True
            GetPrimaryChart2().Chart.Axes.Left.AutomaticMinimum = True
            GetPrimaryChart2().Chart.Axes.Left.AutomaticMaximum = True
            GetPrimaryChart2().Chart.Axes.Left.StartPosition = 0
            GetPrimaryChart2().Chart.Axes.Right.Automatic = True
            GetPrimaryChart2().Chart.Axes.Right.Visible = False
            GetPrimaryChart2().Chart.Axes.Right.AutomaticMinimum = True
            GetPrimaryChart2().Chart.Axes.Right.AutomaticMaximum = True
            GetPrimaryChart2().Chart.Axes.Top.Automatic = True
            GetPrimaryChart2().Chart.Axes.Top.Visible = False
            GetPrimaryChart2().Chart.Axes.Top.AutomaticMinimum = True
            GetPrimaryChart2().Chart.Axes.Top.AutomaticMaximum = True
            GetPrimaryChart2().Chart.Axes.Bottom.Automatic = False
            GetPrimaryChart2().Chart.Axes.Bottom.Visible = True
            GetPrimaryChart2().Chart.Axes.Bottom.AutomaticMinimum = False
            GetPrimaryChart2().Chart.Axes.Bottom.AutomaticMaximum = True

            ' The secondary chart repeats the primary chart's setup line for line, so a change
            ' meant for both must be made in both places.
            Dim secondaryArea As Steema.TeeChart.Styles.Area = CType(GetSecondaryChart2().Series(0), Steema.TeeChart.Styles.Area)
            secondaryArea.UseOrigin = True
            secondaryArea.Origin = 0
            GetSecondaryChart2().Chart.Axes.Left.Automatic = True
            GetSecondaryChart2().Chart.Axes.Left.Visible = True
            GetSecondaryChart2().Chart.Axes.Left.AutomaticMinimum = True
            GetSecondaryChart2().Chart.Axes.Left.AutomaticMaximum = True
            GetSecondaryChart2().Chart.Axes.Left.StartPosition = 0
            GetSecondaryChart2().Chart.Axes.Right.Automatic = True
            GetSecondaryChart2().Chart.Axes.Right.Visible = False
            GetSecondaryChart2().Chart.Axes.Right.AutomaticMinimum = True
            GetSecondaryChart2().Chart.Axes.Right.AutomaticMaximum = True
            GetSecondaryChart2().Chart.Axes.Top.Automatic = True
            GetSecondaryChart2().Chart.Axes.Top.Visible = False
            GetSecondaryChart2().Chart.Axes.Top.AutomaticMinimum = True
            GetSecondaryChart2().Chart.Axes.Top.AutomaticMaximum = True
            GetSecondaryChart2().Chart.Axes.Bottom.Automatic = False
            GetSecondaryChart2().Chart.Axes.Bottom.Visible = True
            GetSecondaryChart2().Chart.Axes.Bottom.AutomaticMinimum = False
            GetSecondaryChart2().Chart.Axes.Bottom.AutomaticMaximum = True

            ' These are different chart controls from the two configured above; only their headers
            ' are styled here, at size 7 and bold.
            CType(GetPrimaryChart().Header, Steema.TeeChart.Drawing.TextShape).Font.Size = 7
            CType(GetPrimaryChart().Header, Steema.TeeChart.Drawing.TextShape).Font.Bold = True

            CType(GetSecondaryChart().Header, Steema.TeeChart.Drawing.TextShape).Font.Size = 7
            CType(GetSecondaryChart().Header, Steema.TeeChart.Drawing.TextShape).Font.Bold = True

            IsLoading = False

        Catch ex As Exception

            ' Steps after the failing one are skipped and IsLoading stays True, since the clearing
            ' step above is never reached.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            'Pop up error message.
            MsgBox(StringResolver.ResolveString(-1776976657) & ex.Message.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds both lists from scratch with the placeholder first and the ports after it, so both
    ''' combos hold the same items in the same order. Callers set the selection afterwards, as
    ''' HandleFormLoad does.
    ''' </summary>
    Public Sub RefreshPortList()

        'Populates the com port selectors with the serial ports of this computer.

        GetComPortCombo().Items.Clear()
        GetDeviceComPortCombo().Items.Clear()

        GetComPortCombo().Items.Add(StringResolver.ResolveString(-1777003854))
        GetDeviceComPortCombo().Items.Add(StringResolver.ResolveString(-1777003854))

        ' Ports are added in the order SerialPortNames returns them; with no ports, each list
        ' holds only the placeholder.
        For Each ComPort As String In My.Computer.Ports.SerialPortNames

            GetComPortCombo().Items.Add(ComPort)
            GetDeviceComPortCombo().Items.Add(ComPort)

        Next

    End Sub

    ''' <summary>
    ''' Returns False for Nothing and for any string containing a character listed by
    ''' GetInvalidFileNameChars; an empty string has no such character and returns True. Example:
    ''' "Run 1" passes, while "Run/1" fails because '/' is in that list. Only characters are
    ''' checked.
    ''' </summary>
    Public Function IsValidFileName(ByVal InString As String) As Boolean

        If InString Is Nothing Then
            Return False
        End If

        Dim InvalidChars As Char() = System.IO.Path.GetInvalidFileNameChars()
        For Each InChar As Char In InvalidChars
            ' InStr is 1-based and returns 0 when the character is absent, so any position above 0
            ' means it was found.
            If InStr(InString, InChar) > 0 Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' resultKey defaults to the active tree node's DataKey. The user then picks a file, and the
    ''' export worker runs while a modal status form is shown.
    ''' </summary>
    Private Sub ExportResultToFile(Optional ByVal resultKey As Object = Nothing)

        Try
            ' A session just saved hands its result; the tool exports the active node's.
            If resultKey Is Nothing Then resultKey = GetUsersTree().ActiveNode.DataKey

            GetSaveFileDialog().InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & StringResolver.ResolveString(-1776976709)

            'Set default file name
            If IsValidFileName(GetUsersTree().ActiveNode.Text) Then
                ' The suggested name always comes from the active node's text, even when resultKey
                ' was passed in; a name with invalid characters leaves the box empty.
                GetSaveFileDialog().FileName = GetUsersTree().ActiveNode.Text
            Else
                GetSaveFileDialog().FileName = String.Empty
            End If

            ' Cancelling the dialog ends the export before any lookup.
            If GetSaveFileDialog().ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' The key is converted with CInt for the sessions table lookup; a key with no matching
            ' row ends the method with no message.
            If Not GetDatasetSource().GetSessionsTable().FindByResultID(CInt(resultKey)) Is Nothing Then
                ' The worker starts before ShowDialog because ShowDialog blocks until the status
                ' form closes; the worker receives only resultKey.
                GetExportWorker().RunWorkerAsync(resultKey)
                'Change Value on Form
                My.Forms.SplashForm.GetStatusLabel().Text = StringResolver.ResolveString(-1776976813)
                'Show Form
                My.Forms.SplashForm.ShowDialog()
            End If

        Catch ex As Exception

            ' Any exception is logged under its own label and not shown to the user. This includes
            ' a missing active node, which the file-name step reads even when a key is passed.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1776976784))

        End Try

    End Sub

#End Region
End Class
