Imports System.Windows.Forms

''' <summary>
''' Starts the program's main window as the program does (My.Forms' default instance, which the
''' other forms reach) on a fresh database, and answers every modal window it opens while a test
''' acts, as a user clicking its default button would.
''' </summary>
Friend Module ProgramHarness
    ''' <summary>The answer given to the next modal windows (message boxes, dialogs).</summary>
    Friend Answer As DialogResult = DialogResult.OK
    ''' <summary>Called with each modal window before it is answered, to fill it in.</summary>
    Friend FillIn As Action(Of Form)
    Private WithEvents Closer As New Timer With {.Interval = 300}

    Friend Function StartMainForm() As MainForm
        Dim form As MainForm = Global.My.MyProject.Forms.MainForm
        If Not form.Visible Then
            IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PerformanceTrainerProDB.mdb"))
            Closer.Start()
            AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf DisposeForms
            form.Show()
        End If
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Clicks the main window's toolbar item whose caption is the key's text (each tool's caption is its key).</summary>
    Friend Sub ClickTool(ByVal key As Integer)
        Dim caption As String = StringResolver.ResolveString(key)
        Dim strips = AllControls(Global.My.MyProject.Forms.MainForm).OfType(Of ToolStrip)()
        strips.SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Text = caption).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Right-clicks the tree's node as the mouse does (its MouseDown), then clicks the item of the tree's context menu whose caption is the key's text.</summary>
    Friend Sub RightClickNode(ByVal tree As Infragistics.Win.UltraWinTree.UltraTree, ByVal node As TreeNode, ByVal key As Integer)
        Dim mouseDown = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        mouseDown.Invoke(tree, {New MouseEventArgs(MouseButtons.Right, 1, node.Bounds.X + 2, node.Bounds.Y + 2, 0)})
        tree.ContextMenuStrip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = StringResolver.ResolveString(key)).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types keys as Mono's keyboard does: each to the main window's control that holds the focus, or nowhere.</summary>
    Friend Sub TypeKeys(ByVal ParamArray keys() As Keys)
        Dim form As Control = Global.My.MyProject.Forms.MainForm
        For Each key As Keys In keys
            Dim focused As Control = {form}.Concat(AllControls(form)).LastOrDefault(Function(c) c.ContainsFocus)
            If focused IsNot Nothing Then GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(focused, {Message.Create(focused.Handle, &H100, New IntPtr(CInt(key)), IntPtr.Zero)})
            Application.DoEvents()
        Next
    End Sub

    Private Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Mono's forms crash in their finalizers once the display is gone: dispose them first.</summary>
    Private Sub DisposeForms(ByVal sender As Object, ByVal e As EventArgs)
        Closer.Stop()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            open.Dispose()
        Next
    End Sub

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If open.Modal Then
                If FillIn IsNot Nothing Then FillIn(open)
                open.DialogResult = Answer
            End If
        Next
    End Sub
End Module
