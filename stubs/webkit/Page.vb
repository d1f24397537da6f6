' Part of a stand-in for a browser engine (see WebBrowser.vb), which paints nothing.
''' <summary>
''' A page as the stand-in loaded it: its address, its title and its body's text. The page
''' stands for its own body too, so Body and DocumentElement return it.
''' </summary>
Public Class Page
    Implements IDocument, IElement

    Public Sub New(ByVal url As String, ByVal html As String)
        Me.Url = url
        ' The title keeps its entities and surrounding whitespace exactly as written, unlike a
        ' browser's document title, which decodes entities and strips and collapses whitespace.
        Title = Regex.Match(html, "<title[^>]*>(.*?)</title>", RegexOptions.Singleline Or RegexOptions.IgnoreCase).Groups(1).Value
        Dim body = Regex.Match(html, "<body[^>]*>(.*)</body>", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        ' Tags are cut out by pattern, but entities stay undecoded and script or style text stays
        ' in, unlike a browser's inner text; with no body tag, the whole markup is stripped, head
        ' and title included.
        InnerText = Regex.Replace(If(body.Success, body.Groups(1).Value, html), "<[^>]*>", "")
    End Sub

    Public ReadOnly Property Url As String Implements IDocument.Url
    Public Property Title As String Implements IDocument.Title
    Public Property InnerText As String Implements IElement.InnerText
    Public ReadOnly Property Body As IElement Implements IDocument.Body, IDocument.DocumentElement
        Get
            Return Me
        End Get
    End Property

    Public Overrides Function Equals(ByVal obj As Object) As Boolean Implements INode.Equals
        Return MyBase.Equals(obj)
    End Function

    Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IDocument.GetHashCode, IElement.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    ''' <summary>
    ''' These DOM calls, up to Write, return Nothing or do nothing here, whereas in a real DOM
    ''' GetElementById finds the element with that id, CreateElement builds a new element and Write
    ''' adds markup to the page.
    ''' </summary>
    Public Function CreateAttribute(ByVal name As String) As IAttribute Implements IDocument.CreateAttribute : End Function
    Public Function CreateElement(ByVal tagName As String) As IElement Implements IDocument.CreateElement : End Function
    Public Function GetElement(ByVal x As Integer, ByVal y As Integer) As IElement Implements IDocument.GetElement : End Function
    Public Function GetElementById(ByVal id As String) As IElement Implements IDocument.GetElementById : End Function
    Public Function GetElementsByTagName(ByVal id As String) As IElementCollection Implements IDocument.GetElementsByTagName, IElement.GetElementsByTagName : End Function
    Public Function InvokeScript(ByVal script As String) As String Implements IDocument.InvokeScript : End Function
    Public Sub Write(ByVal text As String) Implements IDocument.Write : End Sub
    Public ReadOnly Property Active As IElement Implements IDocument.Active
    Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
    Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
    Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
    Public Property BackColor As String Implements IDocument.BackColor
    Public Property Background As String Implements IDocument.Background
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

    Public Function AppendChild(ByVal child As IElement) As IElement Implements IElement.AppendChild : End Function
    Public Sub Blur() Implements IElement.Blur : End Sub
    Public Sub Focus() Implements IElement.Focus : End Sub
    Public Function GetAttribute(ByVal name As String) As String Implements IElement.GetAttribute : End Function
    Public Function HasAttribute(ByVal name As String) As Boolean Implements IElement.HasAttribute : End Function
    Public Sub ScrollIntoView(ByVal alignWithTop As Boolean) Implements IElement.ScrollIntoView : End Sub
    Public Sub SetAttribute(ByVal name As String, ByVal value As String) Implements IElement.SetAttribute : End Sub
    Public ReadOnly Property All As IElementCollection Implements IElement.All
    Public ReadOnly Property Children As IElementCollection Implements IElement.Children
    Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
    Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
    Public ReadOnly Property ContentStream As IO.Stream Implements IElement.ContentStream
    Public Property Disabled As Boolean Implements IElement.Disabled
    Public Property InnerHTML As String Implements IElement.InnerHTML
    Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
    Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
    Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
    Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
    Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
    Public Property OuterHTML As String Implements IElement.OuterHTML
    Public Property OuterText As String Implements IElement.OuterText
    Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
    Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
    Public Property ScrollTop As Integer Implements IElement.ScrollTop
    Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
    Public Property Style As String Implements IElement.Style
    Public Property TabIndex As Integer Implements IElement.TabIndex
    Public ReadOnly Property TagName As String Implements IElement.TagName

    Public Function AppendChild(ByVal child As INode) As INode Implements INode.AppendChild : End Function
    Public Sub AttachEventHandler(ByVal eventName As String, ByVal handler As [Delegate]) Implements INode.AttachEventHandler : End Sub
    Public Sub AttachEventHandler(ByVal eventName As String, ByVal handler As EventHandler) Implements INode.AttachEventHandler : End Sub
    Public Sub DetachEventHandler(ByVal eventName As String, ByVal handler As [Delegate]) Implements INode.DetachEventHandler : End Sub
    Public Sub DetachEventHandler(ByVal eventName As String, ByVal handler As EventHandler) Implements INode.DetachEventHandler : End Sub
    Public Sub FireEvent(ByVal eventName As String) Implements INode.FireEvent : End Sub
    Public Function InsertBefore(ByVal newChild As INode, ByVal refChild As INode) As INode Implements INode.InsertBefore : End Function
    Public Function RemoveChild(ByVal child As INode) As INode Implements INode.RemoveChild : End Function
    Public Function ReplaceChild(ByVal newChild As INode, ByVal oldChild As INode) As INode Implements INode.ReplaceChild : End Function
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
End Class
