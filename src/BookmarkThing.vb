' Loads saved bookmarks from an XML file under the base folder into an array, and appends new ones
' by rewriting the whole file. The constructor reads the list element's total attribute to size
' the array, then fills entries in document order. addBookmark looks for an existing url, grows
' the array by one and writes every entry back out. totalcntr and bookinfo are shared state and
' must stay in step, with totalcntr being the count of filled slots.
Imports System
Imports System.Xml

Public Class BookmarkThing
    Structure BookMarkInfo
        Dim srno As Integer
        Dim name As String
        Dim url As String
    End Structure
    Public totalcntr As Integer
    Public bookinfo() As BookMarkInfo
    Public base As String
    Sub New(ByVal parabase As String)
        base = parabase
        Dim i = 0
        ' When the file is missing, bookinfo stays Nothing and totalcntr is 0, so addBookmark's
        ' search loop runs no times and ReDim Preserve creates the first slot.
        If My.Computer.FileSystem.FileExists(base & "User_data/Bookmark.xml") Then
            Using reader As XmlReader = _
                    XmlReader.Create(base & "User_data/Bookmark.xml")
                Do While (reader.Read())
                    If reader.IsStartElement() Then
                        If reader.Name = "bookmark_list" Then
                            totalcntr = Integer.Parse(reader("total"))
                            ' The total attribute sizes the array, so total="3" gives slots 0 to
                            ' 2. Bookmark elements must come after bookmark_list because they
                            ' index into this array.
                            ReDim bookinfo(totalcntr - 1)
                        ElseIf reader.Name = "bookmark" Then
                            bookinfo(i).srno = reader("srno")
                            bookinfo(i).name = reader("name")
                            bookinfo(i).url = reader("url")
                            i = i + 1
                        End If
                    End If
                Loop
            End Using
        Else
            totalcntr = 0
        End If
        
    End Sub
    Sub addBookmark(ByVal bmname As String, ByVal bmurl As String)
        Dim k = 0
        Dim found As Boolean = False
        For counter = 0 To totalcntr - 1
            ' StrComp uses binary comparison by default, so urls count as duplicates only when
            ' they match exactly, including case.
            If StrComp(bookinfo(counter).url, bmurl) = 0 Then
                MsgBox("This bookmark already exists", MsgBoxStyle.Exclamation)
                found = True
                Exit For
            End If
        Next


        If Not found Then
            ' Grows the array to totalcntr + 1 elements and keeps existing entries, so with 3
            ' bookmarks the new one lands at index 3 and the count becomes 4.
            ReDim Preserve bookinfo(totalcntr)
            bookinfo(totalcntr).srno = totalcntr
            bookinfo(totalcntr).name = bmname
            bookinfo(totalcntr).url = bmurl
            totalcntr = totalcntr + 1
            ' Replaces the previous file contents entirely. The total written here is what the
            ' constructor uses to size the array on the next load.
            Using writer As XmlWriter = XmlWriter.Create(base & "User_data/Bookmark.xml")
                ' Write down the XML declaration

                writer.WriteStartDocument()
                writer.WriteStartElement("bookmark_list")
                writer.WriteAttributeString("total", totalcntr.ToString())
                For k = 0 To totalcntr - 1
                    writer.WriteStartElement("bookmark")
                    ' The serial numbers written are positions starting at 1, not the srno values
                    ' held in memory.
                    writer.WriteAttributeString("srno", (k + 1).ToString())
                    writer.WriteAttributeString("name", bookinfo(k).name)
                    writer.WriteAttributeString("url", bookinfo(k).url)
                    writer.WriteEndElement()
                Next
            End Using
            MsgBox("A Bookmark has been added", MsgBoxStyle.Information)
        End If
        
    End Sub
End Class
