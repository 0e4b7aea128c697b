''' <summary>
''' Shows the saved notes in a grid, newest first, lets the user open one or delete one or several,
''' and keeps the in-memory note list, the note files and the index file in step. The constructor
''' sizes two scratch arrays to the current note count and calls refreshlist, which rebuilds the
''' columns and adds one row per note in reverse array order. Go to Note copies the row's hidden
''' urls and name into shared globals and closes the form. Deleting removes note files, compacts
''' notes.note through tmpnote, shrinks notes.totalcntr, then redraws the grid and rewrites
''' Notes_Index.xml. The multi-select button toggles a hidden checkbox column, which decides whether
''' the Delete buttons remove only the clicked row or every ticked row.
''' </summary>
Public Class frmNotelist
    ''' <summary>
    ''' Indexed like notes.note, not like grid rows; True marks a note to drop in the current
    ''' deletion.
    ''' </summary>
    Private isdeleted() As Boolean
    ''' <summary>
    ''' Scratch copy of the surviving notes, built in order before they are written back to the
    ''' front of notes.note.
    ''' </summary>
    Private tmpnote() As Noteinfo
    ''' <summary>
    ''' Folder prefix that "User_data/" is appended to for note files and the index file.
    ''' </summary>
    Private base As String
    Public Structure Noteinfo
        Dim srno As Integer
        Dim name As String
        Dim noteurl As String
        Dim topicurl As String
        Dim topicname As String
    End Structure

    ''' <summary>
    ''' Rebuilds the columns and fills the rows. Callers must clear the rows first, because rows are
    ''' only added here. The Select column comes back hidden each time, and the Delete button
    ''' with it.
    ''' </summary>
    Public Sub refreshlist()
        Dim i As Integer
        ' Setting ColumnCount to 5 also drops the button and checkbox columns from an earlier
        ' call, so they are re-added at indexes 5, 6 and 7 below, which the click handlers rely
        ' on.
        dgNotelist.ColumnCount = 5
        dgNotelist.Columns(0).HeaderText = "Sr No."
        dgNotelist.Columns(0).DefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(255, 255, 128))
        dgNotelist.Columns(1).HeaderText = "Note Name"
        dgNotelist.Columns(1).DefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(255, 255, 128))
        dgNotelist.Columns(2).HeaderText = "Topic Name"
        dgNotelist.Columns(2).DefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(255, 255, 128))
        dgNotelist.Columns(3).HeaderText = "Note Url"
        dgNotelist.Columns(3).Visible = False
        dgNotelist.Columns(4).HeaderText = "Topic Url"
        dgNotelist.Columns(4).Visible = False

        ' Row i shows notes.note(totalcntr - 1 - i); with 3 notes, row 0 is note 2 and row 2 is
        ' note 0, while column 0 still counts 1, 2, 3.
        For i = 0 To notes.totalcntr - 1
            Dim row() As String = New String(4) {}
            row(0) = (i + 1).ToString
            row(1) = notes.note(notes.totalcntr - (i) - 1).name
            row(2) = notes.note(notes.totalcntr - (i) - 1).topicname
            row(3) = notes.note(notes.totalcntr - (i) - 1).noteurl
            row(4) = notes.note(notes.totalcntr - (i) - 1).topicurl

            dgNotelist.Rows.Add(row)
        Next

        Dim btn As DataGridViewButtonColumn = New DataGridViewButtonColumn()
        dgNotelist.Columns.Add(btn)
        btn.HeaderText = "Navigate"
        btn.Text = "Go to Note"
        btn.Name = "btn"
        btn.UseColumnTextForButtonValue = True

        Dim btn2 As DataGridViewButtonColumn = New DataGridViewButtonColumn()
        dgNotelist.Columns.Add(btn2)
        btn2.HeaderText = "Delete"
        btn2.Text = "Delete"
        btn2.Name = "btn2"
        btn2.UseColumnTextForButtonValue = True

        Dim chkc As New DataGridViewCheckBoxColumn
        dgNotelist.Columns.Add(chkc)
        chkc.HeaderText = "Select"
        chkc.Name = "chk"
        chkc.Visible = False
        cmdDelete.Visible = False
    End Sub
    Public Sub New(ByVal parabase As String)
        InitializeComponent()
        base = parabase
        ' Both arrays are sized once, so they stay large enough because deletions only lower
        ' totalcntr; with no notes they are empty and the Load handler closes the form.
        ReDim isdeleted(notes.totalcntr - 1)
        ReDim tmpnote(notes.totalcntr - 1)
        refreshlist()
    End Sub

    Private Sub makefilechanges()
        ' Overwrites the whole index from notes.note in array order, not the reversed grid order,
        ' numbering srno from 1.
        Using writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(base & "User_data/Notes_Index.xml")
            writer.WriteStartDocument()
            writer.WriteStartElement("notes_list")
            writer.WriteAttributeString("total", notes.totalcntr.ToString)
            Dim j As Integer
            For j = 0 To notes.totalcntr - 1
                writer.WriteStartElement("note")
                writer.WriteAttributeString("srno", (j + 1).ToString)
                writer.WriteAttributeString("name", notes.note(j).name)
                writer.WriteAttributeString("topicurl", notes.note(j).topicurl)
                writer.WriteAttributeString("noteurl", notes.note(j).noteurl)
                writer.WriteAttributeString("topicname", notes.note(j).topicname)
                writer.WriteEndElement()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Clears the flags and scratch entries left by an earlier deletion, so a note is not removed
    ''' again by a stale flag.
    ''' </summary>
    Private Sub initisdel()
        Dim j As Integer
        For j = 0 To notes.totalcntr - 1
            isdeleted(j) = False
        Next

        For j = 0 To notes.totalcntr - 1
            tmpnote(j).srno = Nothing
            tmpnote(j).name = Nothing
            tmpnote(j).noteurl = Nothing
            tmpnote(j).topicurl = Nothing
            tmpnote(j).topicname = Nothing
        Next
    End Sub
    Private Sub dgNotelist_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNotelist.CellClick
        Dim notecount As Integer = 0
        ' Header clicks have a row index of -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 5 is the Navigate button; columns 3 and 4 are the hidden note and topic urls.
        If e.ColumnIndex = 5 Then 'on selection of navigate 
            globalurl = dgNotelist.Rows(e.RowIndex).Cells(4).Value
            globalurlnote = dgNotelist.Rows(e.RowIndex).Cells(3).Value
            globalnotename = dgNotelist.Rows(e.RowIndex).Cells(1).Value
            noterefer = True
            Me.Close()
        ElseIf e.ColumnIndex = 6 Then ' on selection of delete
            Dim i As Integer
            Dim noteindex As Integer
            Dim tmpindex As Integer
            initisdel()
            ' With the checkbox column shown, Delete removes every ticked row; the clicked row
            ' goes only if it is ticked too.
            If dgNotelist.Columns(7).Visible = True Then
                For i = 0 To notes.totalcntr - 1
                    If dgNotelist.Rows(i).Cells(7).Value = True Then
                        isdeleted(notes.totalcntr - 1 - i) = True
                    Else
                        isdeleted(notes.totalcntr - 1 - i) = False
                    End If
                Next

                ' Compaction keeps survivors in their old order; deleted 0, 1 or many, notecount
                ' ends as the number kept.
                For noteindex = 0 To notes.totalcntr - 1
                    If isdeleted(noteindex) = False Then
                        tmpnote(notecount).srno = noteindex
                        tmpnote(notecount).name = notes.note(noteindex).name
                        tmpnote(notecount).noteurl = notes.note(noteindex).noteurl
                        tmpnote(notecount).topicname = notes.note(noteindex).topicname
                        tmpnote(notecount).topicurl = notes.note(noteindex).topicurl
                        notecount = notecount + 1
                    Else
                        ' The note file is removed before the list and index are rewritten, so a
                        ' failing delete stops the handler with the list unchanged.
                        My.Computer.FileSystem.DeleteFile(base & "User_data/" & notes.note(noteindex).noteurl)
                    End If
                Next

                ' Entries at notecount and above keep their old values but fall outside totalcntr;
                ' srno is renumbered to the new position.
                For tmpindex = 0 To notecount - 1
                    notes.note(tmpindex).srno = tmpindex
                    notes.note(tmpindex).name = tmpnote(tmpindex).name
                    notes.note(tmpindex).noteurl = tmpnote(tmpindex).noteurl
                    notes.note(tmpindex).topicname = tmpnote(tmpindex).topicname
                    notes.note(tmpindex).topicurl = tmpnote(tmpindex).topicurl
                Next
                notes.totalcntr = notecount
            Else
                ' Maps the clicked row back to its array index; with 4 notes, row 1 flags note 2,
                ' leaving notes 0, 1 and 3 to become 0, 1 and 2.
                isdeleted(notes.totalcntr - 1 - e.RowIndex) = True
                For noteindex = 0 To notes.totalcntr - 1
                    If isdeleted(noteindex) = False Then
                        tmpnote(notecount).srno = noteindex
                        tmpnote(notecount).name = notes.note(noteindex).name
                        tmpnote(notecount).noteurl = notes.note(noteindex).noteurl
                        tmpnote(notecount).topicname = notes.note(noteindex).topicname
                        tmpnote(notecount).topicurl = notes.note(noteindex).topicurl
                        notecount = notecount + 1
                    Else
                        My.Computer.FileSystem.DeleteFile(base & "User_data/" & notes.note(noteindex).noteurl)
                    End If
                Next

                For tmpindex = 0 To notecount - 1
                    notes.note(tmpindex).srno = tmpindex
                    notes.note(tmpindex).name = tmpnote(tmpindex).name
                    notes.note(tmpindex).noteurl = tmpnote(tmpindex).noteurl
                    notes.note(tmpindex).topicname = tmpnote(tmpindex).topicname
                    notes.note(tmpindex).topicurl = tmpnote(tmpindex).topicurl
                Next
                notes.totalcntr = notecount
            End If
            ' Rows must be cleared because refreshlist only adds rows; the index is written after
            ' the count is final.
            dgNotelist.Rows.Clear()
            refreshlist()
            makefilechanges()
            ' Shared flag set after any deletion through this form.
            notedelete = True
        End If
    End Sub

    Private Sub cmdMultiSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMultiSelect.Click
        ' The checkbox column and the Delete button are toggled together, and refreshlist hides
        ' both, so they stay in step.
        dgNotelist.Columns(7).Visible = Not dgNotelist.Columns(7).Visible
        cmdDelete.Visible = Not cmdDelete.Visible
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim i As Integer
        Dim noteindex As Integer
        Dim tmpindex As Integer
        Dim notecount As Integer = 0
        initisdel()
        ' Unlike the cell-click path, files are removed here while scanning the rows, before
        ' compaction.
        For i = 0 To notes.totalcntr - 1
            If dgNotelist.Rows(i).Cells(7).Value = True Then
                isdeleted(notes.totalcntr - 1 - i) = True
                My.Computer.FileSystem.DeleteFile(base & "User_data/" & notes.note(notes.totalcntr - 1 - i).noteurl)
            Else
                isdeleted(notes.totalcntr - 1 - i) = False
            End If
        Next

        For noteindex = 0 To notes.totalcntr - 1
            If isdeleted(noteindex) = False Then
                tmpnote(notecount).srno = noteindex
                tmpnote(notecount).name = notes.note(noteindex).name
                tmpnote(notecount).noteurl = notes.note(noteindex).noteurl
                tmpnote(notecount).topicname = notes.note(noteindex).topicname
                tmpnote(notecount).topicurl = notes.note(noteindex).topicurl
                notecount = notecount + 1
            End If
        Next

        For tmpindex = 0 To notecount - 1
            notes.note(tmpindex).srno = tmpindex
            notes.note(tmpindex).name = tmpnote(tmpindex).name
            notes.note(tmpindex).noteurl = tmpnote(tmpindex).noteurl
            notes.note(tmpindex).topicname = tmpnote(tmpindex).topicname
            notes.note(tmpindex).topicurl = tmpnote(tmpindex).topicurl
        Next
        notes.totalcntr = notecount

        ' Same redraw and save order as the Delete button column: clear rows, rebuild, rewrite the
        ' index.
        dgNotelist.Rows.Clear()
        refreshlist()
        makefilechanges()
        notedelete = True
    End Sub

    Private Sub frmNotelist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no notes the form always closes; answering Yes also sets nonote before closing.
        If notes.totalcntr = 0 Then
            Dim result As Integer = MessageBox.Show("There are no notes for this book, Would you like to create one for this topic?", "Academit", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If result = vbYes Then

                nonote = True
                Me.Close()
            Else
                Me.Close()
            End If
        End If
    End Sub
End Class
