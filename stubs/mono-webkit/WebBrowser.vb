' Stand-in for the page engine behind Mono's WebBrowser control (Gecko is not on these machines).
' With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser loads this assembly ("mono-webkit") and creates
' Mono.WebKit.WebBrowser. It loads local pages and raises the load events that make WebBrowser
' fire Navigating, Navigated and DocumentCompleted; it draws nothing and fetches nothing from the
' network: an http(s) or about: address completes as an empty page at that address.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit
    Public Class WebBrowser
        Inherits BrowserEvents
        Implements INavigation

        Private history As New List(Of String)
        Private current As Integer = -1
        Private page As Page
        Private stopped As Boolean

        Public Overrides Function Load(ByVal handle As IntPtr, ByVal width As Integer, ByVal height As Integer) As Boolean
            Return True
        End Function

        Public Overrides ReadOnly Property Initialized As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property Window As IWindow
            Get
                ' Always Nothing here, so a caller gets no script window object, where a page
                ' engine gives the loaded page's window.
                Return Nothing
            End Get
        End Property

        ' No network here.
        Public Overrides Property Offline As Boolean
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Overrides ReadOnly Property Document As IDocument
            Get
                Return page
            End Get
        End Property

        Public Overrides ReadOnly Property Navigation As INavigation
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Turns an address into the URI the events carry: a file URL, an absolute path, a path
        ''' relative to the working directory or one with backslashes all become a file URL, with
        ''' any "#anchor" kept; other schemes stay as they are.
        ''' </summary>
        Public Shared Function ToUri(ByVal address As String) As String
            If address.Contains(":") AndAlso Not address.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then Return address
            Dim anchor As String = ""
            If address.Contains("#") Then
                anchor = address.Substring(address.IndexOf("#"))
                address = address.Substring(0, address.IndexOf("#"))
            End If
            If address.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then address = New Uri(address).LocalPath
            Return New Uri(Path.GetFullPath(address.Replace("\", "/"))).AbsoluteUri & anchor
        End Function

        ''' <summary>
        ''' Loads uri. The request is raised first; a handler that stops it (Mono's WebBrowser hands
        ''' a cancelled Navigating on as Stop) ends the load there.
        ''' </summary>
        Private Function Show(ByVal uri As String) As Boolean
            stopped = False
            Dim request As New LoadStartedEventArgs(uri, "")
            OnLoadStarted(request)
            If request.Cancel OrElse stopped Then Return False
            OnLoadCommited(New LoadCommitedEventArgs(uri))
            page = New Page(uri)
            OnProgressChanged(New ProgressChangedEventArgs(1, 1))
            OnLoadFinished(New LoadFinishedEventArgs(uri))
            Return True
        End Function

        Public Sub Go(ByVal url As String) Implements INavigation.Go
            Dim uri As String = ToUri(url)
            If Show(uri) Then
                If current < history.Count - 1 Then history.RemoveRange(current + 1, history.Count - current - 1)
                history.Add(uri)
                current = history.Count - 1
            End If
        End Sub

        Public Sub Go(ByVal url As String, ByVal flags As LoadFlags) Implements INavigation.Go
            Go(url)
        End Sub

        Public Sub Go(ByVal index As Integer, ByVal relative As Boolean) Implements INavigation.Go
            If relative Then index += current
            If index < 0 OrElse index >= history.Count Then Return
            If Show(history(index)) Then current = index
        End Sub

        Public Sub Go(ByVal index As Integer) Implements INavigation.Go
            Go(index, True)
        End Sub

        Public Function Back() As Boolean Implements INavigation.Back
            If Not CanGoBack Then Return False
            Go(-1, True)
            Return True
        End Function

        Public Function Forward() As Boolean Implements INavigation.Forward
            If Not CanGoForward Then Return False
            Go(1, True)
            Return True
        End Function

        Public Sub Reload() Implements INavigation.Reload
            Go(0, True)
        End Sub

        Public Sub Reload(ByVal [option] As ReloadOption) Implements INavigation.Reload
            Reload()
        End Sub

        Public Sub [Stop]() Implements INavigation.Stop
            ' Only sets a flag that Show checks right after raising the load request. Each load
            ' finishes inside the Go call, so a Stop that comes later has no effect, unlike an
            ' engine that halts a load still in progress.
            stopped = True
        End Sub

        Public Sub Home() Implements INavigation.Home
            Go("about:blank")
        End Sub

        Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
            Get
                Return current > 0
            End Get
        End Property

        Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
            Get
                Return current < history.Count - 1
            End Get
        End Property

        Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
            Get
                Return history.Count
            End Get
        End Property

        Public Overrides Sub Shutdown()
        End Sub
        Public Overrides Sub FocusIn(ByVal focus As FocusOption)
        End Sub
        Public Overrides Sub FocusOut()
        End Sub
        Public Overrides Sub Activate()
        End Sub
        Public Overrides Sub Deactivate()
        End Sub
        Public Overrides Sub Resize(ByVal width As Integer, ByVal height As Integer)
        End Sub
        Public Overrides Sub Render(ByVal data As Byte())
        End Sub
        ''' <summary>
        ''' All three Render overloads ignore the content they are given, so it never becomes the
        ''' Document, whereas an engine loads it as the page.
        ''' </summary>
        Public Overrides Sub Render(ByVal html As String)
        End Sub
        Public Overrides Sub Render(ByVal html As String, ByVal uri As String, ByVal contentType As String)
        End Sub
        ''' <summary>
        ''' Runs nothing, where an engine executes the script in the page.
        ''' </summary>
        Public Overrides Sub ExecuteScript(ByVal script As String)
        End Sub

    End Class

    ''' <summary>
    ''' A loaded page. It is the document and also its body and document element, whose text is
    ''' the page without its tags.
    ''' </summary>
    Public Class Page
        Implements IDocument, IElement

        Private ReadOnly html As String

        Public Sub New(ByVal uri As String)
            Url = uri
            Dim address As New Uri(uri)
            If address.IsFile AndAlso File.Exists(address.LocalPath) Then html = File.ReadAllText(address.LocalPath) Else html = ""
            Title = System.Net.WebUtility.HtmlDecode(Regex.Match(html, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1).Value.Trim())
        End Sub

        Public ReadOnly Property Url As String Implements IDocument.Url
        Public Property Title As String Implements IDocument.Title

        Public ReadOnly Property Body As IElement Implements IDocument.Body
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' The body's text: head, scripts, styles and tags left out, entities decoded and white
        ''' space folded.
        ''' </summary>
        Public Property InnerText As String Implements IElement.InnerText, IElement.OuterText
            Get
                ' Assigning InnerText or InnerHTML is ignored in this stub, while a DOM replaces
                ' the element's content with the value.
                Dim text As String = Regex.Replace(html, "<(head|script|style)[^>]*>.*?</\1>", " ", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                text = Regex.Replace(text, "<[^>]*>", " ")
                Return Regex.Replace(System.Net.WebUtility.HtmlDecode(text), "\s+", " ").Trim()
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Property InnerHTML As String Implements IElement.InnerHTML, IElement.OuterHTML
            Get
                Return html
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public ReadOnly Property TagName As String = "BODY" Implements IElement.TagName

        Public Event KeyDown As NodeEventHandler Implements INode.KeyDown
        Public Event KeyPress As NodeEventHandler Implements INode.KeyPress
        Public Event KeyUp As NodeEventHandler Implements INode.KeyUp
        Public Event Click As NodeEventHandler Implements INode.Click
        Public Event DoubleClick As NodeEventHandler Implements INode.DoubleClick
        Public Event MouseDown As NodeEventHandler Implements INode.MouseDown
        Public Event MouseEnter As NodeEventHandler Implements INode.MouseEnter
        Public Event MouseLeave As NodeEventHandler Implements INode.MouseLeave
        Public Event MouseMove As NodeEventHandler Implements INode.MouseMove
        Public Event MouseOver As NodeEventHandler Implements INode.MouseOver
        Public Event MouseUp As NodeEventHandler Implements INode.MouseUp
        Public Event OnFocus As NodeEventHandler Implements INode.OnFocus
        Public Event OnBlur As NodeEventHandler Implements INode.OnBlur
        Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped

        ' What the program does not use is left plain.
        Public ReadOnly Property Active As IElement Implements IDocument.Active
        Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
        Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
        Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
        Public Property Background As String Implements IDocument.Background
        Public Property BackColor As String Implements IDocument.BackColor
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
        Public ReadOnly Property All As IElementCollection Implements IElement.All
        Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
        Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
        Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
        Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
        Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
        Public Property ScrollTop As Integer Implements IElement.ScrollTop
        Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
        Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
        Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
        Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
        Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Public Property Style As String Implements IElement.Style
        Public Property TabIndex As Integer Implements IElement.TabIndex
        Public Property Disabled As Boolean Implements IElement.Disabled
        Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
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
        Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject

        ''' <summary>
        ''' CreateAttribute and CreateElement create nothing and return Nothing, unlike a DOM, which
        ''' returns the new node.
        ''' </summary>
        Public Function CreateAttribute(ByVal name As String) As IAttribute Implements IDocument.CreateAttribute
            Return Nothing
        End Function
        Public Function CreateElement(ByVal tagName As String) As IElement Implements IDocument.CreateElement
            Return Nothing
        End Function
        ''' <summary>
        ''' Always Nothing, even for an id the page contains, where a DOM returns the matching
        ''' element.
        ''' </summary>
        Public Function GetElementById(ByVal id As String) As IElement Implements IDocument.GetElementById
            Return Nothing
        End Function
        Public Function GetElement(ByVal x As Integer, ByVal y As Integer) As IElement Implements IDocument.GetElement
            Return Nothing
        End Function
        ''' <summary>
        ''' Gives Nothing rather than a collection, where a DOM returns a collection that is simply
        ''' empty when no tag matches.
        ''' </summary>
        Public Function GetElementsByTagName(ByVal id As String) As IElementCollection Implements IDocument.GetElementsByTagName, IElement.GetElementsByTagName
            Return Nothing
        End Function
        Public Sub Write(ByVal text As String) Implements IDocument.Write
        End Sub
        ''' <summary>
        ''' Runs no script and always returns an empty string.
        ''' </summary>
        Public Function InvokeScript(ByVal script As String) As String Implements IDocument.InvokeScript
            Return ""
        End Function
        ''' <summary>
        ''' This and the other child methods return a node without inserting, replacing or removing
        ''' anything, so the page's HTML and text stay as loaded, whereas a DOM changes its tree.
        ''' </summary>
        Public Function AppendChild(ByVal child As IElement) As IElement Implements IElement.AppendChild
            Return child
        End Function
        Public Sub Blur() Implements IElement.Blur
        End Sub
        Public Sub Focus() Implements IElement.Focus
        End Sub
        Public Function HasAttribute(ByVal name As String) As Boolean Implements IElement.HasAttribute
            Return False
        End Function
        ''' <summary>
        ''' Always an empty string, and SetAttribute stores nothing, where a DOM reads and writes
        ''' the element's attributes.
        ''' </summary>
        Public Function GetAttribute(ByVal name As String) As String Implements IElement.GetAttribute
            Return ""
        End Function
        Public Sub ScrollIntoView(ByVal alignWithTop As Boolean) Implements IElement.ScrollIntoView
        End Sub
        Public Sub SetAttribute(ByVal name As String, ByVal value As String) Implements IElement.SetAttribute
        End Sub
        Public Function InsertBefore(ByVal newChild As INode, ByVal refChild As INode) As INode Implements INode.InsertBefore
            Return newChild
        End Function
        Public Function ReplaceChild(ByVal newChild As INode, ByVal oldChild As INode) As INode Implements INode.ReplaceChild
            Return oldChild
        End Function
        Public Function RemoveChild(ByVal child As INode) As INode Implements INode.RemoveChild
            Return child
        End Function
        Public Function AppendChild(ByVal child As INode) As INode Implements INode.AppendChild
            Return child
        End Function
        Public Sub FireEvent(ByVal eventName As String) Implements INode.FireEvent
        End Sub
        Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode, IDocument.GetHashCode, IElement.GetHashCode
            Return MyBase.GetHashCode()
        End Function
        Public Overrides Function Equals(ByVal obj As Object) As Boolean Implements INode.Equals
            Return MyBase.Equals(obj)
        End Function
        Public Sub AttachEventHandler(ByVal eventName As String, ByVal handler As EventHandler) Implements INode.AttachEventHandler
        End Sub
        Public Sub DetachEventHandler(ByVal eventName As String, ByVal handler As EventHandler) Implements INode.DetachEventHandler
        End Sub
        Public Sub AttachEventHandler(ByVal eventName As String, ByVal handler As [Delegate]) Implements INode.AttachEventHandler
        End Sub
        Public Sub DetachEventHandler(ByVal eventName As String, ByVal handler As [Delegate]) Implements INode.DetachEventHandler
        End Sub
    End Class
End Namespace
