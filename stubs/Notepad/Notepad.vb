' Stand-in for Windows Notepad.exe, which the program starts with Shell(Environ("windir") &
' "\Notepad.exe ""<file>""") to show a log or list: a window showing the text file (UTF-8 or CP932), read-only.
Imports System.IO
Imports System.Text

Module Notepad
    Sub Main(ByVal args() As String)
        Dim name = If(args.Length > 0, String.Join(" ", args).Trim(""""c).Replace("\"c, Path.DirectorySeparatorChar), "")
        Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
            .Dock = DockStyle.Fill, .BackColor = SystemColors.Window, .Font = New Font(FontFamily.GenericMonospace, 10)}
        Try
            Dim raw = If(name <> "", File.ReadAllBytes(name), New Byte() {}), text As String
            Try ' UTF-8 when the bytes are valid UTF-8 (as Notepad detects it), else CP932
                text = New UTF8Encoding(False, True).GetString(raw)
            Catch ex As DecoderFallbackException
                text = Encoding.GetEncoding(932).GetString(raw)
            End Try
            box.Text = text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Catch ex As Exception
            box.Text = ex.Message
        End Try
        Dim frm As New Form With {.Text = Path.GetFileName(name) & " - メモ帳", .Width = 800, .Height = 600}
        frm.Controls.Add(box)
        box.Select(0, 0)
        Application.Run(frm)
    End Sub
End Module
