' Displays one topic of a book in two browser panes, a presentation page (base path + "Pres.htm")
' and a description page (base path + "Desc.htm"), and offers index, history, bookmark, note,
' search, speech and update features around them. Most navigation goes through loadpage, or
' through goleft/goright, which read prevpage/nextpage from the topic's .xml file;
' wbPres_Navigating then records the new base path in curpage and refreshes history and notes.
' State shared with other forms (curpage, bookindex, bm_book, notes, notetag and flags such as
' bmrefer or notedelete) is read after their dialogs return. The constructor must run initval
' before initmenu. Search runs on a worker thread while the click handler pumps messages until it
' ends.
Imports System.Threading
Imports System.IO
Imports System.Media
Imports System.Xml

Public Class frmReader
   ''' <summary>
   ''' unitno, chapno and topicno are zero-based indexes into bookindex's tables. cururl is the
   ''' topic base path without a file suffix.
   ''' </summary>
   Public Structure PageId
      Public unitno As Integer
      Public chapno As Integer
      Public topicno As Integer
      Public cururl As String
   End Structure

   ''' <summary>
   ''' Nested holders that mirror the index tree: mnuUnit(i) is unit i, mnuChap(i).mnu_1(j) is
   ''' chapter j of unit i, and mnuTopic(i).mnu_2(j).mnu_1(k) is topic k of that chapter.
   ''' </summary>
   Public Structure mnu1
      Public mnuPage As ToolStripMenuItem
   End Structure
   Public Structure mnu2
      Public mnu_1() As mnu1
   End Structure
   Public Structure mnu3
      Public mnu_2() As mnu2
   End Structure

   ''' <summary>
   ''' searchurl is a topic base path joined with backslashes, the same form indexmenuclickhandler
   ''' builds, so loadpage can append the file suffixes; searchname joins the unit, chapter and
   ''' topic names with spaces.
   ''' </summary>
   Public Structure searchresults
      Public searchurl As String
      Public searchname As String
   End Structure

   ''' <summary>
   ''' Ten fixed history slots, with slot 0 the newest; each Tag holds a topic base path once
   ''' filled. mnuBookmark holds at most five bookmark items.
   ''' </summary>
   Private mnuHistory(9) As ToolStripMenuItem
   Private mnuBookmark(4) As ToolStripMenuItem
   ''' <summary>
   ''' One menu item per note, at the same index as notes.note; allnotescntr is the highest index in
   ''' use, not a count, so it is -1 when a book has no notes.
   ''' </summary>
   Private mnuAllnotes() As ToolStripMenuItem
   Private allnotescntr As Integer
   Private bookmarkform As frmBookmarks
   Private historycntr As Integer
   ''' <summary>
   ''' Number of bookmark items currently added to mnuBookmarking, so purgebmmenu removes exactly
   ''' those.
   ''' </summary>
   Private mnucntr As Integer
   Private speakform As frmSpeak
   Private testform As frmTest
   Private notesform As frmNotes
   Private notelistform As frmNotelist

   ''' <summary>
   ''' True while a frmSpeak is embedded in pnlSpeak; closespeaker clears it, and page changes close
   ''' the speaker only while it is set.
   ''' </summary>
   Private speakflag As Boolean = False
   ''' <summary>
   ''' Set by either update check when the download fails; mnuCheckupdate_Click reads it afterwards
   ''' to report the failure.
   ''' </summary>
   Private updateerror As Boolean = False

   ''' <summary>
   ''' results grows by one slot per hit; resultctr is the hit count and curctr the index of the
   ''' result on screen, -1 before any search.
   ''' </summary>
   Private results() As searchresults
   Private resultctr As Integer = 0
   Private curctr As Integer = -1
   Private tsearch As Thread
   Private tstop As Thread
   Public mnuUnit() As mnu1
   Public mnuChap() As mnu2
   Public mnuTopic() As mnu3
   ''' <summary>
   ''' Page that was open when the first result was loaded; cmdEndsearch_Click returns to its
   ''' cururl.
   ''' </summary>
   Private b4search As PageId

   ''' <summary>
   ''' WithEvents lets the KeyDown handlers follow each new body, which the DocumentCompleted
   ''' handlers assign after every load.
   ''' </summary>
   Private WithEvents presbody As HtmlElement
   Private WithEvents descbody As HtmlElement

#Region "Event Handlers"
   Private Sub mnuBmrkthispage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBmrkthispage.Click
      bookmarkthispage()
   End Sub

   Private Sub presbody_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs) Handles presbody.KeyDown
      ' Keys pressed inside the page don't reach the form's KeyDown, so the document body is hooked
      ' as well.
      If (e.KeyPressedCode = Keys.Left) Then
         ' curpage.cururl is the base path without suffix; goleft appends ".xml" to it.
         goleft(curpage.cururl)
      ElseIf (e.KeyPressedCode = Keys.Right) Then
         goright(curpage.cururl)
      End If
   End Sub

   Private Sub wbDesc_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbDesc.DocumentCompleted
      ' Each loaded document has a new body, so the reference is replaced here to keep arrow keys
      ' working inside the description pane.
      descbody = wbDesc.Document.Body
   End Sub

   Private Sub descbody_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs) Handles descbody.KeyDown
      If (e.KeyPressedCode = Keys.Left) Then
         goleft(curpage.cururl)
      ElseIf (e.KeyPressedCode = Keys.Right) Then
         goright(curpage.cururl)
      End If
   End Sub

   Private Sub frmReader_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      ' savelastpage reads curpage.cururl, so it has to run before curpage is reset.
      bm_book = Nothing
      bookindex = Nothing
      notetag = Nothing
      savelastpage()
      curpage = Nothing
      save_settings()
      ' Closing the reader brings the catalog form back.
      frmCatalog.Show()
   End Sub

   Private Sub frmReader_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      If e.KeyCode = Keys.Left Then
         goleft(curpage.cururl)
      ElseIf e.KeyCode = Keys.Right Then
         goright(curpage.cururl)
      End If
   End Sub

   Private Sub wbPres_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbPres.DocumentCompleted
      presbody = wbPres.Document.Body
   End Sub

   Private Sub wbPres_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wbPres.GotFocus
      ' The two flags are always set opposite, recording which pane had focus last.
      presfocus = 1
      descfocus = 0
   End Sub

   Private Sub wbPres_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbPres.Navigating
      Dim tmpip As String

      ' Any URL containing "http" is let through without touching curpage, history or notes.
      If (e.Url.ToString.Contains("http")) Then
         Return
      End If

      If speakflag = True Then
         ' The speaker is closed before the page changes.
         speakform.closeit()
      End If

      'check if its a hyperlink
      If (e.Url.ToString.Contains("#")) Then
         ' loadpage sends an anchor URL to the description pane only, so this presentation
         ' navigation is cancelled.
         loadpage(e.Url.ToString)
         e.Cancel = True
      Else
         tmpip = e.Url.ToString

         tmpip = tmpip.Substring(0, tmpip.Length - 8)

         ' Loading the page already shown adds no duplicate history entry and leaves notes as they
         ' are.
         If StrComp(curpage.cururl, tmpip) <> 0 Then
            updatecurpage(tmpip)
            updatetext(tmpip)
            updatehistory(tmpip)
            updatenotes(tmpip)

            ' The description pane follows the presentation pane to the same topic, including
            ' after links clicked inside wbPres.
            tmpip = tmpip + "Desc.htm"
            wbDesc.Navigate(tmpip)
         End If
      End If

   End Sub

   Private Sub mnuSeebm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeebm.Click
      ' The dialog sets the shared flags read below: bmrefer asks for a jump to globalurl,
      ' bmdelete asks for the menu to be rebuilt, and nobm asks for the current page to be
      ' bookmarked.
      bookmarkform = New frmBookmarks(bm_book)
      bookmarkform.ShowDialog()
      bookmarkform.Dispose()

      If bmrefer Then
         loadpage(globalurl)
      End If

      If bmdelete Then
         purgebmmenu()
         refreshbookmarks()
      End If

      If nobm = True Then
         bookmarkthispage()
      End If

      ' All three flags are cleared so the next opening of the dialog starts clean.
      nobm = False
      bmdelete = False
      bmrefer = False
   End Sub

   Private Sub mnuSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpeak.Click
      invokespeaker()
   End Sub

   ''' <summary>
   ''' Focuses the description pane and sends Ctrl+F followed by a space and the search text, so the
   ''' browser's find box opens holding that text; DoEvents lets the focus change happen before the
   ''' keys are sent.
   ''' </summary>
   Public Sub searchpos()
      wbDesc.Select()

      Application.DoEvents()

      SendKeys.Send("^f " & searchtext)
   End Sub

   Private Sub cmdStopsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopsearch.Click
      ' stopsearch runs on its own thread and Join waits until its abort request is made, so the
      ' stop button is hidden only afterwards.
      tstop = New Thread(AddressOf stopsearch)

      tstop.Start()
      tstop.Join()
      cmdStopsearch.Visible = False
   End Sub

   Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
      ' search() reads and writes form fields, and its Invoke at the end needs this thread to keep
      ' pumping messages, which the loop below does.
      tsearch = New Thread(AddressOf search)

      tsearch.Start()
      cmdStopsearch.Visible = True
      ' Waits for search() to return or be stopped, letting the form (and its stop button) work
      ' meanwhile, so resultctr and results are final below.
      Do While Not tsearch.Join(50)
         Application.DoEvents()
      Loop

      If resultctr > 0 Then
         ' A stopped search leaves curctr as it was; its results start at the first too.
         curctr = 0
         cmdEndsearch.Visible = True
         cmdNextresult.Visible = True
         cmdPrevresult.Visible = True
         cmdWebSearch.Visible = True

         ' The current page is saved before the first result is loaded, so Endsearch can go back
         ' to it.
         b4search.cururl = curpage.cururl
         b4search.unitno = curpage.unitno
         b4search.chapno = curpage.chapno
         b4search.topicno = curpage.topicno
         loadpage(results(curctr).searchurl)
         wbDesc.Select()

         Application.DoEvents()
         ' The find box opens with the search text so the browser can highlight the hit in the
         ' description.
         SendKeys.Send("^f" & searchtext)
      End If

      ' This text is set by search() only when there were no hits, which is when the web-result
      ' button is offered.
      If StrComp(lblInfo.Text, "No results found") = 0 Then
         cmdWebresult.Visible = True
      End If
   End Sub

   Private Sub cmdPrevresult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevresult.Click
      ' curctr stays within 0 to resultctr - 1; at either end a message is shown instead of
      ' moving.
      If curctr <> 0 Then
         curctr = curctr - 1
         loadpage(results(curctr).searchurl)
         lblInfo.Text = "Showing " & (curctr + 1).ToString & " of " & resultctr.ToString
         wbDesc.Select()

         Application.DoEvents()
         SendKeys.Send("^f" & searchtext)
      Else
         MsgBox("Reached Beginning of Results")
      End If
   End Sub

   Private Sub cmdNextresult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextresult.Click
      ' With 3 results, the last index is 2, so Next stops there and shows the end message.
      If curctr <> resultctr - 1 Then
         curctr = curctr + 1
         loadpage(results(curctr).searchurl)
         lblInfo.Text = "Showing " & (curctr + 1).ToString & " of " & resultctr.ToString
         wbDesc.Select()

         Application.DoEvents()
         SendKeys.Send("^f" & searchtext)
      Else
         MsgBox("Reached End of Results")
      End If
   End Sub

   Private Sub cmdEndsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEndsearch.Click
      ' Returns to the page saved before the first result and hides the result controls; results
      ' and curctr stay as they are until the next search.
      loadpage(b4search.cururl)
      cmdPrevresult.Visible = False
      cmdNextresult.Visible = False
      cmdEndsearch.Visible = False
      cmdWebSearch.Visible = False
      txtSearch.Text = ""
      lblInfo.Text = ""
   End Sub

   Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
      txtSearch.Focus()
   End Sub

   Private Sub cmdTbsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbsearch.Click
      txtSearch.Focus()
   End Sub

   Private Sub cmdTbspeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbspeak.Click
      invokespeaker()
   End Sub

   Private Sub cmdTbwebsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbwebsearch.Click
      Dim browserform As New frmBrowser

      browserform.ShowDialog()
   End Sub

   Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown

      If e.KeyCode = Keys.Enter Then
         ' Enter acts as a click on Search, so it runs the whole threaded search with its wait
         ' loop.
         cmdSearch.PerformClick()
      End If
   End Sub

   Private Sub cmdWebSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWebSearch.Click
      ' websearch is the shared query string: the book name, a space, then the typed text.
      websearch = curbook + " " + txtSearch.Text

      cmdTbwebsearch.PerformClick()
   End Sub

   Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
      launchabout()
   End Sub

   Private Sub mnuNextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNextpage.Click
      goright(curpage.cururl)
   End Sub

   Private Sub mnuPrevpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevpage.Click
      goleft(curpage.cururl)
   End Sub

   Private Sub mnuWebsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebsearch.Click
      cmdTbwebsearch.PerformClick()
   End Sub

   Private Sub cmdTbbm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbbm.Click
      mnuSeebm.PerformClick()
   End Sub

   Private Sub cmdTbexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbexit.Click
      Me.Close()
   End Sub

   Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
      ' Any error raised while opening manual.pdf jumps to the message; Return skips the message
      ' when opening succeeds.
      On Error GoTo L0

      DesktopOpener.Start(My.Settings.InstallFolder & "manual.pdf")
      Return

