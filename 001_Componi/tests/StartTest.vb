''' <summary>
''' Checks what the window shows on start: with Default.ini holding 21 to 37, both folder lists open
''' on Folder and TextBox1 to TextBox17 show those values in order; with nothing saved, the INI
''' folder is made and defaults such as 10 and 18 remain.
''' </summary>
Public Class StartTest
    Inherits FormTest

    <Fact>
    Public Sub Start_ShowsTheSavedFolderAndTheSavedIndents()
        Write(Path.Combine(ProgramFolder, "Default.ini"), Enumerable.Range(21, 17).Select(Function(n) CStr(n)).ToArray())

        Dim form = StartOnFolder()

        Assert.Equal(Folder, form.Dir1.Path)
        Assert.Equal(Folder, form.File1Leggi.Path)
        For box = 1 To 17
            Assert.Equal(CStr(20 + box), form.Controls.Find("TextBox" & box, True).Single().Text)
        Next
    End Sub

    <Fact>
    Public Sub Start_WithNothingSaved_MakesTheIniFolderAndKeepsTheDefaults()
        Dim form = Start()

        Assert.True(Directory.Exists(Path.Combine(ProgramFolder, "INI")))
        Assert.Equal("10", form.TextBox1.Text)
        Assert.Equal("18", form.TextBox14.Text)
    End Sub
End Class
