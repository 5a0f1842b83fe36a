' Stand-in for the page engine (see Engine.vb): a loaded page and its elements. Only the members
' that Mono's WebBrowser reads do work: Title, Url, DocumentElement and Active of the document,
' TagName and OuterHTML of an element. The others have the shortest body.

''' <summary>
''' The document of a loaded page, or one of its elements: HTML, BODY or A.
''' </summary>
Public Class Node
    Implements IDocument, IElement

    ''' <summary>The tag of the element the mouse was last pressed on: A on a link, else BODY.</summary>
    Friend Pressed As String = "BODY"

    ''' <summary>
    ''' Both the document and its elements are this one class. An element made this way has only a
    ''' tag and, by default, an empty OuterHTML.
    ''' </summary>
    Public Sub New(tag As String, Optional html As String = "")
        TagName = tag
        OuterHTML = html
    End Sub

    Public Sub New(url As String, html As String, title As String)
        Me.New("#document", html)
        Me.Url = url
        Me.Title = title
        ' The HTML element's OuterHTML is the page text exactly as it was fetched. A real engine
        ' would give the markup it serializes from its parsed tree, which can differ from the
        ' source.
        DocumentElement = New Node("HTML", html)
    End Sub

    Public ReadOnly Property TagName As String Implements IElement.TagName
    Public Property OuterHTML As String Implements IElement.OuterHTML
    Public ReadOnly Property Url As String Implements IDocument.Url
    Public Property Title As String Implements IDocument.Title
    Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement

    ''' <summary>
    ''' Active is built anew on each read, from the tag of the last mouse press, and has an empty
    ''' OuterHTML. In a real document the active element is the focused element itself, with its
    ''' markup.
    ''' </summary>
    Public ReadOnly Property Active As IElement Implements IDocument.Active
        Get
            Return New Node(Pressed)
        End Get
    End Property

    Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
        Return MyBase.Equals(obj)
    End Function

    Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IElement.GetHashCode, IDocument.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    ' INode
    Public Function AppendChild(child As INode) As INode Implements INode.AppendChild : End Function
    Public Sub AttachEventHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler : End Sub
    Public Sub AttachEventHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler : End Sub
    Public Sub DetachEventHandler(eventName As String, handler As [Delegate]) Implements INode.DetachEventHandler : End Sub
    Public Sub DetachEventHandler(eventName As String, handler As EventHandler) Implements INode.DetachEventHandler : End Sub
    Public Sub FireEvent(eventName As String) Implements INode.FireEvent : End Sub
    Public Function InsertBefore(newChild As INode, refChild As INode) As INode Implements INode.InsertBefore : End Function
    Public Function RemoveChild(child As INode) As INode Implements INode.RemoveChild : End Function
    Public Function ReplaceChild(newChild As INode, oldChild As INode) As INode Implements INode.ReplaceChild : End Function
    Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
    Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
    Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
    Public ReadOnly Property FirstChild As INode Implements INode.FirstChild
    Public ReadOnly Property LastChild As INode Implements INode.LastChild
    Public ReadOnly Property LocalName As String Implements INode.LocalName
    Public ReadOnly Property [Next] As INode Implements INode.Next
    Public ReadOnly Property Owner As IDocument Implements INode.Owner
    Public ReadOnly Property Parent As INode Implements INode.Parent
    Public ReadOnly Property Previous As INode Implements INode.Previous
    Public ReadOnly Property Type As NodeType Implements INode.Type
    Public Property Value As String Implements INode.Value
    Public Event Click As NodeEventHandler Implements INode.Click
    Public Event DoubleClick As NodeEventHandler Implements INode.DoubleClick
    Public Event KeyDown As NodeEventHandler Implements INode.KeyDown
    Public Event KeyPress As NodeEventHandler Implements INode.KeyPress
    Public Event KeyUp As NodeEventHandler Implements INode.KeyUp
    Public Event MouseDown As NodeEventHandler Implements INode.MouseDown
    Public Event MouseEnter As NodeEventHandler Implements INode.MouseEnter
    Public Event MouseLeave As NodeEventHandler Implements INode.MouseLeave
    Public Event MouseMove As NodeEventHandler Implements INode.MouseMove
    Public Event MouseOver As NodeEventHandler Implements INode.MouseOver
    Public Event MouseUp As NodeEventHandler Implements INode.MouseUp
    Public Event OnBlur As NodeEventHandler Implements INode.OnBlur
    Public Event OnFocus As NodeEventHandler Implements INode.OnFocus

    ' IElement
    Public Function AppendChild(child As IElement) As IElement Implements IElement.AppendChild : End Function
    Public Sub Blur() Implements IElement.Blur : End Sub
    Public Sub Focus() Implements IElement.Focus : End Sub
    Public Function GetAttribute(name As String) As String Implements IElement.GetAttribute : End Function
    ''' <summary>
    ''' In this stub, GetElementsByTagName returns Nothing, GetElementById finds nothing, and
    ''' InvokeScript runs no script. A real document returns a collection, possibly empty, for any
    ''' tag name.
    ''' </summary>
    Public Function GetElementsByTagName(id As String) As IElementCollection Implements IElement.GetElementsByTagName, IDocument.GetElementsByTagName : End Function
    Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute : End Function
    Public Sub ScrollIntoView(alignWithTop As Boolean) Implements IElement.ScrollIntoView : End Sub
    Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute : End Sub
    Public ReadOnly Property All As IElementCollection Implements IElement.All
    Public ReadOnly Property Children As IElementCollection Implements IElement.Children
    Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
    Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
    Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
    Public Property Disabled As Boolean Implements IElement.Disabled
    Public Property InnerHTML As String Implements IElement.InnerHTML
    Public Property InnerText As String Implements IElement.InnerText
    Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
    Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
    Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
    Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
    Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
    Public Property OuterText As String Implements IElement.OuterText
    Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
    Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
    Public Property ScrollTop As Integer Implements IElement.ScrollTop
    Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
    Public Property Style As String Implements IElement.Style
    Public Property TabIndex As Integer Implements IElement.TabIndex

    ' IDocument
    Public Function CreateAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute : End Function
    Public Function CreateElement(tagName As String) As IElement Implements IDocument.CreateElement : End Function
    Public Function GetElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement : End Function
    Public Function GetElementById(id As String) As IElement Implements IDocument.GetElementById : End Function
    Public Function InvokeScript(script As String) As String Implements IDocument.InvokeScript : End Function
    Public Sub Write(text As String) Implements IDocument.Write : End Sub
    Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
    Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
    Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
    Public Property BackColor As String Implements IDocument.BackColor
    Public Property Background As String Implements IDocument.Background
    Public ReadOnly Property Body As IElement Implements IDocument.Body
    Public Property Charset As String Implements IDocument.Charset
    Public Property Cookie As String Implements IDocument.Cookie
    Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
    Public ReadOnly Property Domain As String Implements IDocument.Domain
    Public Property ForeColor As String Implements IDocument.ForeColor
    Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
    Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
    Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
    Public Property LinkColor As String Implements IDocument.LinkColor
    Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
    Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
    Public Property VisitedLinkColor As String Implements IDocument.VisitedLinkColor
    Public ReadOnly Property Window As IWindow Implements IDocument.Window
    Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
End Class
