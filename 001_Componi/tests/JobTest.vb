''' <summary>One test a job of the SnapOK window, through the controls as a user works them.</summary>
Public Class JobTest
    Inherits FormTest

    <Fact>
    Public Sub Browse_ListsTheFolderFilesOfTheCheckedTypesAndSavesTheFolder()
        Dim site = Path.Combine(Folder, "site")
        Write(Path.Combine(site, "index.html"))
        Write(Path.Combine(site, "news.asp"))
        Write(Path.Combine(site, "logo.png"))
        Dim form = StartOnFolder()

        ' DirListBox lists bare folder names, after a leading ".." when the folder has a parent,
        ' so the index of "site" is looked up rather than assumed.
        form.Dir1.SelectedIndex = form.Dir1.Items.IndexOf("site")
        ' The DirListBox opens the chosen folder through BeginInvoke, so the Path check below
        ' holds only once that queued call has run.
        Raise(form.Dir1, "OnDoubleClick")
        ' The expected list holds index.html alone: news.asp must drop out once CheckBox7 is
        ' cleared, and logo.png is never listed.
        form.CheckBox7.Checked = False

        Assert.Equal(site, form.Dir1.Path)
        Assert.Equal({"index.html"}, form.File1Leggi.Items.Cast(Of String)())
        ' Defaultdir.INI must hold exactly one line, the opened folder.
        Assert.Equal(site, File.ReadAllLines(Path.Combine(ProgramFolder, "INI", "Defaultdir.INI")).Single())
    End Sub

    <Fact>
    Public Sub Browse_ChoosingADriveOpensItsRoot()
        Dim form = StartOnFolder()

        Raise(form.Drive1, "OnSelectedIndexChanged")

        ' DriveListBox starts on the drive of the current directory, so this check expects Folder
        ' to sit on that same drive.
        Assert.Equal(Path.GetPathRoot(Folder), form.Dir1.Path)
        Assert.Equal(form.Drive1.Drive, form.Dir1.Path)
    End Sub

    <Fact>
    Public Sub ReadAProject_ListsItsFilesAllSelected()
        ' Only the Form, Module and Class entries become files, a Module or Class entry giving the
        ' name after its semicolon; the Type and Startup lines add nothing.
        Write("Shop.vbp", "Type=Exe", "Form=Main.frm", "Module=Tools; Tools.bas", "Class=Cart; Cart.cls", "Startup=""Main""")
        Dim form = StartInFolder()

        Pick(form, "Shop.vbp")

        Assert.Equal({"Cart.cls", "Main.frm", "Tools.bas"}, form.File1.Items.Cast(Of String)())
        Assert.Equal(3, form.File1.SelectedItems.Count)
    End Sub

    <Fact>
    Public Sub SelectAllOrNone_TogglesEveryItemAndTheMenuText()
        Write("Shop.vbp", "Form=Main.frm", "Form=Basket.frm")
        Dim form = StartInFolder()
        Pick(form, "Shop.vbp")

        ' After reading a project every item is selected, so the first click clears them and
        ' offers "Seleziona tutto".
        form.mnuSeleziona.PerformClick()
        Assert.Equal(0, form.File1.SelectedItems.Count)
        Assert.Equal("Seleziona tutto", form.mnuSeleziona.Text)

        form.mnuSeleziona.PerformClick()
        Assert.Equal(2, form.File1.SelectedItems.Count)
        Assert.Equal("DeSeleziona tutto", form.mnuSeleziona.Text)
    End Sub

    <Fact>
    Public Sub ClearTheList_EmptiesIt()
        Write("Shop.vbp", "Form=Main.frm", "Form=Basket.frm")
        Dim form = StartInFolder()
        Pick(form, "Shop.vbp")

        form.Button3.PerformClick()

        Assert.Empty(form.File1.Items)
    End Sub

    <Fact>
    Public Sub IndentAPage_WritesEachLineAtItsKindsIndent()
        Write("page.asp", "<%", "' a comment", "if x then", "</table>")
        Dim form = StartOnFolder()
        Pick(form, "page.asp")

        ' boxes gathers the texts of the message boxes shown during the click, so an empty result
        ' means indenting asks nothing.
        Dim boxes = Answering(DialogResult.OK, Sub() form.Button2.PerformClick())

        Assert.Empty(boxes)
        ' Four lines become five, with a blank line after "<%", and each kind gets its own indent:
        ' 10 for "<%", 1 for a comment, 15 for "if", 18 for "</table>"; the output name appends
        ' NEW.txt to the whole file name.
        Assert.Equal({Space(10) & "<%", "", Space(1) & "' a comment", Space(15) & "if x then", Space(18) & "</table>"},
                     File.ReadAllLines(Path.Combine(Folder, "page.aspNEW.txt")))
    End Sub

    <Fact>
    Public Sub SaveDefaults_WritesTheSeventeenValues()
        Dim form = StartOnFolder()
        form.SSTab1.SelectedIndex = 1
        form.TextBox1.Text = "7"
        form.TextBox17.Text = "3"

        form.Button1.PerformClick()

        Dim saved = File.ReadAllLines(Path.Combine(ProgramFolder, "Default.ini"))
        Assert.Equal(17, saved.Length)
        Assert.Equal(7, Val(saved(0)))
        ' The fifteenth value keeps the untouched default of 15, while the first and last carry
        ' the typed 7 and 3.
        Assert.Equal(15, Val(saved(14)))
        Assert.Equal(3, Val(saved(16)))
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, "10")>
    <InlineData(DialogResult.No, "7")>
    Public Sub RestoreDefaults_PutsBackEveryTagOnlyAfterYes(ByVal answer As DialogResult, ByVal expected As String)
        Dim form = StartOnFolder()
        form.SSTab1.SelectedIndex = 1
        form.TextBox1.Text = "7"

        Dim boxes = Answering(answer, Sub() form.Button6.PerformClick())

        ' The question comes with either answer, but only Yes puts TextBox1 back to 10, and
        ' neither writes Default.ini.
        Assert.Equal({"Sei sicuro di voler ripristinare i dati di stampa di default?"}, boxes)
        Assert.Equal(expected, form.TextBox1.Text)
        Assert.False(File.Exists(Path.Combine(ProgramFolder, "Default.ini")))
    End Sub

    <Fact>
    Public Sub ShowAPagesLog_OpensItWithoutAWord()
        Write("page.asp", "<p>")
        ' The log is looked for in the appoggio subfolder, named after the page without its
        ' extension, plus .log.
        Write(Path.Combine("appoggio", "page.log"), "line 3: unclosed tag")
        Dim form = StartOnFolder()
        Pick(form, "page.asp")

        Dim boxes = Answering(DialogResult.OK, Sub() Raise(form.File1, "OnDoubleClick"))

        Assert.Empty(boxes)
    End Sub

    <Theory>
    <InlineData(True, "File vuoto")>
    <InlineData(False, "Dal menu UTILITY seleziona il primo o secondo menu")>
    Public Sub ShowAPagesLog_SaysEmptyOrWarnsWhenThereIsNone(ByVal emptyLog As Boolean, ByVal said As String)
        Write("page.asp", "<p>")
        ' With emptyLog a log with no lines exists; otherwise there is no log and a different
        ' message is expected.
        If emptyLog Then Write(Path.Combine("appoggio", "page.log"))
        Dim form = StartOnFolder()
        Pick(form, "page.asp")

        Dim boxes = Answering(DialogResult.OK, Sub() Raise(form.File1, "OnDoubleClick"))

        Assert.StartsWith(said, boxes.Single())
    End Sub

    <Fact>
    Public Sub HtmlDocumentation_WritesAPagePerFileTheImagesAndTheIndex()
        Write("Shop.vbp", "Form=Main.frm")
        Write("Main.frm", "VERSION 5.00", "Begin VB.Form Main", "   Begin VB.Menu mnuFile", "      Caption         =   ""&File""", "   End", "End",
              "Attribute VB_Name = ""Main""", "Option Explicit", "Private Sub Form_Load()", "    Basket.Show", "End Sub")
        Dim form = StartInFolder()
        Pick(form, "Shop.vbp")

        ' No declines the offer to show the index.
        Dim boxes = Answering(DialogResult.No, Sub() form.mnuHTML.PerformClick())

        Dim output = Path.Combine(Folder, "appoggio")
        Assert.Equal({"Documentazione HTML riuscita." & vbCr & "Vuoi visualizzare l'indice?"}, boxes)
        Dim page = File.ReadAllText(Path.Combine(output, "Main.Html"))
        ' The page is expected to show the menu name in lower case after a space, its caption as
        ' written, each Sub header in bold, and Basket.Show as BASKET at its indent.
        Assert.Contains(" mnufile", page)
        Assert.Contains("""&File""", page)
        Assert.Contains("<strong> Private Sub Form_Load()</strong>", page)
        Assert.Contains("    BASKET<br>", page)
        Assert.Contains("Main.frm<br>", File.ReadAllText(Path.Combine(output, "Indice.Html")))
        ' These four images must be copied beside the pages in appoggio.
        For Each image In {"p2.gif", "lorrovia.gif", "BLULETHR.GIF", "home.GIF"}
            Assert.True(File.Exists(Path.Combine(output, image)), image)
        Next
    End Sub

    <Fact>
    Public Sub PanelSwitches_EnableWithTestNumeriAndHideWithTheX()
        Dim form = StartOnFolder()

        form.TestNumeri.Checked = True
        Assert.True(form.Panel1.Enabled)
        form.TestNumeri.Checked = False
        Assert.False(form.Panel1.Enabled)

        form.TestNumeri.Checked = True
        form.SSTab1.SelectedIndex = 1
        form.Button5.PerformClick()
        Assert.False(form.Panel1.Visible)
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        Dim form = StartOnFolder()

        form.mnuend.PerformClick()

        Assert.True(form.IsDisposed)
    End Sub
End Class
