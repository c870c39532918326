''' <summary>The rules of the indenter: each line takes the indent of the first kind it matches.</summary>
Public Class IndentTest
    Inherits FormTest

    ''' <summary>Indents page.asp with box n set to n spaces and returns the lines written.</summary>
    Private Function Indent(ByVal setUp As Action(Of Componi.SnapOK), ByVal ParamArray lines() As String) As String()
        ' Setting TextBoxN to N spaces makes each output indent show which box, and so which line
        ' kind, was used. Button2 must raise no message box.
        Write("page.asp", lines)
        Dim form = StartOnFolder()
        For box = 1 To 17
            form.Controls.Find("TextBox" & box, True).Single().Text = CStr(box)
        Next
        setUp(form)
        Pick(form, "page.asp")
        Assert.Empty(Answering(DialogResult.OK, Sub() form.Button2.PerformClick()))
        Return File.ReadAllLines(Path.Combine(Folder, "page.aspNEW.txt"))
    End Function

    <Fact>
    Public Sub LineKinds_ElseIfBeforeElseAndClosingTagBeforeQuoteBeforeOpeningTag()
        Dim written = Indent(Sub(form) Return, "elseif b then", "else", "<a href=""x"">y</a>", "x = ""<b>""", "<p>", "plain text", "<img", "end if", "if a then")

        ' The link line has both a quote and "</", and gets 14 because the closing tag wins.
        ' "plain text" follows "<p>" at 15 and gets 15 + 5 = 20. "<img" has no ">", so it also
        ' gets 20.
        Assert.Equal({Space(8) & "elseif b then", Space(9) & "else", Space(14) & "<a href=""x"">y</a>", Space(13) & "x = ""<b>""",
                      Space(15) & "<p>", Space(20) & "plain text", Space(20) & "<img", Space(6) & "end if", Space(7) & "if a then"}, written)
    End Sub

    <Fact>
    Public Sub TestNumeri_AddsTheKindTagToEachLine()
        Dim written = Indent(Sub(form) form.TestNumeri.Checked = True, "<%", "'note", "<td>", "plain")

        ' "<%" is followed by an empty line. "plain" comes after "<td>" at 11, so it gets 16.
        Assert.Equal({Space(1) & "<%================>>>>>> (1)   <%", "", Space(2) & "'note================>>>>>> (2)  '   virgoletta)",
                      Space(11) & "<td>================>>>>>> (11)    <td or </td  ", Space(16) & "plain================>>>>>> (17)    MyMax "}, written)
    End Sub

    <Theory>
    <InlineData(False, "<p>|</p>")>
    <InlineData(True, "<p>||</p>")>
    Public Sub BlankLines_AreKeptOnlyWithCheckBox1(ByVal keep As Boolean, ByVal expected As String)
        ' The middle line is blank once trimmed, so the joined result has two bars only when it is
        ' kept.
        Dim written = Indent(Sub(form) form.CheckBox1.Checked = keep, "<p>", "   ", "</p>")

        Assert.Equal(expected, String.Join("|", written.Select(Function(line) line.Trim())))
    End Sub

    <Fact>
    Public Sub EachSelectedFile_IsIndentedIntoItsOwnOutput()
        Write("a.asp", "<p>")
        Write("b.asp", "<td>")
        Dim form = StartOnFolder()
        Pick(form, "a.asp")
        Pick(form, "b.asp")

        ' The boxes keep their initial values here, and each output holds only its own file's
        ' line.
        Assert.Empty(Answering(DialogResult.OK, Sub() form.Button2.PerformClick()))

        Assert.Equal({Space(15) & "<p>"}, File.ReadAllLines(Path.Combine(Folder, "a.aspNEW.txt")))
        Assert.Equal({Space(16) & "<td>"}, File.ReadAllLines(Path.Combine(Folder, "b.aspNEW.txt")))
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeOpened_IsToldOnceAndSkipped()
        Write("Shop.vbp", "Form=Main.frm")
        Dim form = StartInFolder()
        Pick(form, "Shop.vbp")

        ' The project names Main.frm, which is never written. Exactly one message box is expected,
        ' and no output for it.
        Assert.Single(Answering(DialogResult.OK, Sub() form.Button2.PerformClick()))

        Assert.False(File.Exists(Path.Combine(Folder, "Main.frmNEW.txt")))
    End Sub
End Class