L0:
      MsgBox("Please install a pdf reader and retry")
   End Sub

   Private Sub cmdTbabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbabout.Click
      mnuAbout.PerformClick()
   End Sub

   Private Sub cmdTbhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbhelp.Click
      mnuHelp.PerformClick()
   End Sub

   ''' <summary>
   ''' Downloads newversion.txt from the update address into the book folder and compares its text
   ''' with the local version.txt; any difference at all is reported as a new version. On download
   ''' failure only updateerror is set, and the caller shows the message. Unlike checkupdate, this
   ''' also confirms when the versions match.
   ''' </summary>
   Public Sub checkupdate_manual()
      Dim putstring As String
      Dim getstring As String
      Dim file_path, file_path1 As String
      Dim iserror As Boolean

      file_path = curbookurl & "newversion.txt"
      getstring = My.Settings.UpdateAddress & "newversion.txt"
      iserror = False
      updateerror = False
      Try
         ' Overwrites a newversion.txt left over from an earlier run.
         My.Computer.Network.DownloadFile(getstring, file_path, "", "", False, 100000, True)
      Catch ex As Exception
         iserror = True
         updateerror = True
      End Try

      If iserror = False Then
         putstring = My.Computer.FileSystem.ReadAllText(file_path)

         file_path1 = curbookurl & "version.txt"
         getstring = My.Computer.FileSystem.ReadAllText(file_path1)

         'Send msg on update
         If StrComp(putstring, getstring) <> 0 Then
            Dim bval As MsgBoxResult

            bval = MsgBox("A new version for this book is available, Would you like to download it?", MsgBoxStyle.YesNo)
            If bval = MsgBoxResult.Yes Then
               DesktopOpener.Start(My.Settings.UpdateAddress & "download.php")
               DesktopOpener.Start("http://www.softpedia.com/dyn-search.php?search_term=zalnovel")
            End If
         Else
            MsgBox("You are running the latest version of the s/w", MsgBoxStyle.Information)
         End If

         ' The downloaded copy is removed, so newversion.txt exists only while a check runs.
         My.Computer.FileSystem.DeleteFile(file_path)
      End If

   End Sub


   ''' <summary>
   ''' Same check as checkupdate_manual but silent when the versions match or the download fails; it
   ''' runs automatically at load when updatetracker is set.
   ''' </summary>
   Public Sub checkupdate()
      Dim putstring As String
      Dim getstring As String
      Dim file_path, file_path1 As String
      Dim iserror As Boolean

      file_path = curbookurl & "newversion.txt"
      getstring = My.Settings.UpdateAddress & "newversion.txt"
      iserror = False
      updateerror = False
      Try
         My.Computer.Network.DownloadFile(getstring, file_path, "", "", False, 100000, True)
      Catch ex As Exception
         iserror = True
         updateerror = True
      End Try

      If iserror = False Then
         putstring = My.Computer.FileSystem.ReadAllText(file_path)

         file_path1 = curbookurl & "version.txt"
         getstring = My.Computer.FileSystem.ReadAllText(file_path1)

         'Send msg on update
         If StrComp(putstring, getstring) <> 0 Then
            Dim bval As MsgBoxResult

            bval = MsgBox("A new version for this book is available, Would you like to download it?", MsgBoxStyle.YesNo)
            If bval = MsgBoxResult.Yes Then
               DesktopOpener.Start(My.Settings.UpdateAddress & "download.php")
               DesktopOpener.Start("http://www.softpedia.com/dyn-search.php?search_term=zalnovel")
            End If
         End If

         My.Computer.FileSystem.DeleteFile(file_path)
      End If
   End Sub

