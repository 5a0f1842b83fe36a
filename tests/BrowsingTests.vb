Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Pages load on a background thread and appear later. Each test therefore clicks a toolbar or menu
''' item and then waits for the window title, "&lt;page title&gt; - MelnoLix Browser", rather than
''' checking at once.
''' </summary>
Public Class BrowsingTests
    <Fact>
    Public Sub TypedAddressLoadsThePageAndShowsItsTitleAndStatus()
        Dim form As Form1 = Started()
        Dim page As String = Open(form, "Page A", "<p>Hello</p>")
        ' The address box is expected to hold the file path as an absolute file URI, the form the
        ' engine reports after loading.
        Assert.Equal(New Uri(page).AbsoluteUri, form.urlt.Text)
        WaitFor(Function() form.stat.Text = "Ready.")
        Assert.False(form.stp.Visible)
        Assert.NotEqual("00:00", form.times.Text)
    End Sub

    <Fact>
    Public Sub BackAndForwardFromToolbarAndContextMenu()
        Dim form As Form1 = Started()
        Open(form, "Page A")
        Open(form, "Page B")
        ' ToolStripButton1 goes back and ToolStripButton2 goes forward. From Page B, Back gives
        ' Page A and Forward returns to Page B.
        form.ToolStripButton1.PerformClick()
        WaitFor(Function() form.Text = "Page A - MelnoLix Browser")
        form.ToolStripButton2.PerformClick()
        WaitFor(Function() form.Text = "Page B - MelnoLix Browser")
        form.GoBackToolStripMenuItem.PerformClick()
        WaitFor(Function() form.Text = "Page A - MelnoLix Browser")
        form.ForwardToolStripMenuItem.PerformClick()
        WaitFor(Function() form.Text = "Page B - MelnoLix Browser")
    End Sub

    <Fact>
    Public Sub RefreshLoadsAgainAndStopLeadsToTheErrorPage()
        Dim form As Form1 = Started()
        Dim page As String = Open(form, "Page A")
        File.WriteAllText(page, "<title>Page A2</title>")
        form.ToolStripButton6.PerformClick()
        WaitFor(Function() form.Text = "Page A2 - MelnoLix Browser")
        ' This server takes the request and never answers, so the load stays in progress.
        Dim silent As New TcpListener(IPAddress.Loopback, 0)
        silent.Start()
        Try
            ' Port 0 takes a free port. The listener accepts the connection but never answers, so
            ' the load stays pending and Stop has something to cancel.
            Type(form, "http://127.0.0.1:" & CType(silent.LocalEndpoint, IPEndPoint).Port & "/")
            WaitFor(Function() form.stp.Visible)
            form.ToolStripButton7.PerformClick()
            WaitFor(Function() form.Text = "Error Message. - MelnoLix Browser")
        Finally
            silent.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LinkOpensFromTheContextMenuAndNewWindowOpensHere()
        Dim form As Form1 = Started()
        Open(form, "Page B")
        Open(form, "Page A", "<a href=""PageB.html"" target=""_blank"">BBBBBBBBBBBBBBBBBBBB</a>")
        ' The mouse over the link, then pressed on it, as the page engine reports them.
        Dim shown As Control = form.browser.Controls(0).Controls(0)
        ' Point (20, 5) is relative to the text control and lies on the first characters of the
        ' twenty-B link, which starts at character 0.
        Dim onLink As New MouseEventArgs(MouseButtons.Left, 1, 20, 5, 0)
        ' The test waits until ToolStripMenuItem1 is enabled after the move and press on the link,
        ' then uses it to open Page B.
        Raise(shown, "OnMouseMove", onLink)
        Raise(shown, "OnMouseDown", onLink)
        WaitFor(Function() form.ToolStripMenuItem1.Enabled)
        form.ToolStripMenuItem1.PerformClick()
        WaitFor(Function() form.Text = "Page B - MelnoLix Browser")
        form.ToolStripButton1.PerformClick()
        WaitFor(Function() form.Text = "Page A - MelnoLix Browser")
        Raise(shown, "OnMouseMove", onLink)
        Raise(shown, "OnMouseDown", onLink)
        ' Move, press and release together make a left click on the link. Its target is _blank,
        ' and the test expects Page B to open in this same window.
        Raise(shown, "OnMouseUp", onLink)
        WaitFor(Function() form.Text = "Page B - MelnoLix Browser")
    End Sub
End Class
