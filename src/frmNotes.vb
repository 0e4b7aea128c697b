Imports System.Xml

''' <summary>
''' A note on a topic. New() writes a new note on the current page, saved through notes.addNote;
''' New(noteurl, notename, bookfolder) opens a saved note, which is saved through
''' notes.saveoldnote. The reader handles FormClosed through notesformclosed.
''' </summary>
Public Class frmNotes
    ''' <summary>
    ''' The saved note's file name under User_data; Nothing for a new note.
    ''' </summary>
    Private noteurl As String

    Public Sub New()
        InitializeComponent()
        Me.Text = "New Note"
    End Sub

    Public Sub New(ByVal paranoteurl As String, ByVal paranotename As String, ByVal parabase As String)
        InitializeComponent()
        noteurl = paranoteurl
        txtName.Text = paranotename
        txtName.ReadOnly = True
        Me.Text = paranotename
        txtNote.Text = My.Computer.FileSystem.ReadAllText(parabase & "User_data/" & paranoteurl)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If noteurl Is Nothing Then
            ' addNote sets notesave once the note is added; closing then lets the reader list it.
            notes.addNote(txtName.Text, curpage.cururl, topicname(), txtNote.Text)
            If notesave Then Me.Close()
        Else
            notes.saveoldnote(noteurl, txtNote.Text)
        End If
    End Sub

    ''' <summary>
    ''' The name attribute of the current topic's document element, as in its .xml file.
    ''' </summary>
    Private Function topicname() As String
        Using reader As XmlReader = XmlReader.Create(curpage.cururl & ".xml")
            reader.MoveToContent()
            Return reader("name")
        End Using
    End Function
End Class
