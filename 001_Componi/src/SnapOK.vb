' Lets the user browse to a project or web file, lists the source entries it names, and writes a
' three-column HTML index that links to each selected entry. Changing the drive or folder clears
' the two path fields, repoints File1Leggi and empties File1, and saves the folder to an INI file
' unless Avvio is set. Clicking a file in File1Leggi fills File1 and then selects every entry.
' CreaIndice reads the current selection in File1, so it only makes sense after the list has been
' filled.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class SnapOK
	Inherits System.Windows.Forms.Form
	
	Public WithEvents mnuSeleziona As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents File1 As System.Windows.Forms.ListBox
	Public WithEvents File1Leggi As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	
	''' <summary>
	''' Base folder for the INI\Defaultdir.INI file that stores the last folder browsed.
	''' </summary>
	Private MyDirPath As String
	Private Sorgente As Object
	''' <summary>
	''' Destinazione and Sorgente are cleared on every drive or folder change; Cerca reads both.
	''' </summary>
	Private Destinazione As String
	Private Criterio As Object
	Private MiaDir As String
	Private I As Object
	Private B As Object
	''' <summary>
	''' When True, folder changes are not written to the INI file.
	''' </summary>
	Private Avvio As Boolean
	Public Progetto As String
	Public Form As String
	Public Indice As Object
	Public CmdBrowse As String
	
	Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) 
		On Error GoTo Errore
		Dir1.Path = Drive1.Drive
		Destinazione = ""
		Sorgente = ""
		Exit Sub
Errore: 
		If Err.Number > 0 Then
			Beep()
			MsgBox("Verificare il Driver .. non risponde", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Driver Vuoto (?)")
			Drive1.Drive = "C:"
			Resume Next
		End If
	End Sub
	
	Private Sub File1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) 
		
	End Sub
	
	''' <summary>
	''' Pads a number to six digits and adds five spaces, e.g. 42 gives "000042" followed by five
	''' spaces. A number longer than six digits matches no case, so only the five spaces are
	''' returned.
	''' </summary>
	Private Function LeggiRiga(ByVal riga As Integer) As String
		On Error Resume Next
		Dim Zeri, Numero As String
		Dim Cas As String
		Numero = Trim(CStr(riga))
		Cas = CStr(Len(Numero))
		Zeri = ""
		
		Select Case Cas
			Case "1"
				Zeri = "00000" & riga
			Case "2"
				Zeri = "0000" & riga
			Case "3"
				Zeri = "000" & riga
			Case "4"
				Zeri = "00" & riga
			Case "5"
				Zeri = "0" & riga
			Case "6"
				Zeri = CStr(riga)
		End Select
		LeggiRiga = Zeri & Space(5)
	End Function
	
	''' <summary>
	''' Builds "&lt;&lt;" followed by one Chr(205) for each character of Vettore, e.g. "abc" gives
	''' "&lt;&lt;" plus three. An empty string still gets two, through the check after the loop.
	''' </summary>
	Private Function LeggiVett(ByVal Vettore As String) As String
		Dim I As Integer
		Dim cornice As String
		I = 1
		
		cornice = "<<"
		Do While I <= Len(Vettore)
			cornice = cornice & Chr(205)
			I = I + 1
		Loop 
		If Trim(cornice) = "<<" Then cornice = "<<" & Chr(205) & Chr(205)
		LeggiVett = cornice
		
	End Function
	
	''' <summary>
	''' Returns False when the last two characters of Criterio equal Valore, and True otherwise. For
	''' example, Criterio "ABxy" with Valore "xy" gives False, and if F is set Criterio is cut down
	''' to "xy".
	''' </summary>
	Private Function ErroreVal(ByVal Valore As String, ByVal F As Boolean) As Boolean
		Dim tit As Boolean
		If Mid(Criterio, Len(Criterio) - 1, 2) = Valore Then
			tit = False
		Else
			tit = True
		End If
		If F And Not tit Then Criterio = Mid(Criterio, Len(Criterio) - 1, 2)
		ErroreVal = tit
	End Function
	
	Private Sub Selmetec()
	End Sub
	
	Public Sub mnuSeleziona_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSeleziona.Click
		
		' The menu caption itself holds the toggle state: each click selects or clears every entry
		' and swaps the caption.
		If mnuSeleziona.Text = "Seleziona tutto" Then
			mnuSeleziona.Text = "DeSeleziona tutto"
			 For I = 0 To File1.Items.Count - 1
				File1.SetSelected(I,True)
			 Next I
		Else
			mnuSeleziona.Text = "Seleziona tutto"
			 For I = 0 To File1.Items.Count - 1
				File1.SetSelected(I,False)
			 Next I
		End If
		
	End Sub
	
	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) 
		
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		
	End Sub
	
	Private Sub PrintCenter(ByRef C As System.Windows.Forms.Control, ByRef Txt As String)
		
	End Sub
	
	Private Sub SnapOK_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		
	End Sub
	
	Public Sub mnuend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuend.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Deletes and rewrites Indice.Html in CmdBrowse, using file number 2, from the entries
	''' currently selected in File1.
	''' </summary>
	Private Sub CreaIndice(ByVal CmdBrowse As String)
		
		Dim Cont As Object
		Dim C2, C3, Colonna1, Colonna2, Colonna3, Intestazione As String
		Dim Pag As Integer
		Dim Numero As Integer
		Dim C1 As Integer
		
		If Dir(CmdBrowse & "\Indice.Html") <> "" Then Kill(CmdBrowse & "\Indice.Html")
		
		FileOpen(2, CmdBrowse & "\Indice.Html", OpenMode.Output)
		
		PrintLine(2, "<html>")
		
		PrintLine(2, "")
		PrintLine(2, "<head>")
		PrintLine(2, "<title>Indice Progetto di Documentazione</title>")
		PrintLine(2, "<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1"">")
		PrintLine(2, "<meta name=""GENERATOR"">")
		PrintLine(2, "</head>")
		PrintLine(2, "")
		
		PrintLine(2, "<body background=""BLULETHR.GIF"" style=""font-family: Arial; font-size: 12"">")
		
		PrintLine(2, "<div align=""center""><center>")
		
		C2 = ""
		C3 = ""
		Colonna3 = ""
		Colonna1 = ""
		Colonna2 = ""
		Intestazione = ""
		For Cont = 0 To File1.Items.Count - 1
			If File1.GetSelected(Cont) = True Then Pag = Pag + 1
		Next Cont
		' One extra slot is added before the split. For example, 7 selected gives Pag 8, so each
		' column starts at 2 with 2 left over. C2 and C3 each grow to 3, and C3 then becomes the
		' running bound 6, so entries 1-3 go to column one, 4-6 to column two and 7 to column
		' three.
		If Pag > 0 Then Pag = Pag + 1
		If Pag >= 3 Then '...3 colonne
			C2 = CStr(Int(Pag / 3))
			C3 = CStr(Int(Pag / 3))
			C1 = Int(Pag / 3)
			Pag = Pag - (CDbl(C2) + CDbl(C3) + C1)
			If Pag > 0 And (Pag = 1) Then
				C2 = CStr(CDbl(C2) + 1)
			ElseIf Pag > 0 And (Pag = 2) Then 
				C2 = CStr(CDbl(C2) + 1)
				C3 = CStr(CDbl(C3) + 1)
			End If
			C3 = CStr(CDbl(C2) + CDbl(C3))
		ElseIf Pag = 2 Then 
			C2 = CStr(1)
			C3 = CStr(2)
			C1 = 0
		ElseIf Pag = 1 Then 
			C2 = CStr(1)
			C3 = CStr(0)
			C1 = 0
		End If
		
		For Cont = 0 To File1.Items.Count - 1
			
			If File1.GetSelected(Cont) = True Then
				' Link target is the entry name minus its last four characters plus ".Html", e.g.
				' "Form1.frm" becomes CmdBrowse\Form1.Html.
				Intestazione = CmdBrowse & "\" & Mid(VB6.GetItemString(File1, Cont), 1, Len(VB6.GetItemString(File1, Cont)) - 4) & ".Html"
				
				'Prima colonna
				Numero = Numero + 1
				If Numero <= CDbl(C2) Then
					Colonna1 = Colonna1 & "<a href=""" & Intestazione & """>" & VB6.GetItemString(File1, Cont) & "<br>"
				Else
					'Seconda colonna
					If Numero > CDbl(C2) And Numero <= CDbl(C3) Then
						Colonna2 = Colonna2 & "<a href=""" & Intestazione & """>" & VB6.GetItemString(File1, Cont) & "<br>"
						'Terza colonna
					Else
						Colonna3 = Colonna3 & "<a href=""" & Intestazione & """>" & VB6.GetItemString(File1, Cont) & "<br>"
					End If
				End If
			End If
			
		Next Cont
		
		PrintLine(2, "<table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""90%"">")
		PrintLine(2, " <tr>")
		PrintLine(2, "   <td align=""center"" valign=""top"" colspan=""5"" width=""100%""><p align=""center""><font size=""7"">Documentazione progetto ...</font><font size=""6""><br>")
		PrintLine(2, "   </font><font size=""5"">Indice generale Form e/o procedure</font>&nbsp;&nbsp;<p align=""center"">&nbsp;</td>")
		PrintLine(2, " </tr>")
		PrintLine(2, "   <tr>")
		PrintLine(2, "     <td width=""30%""></td>")
		PrintLine(2, "     <td width=""5%""></td>")
		PrintLine(2, "     <td width=""30%""></td>")
		PrintLine(2, "     <td width=""5%""></td>")
		PrintLine(2, "     <td width=""30%""></td>")
		PrintLine(2, "   </tr>")
		PrintLine(2, "   <tr>")
		PrintLine(2, "   <td valign=""top"" width=""30%"">" & Colonna1 & "</a></td>")
		PrintLine(2, "    <td width=""5%""></td>")
		' The second column is written only when C3 is at least 1, and the third only when C1 is
		' at least 1. With a single selected entry, Pag is 2, so only column one is written.
		If CDbl(C3) >= 1 Then
			PrintLine(2, "  <td valign=""top"" width=""30%"">" & Colonna2 & "</a></td>")
			PrintLine(2, "    <td width=""5%""></td>")
		End If
		If C1 >= 1 Then
			PrintLine(2, "    <td valign=""top"" width=""30%"">" & Colonna3 & "</a></td>")
			PrintLine(2, "  </tr>")
		End If
		PrintLine(2, "</table>")
		
		PrintLine(2, "<p align=""center"">&nbsp;</p>")
		PrintLine(2, "<p align=""center""><img border=""0"" src=""Lorrovia.gif"" width=""429"" height=""124""></p>")
		PrintLine(2, "</BODY>")
		PrintLine(2, "</HTML>")
		
		FileClose(2)
		
		Dim Risp As Object
		Risp = MsgBox("Documentazione HTML riuscita." & Chr(13) & "Vuoi visualizzare l'indice?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Visualizzazione Documentazione HTML")
		If Risp = MsgBoxResult.Yes Then
			' Explorer is started without waiting. The working folder is then set back to
			' Dir1.Path, which the folder handlers also use.
			ChDir(CmdBrowse)
			Shell("Explorer """ & CmdBrowse & "\Indice.Html""", AppWinStyle.MaximizedFocus, False)
			ChDir(Dir1.Path)
		End If
		
	End Sub
	
	''' <summary>
	''' Removes every "../" anywhere in the string, not just at the start.
	''' </summary>
	Private Function Togli(ByVal St As String) As String
		
		St = Replace(St, "../", "")
		Togli = St
		
	End Function
	
	''' <summary>
	''' Creates MDir if it does not exist and writes an OK.LOG note there. It then copies the file
	''' selected in File1Leggi from Dir1.Path into MDir. On Error Resume Next makes any failing
	''' step, such as having no selection, silently skipped.
	''' </summary>
	Public Sub ScriviDir(ByVal MDir As String)
		On Error Resume Next
		Dim Dirc As String
		Dim sourcefile As Object
		
		If Dir(MDir, FileAttribute.Directory) = "" Then
			MkDir(MDir)
			FileOpen(7, MDir & "\OK.LOG", OpenMode.Output)
			PrintLine(7, "Ok! Directory Creata, ora mettiamoci al lavoro ...")
			FileClose(7)
			MiaDir = MDir
		Else
			MiaDir = MDir
		End If
		If Len(Trim(File1Leggi.Items(File1Leggi.SelectedIndex))) > 0 Then
			sourcefile = Dir1.Path & "\" & File1Leggi.Items(File1Leggi.SelectedIndex)
			Dirc = MDir & "\" & File1Leggi.Items(File1Leggi.SelectedIndex)
			FileCopy(sourcefile, Dirc)
			
		End If
		Dir1.Refresh()
	End Sub
	
	''' <summary>
	''' Finds the last backslash in Destinazione and uses its position to cut Sorgente. The rest is
	''' placed under Dir1.Path\Appoggio. For example, Destinazione "C:\A\B" has its last backslash
	''' at 5, so Sorgente "C:\A\x.txt" yields Appoggio\x.txt. With no backslash, Sorgente is
	''' returned unchanged.
	''' </summary>
	Private Function Cerca(ByVal MiaDir As String, ByVal Sorgente As String) As String
		
		'CERCA L'ULTIMA CARTELLA
		For B = Len(Destinazione) To 1 Step - 1
			If Mid(Destinazione, B, 1) = "\" Then
				Sorgente = Dir1.Path & "\Appoggio\" & Mid(Sorgente, B + 1, Len(Sorgente))
				Exit For
			End If
		Next B
		Cerca = Sorgente
		
	End Function
	
	Private Sub Dir1_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dir1.Change
		On Error GoTo Errore
		Destinazione = ""
		Sorgente = ""
		File1Leggi.Path = Dir1.Path
		' Only project, web-page and text files are offered for reading.
		File1Leggi.Pattern = "*.vbp;*.asp;*.html;*.htm;*.vbproj;*.txt"
		File1Leggi.Refresh()
		ChDir(Dir1.Path)
		File1.Items.Clear()
		If Not Avvio Then
			FileOpen(1, MyDirPath & "\INI\Defaultdir.INI", OpenMode.Output)
			PrintLine(1, Dir1.Path)
			FileClose(1)
		End If
		Exit Sub
Errore: 
		MsgBox(CStr(Err.Number) & Err.Description,MsgBoxStyle.Question)
	End Sub
	
	Private Sub Dir1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dir1.SelectedIndexChanged
		On Error GoTo Errore
		Destinazione = ""
		Sorgente = ""
		File1Leggi.Path = Dir1.Path
		' Unlike Dir1_Change, this handler sets no file pattern here and calls CheckControlla
		' instead.
		CheckControlla()
		File1Leggi.Refresh()
		ChDir(Dir1.Path)
		File1.Items.Clear()
		If Not Avvio Then
			FileOpen(1, MyDirPath & "\INI\Defaultdir.INI", OpenMode.Output)
			PrintLine(1, Dir1.Path)
			FileClose(1)
		End If
		Exit Sub
Errore: 
		MsgBox(CStr(Err.Number) & Err.Description,MsgBoxStyle.YesNo + MsgBoxStyle.Question)
	End Sub
	
	Private Sub Drive1_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Drive1.SelectedIndexChanged
		On Error GoTo Errore
		' If the drive does not respond, the handler falls back to C:, and Resume Next still
		' clears both path fields.
		Dir1.Path = Drive1.Drive
		Destinazione = ""
		Sorgente = ""
		Exit Sub
Errore: 
		If Err.Number > 0 Then
			Beep()
			MsgBox("Verificare il Driver .. non risponde", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Driver Vuoto (?)")
			Drive1.Drive = "C:"
			Resume Next
		End If
	End Sub
	
	Private Sub File1Leggi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles File1Leggi.Click
		Dim Riga As String
		Dim ver As Boolean
		Dim ok As Boolean
		Dim i As Integer
		
		
		Riga = ""
		For i = 0 To File1.Items.Count - 1
			' A file whose name is already listed in File1 is refused with a beep, so reading the
			' same file twice adds nothing.
			If File1Leggi.Items(File1Leggi.SelectedIndex) = File1.Items(i) Then
				Beep()
				Exit Sub
			End If
		Next 
		
		
		FileOpen(1, Dir1.Path & "\" & File1Leggi.Items(File1Leggi.SelectedIndex), OpenMode.Input)
		ver = True
		Do While Not EOF(1)
			Riga = LineInput(1)
			' Lines that mention "My Project\" are skipped.
			ok = InStr(Riga, "My Project\") = 0
			If Not ok Then GoTo Prossimo
			' VB6 project lines: "Form=x.frm" keeps the text after "=", while Module and Class
			' lines keep the file name after ";".
			If Mid(Riga, 1, 4) = "Form" Then
				File1.Items.Add(Trim(Mid(Riga, 6, Len(Riga))))
				ver = False
			ElseIf Mid(Riga, 1, 6) = "Module" Then
				i = InStr(1, Riga, ";")
				File1.Items.Add(Trim(Mid(Riga, i + 1, Len(Riga))))
				ver = False
			ElseIf Mid(Riga, 1, 5) = "Class" Then 
				i = InStr(1, Riga, ";")
				File1.Items.Add(Trim(Mid(Riga, i + 1, Len(Riga))))
				ver = False
			ElseIf Mid(Trim(Riga), 1, 17) = "<Compile Include=" Then 
				
				' Designer files are left out. For a line like <Compile Include="a.vb">, quotes,
				' ">", "/" and the tag are stripped, leaving a.vb.
				i = InStr(LCase(Riga), ".designer.vb")
				If i = 0 Then
					Riga = Replace(Trim(Riga), Chr(34), "")
					Riga = Replace(Riga, ">", "")
					Riga = Replace(Riga, "/", "")
					Riga = Replace(Riga, "<Compile Include=", "")
					File1.Items.Add(Riga)
					ver = False
				End If
				
			End If
Prossimo: 
		Loop 
		FileClose(1)
		
		' When no entries were found, as with a plain HTML or text file, the file itself is
		' listed.
		If ver Then File1.Items.Add(File1Leggi.Items(File1Leggi.SelectedIndex))
		' Setting the caption first makes the toggle call below always select every entry.
		mnuSeleziona.Text = "Seleziona tutto"
		Call mnuSeleziona_Click(mnuSeleziona, New System.EventArgs())
		
	End Sub
End Class
