' Stand-in for the suite's native KJL_Common_v08.dll: loads a check-error table (TABLE\ERR_MSG_*.txt)
' into the caller's buffer and finds a row by its error number.
' Table: CP932, one row per line, TAB-separated Err_No, Err_Lbl, Err_Knd, Err_Flg, Err_Msg, Err_Txt,
' then 0..100 item numbers. Row in memory: 1004 bytes = CHK_ERR_INFO_STR (Err_No 16 @0, Err_Lbl 8 @16,
' Err_Knd 8 @24, Err_Flg 2 @32 (loaded as "0"), Err_Msg 128 @34, Err_Txt 38 @162, Item_num Integer
' @200) + 100 x Item_no 8 bytes, texts NUL-terminated.
Imports System.Runtime.InteropServices
Imports System.Text

Public Module KJL_Common_v08
    Private ReadOnly SJ As Encoding = Encoding.GetEncoding(932)

    ' Loads at most fileNum rows; oft receives the number loaded. -1 when the file is missing.
    Public Function KJL_ErrMsgGet(ByVal file As String, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef oft As Integer) As Integer
        oft = 0
        Dim f = file.Replace(ChrW(0), "").Replace("\"c, IO.Path.DirectorySeparatorChar)
        If Not IO.File.Exists(f) Then Return -1
        For Each line In IO.File.ReadAllLines(f, SJ).Where(Function(x) x.Trim() <> "").Take(fileNum)
            Dim c = line.Split(ControlChars.Tab)
            Dim b(1003) As Byte
            Dim widths() As Integer = {16, 8, 8, 2, 128, 38}, offs() As Integer = {0, 16, 24, 32, 34, 162}
            For i = 0 To 5
                Put(b, offs(i), If(i = 3, "0", If(i < c.Length, c(i), "")), widths(i) - 1)
            Next
            Dim items = c.Skip(6).Where(Function(x) x.Trim() <> "").Take(100).ToArray()
            BitConverter.GetBytes(items.Length).CopyTo(b, 200)
            For i = 0 To items.Length - 1
                Put(b, 204 + 8 * i, items(i), 7)
            Next
            Marshal.Copy(b, 0, addr + 1004 * oft, 1004)
            oft += 1
        Next
        Return 0
    End Function

    ' oft receives the index of the row whose Err_No is cd; -1 when there is none.
    Public Function KJL_ErrMsgChg(ByVal cd As String, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef oft As Integer) As Integer
        Dim key = cd.Replace(ChrW(0), "").Trim()
        For i = 0 To fileNum - 1
            Dim b(15) As Byte
            Marshal.Copy(addr + 1004 * i, b, 0, 16)
            Dim n = Array.IndexOf(b, CByte(0))
            If SJ.GetString(b, 0, If(n < 0, 16, n)).Trim() = key Then oft = i : Return 0
        Next
        Return -1
    End Function

    ' Text into b at off, at most max CP932 bytes (cut on a character boundary), rest stays NUL.
    Private Sub Put(ByVal b() As Byte, ByVal off As Integer, ByVal s As String, ByVal max As Integer)
        s = s.Trim(" "c)
        While SJ.GetByteCount(s) > max
            s = s.Substring(0, s.Length - 1)
        End While
        SJ.GetBytes(s).CopyTo(b, off)
    End Sub
End Module
