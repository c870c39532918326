' Stand-in for Microsoft.VisualBasic.Compatibility.VB6, the VB6 compatibility library, which is
' not on this machine. It holds only what SnapOK calls: the drive, folder and file lists, the
' control arrays the designer fills, and GetItemString.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        Public Function GetItemString(ByVal list As ListBox, ByVal index As Integer) As String
            Return list.GetItemText(list.Items(index))
        End Function
    End Module

    ''' <summary>The machine's drives; it starts on the drive of the current folder.</summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Dim current As String = ""
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Items.Add(d.Name)
                If Directory.GetCurrentDirectory().StartsWith(d.Name) AndAlso d.Name.Length > current.Length Then current = d.Name
            Next
            ' No handler is joined yet, so choosing the start drive raises no change.
            SelectedItem = current
        End Sub

        Public Property Drive() As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                For Each d As String In Items
                    If String.Equals(d, value, StringComparison.OrdinalIgnoreCase) Then SelectedItem = d
                Next
            End Set
        End Property
    End Class

    ''' <summary>The folders of Path, below a way up; a double-click opens one and raises Change.</summary>
    Public Class DirListBox
        Inherits ListBox

        Private Const Up As String = ".."
        Private m_Path As String = Directory.GetCurrentDirectory()

        Public Event Change As EventHandler

        Public Sub New()
            Refresh()
        End Sub

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal value As String)
                m_Path = IO.Path.GetFullPath(value)
                Refresh()
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public Shadows Sub Refresh()
            Items.Clear()
            If Directory.GetParent(m_Path) IsNot Nothing Then Items.Add(Up)
            Dim folders() As String = Directory.GetDirectories(m_Path)
            Array.Sort(folders, StringComparer.OrdinalIgnoreCase)
            For Each f As String In folders
                Items.Add(IO.Path.GetFileName(f))
            Next
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedItem Is Nothing Then Return
            Dim folder As String = CStr(SelectedItem)
            ' The folder opens once the click is done, so the list's own selection events come
            ' before Change, as on Windows.
            BeginInvoke(New Action(Sub() Path = If(folder = Up, Directory.GetParent(m_Path).FullName, IO.Path.Combine(m_Path, folder))))
        End Sub
    End Class

    ''' <summary>The bare names of the files in Path that match one of the ";"-separated masks of Pattern.</summary>
    Public Class FileListBox
        Inherits ListBox

        Private m_Path As String = Directory.GetCurrentDirectory()
        Private m_Pattern As String = "*.*"

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal value As String)
                m_Path = value
                Refresh()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return m_Pattern
            End Get
            Set(ByVal value As String)
                m_Pattern = value
                Refresh()
            End Set
        End Property

        Public Shadows Sub Refresh()
            Items.Clear()
            Dim files() As String = Directory.GetFiles(m_Path)
            Array.Sort(files, StringComparer.OrdinalIgnoreCase)
            For Each f As String In files
                Dim name As String = IO.Path.GetFileName(f)
                For Each mask As String In m_Pattern.Split(";"c)
                    ' As on Windows, case does not count.
                    If LCase(name) Like LCase(mask.Trim()) Then
                        Items.Add(name)
                        Exit For
                    End If
                Next
            Next
            MyBase.Refresh()
        End Sub
    End Class

    ''' <summary>A VB6 control array; SnapOK only sets the indexes and never reads them back.</summary>
    Public MustInherit Class ControlArray
        Inherits Component
        Implements ISupportInitialize

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal item As Control, ByVal index As Short)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArray

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
