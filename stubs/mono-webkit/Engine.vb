' Stand-in for the page engine. Mono's WebBrowser control has no engine on this machine; with
' MONO_BROWSER_ENGINE=webkit it creates this class from the assembly mono-webkit beside the program.
' It is no renderer: it reads files, fetches http and https with the framework's web client, keeps
' the history, and shows the page's text and links plainly inside the control. Interface members
' that Mono's control does not call have the shortest body, or none (see Proxy.vb).
Imports System.Threading

''' <summary>
''' The engine of one WebBrowser control: the members of IWebBrowser that the control calls, by
''' name (see Proxy.vb), its navigation and its window.
''' </summary>
Public Class Engine
    Implements INavigation, IWindow

    Private host As Control
    Private ReadOnly view As New Panel With {.AutoScroll = True, .BackColor = Color.White, .Dock = DockStyle.Fill}
    Private ReadOnly content As New PageText With {.AutoSize = True, .Location = New Point(8, 8), .UseMnemonic = False}
    Private ReadOnly visited As New List(Of String)
    Private position As Integer = -1
    Private page As Node
    ''' <summary>The number of the latest load; a load whose number is no longer this is dropped.</summary>
    Private loads As Integer
    ''' <summary>The address being loaded, Nothing when no load is in progress.</summary>
    Private pending As String
    Private status As String = ""

    Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
        host = Control.FromHandle(handle)
        view.Controls.Add(content)
        host.Controls.Add(view)
        AddHandler view.Resize, Sub() content.MaximumSize = New Size(view.ClientSize.Width - 24, 0)
        AddHandler content.MouseMove, Sub(sender, e) Report(If(content.LinkAt(e.Location)?.LinkData, ""))
        AddHandler view.MouseMove, Sub() Report("")
        AddHandler content.MouseDown, AddressOf Pressed
        AddHandler view.MouseDown, AddressOf Pressed
        AddHandler content.LinkClicked, AddressOf Clicked
        Return True
    End Function

    Public ReadOnly Property Document As IDocument
        Get
            Return page
        End Get
    End Property

    Public ReadOnly Property Navigation As INavigation
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Window As IWindow
        Get
            Return Me
        End Get
    End Property

    Public Sub Go(url As String) Implements INavigation.Go
        visited.RemoveRange(position + 1, visited.Count - position - 1)
        visited.Add(url.Trim())
        position = visited.Count - 1
        Fetch(visited(position))
    End Sub

    Public Function Back() As Boolean Implements INavigation.Back
        If Not CanGoBack Then Return False
        position -= 1
        Fetch(visited(position))
        Return True
    End Function

    Public Function Forward() As Boolean Implements INavigation.Forward
        If Not CanGoForward Then Return False
        position += 1
        Fetch(visited(position))
        Return True
    End Function

    Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
        Get
            Return position > 0
        End Get
    End Property

    Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
        Get
            Return position < visited.Count - 1
        End Get
    End Property

    Public Sub Reload() Implements INavigation.Reload
        If position >= 0 Then Fetch(visited(position))
    End Sub

    Public Sub Reload(opt As ReloadOption) Implements INavigation.Reload
        Reload()
    End Sub

    Public Sub [Stop]() Implements INavigation.Stop
        If pending IsNot Nothing Then
            loads += 1
            Show(loads, pending, "<title>Navigation Canceled</title>")
        End If
    End Sub

    Public Sub ScrollTo(x As Integer, y As Integer) Implements IWindow.ScrollTo
        view.AutoScrollPosition = New Point(x, y)
    End Sub

    ''' <summary>
    ''' Starts loading an address in the background; Show takes the page on the window's thread.
    ''' An existing file is read from disk; an address without a scheme gets http://.
    ''' </summary>
    Private Sub Fetch(address As String)
        loads += 1
        Dim number As Integer = loads
        Dim url As String = address
        ' The file to read, kept as given: Mono's Uri turns backslashes in a file name into slashes.
        Dim local As String = Nothing
        If File.Exists(address) Then
            local = address
            url = New Uri(Path.GetFullPath(address)).AbsoluteUri
        ElseIf Not address.Contains("://") Then
            url = "http://" & address
        End If
        Dim location As Uri = Nothing
        If Not Uri.TryCreate(url, UriKind.Absolute, location) Then location = New Uri("about:blank")
        url = location.AbsoluteUri
        If local Is Nothing AndAlso location.IsFile Then local = location.LocalPath
        pending = url
        RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(url, ""))
        RaiseEvent ProgressChanged(Me, New ProgressChangedEventArgs(0, 100))
        Report("Opening " & url)
        ThreadPool.QueueUserWorkItem(
            Sub()
                Dim html As String
                Try
                    If local IsNot Nothing Then
                        html = File.ReadAllText(local)
                    Else
                        Using client As New WebClient With {.Encoding = Text.Encoding.UTF8}
                            html = client.DownloadString(location)
                        End Using
                    End If
                Catch ex As System.Exception
                    html = "<title>Internet Explorer cannot display the webpage</title>" & WebUtility.HtmlEncode(ex.Message)
                End Try
                host.BeginInvoke(Sub() Show(number, url, html))
            End Sub)
    End Sub

    ''' <summary>Shows a loaded page, unless a later load or Stop has replaced its load.</summary>
    Private Sub Show(number As Integer, url As String, html As String)
        If number <> loads Then Return
        pending = Nothing
        Dim flags As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Dim title As String = Regex.Replace(Plain(Regex.Match(html, "<title[^>]*>(.*?)</title", flags).Groups(1).Value), "\s+", " ").Trim()
        page = New Node(url, html, title)
        RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(url))
        ' The text: head, scripts and styles dropped, white space collapsed, blocks on lines of their own.
        Dim body As String = Regex.Replace(html, "<(head|title|script|style)\b.*?</\1\s*>", "", flags)
        body = Regex.Replace(Regex.Replace(body, "\s+", " "), "<(br|p|div|h\d|li|tr|/p|/div|/h\d|/li|/tr)\b[^>]*>", vbLf, flags)
        Dim shown As New Text.StringBuilder()
        Dim links As New List(Of LinkLabel.Link)
        Dim rest As Integer = 0
        For Each m As Match In Regex.Matches(body, "<a\b([^>]*)>(.*?)</a\s*>", flags)
            shown.Append(Plain(body.Substring(rest, m.Index - rest)))
            Dim href As String = Regex.Match(m.Groups(1).Value, "href\s*=\s*[""']?([^""'\s>]+)", flags).Groups(1).Value
            Dim target As Uri = Nothing
            If Uri.TryCreate(New Uri(url), href, target) Then href = target.AbsoluteUri
            Dim label As String = Plain(m.Groups(2).Value)
            links.Add(New LinkLabel.Link(shown.Length, label.Length, href) With {
                .Name = Regex.Match(m.Groups(1).Value, "target\s*=\s*[""']?(\w+)", flags).Groups(1).Value})
            shown.Append(label)
            rest = m.Index + m.Length
        Next
        content.Text = shown.Append(Plain(body.Substring(rest))).ToString()
        content.Links.Clear()
        For Each link As LinkLabel.Link In links
            content.Links.Add(link)
        Next
        content.ContextMenuStrip = host.ContextMenuStrip
        view.ContextMenuStrip = host.ContextMenuStrip
        ScrollTo(0, 0)
        RaiseEvent ProgressChanged(Me, New ProgressChangedEventArgs(100, 100))
        Report("")
        RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
    End Sub

    ''' <summary>Keeps the element the mouse was pressed on: a link, else the body.</summary>
    Private Sub Pressed(sender As Object, e As MouseEventArgs)
        If page IsNot Nothing Then page.Pressed = If(sender Is content AndAlso content.LinkAt(e.Location) IsNot Nothing, "A", "BODY")
    End Sub

    ''' <summary>A left click loads a link's address; one for a new window asks the control first.</summary>
    Private Sub Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If e.Button <> MouseButtons.Left Then Return
        If e.Link.Name = "_blank" AndAlso newWindow IsNot Nothing AndAlso newWindow(Me, New CreateNewWindowEventArgs(False)) Then Return
        Go(e.Link.LinkData)
    End Sub

    Private Shared Function Plain(html As String) As String
        Return WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]*>", ""))
    End Function

    ''' <summary>Puts a message into the control's status text when it changes.</summary>
    Private Sub Report(message As String)
        If message = status Then Return
        status = message
        RaiseEvent StatusChanged(Me, New StatusChangedEventArgs(message, 0))
    End Sub

    Public Event LoadStarted As LoadStartedEventHandler
    Public Event LoadCommited As LoadCommitedEventHandler
    Public Event ProgressChanged As ProgressChangedEventHandler
    Public Event LoadFinished As LoadFinishedEventHandler
    Public Event StatusChanged As StatusChangedEventHandler

    ''' <summary>The event CreateNewWindow: its handler answers whether it cancels the new window.</summary>
    Private newWindow As CreateNewWindowEventHandler

    Public Sub add_CreateNewWindow(handler As CreateNewWindowEventHandler)
        newWindow = [Delegate].Combine(newWindow, handler)
    End Sub

    Public Sub remove_CreateNewWindow(handler As CreateNewWindowEventHandler)
        newWindow = [Delegate].Remove(newWindow, handler)
    End Sub

    ' INavigation, not called
    Public Sub Go(index As Integer) Implements INavigation.Go : End Sub
    Public Sub Go(index As Integer, relative As Boolean) Implements INavigation.Go : End Sub
    Public Sub Go(url As String, flags As LoadFlags) Implements INavigation.Go : End Sub
    Public Sub Home() Implements INavigation.Home : End Sub
    Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount

    ' IWindow, not called
    Public Sub AttachEventHandler(eventName As String, handler As EventHandler) Implements IWindow.AttachEventHandler : End Sub
    Public Sub DetachEventHandler(eventName As String, handler As EventHandler) Implements IWindow.DetachEventHandler : End Sub
    Public Overrides Function Equals(obj As Object) As Boolean Implements IWindow.Equals
        Return MyBase.Equals(obj)
    End Function
    Public Overrides Function GetHashCode() As Integer Implements IWindow.GetHashCode
        Return MyBase.GetHashCode()
    End Function
    Public Sub FocusWindow() Implements IWindow.Focus : End Sub
    Public Sub Open(url As String) Implements IWindow.Open : End Sub
    Public ReadOnly Property WindowDocument As IDocument Implements IWindow.Document
    Public ReadOnly Property Frames As IWindowCollection Implements IWindow.Frames
    Public ReadOnly Property History As IHistory Implements IWindow.History
    Public Property Name As String Implements IWindow.Name
    Public ReadOnly Property Parent As IWindow Implements IWindow.Parent
    Public ReadOnly Property StatusText As String Implements IWindow.StatusText
    Public ReadOnly Property Top As IWindow Implements IWindow.Top
    Public Event [Error] As EventHandler Implements IWindow.Error
    Public Event Loaded As EventHandler Implements IWindow.Load
    Public Event OnBlur As EventHandler Implements IWindow.OnBlur
    Public Event OnFocus As EventHandler Implements IWindow.OnFocus
    Public Event Scroll As EventHandler Implements IWindow.Scroll
    Public Event Unload As EventHandler Implements IWindow.Unload
End Class

''' <summary>
''' The page's text with its links, as the stand-in shows it.
''' </summary>
Friend Class PageText
    Inherits LinkLabel

    Public Function LinkAt(point As Point) As Link
        Return PointInLink(point.X, point.Y)
    End Function
End Class
