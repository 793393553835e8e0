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
