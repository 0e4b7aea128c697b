' A WebBrowser subclass that keeps the caption of its hosting tab, and a record of the current
' page name and url, in step with the loaded document. Both handlers expect Tag to hold the
' TabPage that contains the browser, and both shorten long titles the same way.
Imports System.Windows.Forms
Imports System.Collections.Generic
Public Class CustomBrowser
    Inherits WebBrowser

    Public Structure PageInfo
        Dim cururl As String
        Dim curname As String
    End Structure

    Public page As PageInfo

    Private urllist As New List(Of String)
    Dim isupdated As Boolean = False


    Private Sub DocCompleted() Handles MyBase.DocumentCompleted

        Dim tabPage As TabPage = Me.Tag
        ' A title longer than 10 characters is cut to its first 9 plus "...", so a 15-character
        ' title shows as 12 characters. page.curname stores this shortened text, not the full
        ' title.
        If DocumentTitle.Length > 10 Then
            tabPage.Text = DocumentTitle.Substring(0, 9) & "..."
            page.curname = tabPage.Text
            page.cururl = Url.ToString
        Else
            tabPage.Text = DocumentTitle
            page.curname = tabPage.Text
            page.cururl = Url.ToString
        End If
        Me.ScriptErrorsSuppressed = True
    End Sub


    Private Sub CustomBrowser_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DocumentTitleChanged

        ' Store the pointer to the tabpage
        Dim tabPage As TabPage = Me.Tag
        ' Document Title
        If DocumentTitle.Length > 10 Then
            tabPage.Text = DocumentTitle.Substring(0, 9) & "..."
            page.curname = tabPage.Text
            page.cururl = Url.ToString
        Else
            tabPage.Text = DocumentTitle
            page.curname = tabPage.Text
            page.cururl = Url.ToString
        End If
        Me.ScriptErrorsSuppressed = True
    End Sub
End Class
