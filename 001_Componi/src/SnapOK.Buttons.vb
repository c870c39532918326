' Handles the buttons and check boxes of the SnapOK form. CheckBox6 and CheckBox7 both call
' CheckControlla, which joins their captions into a semicolon-separated pattern and refreshes the
' File1Leggi list for the folder shown in Dir1. Seventeen text boxes hold the print data. Button6
' restores each box from its Tag after a confirmation. Button1 and SalvaDefault write the boxes'
' numeric values to Default.ini in the application folder, one per line from TextBox1 to
' TextBox17. TestNumeri enables or disables Panel1, and Button5 hides it.
Partial Friend Class SnapOK
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TestNumeri As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Passes sender and e straight to the menu item's click handler, so the button and the
        ' menu command run the same code.
        IdentazioneHTMLToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Empties File1. If the list is already empty, the loop body never runs.
        For I = 0 To File1.Items.Count - 1
            File1.Items.Clear()
        Next I
    End Sub

    Public Sub CheckControlla()
        ' Stringa is declared outside this method, so it is reset here to keep captions from an
        ' earlier call out of the new pattern.
        Stringa = ""
        If CheckBox6.Checked = True Then Stringa = Stringa & CheckBox6.Text & ";"
        If CheckBox7.Checked = True Then Stringa = Stringa & CheckBox7.Text & ";"
        ' If both boxes are checked with captions X and Y, the string is "X;Y;", and Mid keeps the
        ' first Len minus 1 characters, leaving "X;Y".
        If Len(Trim(Stringa)) > 0 Then
            Stringa = Mid(Stringa, 1, Len(Stringa) - 1)
            ' Path is set before Pattern and Refresh so the listing reads the folder currently
            ' chosen in Dir1.
            File1Leggi.Path = Dir1.Path
            File1Leggi.Pattern = Stringa
            File1Leggi.Refresh()
        Else
            ' When neither box is checked, the list is emptied instead of showing every file.
            For I = 0 To File1Leggi.Items.Count - 1
                File1Leggi.Items.Clear()
            Next I
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        CheckControlla()
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        CheckControlla()
    End Sub

    Private Sub TestNumeri_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestNumeri.CheckedChanged
        If TestNumeri.Checked = True Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Panel1.Visible = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim RispostaRiporta As Long
        ' Answering No leaves every text box unchanged.
        RispostaRiporta = MsgBox("Sei sicuro di voler ripristinare i dati di stampa di default?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Ripristino in corso")
        If RispostaRiporta = vbYes Then
            ' Each box's Tag serves as its default and overwrites whatever the user typed.
            TextBox1.Text = TextBox1.Tag
            TextBox2.Text = TextBox2.Tag
            TextBox3.Text = TextBox3.Tag
            TextBox4.Text = TextBox4.Tag
            TextBox5.Text = TextBox5.Tag
            TextBox6.Text = TextBox6.Tag
            TextBox7.Text = TextBox7.Tag
            TextBox8.Text = TextBox8.Tag
            TextBox9.Text = TextBox9.Tag
            TextBox10.Text = TextBox10.Tag
            TextBox11.Text = TextBox11.Tag
            TextBox12.Text = TextBox12.Tag
            TextBox13.Text = TextBox13.Tag
            TextBox14.Text = TextBox14.Tag
            TextBox15.Text = TextBox15.Tag
            TextBox16.Text = TextBox16.Tag
            TextBox17.Text = TextBox17.Tag
        End If
    End Sub


    Private Sub SalvaDefault(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' OpenMode.Output replaces any existing Default.ini. File number 10 stays in use until
        ' FileClose.
        FileOpen(10, My.Application.Info.DirectoryPath & "\Default.ini", OpenMode.Output)
        ' Val reads leading digits, so "12,5" is written as 12 and "abc" as 0. The file has no
        ' keys, so each value is identified only by its line position.
        PrintLine(10, Val(TextBox1.Text))
        PrintLine(10, Val(TextBox2.Text))
        PrintLine(10, Val(TextBox3.Text))
        PrintLine(10, Val(TextBox4.Text))
        PrintLine(10, Val(TextBox5.Text))
        PrintLine(10, Val(TextBox6.Text))
        PrintLine(10, Val(TextBox7.Text))
        PrintLine(10, Val(TextBox8.Text))
        PrintLine(10, Val(TextBox9.Text))
        PrintLine(10, Val(TextBox10.Text))
        PrintLine(10, Val(TextBox11.Text))
        PrintLine(10, Val(TextBox12.Text))
        PrintLine(10, Val(TextBox13.Text))
        PrintLine(10, Val(TextBox14.Text))
        PrintLine(10, Val(TextBox15.Text))
        PrintLine(10, Val(TextBox16.Text))
        PrintLine(10, Val(TextBox17.Text))
        FileClose(10)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Writes the same file in the same format as SalvaDefault, so keep both in step.
        FileOpen(10, My.Application.Info.DirectoryPath & "\Default.ini", OpenMode.Output)
        PrintLine(10, Val(TextBox1.Text))
        PrintLine(10, Val(TextBox2.Text))
        PrintLine(10, Val(TextBox3.Text))
        PrintLine(10, Val(TextBox4.Text))
        PrintLine(10, Val(TextBox5.Text))
        PrintLine(10, Val(TextBox6.Text))
        PrintLine(10, Val(TextBox7.Text))
        PrintLine(10, Val(TextBox8.Text))
        PrintLine(10, Val(TextBox9.Text))
        PrintLine(10, Val(TextBox10.Text))
        PrintLine(10, Val(TextBox11.Text))
        PrintLine(10, Val(TextBox12.Text))
        PrintLine(10, Val(TextBox13.Text))
        PrintLine(10, Val(TextBox14.Text))
        PrintLine(10, Val(TextBox15.Text))
        PrintLine(10, Val(TextBox16.Text))
        PrintLine(10, Val(TextBox17.Text))
        FileClose(10)
    End Sub

End Class
