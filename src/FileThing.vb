' Builds an in-memory index of a three-level content tree of units, the chapters within each unit
' and the topics within each chapter, from XML index files in folders under base. The constructor
' reads Unit_Index.xml, then each unit folder's Chapter_Index.xml, then each chapter folder's
' Topic_Index.xml, in that order. Each pass uses the urls gathered by the pass before it as folder
' names. Item counts go into unitcntr, chaptercntr and topiccntr, indexed by unit and chapter
' position.
Imports System.Xml
Imports System.IO
Public Class FileThing
    Public Structure PageInfo
        Dim pageurl As String
        Dim pagename As String
    End Structure
    Public Structure Page2d
        ''' <summary>
        ''' pageinfo and pageprevnext are parallel arrays, so index j of both describes the same
        ''' topic.
        ''' </summary>
        Dim pageinfo() As PageInfo
        Dim pageprevnext() As PagePrevNext
        'chap ka naam topic ka naam
    End Structure
    Public Structure Page3d
        Dim page2d() As Page2d
        'unit:class chap:class topic:page with url info
    End Structure
    Public Structure PagePrevNext
        Dim prevpage As String
        Dim nextpage As String
    End Structure
    Public unitinfo() As PageInfo
    Public chapinfo() As Page2d
    Public topicinfo() As Page3d
    Public base As String
    Public unitcntr As Integer
    ''' <summary>
    ''' These bounds fix capacity: chaptercntr has slots for units 0 to 8, and topiccntr for units 0
    ''' to 7 and chapters 0 to 15.
    ''' </summary>
    Public chaptercntr(8) As Integer
    Public topiccntr(7, 15) As Integer
    Sub New(ByVal parabase As String)
        'initialisation
        base = parabase
        ' j gets no value before the unit pass, so it starts at the Integer default of 0.
        Dim j As Integer 'For unit and topic urls
        Dim k As Integer 'For chapter urls
        unitcntr = 0
        
        For a = 0 To 5
            chaptercntr(a) = 0
        Next
        For a = 0 To 5
            For b = 0 To 4
                topiccntr(a, b) = 0
            Next
        Next

        
        'first level: for units
        Using unitreader As XmlReader = XmlReader.Create(base & "Unit_Index.xml")
            Do While (unitreader.Read())
                If unitreader.IsStartElement() Then
                    If unitreader.Name = "unit_list" Then
                        ' The unit_list total sizes all three top-level arrays to the same length,
                        ' so total="4" gives indexes 0 to 3 in each. Unit elements must follow
                        ' unit_list.
                        unitcntr = Integer.Parse(unitreader("total"))
                        ReDim unitinfo(unitcntr - 1)
                        ReDim chapinfo(unitcntr - 1)
                        ReDim topicinfo(unitcntr - 1)
                    ElseIf unitreader.Name = "unit" Then
                        unitinfo(j).pageurl = unitreader("url")
                        unitinfo(j).pagename = unitreader("name")
                        j = j + 1
                    End If
                End If
            Loop
        End Using
        
        For c = 0 To unitcntr - 1
            ' k restarts for each unit so that its chapters fill that unit's array from slot 0.
            k = 0
            ' The unit url is used as a folder name relative to base, joined with a backslash.
            Using chapreader As XmlReader = XmlReader.Create(base & unitinfo(c).pageurl & "\Chapter_Index.xml")
                Do While (chapreader.Read())
                    If chapreader.IsStartElement() Then
                        If chapreader.Name = "chapter_list" Then
                            chaptercntr(c) = Integer.Parse(chapreader("total"))
                            ' chapinfo(c) and topicinfo(c) are sized together, so each chapter
                            ' index has a matching slot for its topics.
                            ReDim chapinfo(c).pageinfo(chaptercntr(c) - 1)
                            ReDim topicinfo(c).page2d(chaptercntr(c) - 1)
                        ElseIf chapreader.Name = "chapter" Then
                            chapinfo(c).pageinfo(k).pageurl = chapreader("url")
                            chapinfo(c).pageinfo(k).pagename = chapreader("name")
                            k = k + 1
                        End If
                    End If
                Loop
            End Using
        Next
        'now we have urls of whole folder under units like [unit1\folder1, folder2....folder 8], [unit2\folder1, folder2]...
        ' for each chapter get topics
        Dim topicurl As String
        For a = 0 To unitcntr - 1
            j = 0
            For b = 0 To chaptercntr(a) - 1
                ' With unit url "u1" and chapter url "c2", this gives base &
                ' "u1\c2\Topic_Index.xml".
                topicurl = base & unitinfo(a).pageurl & "\" & chapinfo(a).pageinfo(b).pageurl & "\Topic_Index.xml"
                ' Topics fill each chapter's arrays from slot 0.
                j = 0
                Using topicreader As XmlReader = XmlReader.Create(topicurl)
                    Do While (topicreader.Read())
                        If topicreader.IsStartElement() Then
                            If topicreader.Name = "topic_list" Then
                                topiccntr(a, b) = Integer.Parse(topicreader("total"))
                                ReDim topicinfo(a).page2d(b).pageinfo(topiccntr(a, b) - 1)
                                ReDim topicinfo(a).page2d(b).pageprevnext(topiccntr(a, b) - 1)
                            ElseIf topicreader.Name = "topic" Then
                                topicinfo(a).page2d(b).pageinfo(j).pageurl = topicreader("url")
                                topicinfo(a).page2d(b).pageinfo(j).pagename = topicreader("name")
                                ' The prevpage and nextpage attributes are stored as read, without
                                ' checking them against other topics.
                                topicinfo(a).page2d(b).pageprevnext(j).prevpage = topicreader("prevpage")
                                topicinfo(a).page2d(b).pageprevnext(j).nextpage = topicreader("nextpage")
                                j = j + 1
                            End If
                        End If
                    Loop
                End Using
            Next
        Next
        

    End Sub
End Class
