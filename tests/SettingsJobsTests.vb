Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The settings jobs through the settings tab of the started main window: entering the tab loads
''' the settings from the registry, leaving it saves and applies them.
''' </summary>
Public Class SettingsJobsTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this initializer asks the harness
    ''' for the main window before every test. The three names below are resolved once per instance
    ''' from their ids.
    ''' </summary>
    Private ReadOnly form As MainForm = ProgramHarness.StartMainForm()
    ''' <summary>
    ''' This is the key of the settings tab in the explorer tab control. EnterSettings shows and
    ''' selects the tab through it.
    ''' </summary>
    Private ReadOnly settingsTab As String = StringResolver.ResolveString(-1776959283)
    ''' <summary>
    ''' This is the registry subkey path the stored settings live under. Stored opens it under the
    ''' hive it is given, and the last test also writes it under both hives.
    ''' </summary>
    Private ReadOnly key As String = StringResolver.ResolveString(-1776976181)
    ''' <summary>
    ''' One key serves twice in InclineScale: it names the circular gauge in the container and the
    ''' scale inside that gauge.
    ''' </summary>
    Private ReadOnly gauge As String = StringResolver.ResolveString(-1776996160)

    ''' <summary>What the settings tool does: shows the settings tab and selects it (LoadSettings).</summary>
    Private Sub EnterSettings()
        ' The tab is made visible before it is selected, as the settings tool does. Selecting it
        ' is the step the tests rely on to load the registry values into the controls.
        form.GetExplorerTabControl().Tabs(settingsTab).Visible = True
        form.GetExplorerTabControl().Tabs(settingsTab).Selected = True
    End Sub

    ''' <summary>Selects the first tab; leaving the settings tab runs SaveSettings.</summary>
    Private Sub LeaveSettings()
        ' Moving the selection to another tab takes it off the settings tab. Every test reads the
        ' registry and the applied limits only after this call.
        form.GetExplorerTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
    End Sub

    ''' <summary>
    ''' `name` is a string id that is resolved here, not the value name itself. The key is opened
    ''' read-only. OpenSubKey returns Nothing for a missing subkey, so GetValue then throws and the
    ''' test fails with that exception.
    ''' </summary>
    Private Function Stored(ByVal root As RegistryKey, ByVal name As Integer) As Object
        ' The Using block disposes the opened key even though the value is returned from inside
        ' it.
        Using k As RegistryKey = root.OpenSubKey(key)
            Return k.GetValue(StringResolver.ResolveString(name))
        End Using
    End Function

    ''' <summary>
    ''' This returns the scale whose Minimum and Maximum show the limits applied from the chosen
    ''' preset model.
    ''' </summary>
    Private Function InclineScale() As Dundas.Gauges.WinControl.CircularScale
        Return form.GetGaugeContainer().CircularGauges(gauge).Scales(gauge)
    End Function

    <Fact>
    Public Sub LeavingTheTabSavesAndAppliesEnteringLoadsTheStoredModel()
        ' The tab is entered first, so the preset below is changed while the settings tab is the
        ' selected one.
        EnterSettings()
        form.GetPresetCombo().Value = StringResolver.ResolveString(-1777003130)
        ' Leaving saves and applies this one preset. The tests below trace it to the stored value,
        ' the scale range of -3 to 22, the editor's upper bound of 22 and the chart's left-axis
        ' minimum of 0.
        LeaveSettings()
        ' The stored value is the same resolved text that was put into the combo, so the model is
        ' kept in the registry as its text.
        Assert.Equal(StringResolver.ResolveString(-1777003130), Stored(Registry.CurrentUser, -1776978791))
        Assert.Equal(-3.0, InclineScale().Minimum)
        Assert.Equal(22.0, InclineScale().Maximum)
        ' MaxValue comes back boxed, so CDbl turns it into a Double that Assert.Equal can compare
        ' with 22.0.
        Assert.Equal(22.0, CDbl(form.GetNumericEditor1().MaxValue))
        Assert.Equal(0.0, form.GetLiveChart().Chart.Axes.Left.Minimum)

        ' A choice left on the tab without leaving it is not saved: entering again loads the stored model.
        form.GetPresetCombo().Value = StringResolver.ResolveString(-1777003248)
        ' Entering loads from the registry and overwrites the unsaved preset chosen on the line
        ' above.
        EnterSettings()
        Assert.Equal(StringResolver.ResolveString(-1777003130), form.GetPresetCombo().Text)
        ' Leaving now saves the model that was reloaded, so the scale keeps its maximum of 22 and
        ' not the unsaved preset's.
        LeaveSettings()
        Assert.Equal(22.0, InclineScale().Maximum)
    End Sub

    <Fact>
    Public Sub EnteringSelectsTheStoredCounterItemAndLoadsPastAMissingOnOffValue()
        ' The same combo reference is used across both enter and leave cycles, once to set its
        ' index and once to read it.
        Dim counter As Infragistics.Win.UltraWinEditors.UltraComboEditor = form.GetCounterCombo()
        EnterSettings()
        ' Index 2 is the choice that the later load has to bring back from the registry.
        counter.SelectedIndex = 2
        form.GetPresetCombo().Value = StringResolver.ResolveString(-1777003137)
        ' This save stores both index 2 and the preset. The changes made after it are made on the
        ' form only.
        LeaveSettings()
        ' Another item selected, and one on/off value lost from the registry.
        counter.SelectedIndex = 0
        form.GetPresetCombo().Value = StringResolver.ResolveString(-1777003248)
        ' The second argument opens the key writable, which DeleteValue needs. The load below then
        ' has to carry on past this missing value.
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(key, True)
            k.DeleteValue(StringResolver.ResolveString(-1776977655))
        End Using
        ' The load must still restore index 2 and the first preset, even though the form now shows
        ' index 0 and another preset.
        EnterSettings()
        Assert.Equal(2, counter.SelectedIndex)
        Assert.Equal(String.Empty, counter.Items(0).DisplayText)
        Assert.Equal(StringResolver.ResolveString(-1777003137), form.GetPresetCombo().Text)
        ' Leaving saves again from what the form now shows.
        LeaveSettings()
    End Sub

    <Fact>
    Public Sub AStoredMaximumSpeedAboveTheEditorsCurrentLimitIsLoaded()
        ' The asserts below treat this editor's MaxValue and Value as the maximum speed.
        Dim speed As Infragistics.Win.UltraWinEditors.UltraNumericEditor = form.GetSeriesCountEditor()
        EnterSettings()
        ' The asserts below expect a limit of 30 and a stored speed of 12.5 after this unit is
        ' saved.
        form.GetSpeedUnitsCombo().Value = StringResolver.ResolveString(-1777005050)
        LeaveSettings()
        ' Lowering the value to 1 and the limit to 10 on the form only leaves the stored 12.5
        ' above the editor's current limit. The editor refuses values above its MaxValue, as the
        ' next test shows. The load must therefore raise MaxValue to 30 before it sets 12.5, or
        ' the value could not be taken.
        speed.Value = 1
        speed.MaxValue = 10.0
        EnterSettings()
        Assert.Equal(30.0, CDbl(speed.MaxValue))
        Assert.Equal(12.5, CDbl(speed.Value))
        LeaveSettings()
    End Sub

    <Fact>
    Public Sub UnitCombosFillTheSettingsTheLabelsAndTheSpeedLimits()
        EnterSettings()
        form.GetDistanceUnitsCombo().Value = StringResolver.ResolveString(-1776979354)
        ' The pace unit is set through Text, not Value, and comes back as the same string in
        ' Settings.
        form.GetPaceUnitsCombo().Text = "p1"
        form.GetSpeedUnitsCombo().Value = StringResolver.ResolveString(-1777005015)
        ' The samples-per-second editor is set to the number 20. Settings keeps it as the text
        ' "20", and the registry keeps it as the integer 20, as the asserts show.
        form.GetNumericEditor3().Value = 20
        ' Leaving copies every combo and the editor into form.Settings and the registry.
        LeaveSettings()
        Assert.Equal(StringResolver.ResolveString(-1776979354), form.Settings.DistanceUnits)
        Assert.Equal("p1", form.Settings.PaceUnits)
        Assert.Equal(StringResolver.ResolveString(-1777005015), form.Settings.SpeedUnits)
        Assert.Equal("20", form.Settings.SampPerSecUnit)
        ' Contains is used, not Equal, because the label puts other text around the unit name.
        Assert.Contains(StringResolver.ResolveString(-1776979354), form.GetDistanceLabel().Text)
        ' The speed unit's own limit (13.5) and default (5.6), one decimal on the gauges for this distance unit.
        Assert.Equal(13.5, form.GetSeriesCountEditor().MaxValue)
        Assert.Equal(5.6, form.GetSeriesCountEditor().Value)
        Assert.Equal(1, form.GetDeviationGauge().NumericIndicators(StringResolver.ResolveString(-1776996225)).Decimals)
        ' Comparing with the integer 20 checks that the registry value is stored as a number, not
        ' as text.
        Assert.Equal(20, Stored(Registry.CurrentUser, -1776978637))

        ' A maximum speed above the unit's limit is refused by the editor.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() form.GetSeriesCountEditor().Value = 99)
    End Sub

    <Fact>
    Public Sub RaceStartShowsStoredAndCurrentUnitsAndAdoptsTheStoredOnes()
        ' The current settings are saved first: a distance unit and 10 samples per second.
        EnterSettings()
        form.GetDistanceUnitsCombo().Value = StringResolver.ResolveString(-1777004555)
        form.GetNumericEditor3().Value = 10
        LeaveSettings()
        Dim results As PerformanceTrainerProDBDataSet.ResultsDataTable = form.GetDatasetSource().GetSessionsTable()
        ' The row is built so that its units differ from the current ones in the distance unit
        ' only.
        Dim stored As PerformanceTrainerProDBDataSet.ResultsRow = results.NewResultsRow()
        stored.ResultsID = 1
        ' 9999 is the key the tree node below points to through its DataKey. Making that node
        ' active is how EditUnitSettings finds this row.
        stored.ResultTables = 9999
        ' "10" matches the samples value saved above, so only the distance unit differs.
        stored.SampPerSecUnit = "10"
        stored.DistanceUnits = StringResolver.ResolveString(-1777004803)
        ' The remaining units are copied from the current combos as they stand, with the weight
        ' unit taken from the mode combo.
        stored.PaceUnits = form.GetPaceUnitsCombo().Text
        stored.VertDistUnits = form.GetVertDistUnitsCombo().Text
        stored.SpeedUnits = form.GetSpeedUnitsCombo().Text
        stored.WorkUnits = form.GetWorkUnitsCombo().Text
        stored.WeightUnits = form.GetModeCombo().Text
        results.Rows.Add(stored)
        Dim node As Infragistics.Win.UltraWinTree.UltraTreeNode = form.GetUserTree().Nodes.Add("race-9999")
        node.DataKey = stored.ResultTables
        form.GetUserTree().ActiveNode = node
        Dim shown As String = Nothing
        ' The harness calls FillIn for each dialog it shows. Only the confirm dialog records its
        ' two labels, joined as "stored/current".
        ProgramHarness.FillIn = Sub(dialog As Form)
                                    If TypeOf dialog Is ConfirmDialog Then shown = DirectCast(dialog, ConfirmDialog).GetStoredDistanceUnitsLabel().Text & "/" & DirectCast(dialog, ConfirmDialog).GetCurrentDistanceUnitsLabel().Text
                                End Sub
        Try
            ' Cancel makes the call return False and leaves the current distance unit in place.
            ProgramHarness.Answer = DialogResult.Cancel
            Assert.False(CallEditUnitSettings())
            Assert.Equal(StringResolver.ResolveString(-1777004803) & "/" & StringResolver.ResolveString(-1777004555), shown)
            Assert.Equal(StringResolver.ResolveString(-1777004555), form.Settings.DistanceUnits)

            ' OK makes the call return True and adopts the stored distance unit.
            ProgramHarness.Answer = DialogResult.OK
            Assert.True(CallEditUnitSettings())
            Assert.Equal(StringResolver.ResolveString(-1777004803), form.Settings.DistanceUnits)
            ' The stored and current units now match, and the call still returns True.
            Assert.True(CallEditUnitSettings())
        Finally
            ' The shared harness state, the node and the row are undone even if an assert failed.
            ' AcceptChanges commits the row's removal, so no pending change is left in the table
            ' for later tests.
            ProgramHarness.FillIn = Nothing
            ProgramHarness.Answer = DialogResult.OK
            node.Remove()
            stored.Delete()
            results.AcceptChanges()
        End Try
    End Sub

    Private Function CallEditUnitSettings() As Boolean
        ' EditUnitSettings is a non-public instance method. It is invoked with no arguments, and
        ' its boxed result is turned into a Boolean.
        Return CBool(GetType(MainForm).GetMethod("EditUnitSettings", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
    End Function

    <Fact>
    Public Sub ModelLimitsAndOptionsShowWhatTheyControl()
        EnterSettings()
        ' This preset carries the range of 0 to 15 that the asserts check on the editor and the
        ' scale.
        form.GetPresetCombo().Value = StringResolver.ResolveString(-1777003174)
        ' With the show-node option off, the navigation node and the reverse-chart check are
        ' hidden after leaving.
        form.GetShowNodeCheck().Checked = False
        LeaveSettings()
        Assert.Equal(0.0, CDbl(form.GetUpperLimitEditor().MinValue))
        Assert.Equal(15.0, CDbl(form.GetUpperLimitEditor().MaxValue))
        Assert.Equal(15.0, InclineScale().Maximum)
        Assert.False(form.GetNavigationTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible)
        Assert.False(form.GetReverseChartCheck().Visible)

        EnterSettings()
        form.GetShowNodeCheck().Checked = True
        form.GetShowTmCheck().Checked = True
        ' The gauge option is turned on and then off, so only its final False is saved and
        ' applied.
        form.GetShowGaugeCheck().Checked = True
        form.GetShowGaugeCheck().Checked = False
        LeaveSettings()
        Assert.True(form.GetNavigationTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible)
        Assert.True(form.GetReverseChartCheck().Visible)
        Assert.True(form.GetTmCheck().Visible)
        Assert.False(form.GetModeCheck().Visible)
        ' The option is stored as the text "True", not as a number.
        Assert.Equal(Boolean.TrueString, Stored(Registry.CurrentUser, -1776978215))
    End Sub

    <Fact>
    Public Sub HeaderAndFooterFilesGoToTheirEditorsAndTheReportRow()
        EnterSettings()
        ' ChooseFile puts the path into whichever editor has the focus. The editors show the bare
        ' paths.
        ChooseFile(form.GetHeaderEditor(), "/tmp/head.png")
        ChooseFile(form.GetTextEditor1(), "/tmp/foot.png")
        Assert.Equal("/tmp/head.png", form.GetHeaderEditor().Text)
        Assert.Equal("/tmp/foot.png", form.GetTextEditor1().Text)
        LeaveSettings()
        ' This is the first row of the table that GetExercisesTable returns.
        Dim report As PerformanceTrainerProDBDataSet.ReportsRow = form.GetDatasetSource().GetExercisesTable()(0)
        ' The report row keeps each path with a resolved prefix in front of it. The registry,
        ' below, keeps the bare footer path.
        Assert.Equal(StringResolver.ResolveString(-1776979241) & "/tmp/head.png", report.HeaderPath)
        Assert.Equal(StringResolver.ResolveString(-1776979241) & "/tmp/foot.png", report.FooterPath)
        ' The report is handed the settings source, which shows this row.
        Assert.Same(report, DirectCast(form.GetSettingsSource().Current, Data.DataRowView).Row)
        Assert.Equal("/tmp/foot.png", Stored(Registry.CurrentUser, -1776977578))
    End Sub

    ''' <summary>Enters the editor as a click on its button does, and confirms the file dialog with the name.</summary>
    Private Sub ChooseFile(ByVal editor As Control, ByVal name As String)
        ' The focus decides which editor the file dialog's result goes to, as a click on that
        ' editor's button would.
        editor.Focus()
        ' FileName is set before the event is raised, so the handler reads this name.
        form.GetOpenFileDialog().FileName = name
        ' OnFileOk is protected on FileDialog. Invoking it raises FileOk with an uncancelled
        ' CancelEventArgs, without the dialog ever showing.
        GetType(FileDialog).GetMethod("OnFileOk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.GetOpenFileDialog(), New Object() {New System.ComponentModel.CancelEventArgs()})
    End Sub

    <Fact>
    Public Sub NewDatabaseFileWritesAConnectionStringTheStartCanUse()
        ' This is the connection string under LocalMachine before the test. The Finally block
        ' writes it back.
        Dim before As Object = Stored(Registry.LocalMachine, -1777008282)
        Dim shownFile As String = form.GetFileNameEditor().Text
        ' A random name in the temp folder gives a file that does not exist yet.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ' Closing is cancelled while the test runs, so a close that follows the new database file
        ' cannot take the window away.
        Dim keepOpen As FormClosingEventHandler = Sub(s, e) e.Cancel = True
        AddHandler form.FormClosing, keepOpen
        Try
            EnterSettings()
            ' The same file again is no change: no restart.
            LeaveSettings()
            ' Saving an unchanged file name leaves the connection string as it was.
            Assert.Equal(before, Stored(Registry.LocalMachine, -1777008282))

            EnterSettings()
            form.GetFileNameEditor().Text = file
            LeaveSettings()
            ' CurrentUser keeps the file name exactly as it was typed.
            Assert.Equal(file, CStr(Stored(Registry.CurrentUser, -1776978275)))
            ' The connection string written under LocalMachine must open with the SQLite provider.
            Using connection As New Mono.Data.Sqlite.SqliteConnection(CStr(Stored(Registry.LocalMachine, -1777008282)))
                connection.Open()
            End Using
            Assert.True(IO.File.Exists(file))
        Finally
            RemoveHandler form.FormClosing, keepOpen
            ' The private SkipExitPrompt field is set back to False, so whatever the save set
            ' there does not reach later tests.
            GetType(MainForm).GetField("SkipExitPrompt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, False)
            ' CreateSubKey opens the key writable, or creates it, so both values can be restored
            ' even if the test stopped early.
            Registry.LocalMachine.CreateSubKey(key).SetValue(StringResolver.ResolveString(-1777008282), before)
            Registry.CurrentUser.CreateSubKey(key).SetValue(StringResolver.ResolveString(-1776978275), shownFile)
            form.GetFileNameEditor().Text = shownFile
            IO.File.Delete(file)
        End Try
    End Sub
End Class
