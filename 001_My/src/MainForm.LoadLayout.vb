' Restores saved user-interface state from HKEY_CURRENT_USER through _registry.QueryValue, with
' every key path and value name produced by StringResolver.ResolveString. The values go to the
' toolbars manager and its two named toolbars, three explorer bars, this form's editors and check
' boxes, controls on the commander form, and the DisplayFlags settings. Each read passes a
' fallback string, either String.Empty or Boolean.TrueString. All reads run in one Try block in a
' fixed order, so a failure part way leaves earlier values applied and skips the rest. Any
' exception is logged, one key is deleted, SaveSettingsToRegistry is called and a message box is
' shown.
Imports Infragistics.Win.UltraWinToolbars
Imports NGSRegistry

Partial Public NotInheritable Class MainForm
    Inherits Form

#Region "Private Methods"
#Region "Save/Restore"
    ''' <summary>
    ''' Restore Toolbars and EB
    ''' </summary>
    Private Sub LoadLayoutFromRegistry()
        ' Point and Size are structures, so loc and s start at zero and can be filled field by
        ' field. Because assigning them copies the value, both are reused for the second toolbar
        ' without changing the first.
        Dim loc As Point
        Dim s As Size
        Try
            ' The manager is reached through Toolbars.ToolbarsManager. CType turns the stored
            ' string into a Boolean, and an empty string cannot be converted, so that read throws
            ' and control goes to the Catch block.
            GetToolbarsManager().Toolbars.ToolbarsManager.LockToolbars = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776978253), StringResolver.ResolveString(-1776978311), String.Empty), Boolean)
            ' Integer reads behave the same way: an empty or non-numeric string makes CType throw,
            ' and every later assignment in the Try block is skipped.
            GetNavigationExplorerBar().Groups.ExplorerBar.NavigationMaxGroupHeaders = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976976), StringResolver.ResolveString(-1776978326), String.Empty), Integer)
            s.Height = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977939), String.Empty), Integer)
            s.Width = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978028), String.Empty), Integer)
            loc.X = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977955), String.Empty), Integer)
            loc.Y = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977979), String.Empty), Integer)
            ' The toolbar is looked up by its key string on each line, so every property below is
            ' set on the same toolbar object.
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedColumn = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978411), String.Empty), Integer)
            ' The stored value is converted to Integer first and then cast to the DockedPosition
            ' enumeration, so it must hold the numeric value of the enum member, not its name.
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedPosition = CType(CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978426), String.Empty), Integer), DockedPosition)
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedRow = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978387), String.Empty), Integer)
            ' loc and s are complete at this point, so the floating location and size are set only
            ' after all four numbers have been read.
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingLocation = loc
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingSize = s
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).Visible = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977988), String.Empty), Boolean)
            s.Height = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977939), String.Empty), Integer)
            s.Width = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978028), String.Empty), Integer)
            loc.X = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977955), String.Empty), Integer)
            loc.Y = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977979), String.Empty), Integer)
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedColumn = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978411), String.Empty), Integer)
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedPosition = CType(CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978426), String.Empty), Integer), DockedPosition)
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedRow = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978387), String.Empty), Integer)
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingSize = s
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingLocation = loc
            GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).Visible = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977988), Boolean.TrueString), Boolean)
            ' The three explorer bars share one key path and one group key. Each bar's Expanded
            ' state comes from its own value name.
            GetSecondaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978006), String.Empty), Boolean)
            GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978093), String.Empty), Boolean)
            GetTertiaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978051), String.Empty), Boolean)
            GetUserPreferencesCheckBox().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977723), StringResolver.ResolveString(-1776978302), String.Empty), Boolean)
            ' The Tag receives the raw returned value with no conversion, so whatever string is
            ' stored is kept as is.
            AppContext.GetForms().GetCommanderForm().GetSettingsPanel().Tag = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977463), String.Empty)
            ' Both option checks fall back to Boolean.TrueString. Unlike the String.Empty reads
            ' above, this fallback converts cleanly to True.
            AppContext.GetForms().GetCommanderForm().GetFirstOptionCheck().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977416), Boolean.TrueString), Boolean)
            AppContext.GetForms().GetCommanderForm().GetSecondOptionCheck().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977427), Boolean.TrueString), Boolean)
            DisplayFlags.ShowSeries1 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960034), String.Empty), Boolean)
            DisplayFlags.ShowSeries2 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960481), String.Empty), Boolean)
            DisplayFlags.ShowSeries3 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1777002249), Boolean.TrueString), Boolean)
            DisplayFlags.ShowSeries4 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960022), String.Empty), Boolean)
            DisplayFlags.ShowSeries5 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960049), String.Empty), Boolean)
            DisplayFlags.ShowSeries6 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960501), String.Empty), Boolean)
            DisplayFlags.ShowSeries7 = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1777001649), String.Empty), Boolean)
            GetTitleEditor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977573), String.Empty)
            GetTextEditor1().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977578), String.Empty)
            ' Setting the text selects the item with that display text.
            GetStyleCombo().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977595), String.Empty)
            ' SelectedItem is set to the returned value directly, without conversion, so the
            ' combo's matching of that object against its items decides what gets selected.
            GetUnitCombo().SelectedItem = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977567), String.Empty)
            ' The five display check boxes fall back to Boolean.TrueString, so a returned fallback
            ' leaves each of them checked.
            GetDisplayCheckBox1().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977655), Boolean.TrueString), Boolean)
            GetDisplayCheckBox2().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977615), Boolean.TrueString), Boolean)
            GetDisplayCheckBox3().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978215), Boolean.TrueString), Boolean)
            GetDisplayCheckBox4().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978225), Boolean.TrueString), Boolean)
            GetDisplayCheckBox5().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978187), Boolean.TrueString), Boolean)
            GetFileNameEditor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), String.Empty)
            GetSeriesCheckBox1().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994703), Boolean.TrueString), Boolean)
            GetSeriesCheckBox2().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994716), Boolean.TrueString), Boolean)
            GetSeriesCheckBox3().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978076), Boolean.TrueString), Boolean)
            GetSeriesCheckBox4().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994604), Boolean.TrueString), Boolean)
            GetSeriesCheckBox5().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978154), Boolean.TrueString), Boolean)
            GetSeriesCheckBox6().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978114), Boolean.TrueString), Boolean)
            GetSeriesCheckBox7().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978140), Boolean.TrueString), Boolean)
            GetSeriesCheckBox8().Checked = CType(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994783), Boolean.TrueString), Boolean)
            ' Value is assigned the returned value without CType, so any conversion is left to the
            ' editor.
            GetOutputLevelEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994431), String.Empty)
            GetSeriesCountEditor().MaxValue = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978691), String.Empty)
            ' The preset is applied between the maximum and the count. Moving these lines would
            ' change what each control holds when the next one is set.
            GetPresetCombo().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978791), String.Empty)
            GetSeriesCountEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978742), String.Empty)
            GetAddUpToEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978804), String.Empty)
            ' This is the last read. Reaching it means every earlier assignment succeeded.
            GetComputerDelayEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978765), String.Empty)
        Catch ex As Exception
            ' The log entry records the exception's message and stack trace along with a resolved
            ' string.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            ' Only the key path used by the editor, combo and counter reads is deleted, passing
            ' True. The toolbar, explorer-bar, commander-form and series key paths are left in
            ' place, and values assigned before the failure stay applied.
            _registry.DeleteKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), True)
            ' SaveSettingsToRegistry runs only after the delete, so it writes to the registry once
            ' that key is gone.
            SaveSettingsToRegistry()
            ' The message box is shown last, after the log entry, the deletion and the save have
            ' all finished.
            MsgBox(StringResolver.ResolveString(-1776978839))
        End Try
    End Sub
#End Region
#End Region
End Class
