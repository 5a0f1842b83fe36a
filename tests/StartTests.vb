''' <summary>
''' Re-creates the main form through Drive and checks what startup leaves behind: folders and the
''' error page on disk, an 800 by 600 window, and the page or title shown. Each test clears
''' Forms.Form1 so the default instance is rebuilt. Start options are kept with SaveSetting under
''' "Melnolix", "options", so a test that saves them deletes them again.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartWritesFoldersAndErrorPageAndShowsItOffline()
        ' With no start page saved, the fixed homepage is the start page.
        If GetAllSettings("Melnolix", "options") IsNot Nothing Then DeleteSetting("Melnolix", "options")
        Dim form As Form1 = Started()
        Assert.True(Directory.Exists("C:\MelnoLix\cache"))
        Assert.True(Directory.Exists("C:\MelnoLix\bookmarks"))
        Assert.True(File.Exists("C:\MelnoLix\screens\errormsg.html"))
        Assert.Equal(New Drawing.Size(800, 600), form.Size)
        ' The start page www.homepage.example cannot load here, so the error page replaces it.
        Assert.Equal("Error Message. - MelnoLix Browser", form.Text)
        Assert.EndsWith("errormsg.html", form.urlt.Text)
    End Sub

    <Fact>
    Public Sub StartPageNoneLeavesOpenLinkOffAndGoToTopHarmless()
        SaveSetting("Melnolix", "options", "settings_r1", False)
        SaveSetting("Melnolix", "options", "settings_r2", True)
        Try
            Forms.Form1 = Nothing
            Dim form As Form1 = Forms.Form1
            form.Show()
            ' Started is not used here because it waits for a title ending in " - MelnoLix
            ' Browser", which this start never reaches.
            WaitFor(Function() Not form.ToolStripMenuItem1.Enabled)
            form.GoToTopToolStripMenuItem.PerformClick()
            Assert.Equal("MelnoLix Browser", form.Text)
        Finally
            DeleteSetting("Melnolix", "options")
        End Try
    End Sub

    <Fact>
    Public Sub ResizeAndMainMenu()
        Dim form As Form1 = Started()
        form.Width = 1000
        ' At width 1000 the browser stays 8 pixels narrower than the form.
        Assert.Equal(992, form.browser.Width)
        Assert.Equal(600, form.urlt.Width)
        form.ToolStripButton5.PerformClick()
        Assert.True(form.setmenu.Visible)
        ' The tests share one thread, so closing the menu keeps it from lingering into later
        ' tests.
        form.setmenu.Close()
    End Sub
End Class
