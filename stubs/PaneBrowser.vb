' Stand-in for the document commands of Windows' WebBrowser. Mono's HtmlDocument.ExecCommand
' throws NotImplementedException, so the reader's panes use this WebBrowser, whose Document
' carries out "SelectAll" and "Copy" on the page's text and hands the rest to Mono's document.
Public Class PaneBrowser
    Inherits WebBrowser

    Private allSelected As Boolean

    Public Shadows ReadOnly Property Document() As PaneDocument
        Get
            If MyBase.Document Is Nothing Then Return Nothing
            Return New PaneDocument(Me)
        End Get
    End Property

    Protected Overrides Sub OnNavigating(ByVal e As WebBrowserNavigatingEventArgs)
        ' A new page starts with nothing selected.
        allSelected = False
        MyBase.OnNavigating(e)
        ' Mono's WebBrowser does not hand Cancel on to the page engine; stopping ends the load.
        If e.Cancel Then [Stop]()
    End Sub

    Public Class PaneDocument
        Private ReadOnly owner As PaneBrowser

        Public Sub New(ByVal paraowner As PaneBrowser)
            owner = paraowner
        End Sub

        Public ReadOnly Property Body() As HtmlElement
            Get
                Return CType(owner, WebBrowser).Document.Body
            End Get
        End Property

        ''' <summary>
        ''' "SelectAll" selects the page's text and "Copy" puts the selection on the Clipboard.
        ''' Nothing is drawn, so the selection is the whole page or nothing.
        ''' </summary>
        Public Sub ExecCommand(ByVal command As String, ByVal showUI As Boolean, ByVal value As Object)
            If command = "SelectAll" Then
                owner.allSelected = True
            ElseIf command = "Copy" AndAlso owner.allSelected AndAlso Body.InnerText <> "" Then
                Clipboard.SetText(Body.InnerText)
            End If
        End Sub
    End Class
End Class
