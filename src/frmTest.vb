' Shows multiple-choice quizzes read from XML files under curbookurl. The constructor positions
' the controls, then reads Mcqs/Mcq_Index.xml into mcqset and adds one menu item per set under
' mnuIndex. Clicking an item loads that set's file into mcqs and shows the first question. The
' back and next picture boxes move curctr through mcqs and refill the question label and the four
' options. The check button compares the checked option with the stored answer, so navigation and
' checking depend on mcqs having been filled by a set selection.
Imports System.Xml

Public Class frmTest

    Structure mcqinfo

        Dim qname As String
        Dim option1 As String
        Dim option2 As String
        Dim option3 As String
        Dim option4 As String
        Dim answer As String

    End Structure


    Structure mcqsetinfo

        Dim setname As String
        Dim seturl As String

    End Structure


    ''' <summary>
    ''' Number of sets, taken from the index's total attribute; it sizes both mcqset and mnumcqset.
    ''' </summary>
    Dim mcqsetctr As Integer
    ''' <summary>
    ''' Question count from the set file's total attribute; nextq uses it as the upper bound for
    ''' curctr.
    ''' </summary>
    Dim questionctr As Integer
    Dim mcqset() As mcqsetinfo
    Dim mnumcqset() As ToolStripMenuItem
    Dim mcqs() As mcqinfo
    ''' <summary>
    ''' Zero-based index of the displayed question; the shown number is curctr + 1.
    ''' </summary>
    Dim curctr As Integer
    Sub loadmenusets()

        Dim itemindex As Integer = 0

        Using reader As XmlReader = XmlReader.Create(curbookurl & "Mcqs/Mcq_Index.xml")

            While (reader.Read())

                If reader.IsStartElement() Then
                    If reader.Name = "question_set" Then

                        ' The arrays are sized here from total before any set element is stored,
                        ' so question_set must come before its set elements, and total has to
                        ' match how many set elements follow.
                        mcqsetctr = Integer.Parse(reader("total"))
                        ' ReDim takes an upper bound, so a total of 3 gives indices 0 to 2.
                        ReDim mcqset(mcqsetctr - 1)
                        ReDim mnumcqset(mcqsetctr - 1)
                    End If
                    If reader.Name = "set" Then
                        mcqset(itemindex).setname = reader("set_name")
                        mcqset(itemindex).seturl = reader("set_url")
                        itemindex = itemindex + 1

                    End If

                End If

            End While


        End Using

        Dim i As Integer = 0

        ' Menu items are built after the reader is closed; each item's Tag keeps the set_url that
        ' selectmcqset later reads back.
        For i = 0 To mcqsetctr - 1
            mnumcqset(i) = New ToolStripMenuItem()
            mnumcqset(i).Text = mcqset(i).setname
            mnumcqset(i).Tag = mcqset(i).seturl
            ' Every item shares one handler, which tells the sets apart only through sender.
            AddHandler mnumcqset(i).Click, AddressOf Me.selectmcqset
            mnuIndex.DropDownItems.Add(mnumcqset(i))
        Next


    End Sub

    Sub selectmcqset(sender As Object, e As EventArgs)
        lblWelcome.Visible = False
        lblDescription.Visible = False

        lblCurdesc.Text = CType(sender, ToolStripMenuItem).Text

        lblCurdesc.Visible = True

        Dim itemindex As Integer = 0


        ' The Tag text becomes the file name, so a set_url of "a" opens Mcqs/a.xml.
        Dim mcqset_url As String = CStr(CType(sender, ToolStripMenuItem).Tag)

        Using reader As XmlReader = XmlReader.Create(curbookurl & "Mcqs/" & mcqset_url & ".xml")

            While (reader.Read())

                If reader.IsStartElement() Then

                    If reader.Name = "question_list" Then

                        questionctr = Integer.Parse(reader("total"))
                        ' ReDim without Preserve drops the previous set's questions, and itemindex
                        ' restarts at 0 on each selection.
                        ReDim mcqs(questionctr - 1)
                    End If

                    If reader.Name = "question" Then
                        mcqs(itemindex).qname = reader("qname")
                        mcqs(itemindex).option1 = reader("opt1")
                        mcqs(itemindex).option2 = reader("opt2")
                        mcqs(itemindex).option3 = reader("opt3")
                        mcqs(itemindex).option4 = reader("opt4")
                        mcqs(itemindex).answer = reader("answer")

                        itemindex = itemindex + 1
                    End If


                End If

            End While


        End Using


        ' Each new set selection starts again at the first question.
        curctr = 0


        ' Str puts a leading space before a positive number, so the first question is labelled "
        ' 1.".
        lblQuestion.Text = Str(curctr + 1) & "." & mcqs(curctr).qname
        opt1.Text = "1." & mcqs(curctr).option1
        opt2.Text = "2." & mcqs(curctr).option2
        opt3.Text = "3." & mcqs(curctr).option3
        opt4.Text = "4." & mcqs(curctr).option4

        pcbBack.Visible = True
        pcbNext.Visible = True
        lblQuestion.Visible = True
        opt1.Visible = True
        opt2.Visible = True
        opt3.Visible = True
        opt4.Visible = True
        cmdCheckAnswer.Visible = True

        ' Runs after the texts change because the option positions depend on the question label's
        ' current Height.
        reposition()


    End Sub


    Sub reposition()

        opt1.Left = 40
        ' With lblQuestion at Top 100 and Height 20, the options land at 130, 160, 190 and 220,
        ' the button at 250, and the form height becomes 330.
        opt1.Top = lblQuestion.Top + lblQuestion.Height + 10
        opt2.Left = 40
        opt2.Top = opt1.Top + 30
        opt3.Left = 40
        opt3.Top = opt2.Top + 30
        opt4.Left = 40
        opt4.Top = opt3.Top + 30
        cmdCheckAnswer.Left = 40
        cmdCheckAnswer.Top = opt4.Top + 30
        Me.Height = cmdCheckAnswer.Top + 80

    End Sub

    Sub nextq()

        ' At the last index curctr stays unchanged and only a message is shown; reposition still
        ' runs.
        If curctr = questionctr - 1 Then
            MsgBox("You've Reached the Last Question", MsgBoxStyle.Information)
        Else
            curctr = curctr + 1

            lblQuestion.Text = Str(curctr + 1) & "." & mcqs(curctr).qname
            opt1.Text = "1." & mcqs(curctr).option1
            opt2.Text = "2." & mcqs(curctr).option2
            opt3.Text = "3." & mcqs(curctr).option3
            opt4.Text = "4." & mcqs(curctr).option4
        End If

        reposition()


    End Sub

    Sub backq()
        ' At index 0 curctr stays unchanged, mirroring the last-question check in nextq.
        If curctr = 0 Then
            MsgBox("You've Reached the First Question", MsgBoxStyle.Information)
        Else
            curctr = curctr - 1

            lblQuestion.Text = Str(curctr + 1) & "." & mcqs(curctr).qname
            opt1.Text = "1." & mcqs(curctr).option1
            opt2.Text = "2." & mcqs(curctr).option2
            opt3.Text = "3." & mcqs(curctr).option3
            opt4.Text = "4." & mcqs(curctr).option4
        End If

        reposition()


    End Sub
    Sub checkanswer()
        ' The answer is expected as the text "1" to "4", matching an option number.
        Dim answerstring As String = mcqs(curctr).answer

        ' StrComp compares in binary mode by default, so only an exact "1" matches. If the checked
        ' option does not match the answer, or nothing is checked, every branch fails and the Else
        ' message shows the stored answer.
        If StrComp(answerstring, "1") = 0 And opt1.Checked Then
            MsgBox("Correct Answer!", MsgBoxStyle.Information)

        ElseIf StrComp(answerstring, "2") = 0 And opt2.Checked Then
            MsgBox("Correct Answer!", MsgBoxStyle.Information)

        ElseIf StrComp(answerstring, "3") = 0 And opt3.Checked Then
            MsgBox("Correct Answer!", MsgBoxStyle.Information)

        ElseIf StrComp(answerstring, "4") = 0 And opt4.Checked Then
            MsgBox("Correct Answer!", MsgBoxStyle.Information)
        Else
            MsgBox("Wrong Answer, The Correct Answer is option " & answerstring, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub initpositions()
        ' Example: with w 1000 and h 800 the form is 800 by 360 and is placed at (100, 220).
        Me.Width = w * 0.8
        Me.Height = h * 0.45


        ' The / operator gives a Double, which is converted to Integer by rounding when assigned.
        Dim x As Integer = (w - Me.Width) / 2
        Dim y As Integer = (h - Me.Height) / 2

        ' Manual start position is needed, or the form ignores the Location set next.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(x, y)

        lblWelcome.Left = (Me.Width - lblWelcome.Width) / 2
        lblWelcome.Top = (Me.Height - lblWelcome.Height) / 3

        lblDescription.Left = (Me.Width - lblDescription.Width) / 2
        lblDescription.Top = lblWelcome.Top + 40

        lblCurdesc.Left = (Me.Width - lblCurdesc.Width) / 2
        lblCurdesc.Top = Me.Height * 0.1

        pcbBack.Top = (Me.Height) * 0.1
        pcbBack.Left = 10


        pcbNext.Top = (Me.Height) * 0.1
        ' The next box starts 200 pixels to the right of the back box's right edge.
        pcbNext.Left = pcbBack.Left + pcbBack.Width + 200


        lblQuestion.Left = 40
        lblQuestion.Top = pcbBack.Top + pcbBack.Height + 10

        opt1.Left = 40
        ' This first layout uses a fixed 30-pixel gap under the question label; reposition later
        ' uses the label's height plus 10.
        opt1.Top = lblQuestion.Top + 30
        opt2.Left = 40
        opt2.Top = opt1.Top + 30
        opt3.Left = 40
        opt3.Top = opt2.Top + 30
        opt4.Left = 40
        opt4.Top = opt3.Top + 30
        cmdCheckAnswer.Left = 40
        cmdCheckAnswer.Top = opt4.Top + 30
    End Sub
    Private Sub lblDescription_Click(sender As Object, e As EventArgs) Handles lblDescription.Click
    End Sub
    Public Sub New()

        InitializeComponent()
        ' InitializeComponent must run first so the controls exist before they are positioned and
        ' before loadmenusets adds items to mnuIndex.
        initpositions()

        loadmenusets()

    End Sub

    Private Sub opt4_CheckedChanged(sender As Object, e As EventArgs) Handles opt4.CheckedChanged

    End Sub

    Private Sub pcbBack_Click(sender As Object, e As EventArgs) Handles pcbBack.Click
        backq()
    End Sub

    Private Sub pcbNext_Click(sender As Object, e As EventArgs) Handles pcbNext.Click
        nextq()
    End Sub

    Private Sub pcbBack_MouseDown(sender As Object, e As MouseEventArgs) Handles pcbBack.MouseDown
        ' The image states are pressed on MouseDown, hover on MouseEnter and MouseUp, and normal
        ' on MouseLeave.
        pcbBack.BackgroundImage = My.Resources.Resources.rev_pause3
    End Sub
    Private Sub pcbBack_MouseEnter(sender As Object, e As EventArgs) Handles pcbBack.MouseEnter
        pcbBack.BackgroundImage = My.Resources.Resources.rev_pause2
    End Sub
    Private Sub pcbBack_MouseLeave(sender As Object, e As EventArgs) Handles pcbBack.MouseLeave
        pcbBack.BackgroundImage = My.Resources.Resources.rev_pause1
    End Sub
    Private Sub pcbNext_MouseDown(sender As Object, e As MouseEventArgs) Handles pcbNext.MouseDown
        pcbNext.BackgroundImage = My.Resources.Resources.button_pause3
    End Sub
    Private Sub pcbNext_MouseEnter(sender As Object, e As EventArgs) Handles pcbNext.MouseEnter
        pcbNext.BackgroundImage = My.Resources.Resources.button_pause2
    End Sub
    Private Sub pcbNext_MouseLeave(sender As Object, e As EventArgs) Handles pcbNext.MouseLeave
        pcbNext.BackgroundImage = My.Resources.Resources.button_pause1
    End Sub

    Private Sub pcbBack_MouseUp(sender As Object, e As MouseEventArgs) Handles pcbBack.MouseUp
        pcbBack.BackgroundImage = My.Resources.Resources.rev_pause2
    End Sub

    Private Sub pcbNext_MouseUp(sender As Object, e As MouseEventArgs) Handles pcbNext.MouseUp
        pcbNext.BackgroundImage = My.Resources.Resources.button_pause2
    End Sub

    Private Sub cmdCheckAnswer_Click(sender As Object, e As EventArgs) Handles cmdCheckAnswer.Click
        ' The button becomes visible only in selectmcqset, so mcqs is already filled when this
        ' runs.
        checkanswer()
    End Sub
End Class
