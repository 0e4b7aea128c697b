Imports System.IO

''' <summary>
''' Every test runs inside Run, so each starts from a fresh copy of the sample install with no
''' bookmarks or notes, and Messages collects the text of each message box in the order they close.
''' </summary>
Public Class BookmarkNoteTests
    <Fact>
    Public Sub BookmarksAreAddedOnceListedNewestFirstOpenedAndDeleted()
        Run(Sub()
                Dim reader = OpenReader()
                reader.mnuBmrkthispage.PerformClick()
                reader.mnuBmrkthispage.PerformClick()
                ' Opens Velocity, the second topic of Unit 1 Chapter 1, so the third click
                ' bookmarks a different page from the first two.
                reader.mnuTopic(0).mnu_2(0).mnu_1(1).mnuPage.PerformClick()
                reader.mnuBmrkthispage.PerformClick()
                Assert.Equal(New String() {"A Bookmark has been added", "This bookmark already exists", "A Bookmark has been added"}, Messages.ToArray())
                Dim items = reader.mnuBookmarking.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
                ' The first four drop-down entries come before the bookmarks, so they are skipped.
                ' Entries are numbered from the newest, so Velocity, added last, is 1.
                Assert.Equal(New String() {"1.Velocity U1:C1:T2", "2.Distance U1:C1:T1"}, items.Skip(4).ToArray())

                ' Go to Page on the second row opens the older bookmark.
                WhenShown(Of frmBookmarks)(Sub(dialog) Raise(dialog, "dgBookmarks_CellClick", New DataGridViewCellEventArgs(3, 1)))
                ' The action is registered before the click because the dialog is modal:
                ' PerformClick returns only after it closes, and the Ui timer runs the action
                ' while it is shown. Column 3 is Go to Page.
                reader.mnuSeebm.PerformClick()
                ' Topic builds the absolute file URI of a topic's base path in the copied install,
                ' which is the form the reader keeps in cururl.
                Assert.Equal(Topic("Unit1/Chap1/t1"), curpage.cururl)

                ' Delete on the first row removes the newest one, in the file too.
                WhenShown(Of frmBookmarks)(Sub(dialog)
                                               ' Column 4 is Delete, and row 0 holds Velocity, the
                                               ' newest bookmark.
                                               Raise(dialog, "dgBookmarks_CellClick", New DataGridViewCellEventArgs(4, 0))
                                               Assert.Equal(1, dialog.dgBookmarks.Rows.Count)
                                               dialog.Close()
                                           End Sub)
                reader.mnuSeebm.PerformClick()
                ' A new BookmarkThing built from the book folder shows what was stored, so the
                ' count checks the saved list and not the reader's menu.
                Dim saved As New BookmarkThing(curbookurl)
                Assert.Equal(1, saved.totalcntr)
                Assert.Equal(Topic("Unit1/Chap1/t1"), saved.bookinfo(0).url)
                ' The remaining Distance bookmark is renumbered 1. Five entries are the four fixed
                ' ones plus this bookmark.
                Assert.Equal("1.Distance U1:C1:T1", reader.mnuBookmarking.DropDownItems(4).Text)
                Assert.Equal(5, reader.mnuBookmarking.DropDownItems.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub SeveralBookmarksAreDeletedTogether()
        Run(Sub()
                Dim reader = OpenReader()
                reader.mnuBmrkthispage.PerformClick()
                reader.mnuNextpage.PerformClick()
                reader.mnuBmrkthispage.PerformClick()
                reader.mnuNextpage.PerformClick()
                reader.mnuBmrkthispage.PerformClick()
                reader.mnuNextpage.PerformClick()
                ' Four bookmarks now exist, shown newest first in the grid: row 0 Unit2/Chap1/t4,
                ' row 1 Unit1/Chap2/t3, row 2 Unit1/Chap1/t2, row 3 Unit1/Chap1/t1.
                reader.mnuBmrkthispage.PerformClick()
                WhenShown(Of frmBookmarks)(Sub(dialog)
                                               dialog.cmdMultiSelect.PerformClick()
                                               dialog.dgBookmarks.Rows(0).Cells(5).Value = True
                                               dialog.dgBookmarks.Rows(2).Cells(5).Value = True
                                               ' Column 5 holds the multiple-selection check boxes.
                                               ' Ticking rows 0 and 2 deletes t4 and t2, which
                                               ' leaves t3 in row 0 and t1 in row 1.
                                               dialog.cmdDelete.PerformClick()
                                               ' Multiple selection starts again after a delete.
                                               dialog.cmdMultiSelect.PerformClick()
                                               dialog.dgBookmarks.Rows(0).Cells(5).Value = True
                                               ' Row 0 is now t3, so only t1 is left, as the saved
                                               ' list confirms.
                                               dialog.cmdDelete.PerformClick()
                                               dialog.Close()
                                           End Sub)
                reader.mnuSeebm.PerformClick()
                Dim saved As New BookmarkThing(curbookurl)
                Assert.Equal(1, saved.totalcntr)
                Assert.Equal(Topic("Unit1/Chap1/t1"), saved.bookinfo(0).url)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyBookmarkListOffersToCreateOne()
        Run(Sub()
                Dim reader = OpenReader()
                ' The queued Yes answers the question that is asked when no bookmark exists.
                Reply(DialogResult.Yes)
                reader.mnuSeebm.PerformClick()
                ' Pumping lets the timer close any message box still open and record its text
                ' before the checks.
                Pump()
                Assert.Equal("There are no bookmarks for this book, Would you like to create one for this topic?", Messages(0))
                Assert.Equal(1, bm_book.totalcntr)
                ' Answering Yes bookmarks the current topic, the first one, into bm_book.
                Assert.Equal(Topic("Unit1/Chap1/t1"), bm_book.bookinfo(0).url)
            End Sub)
    End Sub

    ''' <summary>Writes a new note on the current page through the reader's Notes menu.</summary>
    Private Shared Function AddNote(ByVal reader As frmReader, ByVal name As String, ByVal text As String) As frmNotes
        reader.mnuAddnotes.PerformClick()
        ' Last picks the form this call opened, even when an earlier notes form is still open,
        ' such as one whose save was refused.
        Dim note = Application.OpenForms.OfType(Of frmNotes)().Last()
        note.txtName.Text = name
        note.txtNote.Text = text
        ' A saved note disposes its form, while a refused save leaves it open. Callers check which
        ' happened through IsDisposed.
        note.cmdSave.PerformClick()
        Return note
    End Function

    <Fact>
    Public Sub NotesAreSavedListedOnTheirTopicAndReopened()
        Run(Sub()
                Dim reader = OpenReader()
                Assert.True(AddNote(reader, "Units", "Metres and seconds").IsDisposed)
                Dim duplicate = AddNote(reader, "Units", "Again")
                Assert.False(duplicate.IsDisposed)
                duplicate.Close()
                Assert.Equal(New String() {"A note has been added", "A note of this name already exists for this topic"}, Messages.ToArray())
                Assert.Equal("Distance", notes.note(0).topicname)
                ' Note entries follow four fixed items in the Notes menu, the same way bookmark
                ' entries do.
                Dim item = reader.mnuNotes.DropDownItems(4)
                Assert.Equal("Units", item.Text)
                Assert.True(item.Available)
                reader.mnuNextpage.PerformClick()
                ' A note's entry is available only while its topic is shown. The next page hides
                ' it, and the previous page brings it back.
                Assert.False(item.Available)
                reader.mnuPrevpage.PerformClick()
                Assert.True(item.Available)

                item.PerformClick()
                ' Single proves that clicking the entry opened one notes form, loaded with the
                ' saved text.
                Dim opened = Application.OpenForms.OfType(Of frmNotes)().Single()
                Assert.Equal("Metres and seconds", opened.txtNote.Text)
                opened.txtNote.Text = "Metres per second"
                opened.cmdSave.PerformClick()
                Assert.Equal("Your note is saved", Messages.Last())
                ' The edited text replaces the note's file, which is stored under User_data in the
                ' book folder with the name in noteurl.
                Assert.Equal("Metres per second", File.ReadAllText(curbookurl & "User_data/" & notes.note(0).noteurl))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheNotesDialogOpensAndDeletesNotes()
        Run(Sub()
                Dim reader = OpenReader()
                AddNote(reader, "First", "one")
                AddNote(reader, "Second", "two")
                AddNote(reader, "Third", "three")
                ' Four notes are shown newest first: row 0 Fourth, row 1 Third, row 2 Second, row
                ' 3 First.
                AddNote(reader, "Fourth", "four")
                ' Go to Note on the newest row opens it.
                WhenShown(Of frmNotelist)(Sub(dialog) Raise(dialog, "dgNotelist_CellClick", New DataGridViewCellEventArgs(5, 0)))
                reader.mnuSeenotes.PerformClick()
                Assert.Equal("four", Application.OpenForms.OfType(Of frmNotes)().Single().txtNote.Text)
                WhenShown(Of frmNotelist)(Sub(dialog)
                                              ' Column 6 deletes one row, and row 3 is First,
                                              ' leaving Fourth, Third, Second. Ticking row 0 in
                                              ' column 7 then deletes Fourth, and the second pass
                                              ' deletes Third.
                                              Raise(dialog, "dgNotelist_CellClick", New DataGridViewCellEventArgs(6, 3))
                                              dialog.cmdMultiSelect.PerformClick()
                                              dialog.dgNotelist.Rows(0).Cells(7).Value = True
                                              dialog.cmdDelete.PerformClick()
                                              ' Multiple selection starts again after a delete.
                                              dialog.cmdMultiSelect.PerformClick()
                                              dialog.dgNotelist.Rows(0).Cells(7).Value = True
                                              dialog.cmdDelete.PerformClick()
                                              dialog.Close()
                                          End Sub)
                reader.mnuSeenotes.PerformClick()
                Dim saved As New NotesThing(curbookurl)
                Assert.Equal(1, saved.totalcntr)
                Assert.Equal("Second", saved.note(0).name)
                ' First was the first note written, and its file Note 1.txt is removed along with
                ' it.
                Assert.False(File.Exists(curbookurl & "User_data/Note 1.txt"))
                Assert.Equal(New String() {"Second"}, reader.mnuNotes.DropDownItems.Cast(Of ToolStripItem)().Skip(4).Select(Function(i) i.Text).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyNoteListOffersToCreateOne()
        Run(Sub()
                Dim reader = OpenReader()
                Reply(DialogResult.Yes)
                reader.mnuSeenotes.PerformClick()
                Pump()
                Assert.Equal("There are no notes for this book, Would you like to create one for this topic?", Messages(0))
                Assert.Single(Application.OpenForms.OfType(Of frmNotes)())
            End Sub)
    End Sub
End Class
