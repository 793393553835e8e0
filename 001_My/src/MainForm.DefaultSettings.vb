' Seeds a per-user registry tree with first-run settings for the main form, taking most values
' from its own controls and from the options form. One method checks for the root key, exports the
' toolbar layout to a file in the executable's folder, creates the root and its subkeys, and then
' writes the values. Some controls are given defaults first, so the value stored and the value
' shown come from the same read. All registry work goes through the shared _registry helper. Any
' exception is logged and the root key is removed, so the whole sequence reruns on the next call.
Imports NGSRegistry

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the first-run defaults under HKEY_CURRENT_USER and saves the toolbar layout to a
    ''' file next to the executable. Several editors are set to their defaults on the way, so the
    ''' form shows the same values that were stored.
    ''' </summary>
    Private Sub SaveSettingsToRegistry()
        ' Every call inside this block can throw, including indexer lookups by name and ToString
        ' on a missing Tag; any of these ends the block and jumps to the catch.
        Try
            ' Everything below runs only while the root key is missing. Once it exists, this
            ' method writes nothing, so values a user has changed are never overwritten. The root
            ' key is created before any value is written; if an exception stops the block partway,
            ' the catch removes it again, so the next call writes every default.
            If _registry.DoesKeyExist(NGSRegistry.clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181)) = False Then
                ' The layout file is exported before the root key exists. The folder path and the
                ' resolved file name are joined by plain concatenation with no separator added, so
                ' the resolved name has to supply its own leading separator.
                Me.GetToolbarsManager().SaveAsXml(My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776976704), True)
                ' The same resolved path (-1776976181) is the one the If tests and the one the
                ' catch deletes. It is also the key most of the loose values below are written
                ' under, so these three uses must stay in step.
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181))

                ' These three subkeys are created before values are written into them further
                ' down. Two hold the per-toolbar layouts and one holds the navigation bar setting.
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356))
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910))
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976976))
                ' The literal 1 is passed as a number, not as a string. Whether it is stored as
                ' text or as a numeric value depends on how CreateValue handles each argument
                ' type.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977038), 1)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977126), 1)

                ' These five subkeys are filled further down with the explorer group states, the
                ' manual-entry flag, the series display flags, the general options and the
                ' threshold.
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096))
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977723))
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781))
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828))
                _registry.CreateKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896))

                ' Both editors are set here so that the later reads of Value.ToString store the
                ' same 0.1. That conversion follows the current culture, so under a comma-decimal
                ' culture the text stored is "0,1".
                Me.GetAddUpToEditor().Value = 0.1
                Me.GetComputerDelayEditor().Value = 0.1

                ' AppPath is written as it stands, with no conversion.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977885), AppPath)
                ' Reaching My.Forms.OptionsForm creates that form's default instance if it does
                ' not exist yet. A Tag of Nothing makes ToString throw, and control goes to the
                ' catch.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977463), My.Forms.OptionsForm.GetSettingsPanel().Tag.ToString)
                ' Boolean.ToString stores "True" or "False". The same applies to every
                ' Checked.ToString below.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977416), My.Forms.OptionsForm.GetFirstOptionCheck().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977828), StringResolver.ResolveString(-1776977427), My.Forms.OptionsForm.GetSecondOptionCheck().Checked.ToString)

                ' Both paths are the application folder joined with a resolved file name. They are
                ' put into the editors first and then read back in the next lines, so the registry
                ' holds exactly what the form shows.
                Me.GetTaskGeneratorLogEditor().Text = My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776977505)
                Me.GetTextEditor1().Text = My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776977475)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977573), Me.GetTaskGeneratorLogEditor().Text)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977578), Me.GetTextEditor1().Text)
                ' The log mode is stored from the combo's text, whatever is displayed at this
                ' moment.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977595), Me.GetLogModeCombo().Text)
                ' The selected item itself is passed, not the combo's text as in the line above.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977567), Me.GetLogCountCombo().SelectedItem)

                ' The auto-connect and auto-close flags go under the root key alongside the other
                ' loose values.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977655), Me.GetAutoConnectCheck().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977615), Me.GetAutoCloseCheck().Checked.ToString)

                ' These three flags are taken straight from the checkboxes' current state.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978215), Me.GetCorrectIdRefCheck().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978225), Me.GetCorrectStatusCheck().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978187), Me.GetMarkReviewsCheck().Checked.ToString)

                ' The editor is filled first because the next two values both read it back. The
                ' second of them stores a resolved prefix placed directly in front of the same
                ' text.
                Me.GetFileNameEditor().Text = My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1777008593)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), Me.GetFileNameEditor().Text)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), StringResolver.ResolveString(-1777008377) & Me.GetFileNameEditor().Text)
                ' This flag is the only value written into subkey -1776977723.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977723), StringResolver.ResolveString(-1776978302), Me.GetCreateManualEntryCheck().Checked.ToString)

                ' Seven values are written into subkey -1776977781, one for each DisplayFlags
                ' member. Each stores whatever that member's ToString yields.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960034), DisplayFlags.ShowSeries1.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960481), DisplayFlags.ShowSeries2.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1777002249), DisplayFlags.ShowSeries3.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960022), DisplayFlags.ShowSeries4.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960049), DisplayFlags.ShowSeries5.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1776960501), DisplayFlags.ShowSeries6.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977781), StringResolver.ResolveString(-1777001649), DisplayFlags.ShowSeries7.ToString)
                ' This value goes into key -1776978253, which is not among the keys created above.
                ' Its contents are the toolbars manager's lock setting as text.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776978253), StringResolver.ResolveString(-1776978311), Me.GetToolbarsManager().Toolbars.ToolbarsManager.LockToolbars.ToString)

                ' The navigation bar's maximum group header count is passed without ToString, like
                ' the toolbar numbers below.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976976), StringResolver.ResolveString(-1776978326), Me.GetNavigationExplorerBar().Groups.ExplorerBar.NavigationMaxGroupHeaders)

                ' The toolbar named by -1776958577 is looked up on every line rather than once.
                ' Its docked column, position, row, floating location, size and visibility go
                ' under subkey -1776977356. Only DockedPosition and Visible are turned into
                ' strings; the rest are passed as numbers.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978411), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedColumn)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978426), CStr(Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedPosition))
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978387), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).DockedRow)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977955), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingLocation.X)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977979), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingLocation.Y)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977939), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingSize.Height)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776978028), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).FloatingSize.Width)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977356), StringResolver.ResolveString(-1776977988), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958577)).Visible.ToString)

                ' The same eight value names are reused for the toolbar named by -1776958597,
                ' written under subkey -1776976910. Which toolbar a value belongs to is told apart
                ' only by the subkey.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978411), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedColumn)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978426), CStr(Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedPosition))
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978387), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).DockedRow)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977955), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingLocation.X)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977979), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingLocation.Y)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977939), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingSize.Height)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776978028), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).FloatingSize.Width)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976910), StringResolver.ResolveString(-1776977988), Me.GetToolbarsManager().Toolbars(StringResolver.ResolveString(-1776958597)).Visible.ToString)

                ' The same group name (-1776997788) is looked up in three explorer bars, and each
                ' bar's Expanded state goes under its own value name. If a bar has no group by
                ' that name, the lookup throws and the catch runs.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978006), Me.GetSecondaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978093), Me.GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977096), StringResolver.ResolveString(-1776978051), Me.GetTertiaryExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Expanded.ToString)

                ' The eight option checkboxes each map to one value in subkey -1776977896, in the
                ' order the getters are numbered.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994703), Me.GetOptionCheck1().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994716), Me.GetOptionCheck2().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978076), Me.GetOptionCheck3().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994604), Me.GetOptionCheck4().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978154), Me.GetOptionCheck5().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978114), Me.GetOptionCheck6().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776978140), Me.GetOptionCheck7().Checked.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994783), Me.GetOptionCheck8().Checked.ToString)

                ' The threshold shares subkey -1776977896 with the option flags above. It is
                ' stored as Value.ToString, so its format follows the current culture.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776977896), StringResolver.ResolveString(-1776994431), Me.GetThresholdEditor().Value.ToString)

                ' The series count is stored together with its editor's MaxValue, both as text.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978742), Me.GetSeriesCountEditor().Value.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978691), Me.GetSeriesCountEditor().MaxValue.ToString)
                ' The preset is stored from the combo's Value, not from its displayed text.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978791), Me.GetPresetCombo().Value.ToString)

                ' These two reads pick up the 0.1 defaults assigned near the top, so the registry
                ' matches what the editors show.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978804), Me.GetAddUpToEditor().Value.ToString)
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978765), Me.GetComputerDelayEditor().Value.ToString)

                ' SaveSettings runs only after the root key, every subkey and every default above
                ' have been written without an exception.
                Me.SaveSettings()
                ' Invalidate queues a repaint of the form, so the editor values assigned above are
                ' drawn.
                Me.Invalidate()
            End If

        Catch ex As Exception
            ' The message and the stack trace are logged under a resolved label before the
            ' cleanup. No exception leaves this method.
            Me.Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            ' Deleting the root key makes the If test true again on the next call. The True
            ' argument is passed to DeleteKey along with the key path.
            _registry.DeleteKey(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), True)
        End Try
    End Sub

End Class
