''' <summary>
''' Each test starts SnapOK the way the program does, on a folder of its own, with the program's
''' folder cleared of Default.ini and INI. Message boxes are answered by the test itself.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    ' Beside the program, as SnapOK sees it.
    Protected ReadOnly ProgramFolder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly forms As New List(Of Form)

    Protected Sub New()
        File.Delete(Path.Combine(ProgramFolder, "Default.ini"))
        If Directory.Exists(Path.Combine(ProgramFolder, "INI")) Then Directory.Delete(Path.Combine(ProgramFolder, "INI"), True)
        Directory.CreateDirectory(Folder)
    End Sub

    ''' <summary>Writes a file in the test's folder (or beside the program).</summary>
    Protected Sub Write(ByVal name As String, ByVal ParamArray lines() As String)
        Dim file As String = If(Path.IsPathRooted(name), name, Path.Combine(Folder, name))
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, lines)
    End Sub

    ''' <summary>Opens the window as My.Application does, then shows it.</summary>
    Friend Function Start() As Componi.SnapOK
        Dim form As New Componi.SnapOK()
        forms.Add(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Opens the window on Folder, saved as the last folder in INI\Defaultdir.INI.</summary>
    Friend Function StartOnFolder() As Componi.SnapOK
        Write(Path.Combine(ProgramFolder, "INI", "Defaultdir.INI"), Folder)
        Return Start()
    End Function

    ''' <summary>Opens the window and then Folder in the folder list, as a double-click on it does.</summary>
    Friend Function StartInFolder() As Componi.SnapOK
        Dim form = StartOnFolder()
        form.Dir1.Path = Folder
        Return form
    End Function

    ''' <summary>Runs action, answering each message box it opens; returns the boxes' texts.</summary>
    Protected Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           If text IsNot Nothing AndAlso box.Visible Then
                                               texts.Add(CStr(text.GetValue(box)))
                                               If texts.Count > 50 Then Environment.FailFast("Message boxes without end: " & texts(0))
                                               box.DialogResult = answer
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Raises a control's event as a user's action would, e.g. "OnClick" or "OnDoubleClick".</summary>
    Protected Shared Sub Raise(ByVal control As Control, ByVal onEvent As String)
        control.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Picks a file in the list of projects and pages, as a click on it does.</summary>
    Friend Shared Sub Pick(ByVal form As Componi.SnapOK, ByVal name As String)
        form.File1Leggi.SelectedIndex = form.File1Leggi.Items.IndexOf(name)
        Raise(form.File1Leggi, "OnClick")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In forms
            form.Dispose()
        Next
        ChDir(ProgramFolder)
        Directory.Delete(Folder, True)
    End Sub
End Class
