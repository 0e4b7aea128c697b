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
                ClickBook(OpenCatalog(), "chemistry", "View Book")
                Pump()
                Assert.Equal("This book is made for older version, Please download the latest version of this book", Messages.Single())
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmReader)
            End Sub)
    End Sub
End Class
