Imports System.Xml
''' <summary>
''' base is joined directly to "User_data/", so it must end with a path separator.
''' </summary>
Public Class NotesThing
    Public totalcntr As Integer ' total no. of notes
    Public note() As Noteinfo
    Public base As String
    Structure Noteinfo
        Dim srno As Integer
        Dim name As String
        Dim noteurl As String
        Dim topicurl As String
        Dim topicname As String
    End Structure
    'initialization of NotesThing class'
    Public Sub New(ByVal parabase As String)
        Dim ctr As Integer
        base = parabase
        ctr = 0
        If My.Computer.FileSystem.FileExists(base & "User_data/Notes_Index.xml") Then
            Using infil As XmlReader = XmlReader.Create(base & "User_data/Notes_Index.xml") ' prepare reading of the index file
                While infil.Read()   ' loop to read the file
                    If infil.IsStartElement() Then
                        If infil.Name = "notes_list" Then ' start element with tag notes_list signifies the total no. of notes available
                            ' total sizes the array, so notes_list must come before any note and
                            ' no more than total note elements may follow; a total of 0 gives an
                            ' empty array.
                            totalcntr = Int32.Parse(infil("total")) ' totalcntr stores the value
                            ReDim note(totalcntr - 1)   'Dynamic array redimensioning
                        ElseIf infil.Name = "note" Then  ' start element with tag note signifies about the individual note ; attributes are read
                            ' Entries are placed in reading order; the stored srno is not used as
                            ' the index.
                            note(ctr).srno = CInt(infil("srno"))
                            note(ctr).name = infil("name")
                            note(ctr).noteurl = infil("noteurl")
                            note(ctr).topicurl = infil("topicurl")
                            note(ctr).topicname = infil("topicname")
                            ctr = ctr + 1
                        End If
                    End If
                End While
            End Using
        Else
            ' note stays Nothing here; addNote still works because its loop runs zero times and
            ' ReDim Preserve accepts Nothing.
            totalcntr = 0
        End If
    End Sub
    'to create a new note'
    Public Sub addNote(ByVal notename As String, ByVal note_topicurl As String, ByVal note_topicname As String, ByVal filedata As String)
        Dim ctr As Integer
        Dim errmsg As String
        Dim duplicate As Boolean = False
        Dim noteurlst As String
        ctr = 0
        ' first iterate through the whole list of notes checking whether a note with the same name has been created for this topic
        For ctr = 0 To (totalcntr - 1)
            ' A clash needs the same name and the same topicurl, and StrComp compares
            ' case-sensitively here, so "Intro" and "intro" are different notes.
            If StrComp(note(ctr).name, notename) = 0 And StrComp(note(ctr).topicurl, note_topicurl) = 0 Then
                errmsg = "A note of this name already exists for this topic"
                MsgBox(errmsg, MsgBoxStyle.Exclamation)
                duplicate = True
                mdControl.notesave = False
                Exit For
            End If
        Next
        If Not duplicate Then
            ReDim Preserve note(totalcntr)
            note(totalcntr).srno = totalcntr + 1
            note(totalcntr).name = notename
            note(totalcntr).topicurl = note_topicurl
            ' Str puts a space before positive numbers: the third note becomes "Note 3.txt".
            note(totalcntr).noteurl = "Note" & Str(totalcntr + 1) & ".txt"
            note(totalcntr).topicname = note_topicname
            noteurlst = note(totalcntr).noteurl

            ' Raised before the index is written so the total attribute and the loop include the
            ' new note.
            totalcntr = totalcntr + 1
            ' The text goes out before the index, so if the index write fails the file exists but
            ' is not listed.
            My.Computer.FileSystem.WriteAllText((base & "User_data/" & noteurlst), filedata, False)

            ' The index is rebuilt in full each time, with srno rewritten as position plus one.
            Using outfil As XmlWriter = XmlWriter.Create(base & "User_data/Notes_Index.xml")
                outfil.WriteStartDocument()
                outfil.WriteStartElement("notes_list")
                outfil.WriteAttributeString("total", totalcntr.ToString())
                For ctr = 0 To (totalcntr - 1)
                    outfil.WriteStartElement("note")
                    outfil.WriteAttributeString("srno", (ctr + 1).ToString())
                    outfil.WriteAttributeString("name", note(ctr).name)
                    outfil.WriteAttributeString("topicurl", note(ctr).topicurl)
                    outfil.WriteAttributeString("noteurl", note(ctr).noteurl)
                    outfil.WriteAttributeString("topicname", note(ctr).topicname)
                    outfil.WriteEndElement()
                Next
            End Using
            mdControl.notesave = True
            MsgBox("A note has been added", MsgBoxStyle.Information)
        End If
    End Sub
    'to save an existing note every time the reader saves it'
    Public Sub saveoldnote(ByVal noteurl As String, ByVal filedata As String)
        ' Only the text is overwritten; the index is untouched.
        My.Computer.FileSystem.WriteAllText((base & "User_data/" & noteurl), filedata, False)
        MsgBox("Your note is saved", MsgBoxStyle.Information)
    End Sub

End Class
