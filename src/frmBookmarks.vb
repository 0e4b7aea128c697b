''' <summary>
''' Lists a book's bookmarks newest-first in a grid, so the user can jump to one or delete one or
''' several. The constructor takes the bookmark set and sizes two work arrays to its count. Each
''' deletion compacts the set in place, rebuilds the grid and rewrites the bookmark XML file.
''' Results reach the caller through mdControl flags: nobm when a first bookmark is wanted, bmrefer
''' with globalurl for navigation, and bmdelete after any deletion.
''' </summary>
Public Class frmBookmarks
    Structure BookMarkInfo
        Dim srno As Integer
        Dim name As String
        Dim url As String
    End Structure
    ''' <summary>
    ''' One flag per bookmark in storage order, not grid order; sized once in the constructor, so it
    ''' stays large enough because deletions only shrink the count.
    ''' </summary>
    Dim isdeleted() As Boolean
    Dim curbm As BookmarkThing

   
    ''' <summary>
    ''' Scratch buffer that holds the kept bookmarks during a deletion; sized like isdeleted.
    ''' </summary>
    Dim tmpbm() As BookMarkInfo
    Private Sub frmBookmarks_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmBookmarks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If curbm.totalcntr = 0 Then
            Dim ans As DialogResult
            ans = MessageBox.Show("There are no bookmarks for this book, Would you like to create one for this topic?", "Academit", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ' nobm asks the caller to create a bookmark for this topic.
            If ans = DialogResult.Yes Then
                mdControl.nobm = True
                Me.Close()
            Else
                Me.Close()
            End If
        End If
        refreshlist()
    End Sub

    Private Sub dgBookmarks_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBookmarks.CellClick
        Dim tmpbmcntr As Integer = 0
        ' RowIndex is -1 for the header row, so header clicks do nothing.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 3 is the Navigate button; the hidden column 2 supplies the url that the caller
        ' reads from globalurl once bmrefer is set.
        If e.ColumnIndex = 3 Then
            mdControl.globalurl = dgBookmarks.Rows(e.RowIndex).Cells(2).Value
            mdControl.bmrefer = True
            Me.Close()
        ElseIf e.ColumnIndex = 4 Then
            ' While the Select column is shown, Delete removes every checked row, not only the
            ' clicked one.
            If dgBookmarks.Columns(5).Visible = True Then


                Dim i As Integer
                ' Grid row i maps to storage index totalcntr-1-i, so with 4 bookmarks row 0 sets
                ' the flag of bookinfo(3).
                For i = 0 To curbm.totalcntr - 1
                    If dgBookmarks.Rows(i).Cells(5).Value = True Then
                        isdeleted(curbm.totalcntr - 1 - i) = True 'the grid lists the bookmarks from the last one
                    Else
                        isdeleted(curbm.totalcntr - 1 - i) = False
                    End If

                Next i

                Dim j As Integer
                'first fill the contents which are to retained
                For j = 0 To curbm.totalcntr - 1
                    If isdeleted(j) = False Then
                        ' The srno stored here is the old index; the copy-back renumbers instead
                        ' of reading it.
                        tmpbm(tmpbmcntr).srno = j
                        tmpbm(tmpbmcntr).name = curbm.bookinfo(j).name
                        tmpbm(tmpbmcntr).url = curbm.bookinfo(j).url
                        tmpbmcntr = tmpbmcntr + 1
                    End If
                Next j

                'get the stuff back in
                For j = 0 To tmpbmcntr - 1
                    ' Kept entries move to the front and are renumbered from 0. Slots past the new
                    ' count keep stale data but are never read, since every loop stops at
                    ' totalcntr. For example, deleting index 1 of 4 leaves old entries 0, 2 and 3
                    ' at positions 0 to 2, with totalcntr set to 3.
                    curbm.bookinfo(j).srno = j
                    curbm.bookinfo(j).name = tmpbm(j).name
                    curbm.bookinfo(j).url = tmpbm(j).url
                Next j

                curbm.totalcntr = tmpbmcntr

            Else
                ' Clears the flags left by an earlier deletion, so only the clicked row is
                ' removed.
                Array.Clear(isdeleted, 0, isdeleted.Length)
                ' With 4 bookmarks, Delete on grid row 1 marks storage index 2.
                isdeleted(curbm.totalcntr - 1 - e.RowIndex) = True
                Dim j As Integer
                'first fill the contents which are to retained
                For j = 0 To curbm.totalcntr - 1
                    If isdeleted(j) = False Then
                        tmpbm(tmpbmcntr).srno = j
                        tmpbm(tmpbmcntr).name = curbm.bookinfo(j).name
                        tmpbm(tmpbmcntr).url = curbm.bookinfo(j).url
                        tmpbmcntr = tmpbmcntr + 1
                    End If
                Next j

                'get the stuff back in
                For j = 0 To tmpbmcntr - 1
                    curbm.bookinfo(j).srno = j
                    curbm.bookinfo(j).name = tmpbm(j).name
                    curbm.bookinfo(j).url = tmpbm(j).url
                Next j
                curbm.totalcntr = tmpbmcntr
            End If


            ' Old rows must be cleared first, because refreshlist only appends rows.
            dgBookmarks.Rows.Clear()
            Call refreshlist()
            makefilechanges()
            mdControl.bmdelete = True


        End If
    End Sub

    Private Sub cmdMultiSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMultiSelect.Click
        ' The checkbox column and the Delete button are toggled together; refreshlist hides both
        ' again.
        dgBookmarks.Columns(5).Visible = Not dgBookmarks.Columns(5).Visible
        cmdDelete.Visible = Not cmdDelete.Visible
    End Sub

    Private Sub refreshlist()
        ' Setting ColumnCount to 3 drops the button and checkbox columns from an earlier rebuild,
        ' so re-adding them keeps them at indices 3, 4 and 5, which the click handlers depend on.
        dgBookmarks.ColumnCount = 3
        dgBookmarks.Columns(0).HeaderText = "Sr No."
        dgBookmarks.Columns(1).HeaderText = "Bookmark"
        dgBookmarks.Columns(2).HeaderText = "Url"
        dgBookmarks.Columns.Item(2).Visible = False
        Dim i As Integer

        For i = 0 To curbm.totalcntr - 1
            Dim row() As String = New String(2) {}
            ' Sr No. is the 1-based grid position, counted from the newest bookmark.
            row(0) = (i + 1).ToString

            row(1) = curbm.bookinfo(curbm.totalcntr - 1 - i).name


            row(2) = curbm.bookinfo(curbm.totalcntr - 1 - i).url


            dgBookmarks.Rows.Add(row)
        Next i

        Dim btnnav As DataGridViewButtonColumn = New DataGridViewButtonColumn
        dgBookmarks.Columns.Add(btnnav)
        btnnav.HeaderText = "Navigate"
        btnnav.Text = "Go to Page"
        btnnav.Name = "btn"
        btnnav.UseColumnTextForButtonValue = True

        Dim btndel As DataGridViewButtonColumn = New DataGridViewButtonColumn
        dgBookmarks.Columns.Add(btndel)
        btndel.HeaderText = "Delete"
        btndel.Text = "Delete"
        btndel.Name = "btn2"
        btndel.UseColumnTextForButtonValue = True

        Dim chkcolumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        dgBookmarks.Columns.Add(chkcolumn)
        chkcolumn.HeaderText = "Select"
        chkcolumn.Name = "chk"
        chkcolumn.Visible = False
        ' Multiple selection ends with every rebuild, so the Delete button goes with the column.
        cmdDelete.Visible = False

    End Sub

    Private Sub makefilechanges()
        ' Overwrites the whole file from the current set; the path is base followed directly by
        ' User_data/Bookmark.xml.
        Using writer As Xml.XmlWriter = Xml.XmlWriter.Create(curbm.base + "User_data/Bookmark.xml")


            ' No end-document call is made; disposing the writer at End Using closes the open root
            ' element and flushes the file.
            writer.WriteStartDocument()
            writer.WriteStartElement("bookmark_list")
            writer.WriteAttributeString("total", curbm.totalcntr.ToString)
            Dim i As Integer
            For i = 0 To curbm.totalcntr - 1
                writer.WriteStartElement("bookmark")
                ' Since the set is compacted before saving, srno runs from 1 to total with no
                ' gaps.
                writer.WriteAttributeString("srno", (i + 1).ToString)
                writer.WriteAttributeString("name", curbm.bookinfo(i).name)
                writer.WriteAttributeString("url", curbm.bookinfo(i).url)
                writer.WriteEndElement()
            Next i

        End Using
    End Sub

    ''' <summary>
    ''' Performs the same steps as the multi-select branch of the grid's Delete button: it flags
    ''' checked rows, compacts the set, rebuilds the grid, rewrites the file and sets bmdelete.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim tmpbmcntr As Integer = 0



        Dim i As Integer
        For i = 0 To curbm.totalcntr - 1
            If dgBookmarks.Rows(i).Cells(5).Value = True Then
                isdeleted(curbm.totalcntr - 1 - i) = True 'the grid lists the bookmarks from the last one
            Else
                isdeleted(curbm.totalcntr - 1 - i) = False
            End If

        Next i

        Dim j As Integer
        'first fill the contents which are to retained
        For j = 0 To curbm.totalcntr - 1
            If isdeleted(j) = False Then
                tmpbm(tmpbmcntr).srno = j
                tmpbm(tmpbmcntr).name = curbm.bookinfo(j).name
                tmpbm(tmpbmcntr).url = curbm.bookinfo(j).url
                tmpbmcntr = tmpbmcntr + 1
            End If
        Next j

        'get the stuff back in
        For j = 0 To tmpbmcntr - 1
            curbm.bookinfo(j).srno = j
            curbm.bookinfo(j).name = tmpbm(j).name
            curbm.bookinfo(j).url = tmpbm(j).url
        Next j

        curbm.totalcntr = tmpbmcntr


        dgBookmarks.Rows.Clear()
        Call refreshlist()
        makefilechanges()
        mdControl.bmdelete = True
    End Sub

    Public Sub New(ByRef parabm As BookmarkThing)
        curbm = parabm
        InitializeComponent()
        ' An upper bound of count - 1 gives one slot per bookmark; with no bookmarks the bound is
        ' -1 and the arrays are empty.
        ReDim isdeleted(curbm.totalcntr - 1)
        ReDim tmpbm(curbm.totalcntr - 1)

    End Sub
End Class
