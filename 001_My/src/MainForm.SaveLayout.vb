' Persists the main window's layout and many control settings so they can be restored later.
' SaveLayout writes the toolbar manager's layout to an XML file in the application directory, then
' stores individual values under HKEY_CURRENT_USER through the shared _registry helper, and
' finally calls SaveSettings. Registry subkeys and value names are resolved at run time by
' StringResolver from numeric identifiers, and reused identifiers group related values under the
' same subkey. Every step runs inside one Try block, so a failure at any point skips the remaining
' writes and the SaveSettings call, and only logs the error.
Partial Public NotInheritable Class MainForm
    Inherits Form

#Region "-- Methods --"

    ''' <summary>
    ''' Writes in a fixed order: XML layout file first, then registry values grouped by subkey, then
    ''' SaveSettings. Values written before an exception stay written; nothing is rolled back.
    ''' </summary>
    Private Sub SaveLayout()
        Try
            ' The directory path and the resolved file name are joined with + and no separator, so
            ' the resolved name must carry any leading path separator itself.
            GetToolbarsManager().SaveAsXml(My.Application.Info.DirectoryPath + StringResolver.ResolveString(-1776976704), True)

            ' CType of a Boolean to String yields "True" or "False", the same text that ToString
            ' gives on the later lines.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776978253), StringResolver.ResolveString(-1776978311), CType(GetToolbarsManager().Toolbars.ToolbarsManager.LockToolbars, String))
            ' The navigation bar's maximum group header count is passed as it is, with no
            ' conversion to text.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976976), StringResolver.ResolveString(-1776978326), GetNavigationExplorerBar().Groups.ExplorerBar.NavigationMaxGroupHeaders)
            ' This line through the Visible line store one toolbar's docking and floating state
            ' under a single subkey. Each of the nine writes looks the toolbar up again by the
            ' same resolved key.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978411), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedColumn)
            ' CType on an enum value converts its underlying number, so the position is stored as
            ' digits rather than as the member name that ToString would give.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978426), CType(GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedPosition, String))
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978387), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedRow)
            ' Floating location and size are saved even while the toolbar is docked, so both
            ' states are recorded together.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977955), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingLocation.X)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977979), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingLocation.Y)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977939), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingSize.Height)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978028), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingSize.Width)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977988), CType(GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).Visible, String))
            ' The second toolbar reuses the same value-name identifiers as the first one but under
            ' a different subkey. Code that reads these values back must therefore tell the two
            ' toolbars apart by subkey, not by value name.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978411), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedColumn)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978426), CType(GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedPosition, String))
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978387), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedRow)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977955), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingLocation.X)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977979), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingLocation.Y)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977939), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingSize.Height)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978028), GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingSize.Width)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977988), CType(GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).Visible, String))
            ' The three explorer bars are looked up by the same group key, and each one's expanded
            ' state goes under its own value name in one shared subkey.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978006), GetSecondaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978093), GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978051), GetTertiaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded.ToString())
            ' A single layout check state gets its own subkey.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977723), StringResolver.ResolveString(-1776978302), CType(GetLayoutCheckEditor().Checked, String))

            ' The seven display flags share one subkey, one value per flag, each stored as its
            ' ToString text.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960034), DisplayFlags.ShowSeries1.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960481), DisplayFlags.ShowSeries2.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1777002249), DisplayFlags.ShowSeries3.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960022), DisplayFlags.ShowSeries4.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960049), DisplayFlags.ShowSeries5.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960501), DisplayFlags.ShowSeries6.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1777001649), DisplayFlags.ShowSeries7.ToString())
            ' Reading My.Forms.OptionsForm gives the default instance and creates it if it does
            ' not exist yet. If the panel's Tag is Nothing, ToString throws, and every write after
            ' this point, including SaveSettings, is skipped.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977463), My.Forms.OptionsForm.GetSettingsPanel().Tag.ToString())
            ' Both option checkboxes store their state as "True" or "False" under the same options
            ' subkey as the panel tag.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977416), My.Forms.OptionsForm.GetFirstOptionCheck().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977427), My.Forms.OptionsForm.GetSecondOptionCheck().Checked.ToString())
            ' The caption, text, style, units, display checkboxes and file name are stored under
            ' one subkey, which the series and delay values later reuse.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977573), GetCaptionEditor().Text)
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977578), GetTextEditor1().Text)

            ' The combo's text is the selected item's display text, or what was typed when no item
            ' is selected.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977595), GetStyleComboEditor().Text)
            ' Unlike the neighbouring writes, this passes the selected item object itself rather
            ' than its text, so what gets stored depends on how CreateValue handles that object.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977567), GetUnitsComboBox().SelectedItem)
            ' The five display checkboxes each store their Checked state as its ToString text,
            ' "True" or "False", under their own value name.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977655), GetDisplayCheckBox1().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977615), GetDisplayCheckBox2().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978215), GetDisplayCheckBox3().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978225), GetDisplayCheckBox4().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978187), GetDisplayCheckBox5().Checked.ToString())
            ' The file name is stored twice: raw here, and on the next line with a resolved prefix
            ' added to the front.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), GetFileNameEditor().Text)
            ' The stored value is simply the resolved prefix followed by the editor text; an empty
            ' editor leaves only the prefix.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), StringResolver.ResolveString(-1777008377) + GetFileNameEditor().Text)

            ' Eight output checkboxes and the output level make up one subkey, each written with
            ' ToString.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994703), GetOutputCheck1().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994716), GetOutputCheck2().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978076), GetOutputCheck3().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994604), GetOutputCheck4().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978154), GetOutputCheck5().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978114), GetOutputCheck6().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978140), GetOutputCheck7().Checked.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994783), GetOutputCheck8().Checked.ToString())
            ' Value.ToString() records the editor's current value as text; formatting follows
            ' Value's own ToString.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994431), GetOutputLevelEditor().Value.ToString())

            ' Stores the series count editor's current value.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978742), GetSeriesCountEditor().Value.ToString())
            ' The upper bound of the series count editor is saved alongside its current value,
            ' both read from the same editor.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978691), GetSeriesCountEditor().MaxValue.ToString())
            ' The preset, add-up-to and computer delay values go into the same subkey as the
            ' caption and file name settings.
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978791), GetPresetCombo().Value.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978804), GetAddUpToEditor().Value.ToString())
            _registry.CreateValue(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978765), GetComputerDelayEditor().Value.ToString())

            ' SaveSettings runs only after every write above has succeeded, because any exception
            ' jumps straight to the Catch block.
            Me.SaveSettings()
        Catch ex As Exception
            ' The exception is logged with its message and stack trace plus a resolved label and
            ' then dropped, so the caller cannot tell that the save stopped partway.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

End Class
