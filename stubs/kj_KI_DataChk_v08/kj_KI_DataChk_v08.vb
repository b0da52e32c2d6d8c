' Stand-in for kj_KI_DataChk_v08.dll (native check of one union-member record, 組合員票): required, numeric and
' code/range checks against the master tables handed in, marking Err_Flg in the loaded error table (rows of
' TABLE\ERR_MSG_KI.txt). The combination rules for entries 10-12, the birth/age-unknown rows and rows 133-136
' stay with kumiai_chk / kumiai_err_chk in the program.
Imports System.Runtime.InteropServices

Public Module kj_KI_DataChk_v08
    Private ReadOnly SJ As Text.Encoding = Text.Encoding.GetEncoding(932)
    Private mst As IntPtr, rec As IntPtr, errCount As Integer

    ' Return 0 = checked (errCnt = rows marked here), 5 = failure.
    Public Function kj_KI_DataChk(ByVal chkKnd As Integer, ByVal masterTblInfo As IntPtr, ByVal koreiNenrei As Integer, ByVal recAddr As IntPtr, ByRef errCnt As Integer) As Integer
        errCnt = 0 : errCount = 0
        If masterTblInfo = IntPtr.Zero Or recAddr = IntPtr.Zero Then Return 5
        Try
            mst = masterTblInfo : rec = recAddr
            Dim ref = ToDate(Z(Pnt(-1), 0, 2), Z(Pnt(-1), 2, 3), Z(Pnt(-1), 5, 3), Z(Pnt(-1), 8, 3))
            ' details (145 B) then the member (8 B) then 12 entries of 7 B, all CP932 text
            Dim kd() As Integer = {11, 23, 35, 44, 56, 68, 77, 89, 101, 110, 122, 134}, kw() As Integer = {12, 12, 9}
            If Not InCode("todoufuken_cd", F(0, 2)) Then Mark(0)
            If Not (F(2, 3) Like "###" And F(2, 3) <> "000") Then Mark(1)
            If Not InCode("hihokensya_kibo", F(5, 1)) Then Mark(2)
            If Not (F(6, 5) <> "" And F(6, 5) Like New String("#"c, F(6, 5).Length)) Then Mark(3)
            For i = 0 To 11
                Dim v = F(kd(i), kw(i Mod 3)).Replace(",", "")
                If v <> "" AndAlso Not (IsNumeric(v) AndAlso CDec(v) >= 0) Then Mark(4 + i)
            Next
            Dim sex0 = F(146, 1), birth0 = Birth(147), age0 = Age(birth0, ref)
            If Not InCode("sex", sex0) Then Mark(17)
            If birth0 = Nothing Then Mark(18)
            If Not InCode("k_hihokensya_kbn", F(152, 1)) Then Mark(19)
            For e = 0 To Math.Min(CInt(Val(F(143, 2))) - 1, 12) - 1
                Dim o = 153 + 7 * e, zk = F(o, 1), sx = F(o + 1, 1), b = Birth(o + 2), a = Age(b, ref)
                If Not (zk Like "[1-4]") Then Mark(23 + e)
                If Not InCode("sex", sx) Then Mark(38 + e)
                If zk = "1" And sx = sex0 Then Mark(51 + e)
                If a < 0 Then Continue For
                If zk <> "0" And (a > koreiNenrei Or (a = koreiNenrei And b.Month <> ref.Month)) Then Mark(79 + e)
                If zk = "1" And sx = "1" And a < 18 Then Mark(92 + e)
                If zk = "1" And sx = "2" And a < 16 Then Mark(105 + e)
                If zk = "2" And age0 >= 0 And a >= age0 Then Mark(118 + e)
            Next
            errCnt = errCount
            Return 0
        Catch
            errCnt = 0
            Return 5
        End Try
    End Function

    ' Pointer and count of master table k (era -1 pointer only, item 0, code 1, class 2, range 3, calendar 4,
    ' messages 5, error table 6): Sequential layout, each IntPtr on its own alignment.
    Private Function Pnt(ByVal k As Integer) As IntPtr
        Return Marshal.ReadIntPtr(mst, IntPtr.Size * (2 * k + 2))
    End Function
    Private Function Num(ByVal k As Integer) As Integer
        Return Marshal.ReadInt32(mst, IntPtr.Size * (2 * k + 1))
    End Function

    ' Text at p+off, len bytes, cut at the first NUL and trimmed.
    Private Function Z(ByVal p As IntPtr, ByVal off As Integer, ByVal len As Integer) As String
        Dim b(len - 1) As Byte
        Marshal.Copy(p + off, b, 0, len)
        Dim n = Array.IndexOf(b, CByte(0))
        Return SJ.GetString(b, 0, If(n < 0, len, n)).Trim()
    End Function
    Private Function F(ByVal off As Integer, ByVal len As Integer) As String
        Return Z(rec, off, len)
    End Function

    ' Code entries of 264 B: col_name(31) @8, Code(4) @39.
    Private Function InCode(ByVal col As String, ByVal v As String) As Boolean
        For i = 0 To Num(1) - 1
            If v <> "" AndAlso Z(Pnt(1), 264 * i + 8, 31) = col AndAlso Z(Pnt(1), 264 * i + 39, 4) = v Then Return True
        Next
        Return False
    End Function

    ' Era date to Western date through the calendar (56 B: output_cd(3) @7, start_date @23, end_date @36 as
    ' yyyymmdd, chg_year(5) @49); Nothing when the era is unknown, the date invalid or outside the era's months.
    Private Function ToDate(ByVal era As String, ByVal yy As String, ByVal mm As String, ByVal dd As String) As Date
        For i = 0 To Num(4) - 1
            Dim c = Pnt(4) + 56 * i
            If era <> "" AndAlso Z(c, 7, 3) = era AndAlso IsNumeric(yy) AndAlso Val(yy) >= 1 AndAlso IsNumeric(mm) Then
                Try
                    Dim d = New Date(CInt(Val(yy)) + CInt(Val(Z(c, 49, 5))), CInt(Val(mm)), If(dd = "", 1, CInt(Val(dd))))
                    Dim ym = d.ToString("yyyyMM")
                    If ym >= Left(Z(c, 23, 13), 6) And (Z(c, 36, 13) = "" Or ym <= Left(Z(c, 36, 13), 6)) Then Return d
                Catch
                End Try
            End If
        Next
        Return Nothing
    End Function
    Private Function Birth(ByVal off As Integer) As Date
        Return ToDate(F(off, 1), F(off + 1, 2), F(off + 3, 2), "")
    End Function
    Private Function Age(ByVal b As Date, ByVal ref As Date) As Integer
        If b = Nothing Or ref = Nothing Or b > ref Then Return -1
        Return ref.Year - b.Year - If(ref.Month * 100 + ref.Day < b.Month * 100 + b.Day, 1, 0)
    End Function

    ' Err_Flg (2 B @32) of error record i (1004 B): "2" for a warning row (Err_Knd @24 starts with 2), else "1".
    Private Sub Mark(ByVal i As Integer)
        If i >= Num(6) Then Exit Sub
        Dim r = Pnt(6) + 1004 * i
        Marshal.WriteByte(r, 32, CByte(If(Z(r, 24, 8).StartsWith("2"), 50, 49)))
        Marshal.WriteByte(r, 33, CByte(0))
        errCount += 1
    End Sub
End Module