#End Region

#Region "Methods"
   ''' <summary>
   ''' bookindex, bm_book and notes must exist before initmenu, refreshbookmarks and updatenotes
   ''' read them, so this runs first in New.
   ''' </summary>
   Private Sub initval()
      ' Counters start at zero for each new reader form.
      historycntr = 0
      allnotescntr = 0

      bookindex = New FileThing(curbookurl)

      bm_book = New BookmarkThing(curbookurl)
      notes = New NotesThing(curbookurl)

      ' With no notes this gives an empty array and allnotescntr = -1, so initmenu's note loop
      ' adds nothing.
      ReDim mnuAllnotes(notes.totalcntr - 1)
      allnotescntr = notes.totalcntr - 1

      'set form text
      Me.Text = "Zalnovel : " & curbook

      'off web search result option
      cmdWebresult.Visible = False

      'Set books bookmarks
      refreshbookmarks()

      'Set up settings
      load_settings()
   End Sub

   ''' <summary>
   ''' Places every panel as a fraction of the primary screen size. On 1920x1080, for example,
   ''' pnlPres is 0.7*1080 = 756 high and 0.47*1920 = 902.4, so 902 wide; the presentation pane
   ''' takes roughly 2% to 49% of the width, the description pane 52% to 95%, and the side toolbar
   ''' starts at 96%.
   ''' </summary>
   Private Sub initpositions()
      w = Screen.PrimaryScreen.Bounds.Width
      h = Screen.PrimaryScreen.Bounds.Height


      'Set Panes in place
      pnlPres.Height = 0.7 * h
      pnlPres.Width = 0.47 * w
      pnlPres.Top = 0.19 * h
      pnlPres.Left = 0.02 * w

      pbPresborder.Height = 0.75 * h
      pbPresborder.Width = 0.49 * w
      pbPresborder.Top = 0.16 * h
      pbPresborder.Left = 0.01 * w

      'Slide view
      lblSlideview.Left = 0.02 * w
      lblSlideview.Top = 0.16 * h

      pnlDesc.Height = 0.7 * h
      pnlDesc.Width = 0.43 * w
      pnlDesc.Top = 0.19 * h
      pnlDesc.Left = 0.52 * w

      pcbLogo.Height = 0.13 * h
      pcbLogo.Width = 0.25 * w
      pcbLogo.Top = 0.03 * h
      pcbLogo.Left = 0.7 * w

      pbDescborder.Height = 0.75 * h
      pbDescborder.Width = 0.45 * w
      pbDescborder.Top = 0.16 * h
      pbDescborder.Left = 0.51 * w

      'Detailed view
      lblDetailedview.Left = 0.52 * w
      lblDetailedview.Top = 0.16 * h

      pnlSidetb.Left = 0.96 * w
      pnlSidetb.Width = 0.04 * w
      ' Fits nine square buttons, each as tall as the bar is wide, plus 80 pixels for the eight
      ' 10-pixel gaps and the heading label. At 1920 wide the bar is 77, so 693 + 80 + the label
      ' height.
      pnlSidetb.Height = (pnlSidetb.Width * 9) + 80 + lblQuickaccess.Height
      lblQuickaccess.Top = 0
      lblQuickaccess.Left = 0

      cmdTbwebsearch.Width = pnlSidetb.Width
      cmdTbwebsearch.Height = pnlSidetb.Width
      ' Each button sits 10 pixels below the one before it, starting right under the label.
      cmdTbwebsearch.Top = lblQuickaccess.Top + lblQuickaccess.Height
      cmdTbwebsearch.Left = 0

      cmdTbbm.Width = pnlSidetb.Width
      cmdTbbm.Height = pnlSidetb.Width
      cmdTbbm.Top = cmdTbwebsearch.Top + cmdTbwebsearch.Height + 10
      cmdTbbm.Left = 0

      cmdTbspeak.Width = pnlSidetb.Width
      cmdTbspeak.Height = pnlSidetb.Width
      cmdTbspeak.Top = cmdTbbm.Top + cmdTbbm.Height + 10
      cmdTbspeak.Left = 0

      cmdTbtest.Width = pnlSidetb.Width
      cmdTbtest.Height = pnlSidetb.Width
      cmdTbtest.Top = cmdTbspeak.Top + cmdTbspeak.Height + 10
      cmdTbtest.Left = 0

      cmdTbnotes.Width = pnlSidetb.Width
      cmdTbnotes.Height = pnlSidetb.Width
      cmdTbnotes.Top = cmdTbtest.Top + cmdTbtest.Height + 10
      cmdTbnotes.Left = 0

      cmdTbsearch.Height = pnlSidetb.Width
      cmdTbsearch.Width = pnlSidetb.Width
      cmdTbsearch.Top = cmdTbnotes.Top + cmdTbnotes.Height + 10
      cmdTbsearch.Left = 0

      cmdTbhelp.Height = pnlSidetb.Width
      cmdTbhelp.Width = pnlSidetb.Width
      cmdTbhelp.Top = cmdTbsearch.Top + cmdTbhelp.Height + 10
      cmdTbhelp.Left = 0

      cmdTbabout.Height = pnlSidetb.Width
      cmdTbabout.Width = pnlSidetb.Width
      cmdTbabout.Top = cmdTbhelp.Top + cmdTbabout.Height + 10
      cmdTbabout.Left = 0

      cmdTbexit.Height = pnlSidetb.Width
      cmdTbexit.Width = pnlSidetb.Width
      cmdTbexit.Top = cmdTbabout.Top + cmdTbexit.Height + 10
      cmdTbexit.Left = 0

      pnlSpeak.Height = 0.15 * h
      pnlSpeak.Width = 0.4 * w
      pnlSpeak.Top = 0.03 * h
      pnlSpeak.Left = 0.55 * w
      pnlSpeak.Visible = False

   End Sub

   ''' <summary>
   ''' Builds the index menu from bookindex: units are numbered from 0, chapters and topics from 1.
   ''' Only topic items get a click handler, and each carries a PageId Tag with its three indexes.
   ''' It also adds hidden note items and the ten history placeholders.
   ''' </summary>
   Private Sub initmenu()
      Dim i, j As Integer
      Dim unitno As Integer = 0
      Dim m As PageId
      Dim chapno, topicno, ctr As Integer

      ReDim mnuUnit(bookindex.unitcntr - 1)
      ' Outer arrays have one entry per unit; each unit's inner arrays are sized to its chapter
      ' count in the loop below.
      ReDim mnuChap(bookindex.unitcntr - 1)
      ReDim mnuTopic(bookindex.unitcntr - 1)
      'Units
      For i = 0 To bookindex.unitcntr - 1
         mnuUnit(i).mnuPage = New ToolStripMenuItem(i.ToString & ". " & bookindex.unitinfo(i).pagename)
         mnuIndex.DropDownItems.Add(mnuUnit(i).mnuPage)
      Next

      'Chapters
      For i = 0 To bookindex.unitcntr - 1
         ReDim mnuChap(i).mnu_1(bookindex.chaptercntr(i) - 1)
         ReDim mnuTopic(i).mnu_2(bookindex.chaptercntr(i) - 1)
         For j = 0 To bookindex.chaptercntr(i) - 1
            With mnuChap(i).mnu_1(j)
               .mnuPage = New ToolStripMenuItem((j + 1).ToString & ". " & bookindex.chapinfo(i).pageinfo(j).pagename)
               mnuUnit(i).mnuPage.DropDownItems.Add(mnuChap(i).mnu_1(j).mnuPage)
            End With
         Next
      Next

      'Topics
      For unitno = 0 To bookindex.unitcntr - 1
         For chapno = 0 To bookindex.chaptercntr(unitno) - 1
            ReDim mnuTopic(unitno).mnu_2(chapno).mnu_1(bookindex.topiccntr(unitno, chapno) - 1)
            For topicno = 0 To bookindex.topiccntr(unitno, chapno) - 1
               ' m is reused for every topic, but assigning the structure to Tag stores a boxed
               ' copy, so each item keeps its own indexes.
               m.unitno = unitno
               m.chapno = chapno
               m.topicno = topicno
               With mnuTopic(unitno).mnu_2(chapno).mnu_1(topicno)
                  .mnuPage = New ToolStripMenuItem((topicno + 1).ToString & ". " & bookindex.topicinfo(unitno).page2d(chapno).pageinfo(topicno).pagename)
                  mnuChap(unitno).mnu_1(chapno).mnuPage.DropDownItems.Add(mnuTopic(unitno).mnu_2(chapno).mnu_1(topicno).mnuPage)
                  AddHandler mnuTopic(unitno).mnu_2(chapno).mnu_1(topicno).mnuPage.Click, AddressOf indexmenuclickhandler
                  mnuTopic(unitno).mnu_2(chapno).mnu_1(topicno).mnuPage.Tag = m
               End With
            Next

         Next
      Next

      'Notes
      For i = 0 To allnotescntr
         ' Note items start hidden; updatenotes shows only the notes that belong to the page on
         ' screen.
         mnuAllnotes(i) = New ToolStripMenuItem

         mnuAllnotes(i).Text = notes.note(i).name
         notetag.nurl = notes.note(i).noteurl
         notetag.name = notes.note(i).name
         mnuAllnotes(i).Tag = notetag
         mnuAllnotes(i).Visible = False
         mnuNotes.DropDown.Items.Add(mnuAllnotes(i))
         AddHandler mnuAllnotes(i).Click, AddressOf notesclickhandler
      Next

      'History
      For ctr = 0 To 9
         ' Placeholders have no Tag, which historymenuclickhandler checks before loading anything.
         mnuHistory(ctr) = New ToolStripMenuItem("----------------")
         mnuHistoryHeading.DropDownItems.Add(mnuHistory(ctr))
         AddHandler mnuHistory(ctr).Click, AddressOf historymenuclickhandler
      Next

   End Sub

   Public Sub notesclickhandler(ByVal sender As Object, ByVal e As EventArgs)
      Dim clicked As Notetaginfo

      ' The Tag holds the note's url and name, which the note editor receives together with the
      ' book folder.
      clicked = CType(CType(sender, ToolStripMenuItem).Tag, Notetaginfo)
      notesform = New frmNotes(clicked.nurl, clicked.name, curbookurl)
      AddHandler notesform.FormClosed, AddressOf notesformclosed
      notesform.Show()

      'Wait for save
      If notesform.IsDisposed = True Then
         MsgBox("form is closed now")
      End If
   End Sub

   ''' <summary>
   ''' Runs when a note editor closes. If it saved a new note (shared notesave), that note is taken
   ''' as the last in notes, e.g. index 2 of 3, and one visible item is appended with the menu
   ''' turned gold. Otherwise visibility is recomputed for the current page. notesave is then
   ''' cleared.
   ''' </summary>
   Public Sub notesformclosed()

      If notesave = True Then
         Dim i As Integer

         i = notes.totalcntr - 1

         ReDim Preserve mnuAllnotes(i)
         allnotescntr = i
         mnuAllnotes(i) = New ToolStripMenuItem

         mnuAllnotes(i).Text = notes.note(i).name
         notetag.name = notes.note(i).name
         notetag.nurl = notes.note(i).noteurl
         mnuAllnotes(i).Tag = notetag
         AddHandler mnuAllnotes(i).Click, AddressOf notesclickhandler
         mnuNotes.DropDown.Items.Add(mnuAllnotes(notes.totalcntr - 1))
         mnuNotes.BackColor = Color.Gold
      Else
         updatenotes(curpage.cururl)
      End If

      notesave = False
   End Sub

   Public Sub indexmenuclickhandler(ByVal sender As Object, ByVal e As EventArgs)
      Dim page As PageId
      Dim ch, tp, un As String

      ' The Tag is the PageId stored by initmenu, indexing the unit, chapter and topic tables.
      page = CType(CType(sender, ToolStripMenuItem).Tag, PageId)

      un = bookindex.unitinfo(page.unitno).pageurl
      ch = bookindex.chapinfo(page.unitno).pageinfo(page.chapno).pageurl
      tp = bookindex.topicinfo(page.unitno).page2d(page.chapno).pageinfo(page.topicno).pageurl

      ' bookindex.base and the three path parts are joined without a file suffix; loadpage adds the
      ' suffixes.
      loadpage(bookindex.base & un & "\" & ch & "\" & tp)
   End Sub

   Public Sub historymenuclickhandler(ByVal sender As Object, ByVal e As EventArgs)
      Dim tmp As String

      tmp = CType(sender, ToolStripMenuItem).Tag

      ' An entry not filled yet has no Tag.
      If tmp <> "" Then loadpage(tmp)
   End Sub

   Public Sub bookmarkmenuclickhandler(ByVal sender As Object, ByVal e As EventArgs)
      Dim tmp As String

      ' The Tag holds the bookmark's stored url, set by refreshbookmarks.
      tmp = CType(sender, ToolStripMenuItem).Tag

      loadpage(tmp)
   End Sub

   Private Sub launchabout()
      Dim oform As System.Windows.Forms.Form
      oform = New frmAbout
      oform.ShowDialog()

   End Sub

   ''' <summary>
   ''' pageurl is a topic base path, or a URL with "#". An anchor URL goes to the description pane
   ''' alone; otherwise both panes load their suffixed files, e.g. "...\t1" becomes "...\t1Pres.htm"
   ''' and "...\t1Desc.htm". curpage is updated later by wbPres_Navigating, not here.
   ''' </summary>
   Public Sub loadpage(ByVal pageurl As String)
      Dim tmp As String

      'check if its a hyperlink
      If (pageurl.Contains("#")) Then

         wbDesc.Navigate(pageurl)
      Else

         tmp = pageurl & "Pres.htm"

         wbPres.Navigate(tmp)

         tmp = pageurl & "Desc.htm"

         wbDesc.Navigate(tmp)
      End If

   End Sub

   Private Sub updatecurpage(ByVal tmpurl As String)
      curpage.cururl = tmpurl
   End Sub

   ''' <summary>
   ''' Reads the topic's .xml and takes prevpage from its "document" element; if several exist, the
   ''' last one wins. A missing element or attribute gives Nothing, which compares equal to "", so
   ''' on the first page nothing happens.
   ''' </summary>
   Private Sub goleft(ByVal tmpip As String)
      Dim prevval As String

      tmpip = tmpip & ".xml"
      Using reader As XmlReader = XmlReader.Create(tmpip)

         Do While (reader.Read())
            If (reader.IsStartElement()) Then
               If (reader.Name = "document") Then
                  prevval = reader("prevpage")
               End If
            End If

         Loop
      End Using

      If prevval <> "" Then
         ' The presentation navigation raises wbPres_Navigating, which updates curpage, history
         ' and notes.
         wbPres.Navigate(prevval & "Pres.htm")
         wbDesc.Navigate(prevval & "Desc.htm")
      End If

   End Sub

   ''' <summary>
   ''' Mirror of goleft using the nextpage attribute; on the last page nothing happens.
   ''' </summary>
   Private Sub goright(ByVal tmpip As String)
      Dim nextval As String

      tmpip = tmpip & ".xml"
      Using reader As XmlReader = XmlReader.Create(tmpip)

         Do While (reader.Read())
            If (reader.IsStartElement()) Then
               If reader.Name = "document" Then
                  nextval = reader("nextpage")
               End If
            End If

         Loop
      End Using

      If nextval <> "" Then
         wbPres.Navigate(nextval & "Pres.htm")
         wbDesc.Navigate(nextval & "Desc.htm")
      End If

   End Sub

   Private Sub updatetext(ByVal tmpip As String)

   End Sub

   ''' <summary>
   ''' Shows the note items whose topicurl equals tmpip exactly and hides the rest. nc keeps the
   ''' gold colour once any match is found, so with notes [match, no match] the menu stays gold, and
   ''' with [no match, match] it turns default and then gold. Gold therefore means at least one note
   ''' matches.
   ''' </summary>
   Private Sub updatenotes(ByVal tmpip As String)
      Dim i As Integer
      Dim nc As Boolean

      nc = False

      If notes.totalcntr <> 0 Then
         For i = 0 To notes.totalcntr - 1
            If StrComp(notes.note(i).topicurl, tmpip) = 0 Then
               mnuNotes.BackColor = Color.Gold
               mnuAllnotes(i).Visible = True
               nc = True
            Else
               mnuAllnotes(i).Visible = False
               If nc = False Then
                  mnuNotes.BackColor = Control.DefaultBackColor
               End If
            End If
         Next
      Else
         ' With no notes, the array is kept at a single slot and the menu colour is reset.
         ReDim Preserve mnuAllnotes(0)
         mnuNotes.BackColor = Control.DefaultBackColor
      End If
   End Sub

   ''' <summary>
   ''' Puts the page at the top of the ten-entry history. The label comes from the document element,
   ''' e.g. name "Intro", unit 1, chapter 2, topic 3 gives "Intro U1:C2:T3".
   ''' </summary>
   Private Sub updatehistory(ByVal tmpip As String)
      Dim tmp, t2 As String
      Dim tmp1 As String
      Dim i As Integer

      tmp1 = tmpip & ".xml"
      Using reader As XmlReader = XmlReader.Create(tmp1)

         Do While (reader.Read())
            If (reader.IsStartElement()) Then
               If reader.Name = "document" Then
                  tmp = reader("name") & " U" & reader("unit") & ":C" & reader("chapter") & ":T" & reader("topic")
               End If
            End If

         Loop
      End Using

      If historycntr < 10 Then
         If historycntr = 0 Then
            mnuHistory(0).Text = "1." & tmp
            mnuHistory(0).Tag = tmpip
            historycntr += 1
         Else
            ' Entries move down one slot and are renumbered: Substring(2) drops the old "n."
            ' prefix, so "1.Intro U1:C2:T3" becomes "2.Intro U1:C2:T3". Only slots 0 to 8 are ever
            ' read, and their prefixes are "1." to "9.", so two characters is always the whole
            ' prefix.
            For i = historycntr - 1 To 0 Step -1
               t2 = mnuHistory(i).Tag
               tmp1 = mnuHistory(i).Text
               tmp1 = tmp1.Substring(2)
               mnuHistory(i + 1).Tag = t2
               mnuHistory(i + 1).Text = (i + 2).ToString & "." & tmp1
            Next

            mnuHistory(0).Text = "1." & tmp
            mnuHistory(0).Tag = tmpip
            historycntr += 1
         End If
      Else
         ' When full, the loop starts at slot 8, so the entry in slot 9 is overwritten and
         ' dropped.
         For i = 8 To 0 Step -1
            t2 = mnuHistory(i).Tag
            tmp1 = mnuHistory(i).Text
            tmp1 = tmp1.Substring(2)
            mnuHistory(i + 1).Tag = t2
            mnuHistory(i + 1).Text = (i + 2).ToString & "." & tmp1
         Next

         mnuHistory(0).Text = "1." & tmp
         mnuHistory(0).Tag = tmpip
         historycntr += 1
      End If
   End Sub

   ''' <summary>
   ''' Bookmarks the page on screen under the same label form as history, then rebuilds the bookmark
   ''' menu.
   ''' </summary>
   Private Sub bookmarkthispage()
      Dim tmp As String
      Dim tmp0 As String

      tmp0 = curpage.cururl
      Using reader As XmlReader = XmlReader.Create(tmp0 & ".xml")

         Do While (reader.Read())
            If (reader.IsStartElement()) Then
               If reader.Name = "document" Then
                  tmp = reader("name") & " U" & reader("unit") & ":C" & reader("chapter") & ":T" & reader("topic")
               End If
            End If

         Loop
      End Using

      ' The old items are removed before the list changes, so the rebuilt menu holds no
      ' duplicates.
      purgebmmenu()
      bm_book.addBookmark(tmp, tmp0)
      refreshbookmarks()
   End Sub

   ''' <summary>
   ''' Adds at most five items, taking bookinfo from its last index backwards. With 7 bookmarks, max
   ''' = 6 and the items show entries 6, 5, 4, 3, 2. With none, nothing is added and mnucntr is 0.
   ''' </summary>
   Private Sub refreshbookmarks()
      Dim max As Integer
      Dim i As Integer

      max = bm_book.totalcntr - 1
      If bm_book.totalcntr <= 5 Then
         For i = 0 To max

            mnuBookmark(i) = New ToolStripMenuItem

            mnuBookmark(i).Text = (i + 1).ToString & "." & bm_book.bookinfo(max - i).name
            mnuBookmark(i).Tag = bm_book.bookinfo(max - i).url
            AddHandler mnuBookmark(i).Click, AddressOf bookmarkmenuclickhandler
            mnuBookmarking.DropDownItems.Add(mnuBookmark(i))

         Next

         mnucntr = bm_book.totalcntr
      Else
         For i = 0 To 4

            mnuBookmark(i) = New ToolStripMenuItem

            mnuBookmark(i).Text = (i + 1).ToString & "." & bm_book.bookinfo(max - i).name
            mnuBookmark(i).Tag = bm_book.bookinfo(max - i).url
            AddHandler mnuBookmark(i).Click, AddressOf bookmarkmenuclickhandler
            mnuBookmarking.DropDownItems.Add(mnuBookmark(i))

         Next

         mnucntr = 5
      End If
   End Sub

   ''' <summary>
   ''' Removes only the items the last refresh added; refreshbookmarks then creates new ones.
   ''' </summary>
   Private Sub purgebmmenu()
      Dim i As Integer

      For i = 0 To mnucntr - 1
         mnuBookmarking.DropDownItems.Remove(mnuBookmark(i))
      Next
   End Sub

   ''' <summary>
   ''' Scans every topic's .txt file in index order for the search text, ignoring case, and records
   ''' each hit. resultctr restarts at 0 and ReDim Preserve resizes results to the hits so far, so
   ''' earlier results beyond the new count are dropped as hits come in.
   ''' </summary>
   Private Sub search()
      Dim unitno, chapno, topicno As Integer
      Dim tmp As String

      searchtext = txtSearch.Text
      resultctr = 0

      For unitno = 0 To bookindex.unitcntr - 1
         For chapno = 0 To bookindex.chaptercntr(unitno) - 1
            For topicno = 0 To bookindex.topiccntr(unitno, chapno) - 1
               ' The text file sits at the topic base path plus ".txt", joined here with forward
               ' slashes.
               tmp = My.Computer.FileSystem.ReadAllText(bookindex.base & bookindex.unitinfo(unitno).pageurl & "/" & bookindex.chapinfo(unitno).pageinfo(chapno).pageurl & "/" & bookindex.topicinfo(unitno).page2d(chapno).pageinfo(topicno).pageurl & ".txt")

               If tmp.ToLower.Contains(searchtext.ToLower) Then

                  ReDim Preserve results(resultctr)
                  With results(resultctr)
                     .searchname = bookindex.unitinfo(unitno).pagename & " " & bookindex.chapinfo(unitno).pageinfo(chapno).pagename & " " & bookindex.topicinfo(unitno).page2d(chapno).pageinfo(topicno).pagename
                  End With

                  With results(resultctr)
                     .searchurl = bookindex.base & bookindex.unitinfo(unitno).pageurl & "\" & bookindex.chapinfo(unitno).pageinfo(chapno).pageurl & "\" & bookindex.topicinfo(unitno).page2d(chapno).pageinfo(topicno).pageurl
                  End With

                  resultctr += 1
               End If
            Next
         Next
      Next

      ' The form's own thread runs while the search does, so the form is set on that thread.
      Invoke(New MethodInvoker(Sub()
                                  If resultctr = 0 Then
                                     lblInfo.Text = "No results found"
                                     cmdWebSearch.Visible = True
                                  Else
                                     curctr = 0
                                     lblInfo.Text = "Showing " & (curctr + 1).ToString & " of " & resultctr.ToString
                                  End If

                                  cmdStopsearch.Visible = False
                               End Sub))
   End Sub

   Private Sub stopsearch()
      ' Aborts only a running search. The aborted search never reaches its Invoke, so the button
      ' is hidden by cmdStopsearch_Click instead.
      If tsearch.IsAlive = True Then
         tsearch.Abort()
      End If
   End Sub

