' Stand-in for Windows Notepad.exe, which the program starts with Shell(Environ("windir") &
' "\Notepad.exe ""<file>""") to show a log or list: a window showing the text file (CP932), read-only.
Imports System.IO
Imports System.Text

Module Notepad
    Sub Main(ByVal args() As String)
        Dim name = If(args.Length > 0, String.Join(" ", args).Trim(""""c).Replace("\"c, Path.DirectorySeparatorChar), "")
        Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
            .Dock = DockStyle.Fill, .BackColor = SystemColors.Window, .Font = New Font(FontFamily.GenericMonospace, 10)}
        Try
            If name <> "" Then box.Text = File.ReadAllText(name, Encoding.GetEncoding(932)).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Catch ex As Exception
            box.Text = ex.Message
        End Try
        Dim frm As New Form With {.Text = Path.GetFileName(name) & " - メモ帳", .Width = 800, .Height = 600}
        frm.Controls.Add(box)
        box.Select(0, 0)
        Application.Run(frm)
    End Sub
End Module
