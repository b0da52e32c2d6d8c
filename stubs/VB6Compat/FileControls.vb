' Stand-in for FileListBox, DirListBox and DriveListBox of Microsoft.VisualBasic.Compatibility.VB6, as
' frmFileRead and frmFileSelect use them. A path may use "\" (as the program writes it); Path reads back
' in the machine's form, without a trailing separator except at the root. On Linux the drive list holds
' the file system root "/".
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Microsoft.VisualBasic.Compatibility.VB6
    ' Lists the (not hidden) files of Path that fit Pattern ("*.txt", "a*_*.dat", several split by ";").
    Public Class FileListBox
        Inherits ListBox
        Private _path As String = DirListBox.FullDir(CurDir())
        Private _pattern As String = "*.*"

        Public Property Path As String
            Get
                Return _path
            End Get
            Set(ByVal value As String)
                _path = DirListBox.FullDir(value)
                ReadFolder()
            End Set
        End Property

        Public Property Pattern As String
            Get
                Return _pattern
            End Get
            Set(ByVal value As String)
                _pattern = value
                ReadFolder()
            End Set
        End Property

        ' Reads the folder again.
        Public Shadows Sub Refresh()
            ReadFolder()
            MyBase.Refresh()
        End Sub

        Private Sub ReadFolder()
            Dim re As New Regex("^(" & String.Join("|", Array.ConvertAll(_pattern.Replace("*.*", "*").Split(";"c),
                Function(p) Regex.Escape(p.Trim()).Replace("\*", ".*").Replace("\?", "."))) & ")$", RegexOptions.IgnoreCase)
            Dim names As New List(Of String)
            For Each f As FileInfo In New DirectoryInfo(_path).GetFiles()
                If (f.Attributes And FileAttributes.Hidden) = 0 AndAlso re.IsMatch(f.Name) Then names.Add(f.Name)
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            BeginUpdate()
            Items.Clear()
            Items.AddRange(names.ToArray())
            EndUpdate()
        End Sub
    End Class

    ' Shows the folders from the root down to Path, then Path's subfolders. DirListIndex and DirList use
    ' the VB6 numbering: -1 = Path, -2 its parent ..., 0.. its subfolders. Change is raised when Path changes.
    Public Class DirListBox
        Inherits ListBox
        Private _path As String
        Private ReadOnly dirs As New List(Of String)
        Private cur As Integer
        Private filling As Boolean
        Public Event Change As EventHandler

        Public Sub New()
            Path = CurDir()
        End Sub

        Friend Shared Function FullDir(ByVal p As String) As String
            p = IO.Path.GetFullPath(Regex.Replace(p, "[\\/]+", IO.Path.DirectorySeparatorChar))
            If Not Directory.Exists(p) Then Throw New DirectoryNotFoundException("Path not found: " & p)
            Dim root As String = IO.Path.GetPathRoot(p)
            Return If(p.Length > root.Length, p.TrimEnd(IO.Path.DirectorySeparatorChar), root)
        End Function

        Public Property Path As String
            Get
                Return _path
            End Get
            Set(ByVal value As String)
                Dim p As String = FullDir(value), list As New List(Of String)
                Dim d As DirectoryInfo = New DirectoryInfo(p)
                Do While d IsNot Nothing
                    list.Insert(0, d.FullName)
                    d = d.Parent
                Loop
                Dim subs As New List(Of String)
                For Each s As DirectoryInfo In New DirectoryInfo(p).GetDirectories()
                    If (s.Attributes And FileAttributes.Hidden) = 0 Then subs.Add(s.FullName)
                Next
                subs.Sort(StringComparer.OrdinalIgnoreCase)
                Dim changed As Boolean = p <> _path
                _path = p
                dirs.Clear()
                dirs.AddRange(list)
                dirs.AddRange(subs)
                cur = list.Count - 1
                filling = True
                BeginUpdate()
                Items.Clear()
                For i As Integer = 0 To dirs.Count - 1
                    Dim name As String = IO.Path.GetFileName(dirs(i))
                    Items.Add(New String(" "c, 2 * Math.Min(i, cur + 1)) & If(name = "", dirs(i), name))
                Next
                SelectedIndex = cur
                EndUpdate()
                filling = False
                If changed Then RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property DirListIndex As Integer
            Get
                Return If(SelectedIndex < 0, -1, SelectedIndex - cur - 1)
            End Get
        End Property

        Public Function DirList(ByVal Index As Integer) As String
            Return dirs(Index + cur + 1)
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If Not filling Then MyBase.OnSelectedIndexChanged(e)
        End Sub
    End Class

    ' The drives ("/" on Linux, "c:" ... on Windows); Drive is set from any path on the drive.
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As String In If(IO.Path.DirectorySeparatorChar = "/"c, {"/"}, Directory.GetLogicalDrives())
                Items.Add(LCase(d.TrimEnd("\"c)))
            Next
            Drive = CurDir()
        End Sub

        Public Property Drive As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                For i As Integer = 0 To Items.Count - 1
                    If LCase(value).StartsWith(CStr(Items(i))) Then
                        SelectedIndex = i
                        Exit Property
                    End If
                Next
                Throw New DriveNotFoundException("Device unavailable: " & value)
            End Set
        End Property
    End Class
End Namespace
