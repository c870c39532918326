' Reindents each selected text file of the list in Dir1.Path, writing it to a copy named with
' "NEW.txt" appended and then opening that copy in Notepad. Each trimmed input line is tested
' against a fixed sequence of prefix and substring rules. The first rule that matches takes its
' indent from its own TextBox and stores that indent in UltimoRientro. Lines that no rule claims
' are indented five spaces past UltimoRientro. With TestNumeri checked, each written line also
' carries a marker naming the rule that placed it.
Partial Class SnapOK
	Inherits System.Windows.Forms.Form
	
	Private Sub IdentazioneHTMLToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IdentazioneHTMLToolStripMenuItem.Click
		' Every runtime error in the routine is routed to Errore, including errors raised inside
		' the file loops.
		On Error GoTo Errore
		
		Dim Countr As Integer
		Dim FineTag As Long
		Dim UltimoRientro As Long
		
		Progress.Visible = True
		Progress.Value = 0
		
		' The bar advances once per list item, selected or not, so with 3 items it stops at 3 of a
		' maximum of 5 before being hidden.
		Progress.Max = File1.Items.Count + 2
		
		For Countr = 0 To File1.Items.Count - 1
			Application.DoEvents()
			Progress.Value = Progress.Value + 1
			' UltimoRientro, the indent of the last classified line, resets for each file and never
			' carries over between files.
			UltimoRientro = 0
			If File1.GetSelected(Countr) Then
				Me.Text = Dir1.Path & "\" & File1.Items(Countr) & " ....in lavorazione "
				
				'Apertura dei file.
				FileOpen(1, Dir1.Path & "\" & File1.Items(Countr), OpenMode.Input)
				' An input that could not be opened leaves number 1 free; its message was shown, and the
				' file is skipped, with no output written.
				If FreeFile() = 1 Then Continue For
				' The output keeps the full input name and adds "NEW.txt", so "a.asp" becomes
				' "a.aspNEW.txt" in the same folder, and Output mode replaces any earlier copy.
				FileOpen(2, Dir1.Path & "\" & File1.Items(Countr) & "NEW.txt", OpenMode.Output)
				
				' The inner loop does the reading; this outer loop is re-entered only after an
				' unclassified line is written at UltimoRientro + 5. An empty file skips straight
				' to Finito.
				Do Until EOF(1) ' Legge il file di origine.
					Do
						Application.DoEvents()
						
						' End of file inside the inner loop jumps to Finito, so both ways out of
						' the loops reach the same close-and-open steps.
						If Not EOF(1) Then
							Stringa = LineInput(1) ' Inserisce una riga dal file
							' di testo in una stringa.
							Stringa = Trim(Stringa)
						Else
							GoTo Finito
						End If
						
						' Rules are tried in order and the first match wins. Here the line must be
						' exactly "<%", or begin with "<%@" or "%>"; a line such as "<%= x %>"
						' fails this test and later lands in the closing-tag rule.
						If ((Stringa = "<%") Or (Mid(Stringa, 1, 3) = "<%@")) Or (Mid(Stringa, 1, 2) = "%>") Then
							If TestNumeri.Checked = False Then
								' Val reads the leading number of the box text, so "4" gives four
								' spaces, "12abc" gives twelve and non-numeric text gives none.
								PrintLine(2, Space(Val(TextBox1.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox1.Text)) & Stringa & "================>>>>>> (1)   <%")
							End If
							UltimoRientro = Val(TextBox1.Text)
							' Script delimiter lines are the only ones followed by an extra blank
							' line.
							PrintLine(2, "")
							
							Continue Do
						End If
						
						' Blank lines leave UltimoRientro unchanged and are written only when CheckBox1 is
						' checked.
						If Len(Trim(Stringa)) = 0 Then
							If CheckBox1.Checked = True Then
								PrintLine(2, Stringa)
							End If
							Continue Do
						End If
						
						If Mid(Trim(Stringa), 1, 1) = "'" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox2.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox2.Text)) & Stringa & "================>>>>>> (2)  '   virgoletta)")
							End If
							UltimoRientro = Val(TextBox2.Text)
							
							
							
							Continue Do
						End If
						If Mid(Trim(Stringa), 1, 4) = "<!--" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox3.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox3.Text)) & Stringa & "================>>>>>> (3)   <!--")
							End If
							UltimoRientro = Val(TextBox3.Text)
							
							Continue Do
						End If
						If Mid(Trim(Stringa), 1, 2) = "//" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox4.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox4.Text)) & Stringa & "================>>>>>> (4)     //")
							End If
							UltimoRientro = Val(TextBox4.Text)
							Continue Do
						End If
						
						
						If Mid(Trim(Stringa), 1, 2) = "/*" Or Mid(Trim(Stringa), 1, 2) = "*/" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox5.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox5.Text)) & Stringa & "================>>>>>> (5)    /*   or */  ")
							End If
							UltimoRientro = Val(TextBox5.Text)
							Continue Do
						End If
						
						
						' The tests compare lowercase text, so "End If" and "END IF" match alike.
						' This test must come before the "if" test, which checks only two
						' characters.
						If Mid(LCase(Stringa), 1, 6) = "end if" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox6.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox6.Text)) & Stringa & "================>>>>>> (6)   end if ")
							End If
							UltimoRientro = Val(TextBox6.Text)
							Continue Do
						End If
						' Any trimmed line whose first two letters are "if" matches, whatever
						' follows them.
						If Mid(LCase(Stringa), 1, 2) = "if" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox7.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox7.Text)) & Stringa & "================>>>>>> (7)    if ")
							End If
							UltimoRientro = Val(TextBox7.Text)
							Continue Do
						End If
						
						If Mid(LCase(Stringa), 1, 6) = "elseif" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox8.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox8.Text)) & Stringa & "================>>>>>> (8)    elseif")
							End If
							UltimoRientro = Val(TextBox8.Text)
							Continue Do
						End If
						' An "elseif" line is already claimed above, so this rule receives "else"
						' and any other line starting with those four letters.
						If Mid(LCase(Stringa), 1, 4) = "else" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox9.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox9.Text)) & Stringa & "================>>>>>> (9)    else")
							End If
							UltimoRientro = Val(TextBox9.Text)
							Continue Do
						End If
						
						
						
						
						'<tr   tag Di Apertura.
						If Mid(LCase(Stringa), 1, 3) = "<tr" Or Mid(LCase(Stringa), 1, 4) = "</tr" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox10.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox10.Text)) & Stringa & "================>>>>>> (10)     <tr  or </tr ")
							End If
							UltimoRientro = Val(TextBox10.Text)
							Continue Do
						End If
						
						
						
						'<td     tag Di Apertura.
						If Mid(LCase(Stringa), 1, 3) = "<td" Or Mid(LCase(Stringa), 1, 4) = "</td" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox11.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox11.Text)) & Stringa & "================>>>>>> (11)    <td or </td  ")
							End If
							UltimoRientro = Val(TextBox11.Text)
							Continue Do
						End If
						
						
						' A line beginning "<!--" was already taken by the TextBox3 rule, so this
						' branch receives lines that begin with "-->".
						If Mid(LCase(Stringa), 1, 4) = "<!--" Or Mid(LCase(Stringa), 1, 3) = "-->" Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox12.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox12.Text)) & Stringa & "================>>>>>> (12)    <!-  or -->  ")
							End If
							UltimoRientro = Val(TextBox12.Text)
							Continue Do
						End If
						
						
						' The prefix tests above ran with any tabs still in place; from here on
						' tabs are removed, and the written line has none.
						Stringa = Replace(Stringa, vbTab, "")
						' A "</" or "%>" anywhere in the line marks it as closing, so "<b>x</b>"
						' goes to TextBox14 even though it also opens a tag.
						I = InStr(Stringa, "</") ' Controllo tag di chiusura.
						If I = 0 Then
							I = InStr(Stringa, "%>")
						End If
						
						If I > 0 Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox14.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox14.Text)) & Stringa & "================>>>>>> (14)    Chiusura TAG ")
							End If
							UltimoRientro = Val(TextBox14.Text)
							Continue Do
						End If
						
						
						' Only lines with no closing marker reach this test, and any double quote
						' sends them to TextBox13.
						I = InStr(Stringa, Chr(34)) ' Controllo apicetni.
						If I > 0 Then
							If TestNumeri.Checked = False Then
								PrintLine(2, Space(Val(TextBox13.Text)) & Stringa)
							Else
								PrintLine(2, Space(Val(TextBox13.Text)) & Stringa & "================>>>>>> (13)   Codice vb ")
							End If
							UltimoRientro = Val(TextBox13.Text)
							Continue Do
						End If
						
						
						' An opening tag here needs both "<" and ">" somewhere on the same line.
						I = InStr(Stringa, "<") ' Controllo tag di apertura.
						If I > 0 Then
							FineTag = InStr(Stringa, ">")
							If FineTag > 0 Then
								If TestNumeri.Checked = False Then
									PrintLine(2, Space(Val(TextBox15.Text)) & Stringa)
								Else
									PrintLine(2, Space(Val(TextBox15.Text)) & Stringa & "================>>>>>> (15)    ??  ")
								End If
							Else
								' A "<" with no ">" on the same line leaves the inner loop and is
								' printed at UltimoRientro + 5.
								Exit Do
							End If
						Else : GoTo nullo
						End If
						' After an opening tag, UltimoRientro takes its indent and the next line is read.
						UltimoRientro = Val(TextBox15.Text)
					Loop
					If TestNumeri.Checked = False Then
						' Example: after "<table>" was placed with TextBox15 at 4, a following "<a
						' href=x" with no ">" is written with nine spaces.
						PrintLine(2, Space(UltimoRientro + 5) & Stringa)
					Else
						PrintLine(2, Space(UltimoRientro + 5) & Stringa & "================>>>>>> (16)    visual basic ")
					End If
					' Continue Do restarts the outer loop, whose EOF test ends the file when this
					' was its last line.
					Continue Do
' Lines with no "<" at all arrive here and also use UltimoRientro + 5.
nullo:
					' Plain text such as "Ciao", following a tag placed at 4, gets nine spaces;
					' the outer loop then checks EOF before re-entering the reader.
					If TestNumeri.Checked = False Then
						PrintLine(2, Space(UltimoRientro + 5) & Stringa)
					Else
						PrintLine(2, Space(UltimoRientro + 5) & Stringa & "================>>>>>> (17)    MyMax ")
					End If
				Loop
				
Finito: ' Chiude e salva il file di testo.
				' Both files are closed before Notepad opens the output, so the written lines are
				' on disk when it reads them.
				FileClose(2)
				FileClose(1)
				FileClose(3)
				Shell("Notepad.exe " & Dir1.Path & "\" & File1.Items(Countr) & "NEW.txt", AppWinStyle.NormalFocus)
			End If
		Next Countr
		
		Progress.Value = 0
		Progress.Visible = False
		Exit Sub
		
Errore:
		' Resume Next continues at the statement after the one that failed, so one bad file or
		' value shows its message and the run goes on.
		MsgBox(Err.Description)
		Resume Next
	End Sub
End Class
