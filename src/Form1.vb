' Main browser window that hosts a WebBrowser control and wires toolbar buttons, menus, the
' address box and a tray icon to it. On load it creates the data folders under C:\MelnoLix, writes
' an offline error page there and picks a start page from registry settings. A timer then polls
' the control to refresh the status text, window title, clock and link menu item, sending failed
' pages to that error page. Bookmarks go into two plain-text files under the bookmarks folder, one
' listing URLs and one holding their count.
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing
Public Class Form1
    Const bname As String = "MelnoLix Browser"
    Const screensPath As String = "C:\MelnoLix\screens"

    ''' <summary>
    ''' Hides the tray icon on close so it does not stay in the notification area after the window
    ''' is gone.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        NotifyIcon1.Visible = False

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 800
        Me.Height = 600
        ' Dir returns "" when the folder is missing. C:\MelnoLix must be created before its
        ' subfolders because MkDir makes one level at a time.
        If Dir("C:\MelnoLix", FileAttribute.Directory) = "" Then 'creates the system folders
            MkDir("C:\MelnoLix")
        End If
        If Dir(screensPath, FileAttribute.Directory) = "" Then
            MkDir(screensPath)
        End If
        If Dir("C:\MelnoLix\cache", FileAttribute.Directory) = "" Then
            MkDir("C:\MelnoLix\cache")
        End If
        If Dir("C:\MelnoLix\bookmarks", FileAttribute.Directory) = "" Then
            MkDir("C:\MelnoLix\bookmarks")
        End If
        ' The markup is saved as plain text, so the file holds the HTML literally and the timer
        ' can later navigate to it as the offline page.
        screens.Text = "<TITLE>Error Message.</TITLE><h2>MelnoLix Cannot load this page.</h2><br><p>Browser offline.</p>"
        screens.SaveFile("C:\MelnoLix\screens\errormsg.html", RichTextBoxStreamType.PlainText)
        ' GetSetting returns a string, which If converts to Boolean; the first flag read as True
        ' wins. With nothing saved, settings_r1 defaults to True, so a fresh install opens the
        ' fixed home page.
        If GetSetting(Application.ProductName, "options", "settings_r1", True) Then
            browser.Navigate("www.homepage.example")
        ElseIf GetSetting(Application.ProductName, "options", "settings_r2", False) Then

        ElseIf GetSetting(Application.ProductName, "options", "settings_r3", False) Then

            ' Settings_home is the same key the home button reads, and Settings_home_text is the
            ' one the second toolbar button reads.
            browser.Navigate(GetSetting(Application.ProductName, "options", "Settings_home", "http://www.homepage.example"))
        ElseIf GetSetting(Application.ProductName, "options", "settings_r4", False) Then
            browser.Navigate(GetSetting(Application.ProductName, "options", "Settings_home_text", "http://www.google.com"))


        End If
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.Text = "MelnoLix Internet Browser"
        ' First-run flag: it defaults to "1", so the welcome balloon shows once and the flag is
        ' then saved as "0" for later launches.
        If GetSetting(Application.ProductName, "frun", "isfrun", "1") = "1" Then
            NotifyIcon1.ShowBalloonTip(1, "MelnoLix Internet Browser", "Welcome to Contoso MelnoLix Internet Browser.", ToolTipIcon.Info)
            SaveSetting(Application.ProductName, "frun", "isfrun", "0")
        End If
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Sizes follow the form: at the 800x600 set in Load, the browser is 792 wide and 506 high
        ' and the address box is 400 wide.
        browser.Height = Me.Height - 94
        browser.Width = Me.Width - 8
        browser.Top = 38
        urlt.Width = Me.Width - 400
        urlt.Top = 8
    End Sub

    Private Sub browser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles browser.Navigated
        urlt.Text = browser.Url.ToString

    End Sub

    ''' <summary>
    ''' Cancels the separate window and opens in this control whatever the status text currently
    ''' holds.
    ''' </summary>
    Private Sub browser_NewWindow(ByVal sender As Object, ByVal e As CancelEventArgs) Handles browser.NewWindow
        e.Cancel = True
        browser.Navigate(browser.StatusText)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Any statement that throws is skipped and the tick carries on with the next one, so one
        ' failing property read does not stop the other updates.
        On Error Resume Next
        If browser.StatusText = "" And browser.IsBusy = False Then
            stat.Text = "Ready."
        Else
            stat.Text = browser.StatusText
        End If
        ' The title shown depends on the page title: empty gives the bare browser name, known
        ' failure titles send the control to the error page written in Load, and any other title
        ' gets the browser name appended.
        If browser.DocumentTitle = "" Then
            Me.Text = bname
        ElseIf browser.DocumentTitle = "Internet Explorer cannot display the webpage" Or browser.DocumentTitle = "Navigation Canceled" Or browser.DocumentTitle = "Navigation Canceled" Then
            Me.Text = "MelnoLix Browser cannot load this page."
            browser.Navigate("C:\MelnoLix\screens\errormsg.html")
        Else
            Me.Text = browser.DocumentTitle & " - MelnoLix Browser"

        End If
        times.Text = TimeOfDay
        ' The link item is enabled only while the focused element of the loaded page is an anchor
        ' tag.
        If browser.Document IsNot Nothing AndAlso browser.Document.ActiveElement.TagName = "A" Then
            ToolStripMenuItem1.Enabled = True
        Else
            ToolStripMenuItem1.Enabled = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, GoBackToolStripMenuItem.Click
        browser.GoBack()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, ForwardToolStripMenuItem.Click
        browser.GoForward()
    End Sub

    Private Sub urlt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles urlt.KeyPress
        ' Enter navigates to the typed text whether or not it starts with "www", then gives focus
        ' back to the page.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If Mid(urlt.Text, 1, 3) = "www" Or Mid(urlt.Text, 1, 3) = "WWW" Then
                browser.Navigate(urlt.Text)
            Else
                browser.Navigate(urlt.Text)

            End If
            browser.Focus()
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Opens the settings menu near the right edge just under the toolbar: x is form width
        ' minus menu width minus 10.
        setmenu.Show(Me, Me.Width - setmenu.Width - 10, ToolStrip1.Height)
    End Sub

    Private Sub browser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles browser.DocumentCompleted
        stp.Visible = False
    End Sub

    Private Sub browser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles browser.ProgressChanged
        ' Maximum is set first so the range check below tests against the current limit; the
        ' progress bar rejects values outside its range. With a maximum of 100, a progress of 40
        ' shows the bar at 40, 100 hides it, and a negative value leaves the value as it was and
        ' hides the bar.
        stp.Maximum = e.MaximumProgress
        If e.CurrentProgress >= 0 And e.CurrentProgress <= e.MaximumProgress Then
            stp.Value = e.CurrentProgress
        End If
        If e.CurrentProgress = e.MaximumProgress Or e.CurrentProgress < 0 Then
            stp.Visible = False
        Else
            stp.Visible = True
        End If

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        browser.Refresh()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        aboutd.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        browser.Stop()
    End Sub

    Private Sub BookmarksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BookmarksToolStripMenuItem.Click
        book.ShowDialog()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        On Error Resume Next
        ' A failing step is skipped, so an empty or missing URL does nothing and a missing file
        ' does not stop the steps after it.
        Dim strurl As String = browser.Url.ToString
        If strurl = "" Then
        Else
            ' Each bookmark goes on its own line as the URL followed by "|", appended to the text
            ' already loaded from the file.
            bookm.LoadFile("C:\MelnoLix\bookmarks\bookmarksdb.db", RichTextBoxStreamType.PlainText)
            bookm.Text = bookm.Text & vbNewLine & browser.Url.ToString & "|"
            bookm.SaveFile("C:\MelnoLix\bookmarks\bookmarksdb.db", RichTextBoxStreamType.PlainText)
            ' The count file is updated right after the list; Val turns empty or non-numeric text
            ' into 0, so a missing count becomes 1.
            bookm.LoadFile("C:\MelnoLix\bookmarks\bookmarkscount.db", RichTextBoxStreamType.PlainText)
            bookm.Text = Val(bookm.Text) + 1
            bookm.SaveFile("C:\MelnoLix\bookmarks\bookmarkscount.db", RichTextBoxStreamType.PlainText)
        End If

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the page stored under Settings_home, falling back to the fixed home page when
        ' nothing is saved.
        browser.Navigate(GetSetting(Application.ProductName, "options", "Settings_home", "http://www.homepage.example"))
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Opens the page stored under Settings_home_text, with its own default.
        browser.Navigate(GetSetting(Application.ProductName, "options", "Settings_home_text", "http://www.google.com"))
    End Sub

    Private Sub ViewSourceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewSourceToolStripMenuItem1.Click
        source.ShowDialog()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        sett.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GoToTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToTopToolStripMenuItem.Click
        ' Scrolling needs a loaded document, so nothing happens before the first page arrives.
        If browser.Document IsNot Nothing Then
            browser.Document.Window.ScrollTo(0, 0)
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Follows the focused link by navigating to the current status text; the timer keeps this
        ' item enabled only while a link has focus.
        If browser.Document.ActiveElement.TagName = "A" Then
            browser.Navigate(browser.StatusText)
        End If
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' A left click on the tray icon toggles the window between minimized and normal; other
        ' buttons do nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        End If
    End Sub

    ''' <summary>
    ''' End stops the program at once, so FormClosed does not run and the tray icon is hidden here.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        End
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub
End Class
