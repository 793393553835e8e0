Imports Xunit

''' <summary>The program's start: the main window's Load runs to its end, the licence refused.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowLoadsToTheEnd()
        Dim form As MainForm = ProgramHarness.StartMainForm()
        Assert.True(form.Visible)
        ' The last step of Load sets the chart headers; the licence step before it refused.
        Assert.Equal(7, form.GetSecondaryChart().Header.Font.Size)
        Assert.False(form.IsLoadComplete)
        Assert.True(form.GetUsersTree().Nodes.Exists(StringResolver.ResolveString(-1776976226)))
    End Sub
End Class
