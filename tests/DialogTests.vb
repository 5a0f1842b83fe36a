''' <summary>
''' These tests exercise the Settings, View Source, About and Bookmarks dialogs by opening each from
''' its menu item and acting on the form's default instance inside WhileOpen. Each test then checks
''' the main window or the stored data. Settings go to Visual Basic's SaveSetting store under the
''' name Melnolix, and that section is deleted at the end even if an assertion fails. Bookmarks are
''' checked through Listed, which returns what the manager showed before its change. Each later call
''' therefore shows what the previous change saved.
''' </summary>
Public Class DialogTests
    <Fact>
    Public Sub SettingsSaveWhatHomeSearchAndStartUseAndCancelKeepsThem()
        Dim form As Form1 = Started()
        Dim home As String = Open(form, "Page H")
        Dim search As String = Open(form, "Page S")
        Try
            WhileOpen(form.SettingsToolStripMenuItem, Sub()
                                                          ' The last assertion expects a newly started form to
                                                          ' open on Page H. This option, together with the
                                                          ' home address saved below, is what gives that.
                                                          Forms.sett.settings_r3.Checked = True
                                                          Forms.sett.Settings_home.Text = home
                                                          Forms.sett.Settings_home_text.Text = search
                                                          Forms.sett.Button1.PerformClick()
                                                      End Sub)
            ' ToolStripButton3 loads the saved home address and ToolStripButton4 the search
            ' address, as the titles waited for show.
            form.ToolStripButton3.PerformClick()
            WaitFor(Function() form.Text = "Page H - MelnoLix Browser")
            form.ToolStripButton4.PerformClick()
            WaitFor(Function() form.Text = "Page S - MelnoLix Browser")
            Dim shown As String = Nothing
            WhileOpen(form.SettingsToolStripMenuItem, Sub()
                                                          shown = Forms.sett.Settings_home.Text
                                                          Forms.sett.Settings_home.Text = "www.other.example"
                                                          ' Button2 closes without saving. The stored home
                                                          ' therefore stays the one set above, and shown
                                                          ' confirms that the dialog loaded it back.
                                                          Forms.sett.Button2.PerformClick()
                                                      End Sub)
            Assert.Equal(home, shown)
            Assert.Equal(home, GetSetting("Melnolix", "options", "Settings_home", ""))
            Assert.Equal("Page H - MelnoLix Browser", Started().Text)
        Finally
            DeleteSetting("Melnolix", "options")
        End Try
    End Sub

    <Fact>
    Public Sub ViewSourceShowsThePageAndAboutTheVersion()
        Dim form As Form1 = Started()
        Open(form, "Page V", "<p>Source me</p>")
        Dim html As String = Nothing
        WhileOpen(form.ViewSourceToolStripMenuItem1, Sub()
                                                         html = Forms.source.TextBox1.Text
                                                         Forms.source.Close()
                                                     End Sub)
        Assert.Contains("<title>Page V</title></head><body><p>Source me</p>", html)
        Dim about As String = Nothing
        WhileOpen(form.AboutToolStripMenuItem, Sub()
                                                   about = Forms.aboutd.Label1.Text
                                                   Forms.aboutd.Button1.PerformClick()
                                               End Sub)
        Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), about)
    End Sub

    <Fact>
    Public Sub BookmarksAreListedDeletedAndClearedInStepWithTheirFiles()
        ' The files go before the folder because Directory.Delete without recursion fails on a
        ' folder that is not empty. The manager then starts with no bookmarks.
        File.Delete("C:\MelnoLix\bookmarks\bookmarksdb.db")
        File.Delete("C:\MelnoLix\bookmarks\bookmarkscount.db")
        If Directory.Exists("C:\MelnoLix\bookmarks") Then Directory.Delete("C:\MelnoLix\bookmarks")
        Dim form As Form1 = Started()
        Dim a As String = New Uri(Open(form, "Page A")).AbsoluteUri
        form.ToolStripButton8.PerformClick()
        Dim b As String = New Uri(Open(form, "Page B")).AbsoluteUri
        form.ToolStripButton8.PerformClick()
        ' Saved on close, both come back as they were.
        Assert.Equal({a, b}, Listed(form, Nothing))
        ' Index 0 is a. The listing returned here was taken before the delete, and the next call
        ' shows only b.
        Assert.Equal({a, b}, Listed(form, Sub()
                                              Forms.book.ListBox1.SelectedIndex = 0
                                              Forms.book.Button3.PerformClick()
                                          End Sub))
        ' Button5 asks for confirmation. No keeps b, Yes clears the list, so the listing after
        ' that is empty.
        Assert.Equal({b}, Listed(form, Sub() Answer(MsgBoxResult.No, AddressOf Forms.book.Button5.PerformClick)))
        Assert.Equal({b}, Listed(form, Sub() Answer(MsgBoxResult.Yes, AddressOf Forms.book.Button5.PerformClick)))
        Assert.Empty(Listed(form, Nothing))
        ' Go Selected with nothing selected is no error.
        Forms.book.Show()
        Forms.book.Button2.PerformClick()
        Forms.book.Close()
        ' After clearing, the count file holds 0. Trim drops any line break written after the
        ' number.
        Assert.Equal("0", File.ReadAllText("C:\MelnoLix\bookmarks\bookmarkscount.db").Trim())
    End Sub

    ''' <summary>Opens the Bookmark Manager, lists what it shows, does the change and closes it.</summary>
    Private Function Listed(form As Form1, change As Action) As String()
        Dim items As String() = Nothing
        WhileOpen(form.BookmarksToolStripMenuItem, Sub()
                                                       items = Forms.book.ListBox1.Items.Cast(Of String).ToArray()
                                                       change?.Invoke()
                                                       Forms.book.Button4.PerformClick()
                                                   End Sub)
        Return items
    End Function

    ''' <summary>Does what asks for confirmation, and gives the answer.</summary>
    Private Sub Answer(reply As MsgBoxResult, asking As Action)
        ' BeginInvoke queues the reply, so it runs only once asking has opened the modal
        ' confirmation and its loop processes messages. It then sets the result on the last open
        ' form.
        Forms.book.BeginInvoke(Sub() Application.OpenForms.Cast(Of Form).Last().DialogResult = reply)
        asking()
    End Sub
End Class
