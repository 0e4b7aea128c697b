' Holds application-wide shared state: the book catalog loaded by initcatalog, the current page,
' the bookmark and notes objects, reader speech and font settings, and boolean flags that other
' code sets and reads between calls. NotesThing.addNote, for instance, reports its outcome by
' setting notesave rather than returning a value.
Imports System.Xml
Module mdControl
    Public bookindex As FileThing
    Public bm_book As BookmarkThing
    Public bm_web As BookmarkThing
    Public notes As NotesThing
    Public globalurl As String
    Public globalurlnote As String
    Public globalnotename As String
    Public searchtext As String : Public w As Integer
    Public h As Integer
    Public speakvolume As Integer
    Public rateofspeak As Integer
    '-----------------Font Name and Size----------------------'
    Public font_name As String
    Public font_size As Integer
    '----------------------------------------------------------'
    Public websearch As String = ""
    Public updatetracker As Boolean
    ''' <summary>
    ''' NotesThing.addNote sets this False when the name is a duplicate for the topic and True after
    ''' writing the note and index; saveoldnote leaves it unchanged.
    ''' </summary>
    Public notesave As Boolean = False
    Public noterefer As Boolean = False
    Public nonote As Boolean = False
    Public notedelete As Boolean = False
    Public notetag As Notetaginfo
    Public bmrefer As Boolean = False
    Public nobm As Boolean = False
    Public bmdelete As Boolean = False

    Structure PageId
        Dim unitno As Integer
        Dim chapno As Integer
        Dim topicno As Integer
        Dim cururl As String
    End Structure
    Structure Notetaginfo
        Dim nurl As String
        Dim name As String
    End Structure

    Public curpage As PageId
    Public book() As bookinfo
    Public bookctr As Integer
    Public curbook As String
    Public curbookurl As String
    Public mainreader As frmReader
    Public presfocus As Integer = -1
    Public descfocus As Integer = -1


    Structure bookinfo
        Dim booklogo As String
        Dim bookname As String
        Dim bookdesc As String
        Dim bookauthor As String
        Dim bookurl As String
        Dim bookpdf As Byte
    End Structure


    ''' <summary>
    ''' Loads every book element from each file in the install folder's Content whose name ends in
    ''' lowercase "xml", counting across all files. With no such file, book stays Nothing and
    ''' bookctr becomes 0.
    ''' </summary>
    Public Sub initcatalog()
        Dim file As String
        Dim bookctr2 As Integer = 0
        Dim filenames() As String
        filenames = IO.Directory.GetFiles(My.Settings.InstallFolder & "Content/")
        For Each file In filenames
            ' For a path such as "Content/Lib.xml", the reversed text starts with "lmx". The check
            ' is case-sensitive, so "Lib.XML" is skipped.
            If StrReverse(file).Substring(0, 3).Equals("lmx") Then
                Dim infil As XmlReader
                infil = XmlReader.Create(file)
                Using infil
                    While infil.Read()
                        If infil.IsStartElement() Then
                            ' This runs for every start element, not only book ones. The array can
                            ' therefore end with one empty slot beyond bookctr when a non-book
                            ' element follows the last book, so loops should stop at bookctr - 1.
                            ReDim Preserve book(bookctr2)
                            If infil.Name = "book" Then
                                book(bookctr2).bookauthor = infil("authors")
                                book(bookctr2).bookname = infil("name")
                                book(bookctr2).bookurl = infil("url")
                                book(bookctr2).booklogo = infil("logo")
                                book(bookctr2).bookdesc = infil("description")
                                ' Byte.Parse accepts only 0 to 255 and throws on a missing or
                                ' non-numeric pdf attribute, ending the load part-way.
                                book(bookctr2).bookpdf = System.Byte.Parse(infil("pdf"))
                                bookctr2 = bookctr2 + 1
                            End If
                        End If
                    End While
                End Using
            End If
        Next
        ' bookctr is set only after every file has been read, so an exception during loading
        ' leaves its earlier value even though book has already grown.
        bookctr = bookctr2
    End Sub


End Module
