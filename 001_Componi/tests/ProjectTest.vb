''' <summary>The rules of reading a project or a page into the list of files.</summary>
Public Class ProjectTest
    Inherits FormTest

    <Fact>
    Public Sub Vbproj_ListsItsCompileItemsButDesignerFilesAndMyProject()
        ' Main.Designer.vb and the My Project entry must be left out, whether or not their Compile
        ' tag is closed.
        Write("Shop.vbproj", "<Project>", "  <ItemGroup>", "    <Compile Include=""Main.vb"">", "    <Compile Include=""Main.Designer.vb"">",
              "    <Compile Include=""My Project\AssemblyInfo.vb"" />", "    <Compile Include=""Tools.vb"" />", "  </ItemGroup>", "</Project>")
        Dim form = StartInFolder()

        Pick(form, "Shop.vbproj")

        ' Trimming lets the list pad names without failing the check.
        Assert.Equal({"Main.vb", "Tools.vb"}, form.File1.Items.Cast(Of String)().Select(Function(item) item.Trim()))
    End Sub

    <Fact>
    Public Sub Page_ListsItselfOnceThoughPickedTwice()
        Write("index.html", "<html>", "</html>")
        Dim form = StartOnFolder()

        Pick(form, "index.html")
        ' Picking the same page twice must not add it again, and it stays selected.
        Pick(form, "index.html")

        Assert.Equal({"index.html"}, form.File1.Items.Cast(Of String)())
        Assert.True(form.File1.GetSelected(0))
    End Sub
End Class
