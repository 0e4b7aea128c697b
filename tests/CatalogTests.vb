''' <summary>
''' Checks the catalog form, whose panel holds controls showing each book of the sample install
''' together with buttons tagged with the book's folder name, the tag that ClickBook matches. The
''' tests count those buttons and open books through View Book and Read Pdf Version. Files handed to
''' the desktop opener are followed through the log written by the script that RecordOpener
''' installs.
''' </summary>
Public Class CatalogTests
    <Fact>
    Public Sub CatalogListsTheInstalledBooks()
        Run(Sub()
                Dim catalog = OpenCatalog()
                Dim texts = catalog.pnlBook.Controls.Cast(Of Control)().Select(Function(c) c.Text).ToList()
                Assert.Contains("Physics Basics", texts)
                Assert.Contains("Chemistry Primer", texts)
                ' Only the book with pdf="1" has a PDF button.
                Assert.Equal(1, texts.Where(Function(t) t = "Read Pdf Version").Count())
                Assert.Equal(2, texts.Where(Function(t) t = "View Book").Count())
            End Sub)
    End Sub

    <Fact>
    Public Sub ABookForAnOlderVersionIsNotOpened()
        Run(Sub()
                ' The chemistry book is the one built for an older version, so its View Book gives
                ' the message and no reader opens.
                ClickBook(OpenCatalog(), "chemistry", "View Book")
                Pump()
                Assert.Equal("This book is made for older version, Please download the latest version of this book", Messages.Single())
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmReader)
            End Sub)
    End Sub

    <Fact>
    Public Sub ThePdfAndTheManualOpenInTheDesktopOpenerAndAMissingManualGivesTheMessage()
        Run(Sub()
                Dim opened = RecordOpener()
                ClickBook(OpenCatalog(), "physics", "Read Pdf Version")
                Assert.Equal(Install & "Content/physics.pdf", LinesOf(opened, 1).Single())
                Dim reader = OpenReader()
                reader.mnuHelp.PerformClick()
                Assert.Equal(Install & "manual.pdf", LinesOf(opened, 2).Last())
                Assert.Empty(Messages)
                IO.File.Delete(Install & "manual.pdf")
                reader.mnuHelp.PerformClick()
                Pump()
                Assert.Equal("Please install a pdf reader and retry", Messages.Single())
                ' The opener log still holds only the two earlier lines, so the missing manual was
                ' never passed to it.
                Assert.Equal(2, IO.File.ReadAllLines(opened).Length)
            End Sub)
    End Sub
End Class
