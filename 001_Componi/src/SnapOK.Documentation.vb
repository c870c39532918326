' Turns each Visual Basic source file selected in File1 into an HTML summary page in the appoggio
' subfolder of Dir1.Path, then calls CreaIndice on that folder. Each file is read twice on file
' number 1. The first pass counts lines for the progress bar and collects the names of objects
' whose Show method is called. The second pass writes the page to file number 2, using a section
' counter, Sezione, to tell form-description lines from code lines. Menus, DAO Data controls and
' Adodc controls come from the description part, and Type, Sub and Function headers from the code
' part; the page images are copied in when missing before the index is built.
Option Strict Off
Option Explicit On
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes one HTML page per selected file into the appoggio subfolder of Dir1.Path, then builds
    ''' the index page in that folder.
    ''' </summary>
    Private Sub mnuHTML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHTML.Click
        On Error GoTo MenuErr
        Dim Appoggio As String
        Dim Indice As Integer
        Dim NomeMenu As Object
        Dim DirOutPut As String = ""
        ' TrovatoMenu, CompDao, CompAdo and FirstCappelOk each make one section heading print only
        ' once per page; the first three are reset for every file, FirstCappelOk just before the
        ' second pass.
        Dim TrovatoMenu As Boolean
        Dim Sezione As Object
        Dim NrTestoline As Object
        Dim FirstCappelOk As Boolean
        Dim Etichetta As String
        Dim TextLine As String
        Dim PosSpazio As Integer
        Dim Mdata As String
        Dim MySize As Long
        Dim CompDao As Object
        Dim CompAdo As Boolean
        ' MenuRilevato only decides whether the note about no menus is printed at the end of the
        ' page.
        Dim MenuRilevato As Object
        Dim Testoline As Object
        Dim FirstProc As Object
        ' NomeData, DatabaseName, NomeAdo, OleDbString and RecordSource carry one control's
        ' properties across lines until its RecordSource line prints them. They are cleared only
        ' when printed, not between files, so values from a control with no RecordSource line stay
        ' set into the next file.
        Dim NomeAdo As String
        Dim OleDbString As String
        Dim RecordSource As String
        Dim DatabaseName As String = ""
        Dim NomeData As String
        NomeData = ""
        OleDbString = ""
        NomeAdo = ""
        RecordSource = ""
        Dim NrSelezionati As Integer
        ' The selection is counted first so the empty case can exit before any folder is created,
        ' and so the total can be shown in Label2.
        For I = 0 To File1.Items.Count - 1
            If File1.GetSelected(I) = True Then
                NrSelezionati = NrSelezionati + 1
            End If
        Next
        ' With no selection there is nothing to document, and nothing is written.
        If NrSelezionati > 0 Then
            ' Dir with a wildcard returns "" both when the folder is missing and when it is empty,
            ' so MkDir runs only when the folder itself is missing. OK.LOG is written so later runs
            ' find a file.
            If Dir(Dir1.Path & "\appoggio\*.*") = "" Then
                ' ChDir is needed because MkDir gets the relative name appoggio; the current
                ' directory stays at Dir1.Path after the method returns.
                ChDir(Dir1.Path)
                If Dir(Dir1.Path & "\appoggio", vbDirectory) = "" Then MkDir("appoggio")
                FileOpen(7, Dir1.Path & "\appoggio\OK.LOG", OpenMode.Output)
                PrintLine(7, "Ok! Directory Creata, ora mettiamoci al lavoro ...")
                FileClose(7)
            End If
            ' Every page, the copied images and the index all go to this one folder.
            DirOutPut = Dir1.Path & "\appoggio"
        Else
            Exit Sub
        End If
        For I = 0 To File1.Items.Count - 1
            If File1.GetSelected(I) = True Then
                ' Per-file state is reset here. Criterio starts at "00" for each file and grows by
                ' two characters for each Sub or Function header found.
                MenuRilevato = False
                CompDao = False
                CompAdo = False
                NrTestoline = 0
                Criterio = "00"
                ' A drive root such as C:\ already ends in a backslash, so none is added;
                ' otherwise one joins folder and name. The last four characters of the list entry
                ' are dropped as the extension, so Main.frm becomes Main.Html.
                If Len(DirOutPut) = 3 And Mid(DirOutPut, 2, 2) = ":\" Then
                    Destinazione = DirOutPut & Mid(File1.Items.Item(I), 1, Len(File1.Items.Item(I)) - 4) & ".Html"
                Else
                    Destinazione = DirOutPut & "\" & Mid(File1.Items.Item(I), 1, Len(File1.Items.Item(I)) - 4) & ".Html"
                End If
                ' A page left from an earlier run is removed before it is written again.
                If Dir(Destinazione) <> "" Then
                    Kill(Destinazione)
                End If
                Sorgente = Dir1.Path & "\" & File1.Items.Item(I)
                Label2.Text = Sorgente & "  " & I & "/" & NrSelezionati
                Label2.Refresh()
                FirstProc = False
                TrovatoMenu = False
                ' A selected name whose file no longer exists gets no page.
                If Dir(Sorgente) <> "" Then
                    FileOpen(1, Sorgente, OpenMode.Input)
                    Appoggio = ""
                    Sezione = 0
                    ' First pass, collecting the objects that are shown so their list can be
                    ' printed near the end of the page, after the second pass has written
                    ' everything else.
                    Do While Not EOF(1)
                        NrTestoline = NrTestoline + 1
                        Stringa = LineInput(1)
                        Stringa = Trim(Stringa)
                        ' Stringa is trimmed first, so indented whole-line comments are skipped
                        ' too.
                        If Not Mid(Stringa, 1, 1) = "'" Then
                            Indice = InStr(1, Stringa, ".Show")
                            If Indice > 0 Then
                                ' The text before .Show is taken as the object name; empty names,
                                ' Me and SFONDO.MSG1 are left out. Example: frmAbout.Show vbModal
                                ' adds "    FRMABOUT<br>" plus a carriage return. A name shown
                                ' twice is listed twice.
                                If UCase(Mid(Stringa, 1, Indice - 1)) <> "SFONDO.MSG1" And Len(Trim(UCase(Mid(Stringa, 1, Indice - 1)))) > 0 And UCase(Mid(Stringa, 1, Indice - 1)) <> "ME" Then
                                    Appoggio = Appoggio + "    " & UCase(Mid(Stringa, 1, Indice - 1)) & "<br>" & vbCr
                                End If
                            End If
                        End If
                    Loop
                    FileClose(1)

                    ' The second pass advances the bar once per line, so on an unchanged file it
                    ' stops at NrTestoline, below the Max that has 15 to spare.
                    Progress.Max = NrTestoline + 15 : Progress.Min = 0 : Progress.Value = 0 : Progress.Visible = True

                    ' The file is reopened on number 1 to read it again from its start.
                    FileOpen(1, Sorgente, OpenMode.Input)

                    ' The page opens with a three-column table: a heading row, then the file name,
                    ' its date and its size in bytes.
                    FileOpen(2, Destinazione, OpenMode.Output)
                    PrintLine(2, "<html>")
                    PrintLine(2, "")
                    PrintLine(2, "<head>")
                    ' The title is the full output path, not just the file name.
                    PrintLine(2, "<title>" & Destinazione & "</title>")
                    PrintLine(2, "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=iso-8859-1" & Chr(34) & ">")
                    PrintLine(2, "<meta name=" & Chr(34) & "GENERATOR" & Chr(34) & ">")
                    PrintLine(2, "</head>")
                    PrintLine(2, "")
                    ' Images named here and further down by relative path are the ones copied into
                    ' the output folder after the loop.
                    PrintLine(2, "<body background=" & Chr(34) & "BLULETHR.GIF" & Chr(34) & " style=" & Chr(34) & "font-family: Arial; font-size: 12" & Chr(34) & ">")
                    PrintLine(2, "  <TABLE BORDER CELLSPACING=1 BORDERCOLOR=" & Chr(34) & "#000000" & Chr(34) & " CELLPADDING=4 WIDTH=651>")
                    PrintLine(2, "  <TR>" & "<TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
                    PrintLine(2, "  <P><B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & " SIZE=2>Procedura</B></FONT></TD>")
                    PrintLine(2, "  <TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
                    PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & " SIZE=2><P>Data Creazione</B></FONT></TD>")
                    PrintLine(2, "  <TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
                    PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & " SIZE=2><P>Grandezza form</B></FONT></TD>")
                    PrintLine(2, "  </TR>")

                    ' FileDateTime and FileLen get the file in Dir1.Path, whatever the current directory.
                    Stringa = FileDateTime(Sorgente)
                    ' Only the text before the first space of the date-time string is kept as the
                    ' date. At midnight the string has no time part, and the added space ends the date.
                    PosSpazio = InStr(1, Stringa & " ", " ")
                    Mdata = Mid(Stringa, 1, PosSpazio - 1)
                    MySize = FileLen(Sorgente)

                    PrintLine(2, "  <TR>" & "<TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
                    PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & "><P>&nbsp;" & File1.Items.Item(I) & "</B></FONT></TD>")
                    PrintLine(2, "  <TD WIDTH=" & Chr(34) & "3%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
                    PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & "><P>" & Mdata & "</B></FONT></TD>")
                    PrintLine(2, "  <TD WIDTH=" & Chr(34) & "33%" & Chr(34) & " VALIGN=" & Chr(34) & "TOP" & Chr(34) & ">")
                    PrintLine(2, "  <B><FONT FACE=" & Chr(34) & "Arial" & Chr(34) & "><P>" & MySize & "</B></FONT></TD>")
                    PrintLine(2, "  </TR>")
                    PrintLine(2, "  </TABLE>")

                    ' Sezione is the section being read: 5 while in the form description before the
                    ' code and 7 once the code starts. Menus and data controls are
                    ' looked for only at 5 or below, procedures only at 7.
                    Sezione = 5
                    FirstCappelOk = False
                    ' Second pass. Each line is first checked for the switch to code, then, while
                    ' in the description, for menus and data controls, and, once in the code, for
                    ' declarations.
                    Do While Not EOF(1)

                        Progress.Value = Progress.Value + 1
                        TextLine = LineInput(1)

                        ' When this moves Sezione to 7, the Option line itself goes straight to
                        ' the code block below and, if no code line came before it, prints the
                        ' procedures heading.
                        If LCase(Mid(Trim(TextLine), 1, 6)) = "option" And Sezione < 7 Then
                            Sezione = 7
                        End If


                        If Sezione <= 5 Then
                            ' InStr finds the tag anywhere in the line, so submenus at any indent
                            ' are listed too, in file order.
                            Indice = InStr(1, TextLine, "Begin VB.Menu")
                            If Indice > 0 Then

                                If TrovatoMenu = False Then
                                    TrovatoMenu = True
                                    PrintLine(2, "        <br>")
                                    PrintLine(2, "        <HR>")
                                    PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Menu presenti nell'applicazione</font><br>")
                                    PrintLine(2, "        <HR>")
                                    PrintLine(2, "        <br>")
                                End If

                                MenuRilevato = True

                                ' Indice + 13 is the character just after the 13-character tag, so
                                ' the name keeps a leading space: in "   Begin VB.Menu mnuFile"
                                ' Indice is 4 and NomeMenu is " mnufile".
                                NomeMenu = LCase(Mid(TextLine, Indice + 13, Len(TextLine)))

                                ' The line after the tag is taken as the menu's Caption without
                                ' advancing Progress. The data-control and Attribute checks that
                                ' follow then run on this caption line, not on the tag line.
                                TextLine = LineInput(1)

                                ' The search text is Caption, nine spaces, the equals sign and
                                ' three spaces, 20 characters in all, so Indice + 20 starts the
                                ' value with its quotes: Caption         =   "&File" gives
                                ' "&File", quotes included.
                                Indice = InStr(1, TextLine, "Caption         =   ")
                                Etichetta = Trim(Mid(TextLine, Indice + 20, Len(TextLine)))

                                PrintLine(2, "    <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "58%" & Chr(34) & ">")
                                PrintLine(2, "      <tr>")

                                PrintLine(2, "        <td width=" & Chr(34) & "50%" & Chr(34) & "><big><font face=" & Chr(34) & "Arial" & Chr(34) & ">" & NomeMenu & "</font></big></td>")
                                PrintLine(2, "        <td width=" & Chr(34) & "50%" & Chr(34) & "><big><font face=" & Chr(34) & "Arial" & Chr(34) & ">" & Etichetta & "</font></big></td>")

                                PrintLine(2, "      </tr>")
                                PrintLine(2, "    </table>")

                            End If

                            'SE E L'INIZIO DI UNA CHIAMATA AD UNA DATABASE DAO
                            If Mid(Trim(TextLine), 1, 13) = "Begin VB.Data" Then
                                ' Mid from 14 keeps the space after the 13-character tag, so Begin
                                ' VB.Data Data1 gives " Data1".
                                NomeData = Mid(Trim(TextLine), 14, Len(TextLine))

                                If CompDao = False Then
                                    CompDao = True
                                    PrintLine(2, "        <br>")
                                    PrintLine(2, "        <HR>")
                                    PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;DATABASE DAO</font><br>")
                                    PrintLine(2, "        <HR>")
                                    PrintLine(2, "        <br>")
                                End If
                            Else
                                If Mid(Trim(TextLine), 1, 12) = "DatabaseName" Then
                                    ' The value is cut right after the 12-character key, so the
                                    ' stored text still holds the padding and the equals sign.
                                    DatabaseName = Mid(Trim(TextLine), 13, Len(TextLine))
                                Else
                                    ' This RecordSource test comes before the Adodc ones and
                                    ' matches only while NomeAdo is empty; once an Adodc has been
                                    ' seen, its RecordSource line falls through to the ADO branch.
                                    ' Printing here closes one Data control and clears its three
                                    ' values.
                                    If Mid(Trim(TextLine), 1, 12) = "RecordSource" And Len(NomeAdo) = 0 Then
                                        RecordSource = Mid(Trim(TextLine), 13, Len(TextLine))
                                        PrintLine(2, "<table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
                                        PrintLine(2, "  <tr>")
                                        PrintLine(2, "<td width=" & Chr(34) & "100%" & Chr(34) & "><strong>Nome Data " & NomeData & "</strong><br>")
                                        PrintLine(2, "<strong>Database Name " & DatabaseName & "</strong><br>")
                                        PrintLine(2, "<strong>RecordSource " & RecordSource & "</strong></td>")
                                        PrintLine(2, "</tr>")
                                        PrintLine(2, "</table>")
                                        RecordSource = ""
                                        DatabaseName = ""
                                        NomeData = ""
                                    Else

                                        'SE E LA DICHIARAZIONE DI UN COMPONENTE ADO
                                        'LO SCRIVO CON TUTTI I DATI PRESENTI

                                        If Mid(Trim(TextLine), 1, 22) = "Begin MSAdodcLib.Adodc" Then

                                            If CompAdo = False Then
                                                CompAdo = True
                                                PrintLine(2, "        <br>")
                                                PrintLine(2, "        <HR>")
                                                PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;DATABASE ADO</font><br>")
                                                PrintLine(2, "        <HR>")
                                                PrintLine(2, "        <br>")
                                            End If

                                            ' From character 23, just after the 22-character tag,
                                            ' the trimmed line gives the control name: Begin
                                            ' MSAdodcLib.Adodc Adodc1 gives Adodc1.
                                            NomeAdo = Trim(Mid(Trim(TextLine), 23, Len(TextLine)))


                                        Else
                                            If Mid(Trim(TextLine), 1, 17) = "OLEDBString     =" Then
                                                ' The key with its padding and equals sign is 17
                                                ' characters, so character 19 skips the space after
                                                ' the sign; Trim removes any more.
                                                OleDbString = Trim(Mid(Trim(TextLine), 19, Len(TextLine)))
                                            Else
                                                If Mid(Trim(TextLine), 1, 17) = "RecordSource    =" Then
                                                    ' RecordSource is cut the same way but not trimmed
                                                    ' afterwards.
                                                    RecordSource = Mid(Trim(TextLine), 19, Len(TextLine))

                                                    PrintLine(2, "<table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
                                                    PrintLine(2, "  <tr>")
                                                    PrintLine(2, "<td width=" & Chr(34) & "100%" & Chr(34) & "><strong>Nome Data " & NomeAdo & "</strong><br>")


                                                    PrintLine(2, "<strong>Database Name " & OleDbString & "</strong><br>")
                                                    PrintLine(2, "<strong>RecordSource " & RecordSource & "</strong></td>")

                                                    PrintLine(2, "</tr>")
                                                    PrintLine(2, "</table>")

                                                    ' Clearing NomeAdo here sends later plain
                                                    ' RecordSource lines back to the DAO branch, so the
                                                    ' next Data control is reported correctly.
                                                    RecordSource = ""
                                                    OleDbString = ""
                                                    NomeAdo = ""
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' Attribute lines are matched untrimmed, so only unindented ones
                            ' count. At 5 the first one lifts Sezione to 6, and the check below
                            ' turns 6 into 7 on the same line.
                            If Mid(TextLine, 1, 9) = "Attribute" Then
                                Sezione = Sezione + 1

                            Else
                                If Sezione = 5 And Mid(Trim(TextLine), 1, 15) = "Option Explicit" Then
                                    Sezione = Sezione + 1

                                End If
                            End If

                            If Sezione = 6 Then
                                Sezione = 7
                            End If
                        End If

                        ' Attribute VB lines are kept out of the code part; the test is untrimmed
                        ' and ignores case.
                        If Sezione = 7 And LCase(Mid(TextLine, 1, 12)) <> "attribute vb" Then
                            If FirstCappelOk = False Then
                                FirstCappelOk = True
                                PrintLine(2, "        <br>")
                                PrintLine(2, "        <HR>")
                                PrintLine(2, "      <b><font size=" & Chr(34) & "3" & Chr(34) & ">&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Procedure interne</font><br>")
                                PrintLine(2, "        <HR>")
                                PrintLine(2, "        <br>")

                            End If
                            ' Trimming lets indented declarations match, and the header is printed
                            ' as written, parameters included. Only forms beginning with Private
                            ' or Public are listed, so a bare Sub, a Friend member or a Property
                            ' line prints nothing.
                            TextLine = Trim(TextLine)
                            If LCase(Mid(TextLine, 1, 12)) = "private type" Or LCase(Mid(TextLine, 1, 11)) = "public type" Then
                                PrintLine(2, "  <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
                                PrintLine(2, "      <tr>")
                                PrintLine(2, "        <td width=" & Chr(34) & "100%" & Chr(34) & "><strong> " & TextLine & "</strong></td>")
                                PrintLine(2, "      </tr>")
                                PrintLine(2, "    </table>")
                            Else
                                If LCase(Mid(TextLine, 1, 11)) = "private sub" Or LCase(Mid(TextLine, 1, 10)) = "public sub" Then
                                    ' Example: a file with two Subs followed by one Function ends
                                    ' with Criterio equal to "00010102".
                                    Criterio = Criterio & "01"
                                    PrintLine(2, " <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
                                    PrintLine(2, "      <tr>")
                                    PrintLine(2, "        <td width=" & Chr(34) & "100%" & Chr(34) & "><strong> " & TextLine & "</strong></td>")
                                    PrintLine(2, "      </tr>")
                                    PrintLine(2, "    </table>")
                                Else
                                    If LCase(Mid(TextLine, 1, 16)) = "private function" Or LCase(Mid(TextLine, 1, 15)) = "public function" Then
                                        Criterio = Criterio & "02"
                                        PrintLine(2, "  <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "100%" & Chr(34) & ">")
                                        PrintLine(2, "      <tr>")
                                        PrintLine(2, "        <td width=" & Chr(34) & "100%" & Chr(34) & "><strong> " & TextLine & "</strong></td>")
                                        PrintLine(2, "      </tr>")
                                        PrintLine(2, "    </table>")
                                    End If
                                End If
                            End If
                        End If

                    Loop


                    ' This note is written after the whole file is read, so it always comes after
                    ' every section printed above.
                    If MenuRilevato = False Then
                        PrintLine(2, "  <tr>")
                        PrintLine(2, "    <td width=" & Chr(34) & "100%" & Chr(34) & "><p align=" & Chr(34) & "center" & Chr(34) & "><big><strong>nella presente&nbsp; procedura non sono stati rilevati menù</strong></big></td>")
                        PrintLine(2, "  </tr>")
                    End If
                    PrintLine(2, "         <p align=" & Chr(34) & "center" & Chr(34) & "><img src=" & Chr(34) & "Lorrovia.gif" & Chr(34) & "width=" & Chr(34) & "429" & Chr(34) & "height=" & Chr(34) & "124" & Chr(34) & "")
                    PrintLine(2, "alt=" & Chr(34) & "Lorrovia.gif (37133 byte)" & Chr(34) & "></p>")

                    ' FirstProc is reset to False for every file, so this block runs once for each
                    ' page.
                    If FirstProc = False Then
                        FirstProc = True
                        If Len(Appoggio) > 0 Then
                            PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & "><img src=" & Chr(34) & "p2.gif" & Chr(34) & " width=" & Chr(34) & "429" & Chr(34) & " height=" & Chr(34) & "39" & Chr(34) & " alt=" & Chr(34) & "p2.gif (13802 byte)" & Chr(34) & "></p>")

                            PrintLine(2, "<div align=" & Chr(34) & "center" & Chr(34) & "><center>")
                            PrintLine(2, "              <table border=" & Chr(34) & "0" & Chr(34) & " width=" & Chr(34) & "50%" & Chr(34) & ">")
                            PrintLine(2, "  <tr>")
                            PrintLine(2, "    <td width=" & Chr(34) & "100%" & Chr(34) & "><p align=" & Chr(34) & "left" & Chr(34) & "><big><strong>")
                            ' Each piece up to a carriage return is padded with spaces to 54
                            ' characters and gets a second <br>; a piece of 54 or more goes out
                            ' unchanged. "    FRMABOUT<br>" has 16 characters, so 38 spaces are
                            ' added. Every piece ends in a carriage return, so the loop stops once
                            ' Appoggio is empty.
                            Do While True

                                Indice = InStr(1, Appoggio, vbCr)

                                If Indice > 0 Then
                                    Testoline = Mid(Appoggio, 1, Indice - 1)
                                    If Len(Testoline) < 54 Then
                                        Testoline = Testoline & Space(54 - Len(Testoline)) & "<br> "
                                    End If

                                    Appoggio = Mid(Appoggio, Indice + 1, Len(Appoggio))
                                Else
                                    Exit Do
                                End If
                                PrintLine(2, Space(10) & "'" & Testoline)

                            Loop

                            PrintLine(2, "</strong></big></td>")
                            PrintLine(2, "  </tr>")
                            PrintLine(2, "</table>")
                            PrintLine(2, "</center></div>")
                        End If

                    End If
                    ' Today gives the current date in the system's short format, marking when the
                    ' page was produced.
                    PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & "><br><br> <strong>Rilettura del  " & Today & "... </strong> </p>")
                    PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & ">&nbsp;")
                    PrintLine(2, "</p>")

                    ' Every page links back to Indice.Html in the same folder.
                    PrintLine(2, "<p align=" & Chr(34) & "center" & Chr(34) & "><a href=" & Chr(34) & "Indice.Html" & Chr(34) & "><img border=" & Chr(34) & "0" & Chr(34) & " src=" & Chr(34) & "home.GIF" & Chr(34) & " alt=" & Chr(34) & "Torna alla pagina iniziale" & Chr(34) & " width=" & Chr(34) & "102" & Chr(34) & " height=" & Chr(34) & "43" & Chr(34) & "></a></p>")

                    FileClose(1)
                    PrintLine(2, "</body>")
                    PrintLine(2, "</html>")
                    FileClose(2)

                End If
            End If
        Next I

        ' The pages name four images by relative path, so each is copied from the application
        ' folder into the output folder, but only when missing there. If the application folder
        ' lacks one, FileCopy raises an error, and the handler ends the method before CreaIndice
        ' runs.
        If Dir1.Path <> My.Application.Info.DirectoryPath Or DirOutPut <> My.Application.Info.DirectoryPath Then
            If Dir(DirOutPut & "\p2.gif") <> "" Then
            Else
                FileCopy(My.Application.Info.DirectoryPath & "\p2.gif", DirOutPut & "\p2.gif")
            End If
            If Dir(DirOutPut & "\lorrovia.gif") <> "" Then
            Else
                FileCopy(My.Application.Info.DirectoryPath & "\lorrovia.gif", DirOutPut & "\lorrovia.gif")
            End If
            If Dir(DirOutPut & "\BLULETHR.GIF") <> "" Then
            Else
                FileCopy(My.Application.Info.DirectoryPath & "\BLULETHR.GIF", DirOutPut & "\BLULETHR.GIF")
            End If
            If Dir(DirOutPut & "\home.GIF") <> "" Then
            Else
                FileCopy(My.Application.Info.DirectoryPath & "\home.GIF", DirOutPut & "\home.GIF")
            End If

        End If

        ' Label2 and Progress are reset only on this normal path; the error path leaves them as
        ' they were.
        Label2.Text = ""
        Label2.Refresh()

        'CREO IL FILE INDICE.

        Call CreaIndice(DirOutPut)

        Progress.Visible = False : Progress.Value = 0

        Exit Sub

MenuErr:
        ' Error 55 is the runtime's file-already-open error; both file numbers are closed and the
        ' run carries on from the statement after the one that failed.
        If Err.Number = 55 Then
            FileClose(1) : FileClose(2)
            Resume Next
        End If
        ' Any other error ends the method here with both files closed, so no index is built for
        ' that run.
        FileClose(1) : FileClose(2)

    End Sub
End Class
