Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>The users jobs from the main window: add, edit, delete, select and log out, card sign-in, browse.</summary>
Public Class UserJobsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test asks the harness for the window
    ''' through this field.
    ''' </summary>
    Private ReadOnly form As MainForm = ProgramHarness.StartMainForm()
    ''' <summary>
    ''' This separator sits between the last and first names in each user node's key and text, as in
    ''' "last", separator, "first".
    ''' </summary>
    Private ReadOnly separator As String = StringResolver.ResolveString(-1776957921)
    ''' <summary>
    ''' The status panel shows this prefix alone when no user is selected, and prefix plus node text
    ''' when one is.
    ''' </summary>
    Private ReadOnly prefix As String = StringResolver.ResolveString(-1776976549)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' FillIn and Answer are shared harness state. Both are reset after each test, so a
        ' leftover handler or answer cannot reach the next test's dialogs.
        ProgramHarness.FillIn = Nothing
        ProgramHarness.Answer = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Fills the user dialog the next time it shows (Nothing leaves an editor as loaded) and presses its OK.
    ''' A message the dialog shows is answered by a timer of its own, as the harness's timer is busy then.
    ''' </summary>
    Private Sub FillUserDialog(ByVal first As String, ByVal last As String, Optional ByVal code As String = Nothing, Optional ByVal password As String = Nothing)
        ' `done` makes only the first user dialog shown after this call get filled. Later shows
        ' are left as they load.
        Dim done As Boolean = False
        ' The harness passes every form it shows to FillIn. Forms that are not the user dialog are
        ' skipped.
        ProgramHarness.FillIn = Sub(open)
                                    Dim dialog = TryCast(open, UserEditForm)
                                    If dialog Is Nothing OrElse done Then Return
                                    done = True
                                    dialog.FirstNameEditor.Text = first
                                    dialog.LastNameEditor.Text = last
                                    If code IsNot Nothing Then dialog.IdentificationNumberEditor.Text = code
                                    If password IsNot Nothing Then dialog.PasswordEditor.Text = password
                                    ' The Using block disposes the timer once PerformClick
                                    ' returns, so it lives only while the save and any message it
                                    ' shows are running.
                                    Using answerer As New Timer With {.Interval = 200}
                                        AddHandler answerer.Tick, Sub()
                                                                      ' Every modal open form other than the user dialog
                                                                      ' is taken as the message and closed with OK.
                                                                      ' ToArray copies the list before it is changed.
                                                                      For Each message In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f IsNot dialog).ToArray()
                                                                          message.DialogResult = DialogResult.OK
                                                                      Next
                                                                  End Sub
                                        answerer.Start()
                                        ' PerformClick runs the save at once. A message the save
                                        ' shows runs its own modal loop, in which this timer's
                                        ' ticks still arrive.
                                        dialog.SaveButton.PerformClick()
                                    End Using
                                End Sub
    End Sub

    Private Function AddUser(ByVal first As String, ByVal last As String, ByVal code As String) As Infragistics.Win.UltraWinTree.UltraTreeNode
        FillUserDialog(first, last, code)
        ClickTool(-1776958678)
        ' The node is looked up by "last, separator, first", so this returns Nothing when the add
        ' was refused.
        Return form.GetUsersTree().GetNodeByKey(last & separator & first)
    End Function

    Private Sub Activate(ByVal node As Infragistics.Win.UltraWinTree.UltraTreeNode)
        form.GetUsersTree().ActiveNode = node
        ' DoEvents lets the tree's activation handlers run before the caller reads their effects.
        Application.DoEvents()
    End Sub

    Private Sub Press(ByVal target As Control, ByVal ParamArray keys() As Keys)
        For Each key As Keys In keys
            ' OnKeyDown is protected on Control. Invoking it raises KeyDown on the target for each
            ' key, in the order given.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New KeyEventArgs(key)})
        Next
    End Sub

    Private Function Field(ByVal name As String) As FieldInfo
        ' This returns a non-public instance field of MainForm, used to read or set the window's
        ' private state.
        Return GetType(MainForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    <Fact>
    Public Sub AddUserRefusesAnEmptyNameThenAddsNodeAndRow()
        Dim before As Integer = form.GetDatasetSource().GetUsersTable().Rows.Count
        ' An empty name gives no node and adds no row.
        Assert.Null(AddUser("", "", ""))
        Assert.Equal(before, form.GetDatasetSource().GetUsersTable().Rows.Count)

        Dim node = AddUser("Ann", "Adder", "A1")
        Assert.NotNull(node)
        Dim stored = form.GetDeviceProfile().GetDataByName("Ann", "Adder")
        ' The node's DataKey holds the UsersID of the stored row.
        Assert.Equal(CInt(node.DataKey), stored.GetUsersRow(0).UsersID)
        Assert.Equal("A1", stored.GetUsersRow(0).IdentificationNumber)
    End Sub

    <Fact>
    Public Sub AddAndEditStoreThePasswordOnlyAsASaltedHash()
        FillUserDialog("Pat", "Private", Nothing, "secret1")
        ClickTool(-1776958678)
        ' A second user in the same family gets the same password.
        FillUserDialog("Pia", "Private", Nothing, "secret1")
        ClickTool(-1776958678)
        Dim node = form.GetUsersTree().GetNodeByKey("Private" & separator & "Pia")
        Dim stored As String = form.GetDeviceProfile().GetDataByName("Pat", "Private").GetUsersRow(0).Password
        Assert.DoesNotContain("secret1", stored)
        ' The two stored values differ even though the passwords match, as a per-user salt gives.
        Assert.NotEqual(stored, form.GetDeviceProfile().GetDataByName("Pia", "Private").GetUsersRow(0).Password)

        Activate(node)
        FillUserDialog("Pia", "Private", Nothing, "secret2")
        ClickTool(-1776959338)
        stored = form.GetDeviceProfile().GetDataByName("Pia", "Private").GetUsersRow(0).Password
        Assert.DoesNotContain("secret2", stored)
        ' An edit that leaves the password alone keeps the stored hash.
        FillUserDialog("Pia", "Privat")
        ClickTool(-1776959338)
        ' The lookup uses the new last name, so this edit saved the rename and kept the hash in
        ' the same save.
        Assert.Equal(stored, form.GetDeviceProfile().GetDataByName("Pia", "Privat").GetUsersRow(0).Password)
    End Sub

    <Fact>
    Public Sub AddUserRefusesANameOrCodeAlreadyThere()
        AddUser("Sam", "Twice", "S9")
        Dim count As Integer = form.GetDatasetSource().GetUsersTable().Rows.Count
        ' The same name with no code adds no row, and neither does another name with the same
        ' code. The row count below checks both.
        AddUser("Sam", "Twice", "")
        Assert.Null(AddUser("Tom", "Twice", "S9"))
        Assert.Equal(count, form.GetDatasetSource().GetUsersTable().Rows.Count)
    End Sub

    <Fact>
    Public Sub EditUserFromTheToolbarRenamesNodeAndRow()
        Dim node = AddUser("Eve", "Editor", "")
        Activate(node)
        FillUserDialog("Eva", "Editor")
        ClickTool(-1776959338)
        ' The node's text follows the same "last, separator, first" form as its key.
        Assert.Equal("Editor" & separator & "Eva", node.Text)
        Assert.Equal(1, form.GetDeviceProfile().GetDataByName("Eva", "Editor").Rows.Count)
        Assert.Equal(0, form.GetDeviceProfile().GetDataByName("Eve", "Editor").Rows.Count)
    End Sub

    <Fact>
    Public Sub SelectStampsTheUserAndLogOutClearsIt()
        Dim node = AddUser("Sue", "Selected", "")
        Dim id As Integer = CInt(node.DataKey)
        Activate(node)
        ClickTool(-1776959333)
        Assert.Equal(prefix & node.Text, form.GetStatusBar().Panels(0).Text)
        ' FindUserId is private. It returns the id of the selected user, which matches the node's
        ' DataKey.
        Assert.Equal(id, GetType(MainForm).GetMethod("FindUserId", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, Nothing))
        Assert.NotEqual("", form.GetDeviceProfile().GetDataByName("Sue", "Selected").GetUsersRow(0).LastLoggedIn)
        Assert.True(node.Expanded)

        ClickTool(-1776958575)
        Assert.Equal(prefix, form.GetStatusBar().Panels(0).Text)
        ' A _userId of 0 stands for no user selected after log out.
        Assert.Equal(0, Field("_userId").GetValue(form))
    End Sub

    <Fact>
    Public Sub DeleteTheCurrentUserRemovesNodeRowAndStatus()
        Dim node = AddUser("Dan", "Deleted", "")
        Activate(node)
        ClickTool(-1776959333)
        ' Answering No to the question keeps both the node and the row.
        ProgramHarness.Answer = DialogResult.No
        ClickTool(-1776959357)
        Assert.NotNull(form.GetUsersTree().GetNodeByKey(node.Key))

        ProgramHarness.Answer = DialogResult.Yes
        ClickTool(-1776959357)
        Assert.Null(form.GetUsersTree().GetNodeByKey(node.Key))
        Assert.Equal(0, form.GetDeviceProfile().GetDataByName("Dan", "Deleted").Rows.Count)
        ' The deleted user was the selected one, so the status falls back to the bare prefix.
        Assert.Equal(prefix, form.GetStatusBar().Panels(0).Text)
    End Sub

    <Fact>
    Public Sub DeleteThatFailsPartWayTellsTheUser()
        Dim node = AddUser("Fay", "Failing", "")
        Activate(node)
        Dim adapter = form.GetSettingsAdapter()
        Dim connection = adapter.Connection
        Dim shown As Integer = 0
        ' Every form the harness shows is counted, whatever it is.
        ProgramHarness.FillIn = Sub(open) shown += 1
        ProgramHarness.Answer = DialogResult.Yes
        Try
            ' The database path sits inside a random folder that is never created, so the delete
            ' fails partway through.
            adapter.Connection = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName(), "db"))
            ClickTool(-1776959357)
        Finally
            ' The adapter's real connection comes back even when the click throws.
            adapter.Connection = connection
        End Try
        ' The question, then the message that the delete failed.
        Assert.Equal(2, shown)
    End Sub

    <Fact>
    Public Sub SaveResultPromptHasTheEmailLabelOverTheEmailBox()
        Using dialog As New PromptDialog()
            ' The gap from the label's bottom to the text box's top has to be between 0 and 8
            ' pixels. The label therefore sits just above the box without overlapping it.
            Assert.InRange(dialog.txtEmail.Top - dialog.lblEmail.Bottom, 0, 8)
        End Using
    End Sub

    ''' <summary>Pumps the window's messages until the status panel shows the text or the time is up.</summary>
    Private Function StatusAfter(ByVal text As String, ByVal milliseconds As Integer) As String
        ' The loop pumps messages and sleeps 20 ms at a time. It returns the panel's text whether
        ' or not it matched, so the caller's assert shows what was there.
        Dim waited = Diagnostics.Stopwatch.StartNew()
        Do While form.GetStatusBar().Panels(0).Text <> text AndAlso waited.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return form.GetStatusBar().Panels(0).Text
    End Function

    ' Job 8: the reader types into the main window right after the user dialog, without a click
    <Fact>
    Public Sub CardCodeSignsTheUserInUnlessPaused()
        Dim node = AddUser("Cal", "Carded", "4711")
        ' The digits 4, 7, 1 and 1 match the code given to AddUser above. Keys before and after
        ' them stand around the code as the reader sends it.
        Dim swipe() As Keys = {Keys.OemSemicolon, Keys.D4, Keys.D7, Keys.D1, Keys.D1, Keys.ShiftKey, Keys.OemQuestion}
        Dim context = Threading.SynchronizationContext.Current
        ' With a Windows Forms context installed, work posted back to this thread runs while
        ' StatusAfter pumps messages. The old context is put back in Finally.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Try
            Field("_isPaused").SetValue(form, True)
            TypeKeys(swipe)
            ' While paused, the status must not show the user within 500 ms.
            Assert.NotEqual(prefix & node.Text, StatusAfter(prefix & node.Text, 500))
            Field("_isPaused").SetValue(form, False)
            TypeKeys(swipe)
            Assert.Equal(prefix & node.Text, StatusAfter(prefix & node.Text, 5000))
        Finally
            Threading.SynchronizationContext.SetSynchronizationContext(context)
        End Try
        ' The sign-in sets _userId to the user's id, read from the node's DataKey.
        Assert.Equal(CInt(node.DataKey), Field("_userId").GetValue(form))
    End Sub

    <Fact>
    Public Sub HistoryFillsWhenSelectedAndShowsTheResultDetails()
        Dim node = AddUser("Hal", "History", "")
        Dim results = form.GetDatasetSource().GetSessionsTable()
        Dim result = results.NewResultsRow()
        ' ResultsID is set to the user's id, so this result belongs to the new user.
        result.ResultsID = CInt(node.DataKey)
        result.DateTimeCompleted = "1/2/2020 10:00:00"
        result.CustomName = "Hill run"
        result.Description = "hills"
        result.Notes = "felt good"
        results.Rows.Add(result)
        ' The row is written to the database through the adapter, so the history is read from
        ' there when it is filled.
        form.GetSessionsAdapter().Update(results)

        Dim history = node.Nodes(0)
        ' The history node stays empty until it is selected.
        Assert.Equal(0, history.Nodes.Count)
        Activate(history)
        Assert.Equal("Hill run", history.Nodes(0).Text)
        Activate(history.Nodes(0))
        Assert.Equal("hills", form.GetProgramTypeLabel().Text)
        Assert.Equal("felt good", form.GetNotesLabel().Text)

        ' After F5 the node is looked up again by its key. Its history is empty again until it is
        ' next selected.
        Press(form.GetUsersTree(), Keys.F5)
        Assert.Equal(0, form.GetUsersTree().GetNodeByKey(node.Key).Nodes(0).Nodes.Count)
    End Sub
End Class
