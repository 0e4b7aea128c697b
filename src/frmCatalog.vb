''' <summary>
''' Builds the book catalog: the constructor sizes and centers the window, calls initcatalog, and
''' then loadcatalog creates one row of controls per book in pnlBook from the shared book and
''' bookctr values. Each row's buttons carry the book's bookurl in their Tag. The shared readbook
''' and readpdf handlers read that Tag to open the book folder in frmReader or to open the PDF file.
''' </summary>
Public Class frmCatalog
    ''' <summary>
    ''' Parallel control arrays, one slot per book index, sized in loadcatalog; a cmdPdf slot stays
    ''' Nothing for a book without a PDF.
    ''' </summary>
    Dim pcbBook() As PictureBox
    Dim lblTitle() As Label
    Dim lblDescription() As Label
    Dim lblAuthor() As Label
    Dim cmdGotobook() As Button
    Dim cmdPdf() As Button
    Dim pcbDivline() As PictureBox

    Private Sub frmCatalog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub initpositions()
        ' The screen is chosen from the form's Location at construction time, so the window is
        ' centered on whichever screen holds that point.
        Dim curScreen As Screen = Screen.FromPoint(Location)
        Me.Width = 742
        Me.Height = 386
        ' Find a location so the window is centered on-screen...
        Dim X As Integer = ((curScreen.WorkingArea.Width() - Me.Width()) / 2) + curScreen.WorkingArea.Left
        Dim Y As Integer = ((curScreen.WorkingArea.Height - Me.Height) / 2) + curScreen.WorkingArea.Top
        ' Manual start position keeps Windows Forms from replacing this Location when the form is
        ' shown.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New Point(X, Y)
    End Sub
    Private Sub loadcatalog()
        ' When bookctr is 0 these become empty arrays and the loop below does not run.
        ReDim pcbBook(0 To bookctr - 1)
        ReDim lblTitle(0 To bookctr - 1)
        ReDim lblDescription(0 To bookctr - 1)
        ReDim lblAuthor(0 To bookctr - 1)
        ReDim cmdGotobook(0 To bookctr - 1)
        ReDim cmdPdf(0 To bookctr - 1)
        ReDim pcbDivline(0 To bookctr - 1)


        ' Running top offset. Each row takes 170 pixels: cover 160, then the divider at +161, 5
        ' high. So rows start at 5, 175, 345.
        Dim topi As Integer = 5

        For i = 0 To bookctr - 1
            pcbBook(i) = New PictureBox
            ' InstallFolder is joined to "Content/" with no separator added, so it must already
            ' end with one.
            pcbBook(i).BackgroundImage = Image.FromFile(My.Settings.InstallFolder & "Content/" + book(i).booklogo)
            pcbBook(i).BackgroundImageLayout = ImageLayout.Stretch
            pcbBook(i).Height = 160
            pcbBook(i).Width = 128
            pcbBook(i).Top = topi
            pcbBook(i).Left = 0


            lblTitle(i) = New Label
            lblTitle(i).AutoSize = False
            lblTitle(i).Text = book(i).bookname
            lblTitle(i).Font = New Font("Sans", 10, FontStyle.Bold)
            lblTitle(i).Width = 300
            lblTitle(i).Height = 15
            lblTitle(i).Top = topi
            lblTitle(i).Left = 129

            lblDescription(i) = New Label
            lblDescription(i).AutoSize = False
            lblDescription(i).Text = book(i).bookdesc
            lblDescription(i).Font = New Font("Sans", 8)
            lblDescription(i).Width = 300
            lblDescription(i).Height = 105
            lblDescription(i).Top = topi + 20
            lblDescription(i).Left = 129

            lblAuthor(i) = New Label
            lblAuthor(i).AutoSize = False
            lblAuthor(i).Text = "AUTHORS : " + book(i).bookauthor
            lblAuthor(i).Font = New Font("Sans", 8)
            lblAuthor(i).Width = 300
            lblAuthor(i).Height = 13
            lblAuthor(i).Top = topi + 128
            lblAuthor(i).Left = 129

            cmdGotobook(i) = New Button
            cmdGotobook(i).Text = "View Book"
            cmdGotobook(i).FlatStyle = FlatStyle.System
            ' The Tag carries the book's folder name to readbook.
            cmdGotobook(i).Tag = book(i).bookurl
            cmdGotobook(i).Height = 40
            cmdGotobook(i).Width = 60
            cmdGotobook(i).Top = topi
            cmdGotobook(i).Left = 429
            ' Every View Book button shares one handler, which tells books apart only by the
            ' sender's Tag.
            AddHandler cmdGotobook(i).Click, AddressOf readbook

            ' The PDF button sits under View Book (topi + 40) and exists only when bookpdf equals
            ' 1.
            If book(i).bookpdf = 1 Then
                cmdPdf(i) = New Button
                cmdPdf(i).Text = "Read Pdf Version"
                cmdPdf(i).FlatStyle = FlatStyle.System
                cmdPdf(i).Tag = book(i).bookurl
                cmdPdf(i).Height = 40
                cmdPdf(i).Width = 60
                cmdPdf(i).Top = topi + 40
                cmdPdf(i).Left = 429
                AddHandler cmdPdf(i).Click, AddressOf readpdf
            End If

            pcbDivline(i) = New PictureBox
            pcbDivline(i).BackgroundImage = My.Resources.divider
            pcbDivline(i).BackgroundImageLayout = ImageLayout.Stretch
            pcbDivline(i).Top = topi + 161
            pcbDivline(i).Left = 0
            pcbDivline(i).Height = 5
            pcbDivline(i).Width = 529


            topi = topi + 170
            With Me.pnlBook
                .Controls.Add(lblTitle(i))
                .Controls.Add(pcbBook(i))
                .Controls.Add(lblDescription(i))
                .Controls.Add(lblAuthor(i))
                .Controls.Add(cmdGotobook(i))
                ' The same test as above, so an unset cmdPdf slot is never added to the panel.
                If book(i).bookpdf = 1 Then
                    .Controls.Add(cmdPdf(i))
                End If
                .Controls.Add(pcbDivline(i))
            End With
        Next


    End Sub
    Private Sub readpdf(ByVal sender As Object, ByVal e As EventArgs)
        Dim bookurl As String = sender.Tag
        ' Any error from DesktopOpener.Start ends in the same message, including a missing PDF file.
        On Error GoTo notfound
        ' PDFs are Content/<bookurl>.pdf, beside the Content/<bookurl>/ folder that readbook uses.
        DesktopOpener.Start(My.Settings.InstallFolder & "Content/" + bookurl + ".pdf")
        Exit Sub
notfound:
        MsgBox("Please install a pdf reader and retry")
    End Sub
    Private Sub readbook(ByVal sender As Object, ByVal e As EventArgs)
        curbook = CType(sender, Button).Tag
        curbookurl = My.Settings.InstallFolder & "Content/" + curbook + "/"
        ' A book folder without version.txt is refused, and the catalog stays open.
        If Not My.Computer.FileSystem.FileExists(curbookurl + "version.txt") Then
            MsgBox("This book is made for older version, Please download the latest version of this book", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The catalog is hidden rather than closed, so the form and its controls stay alive while
        ' frmReader is open.
        mainreader = frmReader
        frmReader.Show()
        Me.Hide()
    End Sub

    Sub New()
        InitializeComponent()
        Me.initpositions()
        ' initcatalog must run before loadcatalog, which reads bookctr and book.
        initcatalog()

        Me.loadcatalog()
    End Sub

End Class
