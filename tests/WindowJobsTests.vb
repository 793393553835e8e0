Imports System.Reflection
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Xunit

''' <summary>The window jobs: the layout saved at exit and restored at the next start, the exit
''' prompt, panel navigation, help, and the About box (its tool on the toolbar's overflow menu).</summary>
Public Class WindowJobsTests

    ''' <summary>
    ''' This is a short form of ResolveString for the ids used in this class.
    ''' </summary>
    Private Shared Function Id(ByVal value As Integer) As String
        Return StringResolver.ResolveString(value)
    End Function

    ''' <summary>Closes the main window answering the exit prompt with Yes, then starts the program again.</summary>
    Private Shared Function Restart(ByVal form As MainForm, ByVal beforeStart As Action) As MainForm
        ' Yes answers the exit prompt, so the close goes through.
        ProgramHarness.Answer = DialogResult.Yes
        Try
            form.Close()
            ' DoEvents lets the close finish, so the old window is disposed before the next start.
            Application.DoEvents()
            Assert.True(form.IsDisposed)
            ' beforeStart runs between the close and the next start. That is where a test can
            ' change the registry or the shared forms.
            beforeStart()
            Return ProgramHarness.StartMainForm()
        Finally
            ' Answer goes back to OK even if the close or the start throws.
            ProgramHarness.Answer = DialogResult.OK
        End Try
    End Function

    <Fact>
    Public Sub LayoutChangedAndSavedAtExitComesBackAtTheNextStart()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' The options form comes from the application context and outlives the main window, as the
        ' comment below explains.
        Dim options As OptionsForm = AppContext.GetForms().GetCommanderForm()
        ' Each value is the opposite of the current one, so a restore shows whatever state the
        ' window started in.
        Dim expanded As Boolean = Not form.GetSecondaryExplorerBar().Groups(Id(-1776997788)).Expanded
        Dim optionChecked As Boolean = Not options.GetFirstOptionCheck().Checked
        Dim seriesChecked As Boolean = Not form.GetSeriesCheckBox3().Checked
        Dim flag As Boolean = Not form.DisplayFlags.ShowSeries3
        ' The user's changes: an explorer group, an option, a series check, a chart flag.
        form.GetSecondaryExplorerBar().Groups(Id(-1776997788)).Expanded = expanded
        options.GetFirstOptionCheck().Checked = optionChecked
        form.GetSeriesCheckBox3().Checked = seriesChecked
        form.DisplayFlags.ShowSeries3 = flag

        ' The options form outlives the main window here; a new process would start it unchecked.
        form = Restart(form, Sub() options.GetFirstOptionCheck().Checked = Not optionChecked)

        Assert.Equal(expanded, form.GetSecondaryExplorerBar().Groups(Id(-1776997788)).Expanded)
        Assert.Equal(optionChecked, options.GetFirstOptionCheck().Checked)
        Assert.Equal(seriesChecked, form.GetSeriesCheckBox3().Checked)
        Assert.Equal(flag, form.DisplayFlags.ShowSeries3)
    End Sub

    <Fact>
    Public Sub AMissingLayoutValueAtStartRewritesTheDefaults()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        Dim key As String = Id(-1776977781)
        Dim shown As Boolean = False
        form = Restart(form, Sub()
                                 Using flags As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(key, True)
                                     ' One value is removed between the close and the next start,
                                     ' so the next load meets a missing value.
                                     flags.DeleteValue(Id(-1776960034))
                                 End Using
                                 ' `shown` turns True on the first form shown that is not a
                                 ' MessageDialog, and it stays True after that.
                                 ProgramHarness.FillIn = Sub(dialog) shown = shown OrElse TypeOf dialog IsNot MessageDialog
                             End Sub)
        ProgramHarness.FillIn = Nothing
        ' The load failed on the missing value, said so, and the defaults were written again.
        Assert.True(shown)
        ' The value is written back as the flag's ToString text.
        Assert.Equal(form.DisplayFlags.ShowSeries1.ToString(), Microsoft.Win32.Registry.CurrentUser.OpenSubKey(key).GetValue(Id(-1776960034)))
    End Sub

    <Fact>
    Public Sub TheStyleIsSelectedAgainAtStartAndNoStyleStillSavesTheLayout()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' Index 2 is the style that has to be selected again at the next start.
        form.GetStyleCombo().SelectedIndex = 2
        form = Restart(form, Sub()
                             End Sub)
        Assert.Equal(2, form.GetStyleCombo().SelectedIndex)
        Assert.Equal(String.Empty, form.GetStyleCombo().Items(0).DisplayText)

        ' No style selected: the values saved after it still come back.
        Dim checked As Boolean = Not form.GetDisplayCheckBox1().Checked
        ' An index of -1 leaves no style selected. The check box is changed after that, and its
        ' value still has to come back.
        form.GetStyleCombo().SelectedIndex = -1
        form.GetDisplayCheckBox1().Checked = checked
        form = Restart(form, Sub()
                             End Sub)
        Assert.Equal(checked, form.GetDisplayCheckBox1().Checked)
    End Sub

    <Fact>
    Public Sub DefaultsStoppedPartwayAreWrittenInFullByTheNextCall()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        Dim root As String = Id(-1776976181)
        Dim write As MethodInfo = GetType(MainForm).GetMethod("SaveSettingsToRegistry", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim index As Integer = form.GetLogCountCombo().SelectedIndex
        ' The whole subtree is deleted, so the defaults are written from nothing.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(root)
        ' No log count selected: writing the defaults stops at its value.
        form.GetLogCountCombo().SelectedIndex = -1
        write.Invoke(form, Nothing)
        ' With the index restored, a second call writes every value, including those past where
        ' the first call stopped.
        form.GetLogCountCombo().SelectedIndex = index
        write.Invoke(form, Nothing)
        Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(root)
            ' The check box value is stored as its ToString text.
            Assert.Equal(form.GetDisplayCheckBox1().Checked.ToString(), k.GetValue(Id(-1776977655)))
        End Using
    End Sub

    <Fact>
    Public Sub ExitPromptAnsweredNoKeepsTheWindowOpen()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' No answers the exit prompt, so the close is refused and the window stays open and
        ' visible.
        ProgramHarness.Answer = DialogResult.No
        Try
            form.Close()
            Application.DoEvents()
        Finally
            ProgramHarness.Answer = DialogResult.OK
        End Try
        Assert.False(form.IsDisposed)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub NavigationGroupSelectsItsTabAndTheCloseButtonHidesBoth()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        Dim charts As String = Id(-1777001176)
        Try
            ' Activating the group selects the content tab with the same key.
            form.GetNavigationBar().ActiveGroup = form.GetNavigationBar().Groups(charts)
            Assert.Equal(charts, form.GetContentTabControl().SelectedTab.Key)
            Assert.True(form.GetMoreTabsButton().Visible)

            ' The button hides both the tab and the group.
            form.GetMoreTabsButton().PerformClick()

            Assert.False(form.GetContentTabControl().Tabs(charts).Visible)
            Assert.False(form.GetNavigationBar().Groups(charts).Visible)
        Finally
            ' Both are shown again, and the same first tab that LeaveSettings selects becomes
            ' selected. Later tests then start from that tab.
            form.GetContentTabControl().Tabs(charts).Visible = True
            form.GetNavigationBar().Groups(charts).Visible = True
            form.GetContentTabControl().Tabs(Id(-1776958470)).Selected = True
        End Try
    End Sub

    <Fact>
    Public Sub HelpToolOpensTheHelpFileShippedWithTheProgram()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' Mono opens help with the program named by MONO_HELP_VIEWER: here one that notes the file.
        Dim record As String = IO.Path.GetTempFileName()
        Dim viewer As String = record & ".sh"
        ' The script writes its first argument into the record file.
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > " & record & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & viewer).WaitForExit()
        ' The viewer is set only for this process and is cleared in Finally.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Try
            ClickTool(-1776959065)
            ' The viewer runs as a separate process. Its output is polled up to 50 times, 100 ms
            ' apart, for at most about 5 seconds.
            For wait As Integer = 1 To 50
                If New IO.FileInfo(record).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
        Dim opened As String = IO.File.ReadAllText(record).Trim()
        ' The file handed to the viewer must be the help provider's HelpNamespace, and it must
        ' exist beside the program.
        Assert.Equal(form.GetHelpProvider().HelpNamespace, opened)
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, opened)))
        IO.File.Delete(record)
        IO.File.Delete(viewer)
    End Sub

    ''' <summary>Moves the mouse onto the item and clicks it there, as the user's mouse does.</summary>
    Private Shared Sub Press(ByVal control As Control, ByVal item As ToolStripItem)
        ' The point is the item's centre, found by integer division. For example, Bounds.X of 10
        ' and Width of 40 give 10 + 20 = 30.
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, item.Bounds.X + item.Width \ 2, item.Bounds.Y + item.Height \ 2, 0)
        ' The protected handlers are invoked in the order move, down, up, as a real click arrives.
        For Each handler As String In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {at})
        Next
        ' DoEvents runs what the click queued, such as opening the drop-down.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AboutToolInTheToolbarsOverflowMenuOpensTheAboutBoxWithTheAssemblysValues()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        ' These are the tool strips placed inside the toolbar dock areas.
        Dim strips() As ToolStrip = form.Controls.OfType(Of UltraToolbarsDockArea)().SelectMany(Function(a) a.Controls.OfType(Of ToolStrip)()).ToArray()
        Dim tool As ToolStripItem = strips.SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Text = Id(-1776959106))
        ' The toolbars of the row share the window's width; the tool is clicked in its toolbar's overflow menu.
        Assert.True(strips.All(Function(s) s.Right <= form.ClientSize.Width))
        ' Pressing the overflow button opens the drop-down that holds the tool.
        Press(tool.Owner, tool.Owner.OverflowButton)
        Dim about As AboutDialog = Nothing
        Dim messages As New List(Of String)
        ' The box stays open while its link is clicked as the mouse does; with no browser here the
        ' program tells its failure message, and once that is answered OK closes the box.
        ProgramHarness.FillIn = Sub(dialog)
                                    If about Is Nothing Then
                                        about = TryCast(dialog, AboutDialog)
                                        ' Answer set to None keeps the box open. BeginInvoke
                                        ' queues the link click to run once the box's own message
                                        ' loop is going.
                                        ProgramHarness.Answer = DialogResult.None
                                        about.BeginInvoke(Sub()
                                                              For Each handler As String In {"OnMouseDown", "OnMouseUp"}
                                                                  GetType(LinkLabel).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(about.WebsiteLink, {New MouseEventArgs(MouseButtons.Left, 1, 8, 5, 0)})
                                                              Next
                                                          End Sub)
                                    ElseIf dialog IsNot about Then
                                        ' The message text is read from the message form's private
                                        ' msgbox_text field.
                                        messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)))
                                        ProgramHarness.Answer = DialogResult.OK
                                    End If
                                End Sub
        Try
            ' The tool is clicked inside the overflow drop-down, as the user would do.
            Press(tool.Owner.OverflowButton.DropDown, tool)
        Finally
            ProgramHarness.FillIn = Nothing
            ProgramHarness.Answer = DialogResult.OK
        End Try
        Assert.Equal(Global.My.Application.Info.ProductName, about.TitleLabel.Text)
        Assert.Equal(GetType(AboutDialog).Assembly.GetName().Version.ToString(), about.VersionLabel.Text)
        Assert.Equal({Id(-1776955859)}, messages)
        ' LinkVisited shows that the link's click ran even though no browser opened.
        Assert.True(about.WebsiteLink.LinkVisited)
        Assert.False(about.Visible)
    End Sub
End Class