#End Region

#Region "Startup"
   ''' <summary>
   ''' initval must come first because initpositions and initmenu use what it loads. The first page
   ''' is then the one saved in the book's lastpage.xml, or else the first topic of the first
   ''' chapter of the first unit.
   ''' </summary>
   Public Sub New()

      ' This call is required by the designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      initval()
      initpositions()
      initmenu()
      Opacity = 100
      lblInfo.BackColor = Color.White

      If My.Computer.FileSystem.FileExists(curbookurl & "User_data/lastpage.xml") = True Then 'Open this page instead of default
         Dim tmp As String
         Using reader As XmlReader = XmlReader.Create(curbookurl & "User_data/lastpage.xml")

            Do While (reader.Read())
               If (reader.IsStartElement()) Then
                  If reader.Name = "lastpage" Then
                     ' The url attribute holds the base path written by savelastpage; the last
                     ' "lastpage" element read wins.
                     tmp = reader("url")
                  End If
               End If

            Loop
         End Using

         wbPres.Navigate(tmp & "Pres.htm")
         wbDesc.Navigate(tmp & "Desc.htm")

         wbPres.IsWebBrowserContextMenuEnabled = False
         wbDesc.IsWebBrowserContextMenuEnabled = False

         ' curpage is set by wbPres_Navigating once the navigation starts, but note visibility is
         ' set here straight away.
         updatenotes(tmp)
      Else 'Open default pressentation and description
         wbPres.Navigate(bookindex.base & bookindex.unitinfo(0).pageurl & "\" & bookindex.chapinfo(0).pageinfo(0).pageurl & "\" & bookindex.topicinfo(0).page2d(0).pageinfo(0).pageurl & "Pres.htm")
         wbDesc.Navigate(bookindex.base & bookindex.unitinfo(0).pageurl & "\" & bookindex.chapinfo(0).pageinfo(0).pageurl & "\" & bookindex.topicinfo(0).page2d(0).pageinfo(0).pageurl & "Desc.htm")
         updatenotes(bookindex.base & bookindex.unitinfo(0).pageurl & "\" & bookindex.chapinfo(0).pageinfo(0).pageurl & "\" & bookindex.topicinfo(0).page2d(0).pageinfo(0).pageurl)

      End If

      'Kicking in use of threads
      CheckForIllegalCrossThreadCalls = False

   End Sub

   ''' <summary>
   ''' Per-book file holding the page on screen at closing, read back by the constructor.
   ''' </summary>
   Private Sub savelastpage()
      Using writer As XmlWriter = XmlWriter.Create(curbookurl & "User_data/lastpage.xml")
         writer.WriteStartDocument()
         writer.WriteStartElement("lastpage")
         writer.WriteAttributeString("url", curpage.cururl)
         writer.WriteEndElement()
      End Using
   End Sub

   ''' <summary>
   ''' Settings go to the install folder, so they are shared by all books, unlike lastpage.xml. The
   ''' update flag is written as "yes" or "no".
   ''' </summary>
   Private Sub save_settings()
      Using writer As XmlWriter = XmlWriter.Create(My.Settings.InstallFolder & "User_data/settings.xml")
         writer.WriteStartDocument()
         writer.WriteStartElement("settings")
         writer.WriteAttributeString("volume", speakvolume.ToString)
         writer.WriteAttributeString("rate_of_speak", rateofspeak.ToString)
         writer.WriteAttributeString("font_name", font_name)
         writer.WriteAttributeString("font_size", font_size)
         If updatetracker = True Then
            writer.WriteAttributeString("updatetracker", "yes")
         Else
            writer.WriteAttributeString("updatetracker", "no")
         End If
         writer.WriteEndElement()
      End Using
   End Sub

   ''' <summary>
   ''' Reads the attributes save_settings writes. Integer.Parse throws if a numeric attribute is
   ''' missing or not a number, and any value other than exactly "yes" turns update checks off.
   ''' Without the file, fixed defaults are used.
   ''' </summary>
   Private Sub load_settings()
      If My.Computer.FileSystem.FileExists(My.Settings.InstallFolder & "User_data/settings.xml") = True Then 'Open this page instead of default
         Dim val As String

         Using reader As XmlReader = XmlReader.Create(My.Settings.InstallFolder & "User_data/settings.xml")

            Do While (reader.Read())
               If (reader.IsStartElement()) Then
                  If reader.Name = "settings" Then
                     rateofspeak = Integer.Parse(reader("rate_of_speak"))
                     speakvolume = Integer.Parse(reader("volume"))
                     font_name = reader("font_name")
                     font_size = Integer.Parse(reader("font_size"))
                     val = reader("updatetracker")
                     If StrComp(val, "yes") = 0 Then
                        updatetracker = True
                     Else
                        updatetracker = False
                     End If
                  End If
               End If

            Loop
         End Using
      Else
         rateofspeak = 0
         speakvolume = 100
         font_name = "Arial"
         font_size = 14
         updatetracker = True

      End If
   End Sub
#End Region

#Region "Content"
   Private Sub copydesctext()
      ' Copies the current selection in the description pane to the clipboard.
      wbDesc.Document.ExecCommand("Copy", False, 0)
   End Sub

   Private Sub copyprestext()
      wbPres.Document.ExecCommand("Copy", False, 0)
   End Sub

   Private Sub speakdesc()
      ' The speaker form is embedded in pnlSpeak; TopLevel must be False before a form can be
      ' added to a control collection.
      pnlSpeak.Visible = True
      speakform = New frmSpeak(1)

      speakform.TopLevel = False
      pnlSpeak.Controls.Add(speakform)
      AddHandler speakform.FormClosed, AddressOf closespeaker
      speakform.Show()
      speakflag = True
   End Sub

   Private Sub speakpres()
      pnlSpeak.Visible = True
      ' Same as speakdesc but builds frmSpeak with 0 instead of 1.
      speakform = New frmSpeak(0)

      speakform.TopLevel = False
      pnlSpeak.Controls.Add(speakform)
      AddHandler speakform.FormClosed, AddressOf closespeaker
      speakform.Show()
      speakflag = True
   End Sub

   Private Sub wbDesc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wbDesc.GotFocus
      descfocus = 1
      presfocus = 0
   End Sub

   Private Sub wbDesc_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbDesc.Navigating
      ' Unlike the presentation pane, the description pane refuses any URL containing "http".
      If (e.Url.ToString.Contains("http")) Then
         e.Cancel = True
      End If
   End Sub
#End Region

#Region "Speaking"
   ''' <summary>
   ''' Opens the speaker with the parameterless frmSpeak constructor; the toolbar button and the
   ''' menu both use this.
   ''' </summary>
   Private Sub invokespeaker()
      pnlSpeak.Visible = True
      speakform = New frmSpeak

      speakform.TopLevel = False
      pnlSpeak.Controls.Add(speakform)
      AddHandler speakform.FormClosed, AddressOf closespeaker
      speakform.Show()
      speakflag = True
   End Sub

   ''' <summary>
   ''' FormClosed handler for every speaker; hiding the panel and clearing speakflag lets the next
   ''' request create a new speaker.
   ''' </summary>
   Private Sub closespeaker()
      pnlSpeak.Visible = False
      speakflag = False
   End Sub

#End Region

#Region "Context Menu"
   Private Sub mnuDescspeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDescspeak.Click
      ' An open speaker is reused with Speak(True); only when none is open is a new one created.
      If speakflag = False Then
         speakdesc()
      Else
         speakform.Speak(True)
      End If
   End Sub

   Private Sub mnuPrescopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrescopy.Click
      copyprestext()
   End Sub

   Private Sub mnuDesccopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDesccopy.Click
      copydesctext()
   End Sub

   Private Sub mnuPresspeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPresspeak.Click
      If speakflag = False Then
         speakpres()
      Else
         ' The presentation counterpart calls Speak(False) on an open speaker.
         speakform.Speak(False)
      End If

   End Sub
#End Region

#Region "Test & Notes"
   Private Sub mnuTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTest.Click
      testform = New frmTest
      testform.Show()
   End Sub

   Private Sub mnuAddnotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddnotes.Click
      notesform = New frmNotes
      AddHandler notesform.FormClosed, AddressOf notesformclosed

      notesform.Show()
   End Sub

   Private Sub mnuNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotes.Click

   End Sub

   Private Sub mnuSeenotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeenotes.Click
      ' The list dialog sets shared flags read below: noterefer opens a note on its page,
      ' notedelete rebuilds the notes menu, and nonote opens a blank editor.
      notelistform = New frmNotelist(curbookurl)
      notelistform.ShowDialog()
      If noterefer = True Then
         loadpage(globalurl)
         notesform = New frmNotes(globalurlnote, globalnotename, curbookurl)
         AddHandler notesform.FormClosed, AddressOf notesformclosed
         noterefer = False
         notesform.Show()
      End If

      If notedelete = True Then
         Dim i, j As Integer


         ' Every old item is removed and released before the list is rebuilt from notes.
         For i = 0 To allnotescntr
            mnuNotes.DropDownItems.Remove(mnuAllnotes(i))
            mnuAllnotes(i) = Nothing
         Next

         ' With no notes left, one empty slot remains and allnotescntr is 0.
         If notes.totalcntr - 1 < 0 Then
            ReDim mnuAllnotes(0)
            allnotescntr = 0
         Else
            ReDim mnuAllnotes(notes.totalcntr - 1)
            allnotescntr = notes.totalcntr - 1

            For j = 0 To allnotescntr


               mnuAllnotes(j) = New ToolStripMenuItem

               mnuAllnotes(j).Text = notes.note(j).name
               notetag.nurl = notes.note(j).noteurl
               notetag.name = notes.note(j).name
               mnuAllnotes(j).Tag = notetag
               ' Rebuilt items start hidden; updatenotes below shows the ones for the current
               ' page.
               mnuAllnotes(j).Visible = False
               mnuNotes.DropDown.Items.Add(mnuAllnotes(j))
               AddHandler mnuAllnotes(j).Click, AddressOf notesclickhandler
            Next
            notedelete = False
         End If

         updatenotes(curpage.cururl)
      End If

      If nonote = True Then
         notesform = New frmNotes()
         AddHandler notesform.FormClosed, AddressOf notesformclosed
         notesform.Show()
         nonote = False
      End If
   End Sub

   Private Sub cmdTbnotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbnotes.Click
      mnuSeenotes.PerformClick()
   End Sub

   Private Sub cmdTbtest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTbtest.Click
      mnuTest.PerformClick()
   End Sub

#End Region

   Private Sub cmdWebresult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
           Handles cmdWebresult.Click
      ' Hides itself and searches the web for the book name plus the typed text, like
      ' cmdWebSearch.
      cmdWebresult.Visible = False
      websearch = curbook & " " & txtSearch.Text
      cmdTbwebsearch.PerformClick()
   End Sub

   Private Sub frmReader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      ' The silent check runs only when updatetracker, loaded in initval, is set; the menu check
      ' mark mirrors the flag.
      If updatetracker = True Then
         mnuToggleupdate.Checked = True
         checkupdate()
      Else
         mnuToggleupdate.Checked = False
      End If
   End Sub

   Private Sub mnuCheckupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckupdate.Click
      ' The manual check shows its own result messages; only a download failure is reported here.
      checkupdate_manual()
      If updateerror Then
         MsgBox("Connection problems, Try again later.", MsgBoxStyle.Information)
      End If
   End Sub

   Private Sub mnuToggleupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToggleupdate.Click
      ' Flips the flag and its check mark together; the new value is written by save_settings when
      ' the form closes.
      If updatetracker = True Then
         updatetracker = False
         mnuToggleupdate.Checked = False
      Else
         updatetracker = True
         mnuToggleupdate.Checked = True
      End If
   End Sub

End Class
