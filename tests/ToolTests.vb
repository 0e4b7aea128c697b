Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The reader's tools: reading aloud, copying, the test, the web browser form and updates.
''' </summary>
Public Class ToolTests
    ''' <summary>
    ''' The newest speak panel hosted inside pnlSpeak.
    ''' </summary>
    Private Shared Function SpeakPanel(ByVal reader As frmReader) As frmSpeak
        Return reader.pnlSpeak.Controls.OfType(Of frmSpeak)().Last()
    End Function

    ''' <summary>Waits for espeak-ng to finish the WAV file and returns its size.</summary>
    Private Shared Function Spoken() As Long
        ' Polls up to 100 times, 100 ms apart (about ten seconds), until no espeak-ng process is
        ' left. It then returns the size of the file at SpVoice.WaveFile.
        For i = 1 To 100
            If Process.GetProcessesByName("espeak-ng").Length = 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return New FileInfo(SpeechLib.SpVoice.WaveFile).Length
    End Function

    <Fact>
    Public Sub ReadingAloudSpeaksThePaneTextAtTheChosenRate()
        Run(Sub()
                Dim reader = OpenReader()
                ' Deleting the WAV file first means its size comes from this reading only.
                File.Delete(SpeechLib.SpVoice.WaveFile)
                reader.mnuDescspeak.PerformClick()
                Dim panel = SpeakPanel(reader)
                Assert.True(reader.pnlSpeak.Visible)
                ' Nothing was selected, so the whole detailed view is read.
                Assert.Equal("Summary Distance is how far an object travels, measured in metres. Summary Distance has no direction.", Clipboard.GetText())
                Dim normal = Spoken()
                ' Reading that text at the normal rate gives a file above 10000 bytes.
                Assert.True(normal > 10000)
                panel.tbRate.Value = 5
                ' Setting Value does not raise Scroll, so the handler is called directly.
                Raise(panel, "tbRate_Scroll", EventArgs.Empty)
                panel.cmdSpeak.PerformClick()
                ' The higher rate gives a smaller file than the first reading.
                Assert.True(Spoken() < normal)
                ' The scroll handler also stores the rate in the global rateofspeak.
                Assert.Equal(5, rateofspeak)
                ' The slide view is read through the panel that is open.
                reader.mnuPresspeak.PerformClick()
                Assert.Equal("Distance Distance is how far an object travels.", Clipboard.GetText())
                ' Reading the slide view switches the pane choice of the panel already open
                ' instead of adding another panel.
                Assert.Equal("Slide View", panel.cmbPaneselect.Text)
                panel.tbVolume.Value = 30
                Raise(panel, "tbVolume_Scroll", EventArgs.Empty)
                reader.Close()
                ' Closing writes the chosen volume and rate into settings.xml.
                Assert.Contains("volume=""30"" rate_of_speak=""5""", File.ReadAllText(Install & "User_data/settings.xml"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSpeakPanelOpensAndCopyTakesTheSelection()
        Run(Sub()
                Dim reader = OpenReader()
                reader.mnuSpeak.PerformClick()
                Assert.Equal("Detailed View", SpeakPanel(reader).cmbPaneselect.Text)
                Clipboard.Clear()
                reader.mnuPrescopy.PerformClick()
                ' With nothing selected in the slide view, copy leaves the cleared clipboard
                ' empty.
                Assert.Equal("", Clipboard.GetText())
                ' Selecting the whole slide view document gives copy its text.
                reader.wbPres.Document.ExecCommand("SelectAll", False, 0)
                reader.mnuPrescopy.PerformClick()
                Assert.Equal("Distance Distance is how far an object travels.", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTestWalksQuestionsAndChecksAnswers()
        Run(Sub()
                Dim reader = OpenReader()
                reader.mnuTest.PerformClick()
                Dim test = Application.OpenForms.OfType(Of frmTest)().Single()
                Dim sets = test.mnuIndex.DropDownItems
                ' The last entry of the test index is the quiz set, which is chosen by clicking
                ' it.
                Assert.Equal("Motion quiz", sets(sets.Count - 1).Text)
                sets(sets.Count - 1).PerformClick()
                Assert.Equal(" 1.What does a force change?", test.lblQuestion.Text)
                ' Back on question 1 gives the first message. Option 2 is the right answer here.
                Raise(test, "pcbBack_Click", EventArgs.Empty)
                test.opt2.Checked = True
                test.cmdCheckAnswer.PerformClick()
                Raise(test, "pcbNext_Click", EventArgs.Empty)
                ' Two Nexts reach question 3, whose right answer is option 4, so choosing option 1
                ' gives the wrong-answer message naming option 4.
                Raise(test, "pcbNext_Click", EventArgs.Empty)
                Assert.Equal("4.A lens", test.opt4.Text)
                test.opt1.Checked = True
                test.cmdCheckAnswer.PerformClick()
                ' Question 3 is the last, so Next gives the final message.
                Raise(test, "pcbNext_Click", EventArgs.Empty)
                Assert.Equal(New String() {"You've Reached the First Question", "Correct Answer!", "Wrong Answer, The Correct Answer is option 4", "You've Reached the Last Question"}, Messages.ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub TheWebBrowserFormOpensTabsWalksBackAndSavesBookmarks()
        Run(Sub()
                Dim reader = OpenReader()
                WhenShown(Of frmBrowser)(Sub(web)
                                             Dim tabs = web.TabControl1
                                             ' Each tab keeps its CustomBrowser in its Tag.
                                             Dim first = CType(tabs.SelectedTab.Tag, CustomBrowser)
                                             Assert.StartsWith("http://www.delta-search.com", first.Url.ToString())
                                             ' The new tab becomes the selected one, so Go below
                                             ' loads in it.
                                             web.cmdAddtab.PerformClick()
                                             Assert.Equal(2, tabs.TabCount)
                                             web.txtSearch.Text = "lens"
                                             web.cmdGo.PerformClick()
                                             Dim second = CType(tabs.SelectedTab.Tag, CustomBrowser)
                                             Assert.Equal("http://www.delta-search.com/?q=lens", second.Url.ToString())
                                             ' Back returns to about:blank, where the new tab
                                             ' started.
                                             web.cmdBack.PerformClick()
                                             Assert.Equal("about:blank", second.Url.ToString())
                                             web.cmdForward.PerformClick()
                                             ' Forward returns to the search result, which is then
                                             ' bookmarked.
                                             web.mnuBookmarkthispage.PerformClick()
                                             web.Close()
                                         End Sub)
                ' The web search button opens the browser form, which the action above drives and
                ' closes.
                reader.cmdTbwebsearch.PerformClick()
                Assert.Equal("A Bookmark has been added", Messages.Single())
                ' Browser bookmarks are kept in the install folder, not the book folder.
                Dim saved As New BookmarkThing(Install)
                Assert.Equal("http://www.delta-search.com/?q=lens", saved.bookinfo(0).url)
            End Sub)
    End Sub

    ''' <summary>Serves a folder holding newversion.txt on this machine, as the update server.</summary>
    Private Shared Function Serve(ByVal version As String) As Process
        ' Each call gets a folder of its own, holding only newversion.txt with the given text.
        Dim folder = Path.Combine(Path.GetTempPath(), "updates-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "newversion.txt"), version)
        ' Binding port 0 on loopback lets the system pick a free port. The port number is read and
        ' the listener released so the server can take it.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' Python's http.server serves the folder on that port, bound to loopback.
        Dim server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory " & folder) With {.UseShellExecute = False})
        ' The app's UpdateAddress setting now points at this server instead of the port that Run
        ' sets.
        Global.prjBrilanor.My.MySettings.Default("UpdateAddress") = "http://127.0.0.1:" & port & "/"
        ' Waits up to 50 tries, 100 ms apart, until a connection to the port succeeds, so the
        ' server is listening before the check runs.
        For i = 1 To 50
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return server
    End Function

    <Fact>
    Public Sub TheUpdateCheckComparesVersionsAndReportsAMissingServer()
        Run(Sub()
                ' On open the check is silent when the server is down.
                Dim reader = OpenReader()
                Assert.Empty(Messages)
                reader.mnuCheckupdate.PerformClick()
                ' A check asked for from the menu reports the failure.
                Assert.Equal("Connection problems, Try again later.", Messages.Single())
                Using server = Serve("1.0" & vbLf)
                    reader.mnuCheckupdate.PerformClick()
                    ' Killed right after the check, since the server only has to answer that one
                    ' request.
                    server.Kill()
                End Using
                Assert.Equal("You are running the latest version of the s/w", Messages.Last())
                ' No newversion.txt is left in the book folder.
                Assert.False(File.Exists(curbookurl & "newversion.txt"))
                Using server = Serve("2.0" & vbLf)
                    ' No declines the offered download.
                    Reply(DialogResult.No)
                    reader.mnuCheckupdate.PerformClick()
                    server.Kill()
                End Using
                Assert.Equal("A new version for this book is available, Would you like to download it?", Messages.Last())
                Assert.False(File.Exists(curbookurl & "newversion.txt"))
            End Sub)
    End Sub
End Class
