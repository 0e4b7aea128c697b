Imports System.IO

''' <summary>
''' The reader's pages, opened as a user opens them: from the catalog's View Book.
''' </summary>
Public Class ReaderTests
    ''' <summary>
    ''' Captions of the history drop-down, top entry first.
    ''' </summary>
    Private Shared Function HistoryTexts(ByVal reader As frmReader) As String()
        Return reader.mnuHistoryHeading.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub OpeningABookBuildsTheIndexAndShowsTheFirstTopic()
        Run(Sub()
                Dim reader = OpenReader()
                ' Units are numbered from 0 in the index, while topics within a chapter are
                ' numbered from 1.
                Assert.Equal(New String() {"0. Motion", "1. Light"}, reader.mnuIndex.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
                Assert.Equal("2. Force", reader.mnuChap(0).mnu_1(1).mnuPage.Text)
                Assert.Equal("1. Convex lens", reader.mnuTopic(1).mnu_2(0).mnu_1(0).mnuPage.Text)
                Assert.Equal(Topic("Unit1/Chap1/t1"), curpage.cururl)
                ' The detailed view loads the topic's base path with Desc.htm appended.
                Assert.Equal(Topic("Unit1/Chap1/t1Desc.htm"), reader.wbDesc.Url.AbsoluteUri)
                ' A history caption gives the position, the topic title, and the unit, chapter and
                ' topic numbers.
                Assert.Equal("1.Distance U1:C1:T1", HistoryTexts(reader)(0))
                ' The detailed view refuses web pages.
                reader.wbDesc.Navigate("http://www.example.com/")
                ' The refused navigation leaves the view on the topic page.
                Assert.Equal(Topic("Unit1/Chap1/t1Desc.htm"), reader.wbDesc.Url.AbsoluteUri)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingATopicRecordsItAndKeepsTheLastTenInHistory()
        Run(Sub()
                Dim reader = OpenReader()
                ' An entry not filled yet opens nothing.
                reader.mnuHistoryHeading.DropDownItems(9).PerformClick()
                Assert.Equal(Topic("Unit1/Chap1/t1"), curpage.cururl)
                reader.mnuTopic(1).mnu_2(0).mnu_1(0).mnuPage.PerformClick()
                Assert.Equal(Topic("Unit2/Chap1/t4"), curpage.cururl)
                Assert.Equal(Topic("Unit2/Chap1/t4Desc.htm"), reader.wbDesc.Url.AbsoluteUri)
                ' Entries are newest first, so the chosen Convex lens pushes Distance to the
                ' second slot.
                Assert.Equal(New String() {"1.Convex lens U2:C1:T1", "2.Distance U1:C1:T1"}, HistoryTexts(reader).Take(2).ToArray())
                ' Reloading the current topic adds nothing.
                reader.mnuTopic(1).mnu_2(0).mnu_1(0).mnuPage.PerformClick()
                ' The third slot still shows the placeholder, so the reload was not recorded.
                Assert.Equal("----------------", HistoryTexts(reader)(2))
                For i = 1 To 5
                    reader.mnuTopic(0).mnu_2(0).mnu_1(1).mnuPage.PerformClick()
                    ' Ten alternating choices of Velocity and Newton's laws each differ from the
                    ' page before, so all are recorded. With Distance and Convex lens that makes
                    ' twelve, so the two oldest drop out and the first Velocity lands in slot 10.
                    reader.mnuTopic(0).mnu_2(1).mnu_1(0).mnuPage.PerformClick()
                Next
                Dim texts = HistoryTexts(reader)
                Assert.Equal(10, texts.Length)
                Assert.Equal("1.Newton's laws U1:C2:T1", texts(0))
                Assert.Equal("10.Velocity U1:C1:T2", texts(9))
                ' A click on an entry reopens its topic.
                reader.mnuHistoryHeading.DropDownItems(9).PerformClick()
                ' Index 9 holds that Velocity entry, Unit1/Chap1/t2.
                Assert.Equal(Topic("Unit1/Chap1/t2"), curpage.cururl)
            End Sub)
    End Sub

    <Fact>
    Public Sub NextAndPreviousPageWalkTheTopicsAndStopAtTheEnds()
        Run(Sub()
                Dim reader = OpenReader()
                reader.mnuPrevpage.PerformClick()
                ' Previous on the first topic stays where it is.
                Assert.Equal(Topic("Unit1/Chap1/t1"), curpage.cururl)
                reader.mnuNextpage.PerformClick()
                Assert.Equal(Topic("Unit1/Chap1/t2"), curpage.cururl)
                Raise(reader, "frmReader_KeyDown", New KeyEventArgs(Keys.Right))
                Raise(reader, "frmReader_KeyDown", New KeyEventArgs(Keys.Right))
                ' The Right arrow acts as Next, crossing from Unit1/Chap1/t2 to Unit1/Chap2/t3 and
                ' on to Unit2/Chap1/t4, the last topic.
                Assert.Equal(Topic("Unit2/Chap1/t4"), curpage.cururl)
                reader.mnuNextpage.PerformClick()
                ' Next on the last topic stays where it is, and Left then acts as Previous.
                Assert.Equal(Topic("Unit2/Chap1/t4"), curpage.cururl)
                Raise(reader, "frmReader_KeyDown", New KeyEventArgs(Keys.Left))
                Assert.Equal(Topic("Unit1/Chap2/t3"), curpage.cururl)
            End Sub)
    End Sub

    <Fact>
    Public Sub LastPageAndSettingsSurviveClosingAndReopening()
        Run(Sub()
                Dim reader = OpenReader()
                reader.mnuNextpage.PerformClick()
                ' Turns update checking off, so the reopened reader shows it unchecked with
                ' updatetracker False.
                reader.mnuToggleupdate.PerformClick()
                rateofspeak = 3
                speakvolume = 40
                ' Closing the reader writes settings.xml in User_data of the install folder.
                reader.Close()
                ' Closing the reader shows the catalog again.
                Assert.True(Forms.frmCatalog.Visible)
                Assert.True(File.Exists(Install & "User_data/settings.xml"))
                updatetracker = True
                ' These values are overwritten so that the checks below pass only if reopening
                ' reads them back from the saved settings.
                rateofspeak = 0
                reader = OpenReader()
                Assert.Equal(Topic("Unit1/Chap1/t2"), curpage.cururl)
                ' The reader reopens on the last page shown, Velocity, which heads the history.
                Assert.Equal("1.Velocity U1:C1:T2", HistoryTexts(reader)(0))
                Assert.False(updatetracker)
                Assert.False(reader.mnuToggleupdate.Checked)
                Assert.Equal(3, rateofspeak)
                Assert.Equal(40, speakvolume)
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyNameAndVersion()
        Run(Sub()
                Dim reader = OpenReader()
                Dim shown As String = Nothing
                WhenShown(Of frmAbout)(Sub(about)
                                           shown = about.lbP.Text & " " & about.lbV.Text
                                           about.Close()
                                       End Sub)
                reader.mnuAbout.PerformClick()
                ' The two labels show the assembly name and its version.
                Assert.Equal("prjBrilanor " & GetType(frmReader).Assembly.GetName().Version.ToString(), shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchCountsResultsWalksThemAndOffersTheWebWhenNothingIsFound()
        Run(Sub()
                Dim reader = OpenReader()
                reader.txtSearch.Text = "LIGHT"
                reader.cmdSearch.PerformClick()
                ' Pumping lets pending messages and timers run before the result text is read.
                Pump()
                Assert.Equal("Showing 1 of 1", reader.lblInfo.Text)
                Assert.Equal(Topic("Unit2/Chap1/t4"), curpage.cururl)
                reader.cmdNextresult.PerformClick()
                reader.cmdPrevresult.PerformClick()
                ' With a single result, both Next and Previous hit an end, and each gives one
                ' message.
                Assert.Equal(New String() {"Reached End of Results", "Reached Beginning of Results"}, Messages.ToArray())
                reader.cmdEndsearch.PerformClick()
                ' Ending the search returns to the topic shown before it began.
                Assert.Equal(Topic("Unit1/Chap1/t1"), curpage.cururl)
                reader.txtSearch.Text = "quantum"
                reader.cmdSearch.PerformClick()
                Pump()
                Assert.Equal("No results found", reader.lblInfo.Text)
                ' When nothing matches, the button for searching the web appears.
                Assert.True(reader.cmdWebresult.Visible)
                ' Stop can be clicked while a search through a large book runs.
                File.WriteAllText(Install & "Content/physics/Unit1/Chap1/t1.txt", New String("a"c, 20000000))
                Dim stopped = False
                ' The callback is posted before the search starts and runs while the search lets
                ' messages through. It records whether Stop was visible and then clicks it.
                reader.BeginInvoke(New MethodInvoker(Sub()
                                                         stopped = reader.cmdStopsearch.Visible
                                                         reader.cmdStopsearch.PerformClick()
                                                     End Sub))
                reader.txtSearch.Text = "LIGHT"
                reader.cmdSearch.PerformClick()
                Pump()
                Assert.True(stopped)
                Assert.False(reader.cmdStopsearch.Visible)
                ' After stopping, Stop is hidden and the page stays on t1.
                Assert.Equal(Topic("Unit1/Chap1/t1"), curpage.cururl)
            End Sub)
    End Sub
End Class
