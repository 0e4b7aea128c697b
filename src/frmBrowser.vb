' Hosts a tabbed web browser window in which each tab page holds one CustomBrowser, and the page
' and browser are linked through their Tag properties so the toolbar handlers can reach the
' browser of the selected tab. On load the form lays out its controls, opens a first tab that
' searches for websearch, and fills the Bookmarks menu from bm_web. The menu shows at most five
' bookmark items, kept in mnuBookmark with their count in mnucntr. Any change to the bookmark list
' first removes those items with purgebmmenu and then rebuilds them with refreshbookmarks.
Option Explicit On
Imports System.Web
Public Class frmBrowser


    ''' <summary>
    ''' The animator is created after InitializeComponent, so it is given the fully built form, with
    ''' Slide and Right for the opening.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        animator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Right, 300)
    End Sub

    Private Sub pcbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcbClose.Click
        ' Direction is changed to Left just before Close, replacing the Right set in the
        ' constructor.
        animator.Direction = FormAnimator.AnimationDirection.Left
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds the bookmark items now on the menu, in five slots (0 to 4). mnucntr counts how many
    ''' are in use, so purgebmmenu removes exactly those.
    ''' </summary>
    Private mnuBookmark(4) As ToolStripMenuItem
    Private mnucntr As Integer

    Private bookmarkform As frmBookmarks
    Private animator As FormAnimator

    Private Sub frmBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Top = 0.1 * h
        Me.Left = 0
        Me.Width = w
        Me.Height = 0.9 * h

        ' Sizes are fixed fractions of h and w. For example, the tab control starts at 5% of w and
        ' spans 90% of it, which leaves equal side margins.
        TabControl1.Left = 0.05 * w
        TabControl1.Top = 0.13 * h
        TabControl1.Height = 0.7 * h
        TabControl1.Width = w * 0.9


        ' UrlEncode keeps spaces and symbols in websearch from breaking the query string.
        AddTab("http://www.delta-search.com?q=" & HttpUtility.UrlEncode(websearch), TabControl1) ' ADDS A NEW TAB
        cmdBack.Left = 0.05 * w
        cmdBack.Top = 0.03 * h
        ' Buttons are chained left to right, each at the previous Left plus its Width plus a 5
        ' pixel gap. t carries the running left edge.
        cmdForward.Left = cmdBack.Left + cmdBack.Width + 5
        Dim t As Integer = cmdForward.Left
        cmdForward.Top = 0.03 * h

        cmdRefresh.Left = t + cmdForward.Width + 5
        t = cmdRefresh.Left
        cmdRefresh.Top = 0.03 * h

        cmdStop.Left = t + cmdRefresh.Width + 5
        t = cmdStop.Left
        cmdStop.Top = 0.03 * h

        cmdAddtab.Left = t + cmdStop.Width + 5
        t = cmdAddtab.Left
        cmdAddtab.Top = 0.03 * h

        pcbSearch.Top = 0.03 * h
        pcbSearch.Left = t + cmdStop.Width + 5
        t = pcbSearch.Left
        txtSearch.Left = t + pcbSearch.Width + 5
        ' The search box takes the width left inside the tab control after the buttons and cmdGo,
        ' so it stretches with w.
        txtSearch.Width = TabControl1.Width - t - cmdGo.Width - 5
        txtSearch.Top = 0.03 * h
        cmdGo.Left = txtSearch.Left + txtSearch.Width + 10

        cmdGo.Top = 0.03 * h
        '/================================================
        bm_web = New BookmarkThing(My.Settings.InstallFolder)
        ' bm_web must exist before refreshbookmarks, which reads its count and entries.
        refreshbookmarks()
    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        Dim t_browser As CustomBrowser
        ' AddTab stores each tab's browser in the tab's Tag, so these buttons act only on the
        ' selected tab.
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)
        t_browser.GoBack()
    End Sub

    Private Sub cmdForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForward.Click
        Dim t_browser As CustomBrowser
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)
        t_browser.GoForward()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Dim t_browser As CustomBrowser
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)
        t_browser.Refresh()
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        Dim t_browser As CustomBrowser
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)
        t_browser.Stop()
    End Sub

    Private Sub cmdAddtab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddtab.Click
        AddTab("about:blank", TabControl1)
    End Sub

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        ' Encoding turns, for example, "a b&c" into "a+b%26c", so the text cannot add extra query
        ' parameters.
        Dim SearchText As String = HttpUtility.UrlEncode(txtSearch.Text)
        Dim t_browser As CustomBrowser
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)
        t_browser.Navigate("http://www.delta-search.com/?q=" & SearchText)
    End Sub


    ''' <summary>
    ''' Tab and browser point at each other through Tag. The browser is docked to fill the page, and
    ''' it navigates only after it has been placed.
    ''' </summary>
    Public Sub AddTab(ByRef URL As String, ByRef TabControl As TabControl)
        Dim browser As CustomBrowser
        Dim newTab As TabPage
        browser = New CustomBrowser
        newTab = New TabPage

        browser.Tag = newTab
        newTab.Tag = browser

        TabControl.TabPages.Add(newTab)
        newTab.Controls.Add(browser)
        browser.Dock = DockStyle.Fill

        browser.Navigate(URL)
        TabControl1.SelectTab(newTab)
    End Sub

    Private Sub refreshbookmarks()

        ' refreshes bookmark in the "Bookmarks" menu....
        '///////////////////////////////////
        Dim l, i As Integer

        ' reestablish all menu items.
        l = bm_web.totalcntr - 1
        ' Items list bookmarks from the highest index down. With totalcntr 7, l is 6, and the five
        ' items show bookinfo(6) down to bookinfo(2), labelled 1. to 5. With totalcntr 0 the loop
        ' does not run and mnucntr becomes 0.
        If bm_web.totalcntr <= 5 Then
            For i = 0 To l
                mnuBookmark(i) = New ToolStripMenuItem
                mnuBookmark(i).Text = (i + 1).ToString & "." & bm_web.bookinfo(l - i).name
                mnuBookmark(i).Tag = bm_web.bookinfo(l - i).url
                ' Every item shares one click handler, which reads the target URL back from the
                ' item's Tag.
                AddHandler mnuBookmark(i).Click, AddressOf Me.bookmarkmenuclickhandler
                mnuBookmarking.DropDownItems.Add(mnuBookmark(i))
            Next i
            mnucntr = bm_web.totalcntr
        Else
            For i = 0 To 4
                mnuBookmark(i) = New ToolStripMenuItem
                mnuBookmark(i).Text = (i + 1).ToString & "." & bm_web.bookinfo(l - i).name
                mnuBookmark(i).Tag = bm_web.bookinfo(l - i).url
                AddHandler mnuBookmark(i).Click, AddressOf Me.bookmarkmenuclickhandler
                mnuBookmarking.DropDownItems.Add(mnuBookmark(i))
            Next i
            mnucntr = 5
        End If
    End Sub

    Private Sub bookmarkmenuclickhandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim sendermenuitem As ToolStripMenuItem
        Dim sendersurl As String
        Dim t_browser As CustomBrowser


        ' IT HANDLES THE MENU ITEM WITH  EXECUTED REFFERENCE.
        sendermenuitem = CType(sender, ToolStripMenuItem)
        sendersurl = CType(sendermenuitem.Tag, String)

        ' The bookmark opens in the selected tab rather than in a new one.
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)
        t_browser.Navigate(sendersurl)

    End Sub


    Private Sub mnuBookmarkthispage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBookmarkthispage.Click
        ' BOOKMARKS THE OPENED PAGE WAST CLICKED.
        bookmarkthispage()
    End Sub

    Private Sub bookmarkthispage()
        Dim tname, turl As String
        Dim t_browser As CustomBrowser
        t_browser = CType(TabControl1.SelectedTab.Tag, CustomBrowser)

        turl = t_browser.page.cururl
        tname = t_browser.page.curname

        ' Removal runs before addBookmark and the refresh, while mnucntr still matches the items
        ' on the menu. Rebuilding without it would leave duplicate entries.
        purgebmmenu()
        bm_web.addBookmark(tname, turl)
        refreshbookmarks()
    End Sub

    Private Sub purgebmmenu()
        Dim i As Integer
        ' first remove items from menu.


        For i = 0 To mnucntr - 1
            mnuBookmarking.DropDownItems.Remove(mnuBookmark(i))
        Next
    End Sub

    Private Sub SeeAllBookmarksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeeAllBookmarksToolStripMenuItem.Click
        Dim t_browser As WebBrowser
        bookmarkform = New frmBookmarks(bm_web)

        bookmarkform.ShowDialog()
        bookmarkform.Dispose()
        ' bmrefer and bmdelete are read after the dialog closes to decide whether to open
        ' globalurl in the current tab or rebuild the menu. Both are then reset, so the next
        ' dialog starts clear.
        If bmrefer = True Then
            t_browser = CType(TabControl1.SelectedTab.Tag, WebBrowser)
            t_browser.Navigate(globalurl)
        End If
        If bmdelete = True Then
            purgebmmenu()
            refreshbookmarks()
        End If
        bmdelete = False
        bmrefer = False
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the search box reuses cmdGo's handler through PerformClick.
            cmdGo.PerformClick()
        End If
    End Sub

    Private Sub pcbClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pcbClose.MouseDown
        ' The close picture swaps its background for pressed, hover and normal states. Mouse up
        ' returns to the hover image because the pointer is still over it.
        pcbClose.BackgroundImage = My.Resources.rev_pause3
    End Sub

    Private Sub pcbClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcbClose.MouseEnter
        pcbClose.BackgroundImage = My.Resources.rev_pause2
    End Sub

    Private Sub pcbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcbClose.MouseLeave
        pcbClose.BackgroundImage = My.Resources.rev_pause1
    End Sub

    Private Sub pcbClose_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pcbClose.MouseUp
        pcbClose.BackgroundImage = My.Resources.rev_pause2
    End Sub


    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean

    Private currentForegroundWindow As IntPtr
End Class
