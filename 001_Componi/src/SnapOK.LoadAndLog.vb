' Loads the form's saved settings and opens the log files that belong to the listed pages in
' Notepad. On load it finds the project folder by cutting the executable path at "\bin" and makes
' sure an INI subfolder exists. It then points Dir1 and File1Leggi at a saved folder and fills
' seventeen text boxes from Default.ini. Double-clicking File1 walks every item and advances
' ProgressBar1. For each selected item it looks for a matching .log file in the "appoggio"
' subfolder of Dir1.Path. The Stringa field carries first the saved folder path and then each
' candidate log name.
Partial Friend Class SnapOK
    Inherits System.Windows.Forms.Form

    Public WithEvents ProgressBar1 As AxComctlLib.AxProgressBar
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Untyped, so it holds whatever it is given: the folder read from Defaultdir.INI during Load,
    ''' and later the current candidate log file name.
    ''' </summary>
    Dim Stringa

    Private Sub SnapOK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MyDirPath = My.Application.Info.DirectoryPath
        ' Cuts the path at the first "\bin", so a run from a build folder uses the project folder.
        ' For "C:\App\bin\Debug" InStr gives 7 and Mid keeps the first 6 characters, "C:\App".
        ' With no "\bin" the path stays as it is.
        Me.I = InStr(Me.MyDirPath, "\bin")
        If Me.I > 0 Then
            Me.MyDirPath = Mid$(Me.MyDirPath, 1, Me.I - 1)
        End If
        If Dir$(Me.MyDirPath & "\INI", vbDirectory) = "" Then
            MkDir(Me.MyDirPath & "\INI")
        End If
        ' Only the first line of Defaultdir.INI is read, and it is used only when it names an
        ' existing folder; otherwise the lists keep their designer paths.
        If Dir$(Me.MyDirPath & "\INI\Defaultdir.INI") <> "" Then
            Const filenum As Short = 1
            FileOpen(filenum, Me.MyDirPath & "\INI\Defaultdir.INI", OpenMode.Input)
            Me.Stringa = LineInput(filenum)
            FileClose(filenum)
            If Dir$(Me.Stringa, vbDirectory) <> "" Then
                Me.Dir1.Path = Me.Stringa
                Me.File1Leggi.Path = Me.Dir1.Path
                Me.File1Leggi.Pattern = "*.asp;*.html;*.htm"
                Me.File1Leggi.Refresh()
            End If
        End If
        Avvio = False
        ' Default.ini is read from the executable's own folder, not the trimmed project folder. It
        ' must hold at least 17 lines, one per text box in order, because LineInput raises an
        ' error past the end of the file.
        If Dir$(My.Application.Info.DirectoryPath & "\Default.ini") <> "" Then
            Const filenum As Short = 10
            FileOpen(filenum, My.Application.Info.DirectoryPath & "\Default.ini", OpenMode.Input)
            TextBox1.Text = LineInput(filenum)
            TextBox2.Text = LineInput(filenum)
            TextBox3.Text = LineInput(filenum)
            TextBox4.Text = LineInput(filenum)
            TextBox5.Text = LineInput(filenum)
            TextBox6.Text = LineInput(filenum)
            TextBox7.Text = LineInput(filenum)
            TextBox8.Text = LineInput(filenum)
            TextBox9.Text = LineInput(filenum)
            TextBox10.Text = LineInput(filenum)
            TextBox11.Text = LineInput(filenum)
            TextBox12.Text = LineInput(filenum)
            TextBox13.Text = LineInput(filenum)
            TextBox14.Text = LineInput(filenum)
            TextBox15.Text = LineInput(filenum)
            TextBox16.Text = LineInput(filenum)
            TextBox17.Text = LineInput(filenum)
            FileClose(filenum)
        End If
    End Sub

    Private Sub File1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File1.DoubleClick
        Dim PuntoLog As Long
        Dim LogTrovato As Boolean = False
        Dim Trovato As Boolean = False
        Me.ProgressBar1.Max = Me.File1.Items.Count
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Value = 0
        PuntoLog = 0
        For I = 0 To Me.File1.Items.Count - 1
            ' This guard stops Value from going past Max, which was set to the item count.
            If Me.ProgressBar1.Value + 1 <= Me.ProgressBar1.Max Then
                Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
            End If
            If Me.File1.GetSelected(I) = True Then
                ' The first guess drops the character before the dot. For "pagina1.asp" the dot is
                ' at 8, Mid keeps 6 characters, and the name becomes "pagina.log".
                PuntoLog = InStr(Me.File1.Items(Me.I), ".")
                Me.Stringa = LCase(Mid(Me.File1.Items(Me.I), 1, PuntoLog - 2)) & ".log"
                LogTrovato = False
                ' An existing log opens in Notepad only when it is not empty. In both cases it
                ' counts as found, so the fallback name is skipped.
                If Dir$(Me.Dir1.Path & "\appoggio\" & Me.Stringa, FileAttribute.Normal) <> "" Then
                    If FileLen(Me.Dir1.Path & "\appoggio\" & Me.Stringa) > 0 Then
                        Shell("Notepad.exe """ & Me.Dir1.Path & "\appoggio\" & Me.Stringa & """", vbNormalFocus)
                    Else
                        MsgBox("File vuoto", vbInformation)
                    End If
                    LogTrovato = True
                Else
                    ' The fallback keeps the whole base name: "pagina1.asp" gives "pagina1.log".
                    PuntoLog = InStr(Me.File1.Items(Me.I), ".")
                    Me.Stringa = LCase(Mid(Me.File1.Items(Me.I), 1, PuntoLog - 1)) & ".log"
                    If Dir$(Me.Dir1.Path & "\appoggio\" & Me.Stringa, FileAttribute.Normal) <> "" Then
                        If FileLen(Me.Dir1.Path & "\appoggio\" & Me.Stringa) > 0 Then
                            Shell("Notepad.exe """ & Me.Dir1.Path & "\appoggio\" & Me.Stringa & """", vbNormalFocus)
                        Else
                            MsgBox("File vuoto", vbInformation)
                        End If
                        LogTrovato = True
                    End If
                End If
                If LogTrovato = False Then
                    If Dir$(Me.Dir1.Path & "\appoggio\" & Me.Stringa, FileAttribute.Normal) <> "" Then
                        If FileLen(Me.Dir1.Path & "\appoggio\" & Me.Stringa) > 0 Then
                            Shell("Notepad.exe """ & Me.Dir1.Path & "\appoggio\" & Me.Stringa & """", vbNormalFocus)
                        End If
                        LogTrovato = True
                    End If
                End If
                If LogTrovato Then Trovato = True
            End If
        Next
        ' The warning comes when no selected page had a log, and also when nothing is selected.
        If Trovato = False Then
            MsgBox("Dal menu UTILITY seleziona il primo o secondo menu" & vbCrLf & " per creare prima il file", vbCritical, "File non generato ancora ...")
        End If
        ' The bar is hidden and reset after the loop, so the next double-click starts from zero.
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Value = 0
    End Sub
End Class
