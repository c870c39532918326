''' <summary>The rules of the HTML documentation: what a form's file gives and how the index splits.</summary>
Public Class DocumentationTest
    Inherits FormTest

    ''' <summary>
    ''' Document writes a Shop.vbp project with one "Form=" line per given name, opens the window on
    ''' Folder, picks the project and clicks the HTML menu, answering No to every message box. It
    ''' returns Folder\appoggio, the folder where the callers then read the pages and index.
    ''' </summary>
    Private Function Document(ByVal ParamArray forms() As String) As String
        Write("Shop.vbp", forms.Select(Function(name) "Form=" & name).ToArray())
        Dim form = StartInFolder()
        Pick(form, "Shop.vbp")
        Answering(DialogResult.No, Sub() form.mnuHTML.PerformClick())
        Return Path.Combine(Folder, "appoggio")
    End Function

    <Fact>
    Public Sub FormDescription_ListsMenusWithCaptionsAndDaoAndAdoDataControls()
        ' The form holds one ADO data control, one DAO data control and a menu nested in another,
        ' so each of the three page sections has something to list.
        Write("Orders.frm", "VERSION 5.00", "Begin VB.Form Orders",
              "   Begin MSAdodcLib.Adodc Adodc1",
              "      Height          =   330",
              "      OLEDBString     =   ""Provider=Jet;Data Source=shop.mdb""",
              "      RecordSource    =   ""Orders""",
              "   End",
              "   Begin VB.Data Data1",
              "      DatabaseName    =   ""shop.mdb""",
              "      RecordSource    =   ""Customers""",
              "   End",
              "   Begin VB.Menu mnuFile",
              "      Caption         =   ""&File""",
              "      Begin VB.Menu mnuExit",
              "         Caption         =   ""E&xit""",
              "      End",
              "   End",
              "End",
              "Attribute VB_Name = ""Orders""")

        Dim page = File.ReadAllText(Path.Combine(Document("Orders.frm"), "Orders.Html"))

        ' Folding CRLF to LF, splitting and trimming lets IndexOf find a row by its exact text
        ' whatever indentation the page gives it.
        Dim lines = page.Replace(vbCrLf, vbLf).Split(CChar(vbLf)).Select(Function(line) line.Trim()).ToList()
        Assert.Contains(";Menu presenti nell'applicazione<", page)
        ' Each caption row is expected right after its menu's name row, and that name appears
        ' lowercased after a leading space, e.g. " mnufile" followed by the row holding "&File"
        ' with its quotes.
        Assert.Equal("<td width=""50%""><big><font face=""Arial"">""&File""</font></big></td>", lines(lines.IndexOf("<td width=""50%""><big><font face=""Arial""> mnufile</font></big></td>") + 1))
        Assert.Equal("<td width=""50%""><big><font face=""Arial"">""E&xit""</font></big></td>", lines(lines.IndexOf("<td width=""50%""><big><font face=""Arial""> mnuexit</font></big></td>") + 1))
        Assert.Contains(";DATABASE DAO<", page)
        Dim dao = lines.IndexOf("<td width=""100%""><strong>Nome Data  Data1</strong><br>")
        ' For a DAO control the two rows after its name row give DatabaseName and RecordSource;
        ' for ADO they give OLEDBString and RecordSource.
        Assert.Equal({"<strong>Database Name     =   ""shop.mdb""</strong><br>", "<strong>RecordSource     =   ""Customers""</strong></td>"}, lines.GetRange(dao + 1, 2))
        Assert.Contains(";DATABASE ADO<", page)
        Dim ado = lines.IndexOf("<td width=""100%""><strong>Nome Data Adodc1</strong><br>")
        Assert.Equal({"<strong>Database Name ""Provider=Jet;Data Source=shop.mdb""</strong><br>", "<strong>RecordSource   ""Orders""</strong></td>"}, lines.GetRange(ado + 1, 2))
    End Sub

    <Fact>
    Public Sub FormCode_ListsPrivateAndPublicProceduresAndTypesAndTheFormsItShows()
        ' Only "Sub Helper()" has neither Private nor Public, and it is the one procedure expected
        ' to be missing from the page.
        Write("Orders.frm", "Attribute VB_Name = ""Orders""", "Option Explicit",
              "Private Type Row", "End Type",
              "Public Sub Save()", "    Basket.Show", "    Me.Show", "    ' Hidden.Show", "End Sub",
              "Private Function Total() As Long", "End Function",
              "Sub Helper()", "End Sub")

        Dim page = File.ReadAllText(Path.Combine(Document("Orders.frm"), "Orders.Html"))

        Assert.Contains("<strong> Private Type Row</strong>", page)
        Assert.Contains("<strong> Public Sub Save()</strong>", page)
        Assert.Contains("<strong> Private Function Total() As Long</strong>", page)
        Assert.DoesNotContain("Sub Helper()", page)
        ' "Basket.Show" is listed in capitals, while "Me.Show" and the commented-out "Hidden.Show"
        ' must not be.
        Assert.Contains("'    BASKET<br>", page)
        Assert.DoesNotContain("ME<br>", page)
        Assert.DoesNotContain("HIDDEN", page)
        Assert.DoesNotContain("Menu presenti", page)
        Assert.Contains("procedura non sono stati rilevati", page)
    End Sub

    <Theory>
    <InlineData("page.log")>
    <InlineData(Nothing)>
    Public Sub Output_GoesIntoTheAppoggioFolderTheLogsAlreadyUse(ByVal log As String)
        ' The appoggio folder exists beforehand in both cases, once holding a log and once empty.
        Directory.CreateDirectory(Path.Combine(Folder, "appoggio"))
        If log IsNot Nothing Then Write(Path.Combine("appoggio", log), "line 3: unclosed tag")
        Write("Main.frm", "Attribute VB_Name = ""Main""")

        Dim output = Document("Main.frm")

        ' GetDirectories returns full paths, so a match with the returned Folder\appoggio path
        ' shows the pages went into the existing folder and no second folder was made.
        Assert.Equal({output}, Directory.GetDirectories(Folder))
        For Each name In {"Main.Html", "Indice.Html", "p2.gif", "lorrovia.gif", "BLULETHR.GIF", "home.GIF"}
            Assert.True(File.Exists(Path.Combine(output, name)), name)
        Next
    End Sub

    <Fact>
    Public Sub Page_GivesTheSizeOfTheFileInTheDocumentedFolder()
        Write(Path.Combine("appoggio", "page.log"), "line 3: unclosed tag")
        Write("Main.frm", "Attribute VB_Name = ""Main""")
        ' These are Document's steps written out by hand, so that ChDir can run before the click.
        Write("Shop.vbp", "Form=Main.frm")
        Dim form = StartInFolder()
        Pick(form, "Shop.vbp")
        ChDir(ProgramFolder)

        Answering(DialogResult.No, Sub() form.mnuHTML.PerformClick())

        Dim page = File.ReadAllText(Path.Combine(Folder, "appoggio", "Main.Html"))
        ' The expected number is the length of Main.frm in Folder, so the page must give that
        ' file's size even while the current directory is the program's folder.
        Assert.Contains("<P>" & New FileInfo(Path.Combine(Folder, "Main.frm")).Length & "</B>", page)
    End Sub

    <Fact>
    Public Sub AFailedFile_LeavesNothingOpenForTheNextRun()
        ' Cut.frm stops inside an open Begin block with no End. The first run is made only for its
        ' effect on the second, whose page must still reach "</html>".
        Write("Cut.frm", "Begin VB.Form Cut", "   Begin VB.Menu mnuFile")
        Write("Main.frm", "Attribute VB_Name = ""Main""")
        Document("Cut.frm")

        Dim page = File.ReadAllText(Path.Combine(Document("Main.frm"), "Main.Html"))

        Assert.Contains("</html>", page)
    End Sub

    <Fact>
    Public Sub NoFileSelected_WritesNothing()
        Dim form = StartInFolder()

        ' With nothing picked, the click opens no message box.
        Assert.Empty(Answering(DialogResult.No, Sub() form.mnuHTML.PerformClick()))

        Assert.Empty(Directory.GetFileSystemEntries(Folder))
        ' Neither Folder nor the root of its drive may receive any page or image.
        Assert.False(File.Exists(Path.Combine(Path.GetPathRoot(Folder), "p2.gif")))
        Assert.False(File.Exists(Path.Combine(Path.GetPathRoot(Folder), "Indice.Html")))
    End Sub

    <Theory>
    <InlineData(1, "1,0")>
    <InlineData(2, "1,1,0")>
    <InlineData(5, "2,2,1")>
    Public Sub Index_SplitsTheLinksIntoUpToThreeColumns(ByVal count As Integer, ByVal linksPerColumn As String)
        Dim forms = Enumerable.Range(1, count).Select(Function(n) "Form" & n & ".frm").ToArray()
        For Each name In forms
            Write(name, "Attribute VB_Name = ""x""")
        Next

        Dim index = File.ReadAllLines(Path.Combine(Document(forms), "Indice.Html"))

        Dim columns = index.Where(Function(line) line.Contains("<td valign=""top"" width=""30%"">"))
        ' "<a href=" has 8 characters, so removing it from a row with two links drops 16
        ' characters and counts 2. One or two forms give two column rows; five give three, split
        ' 2, 2, 1.
        Assert.Equal(linksPerColumn, String.Join(",", columns.Select(Function(line) (line.Length - line.Replace("<a href=", "").Length) \ 8)))
        ' The first link points at the page's absolute path under appoggio and shows the .frm name
        ' as its text.
        Assert.Contains("<a href=""" & Folder & "\appoggio\Form1.Html"">Form1.frm<br>", columns.First())
    End Sub
End Class
