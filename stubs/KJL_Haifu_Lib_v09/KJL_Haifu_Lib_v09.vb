' Stand-in for the suite's native KJL_Haifu_Lib_v09.dll (KJLH_* functions): insurer ledger, counts per
' insurer, survey-file records (add / update / flag deleted, search, read back), file check, bulk print
' list, delivery file and the prefecture attachment counts. Paths not passed in come from KJ_HF.ini in
' the current directory (BIN); folders are <parent of BIN> + [DIR] value.
' Survey file: CP932, one record per line (CRLF); header 50 bytes + details, 462 (HS) / 1855 (SE) /
' 287 (KI) bytes. Ledger (TABLE\[NAME]HOKENSYA_INFO): CP932 lines "PPNNN,name,gun,hs,se,ki".
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions

Public Module KJL_Haifu_Lib_v09
    Private ReadOnly SJ As Encoding = Encoding.GetEncoding(932)
    Private ReadOnly Kinds() As String = {"", "HS", "SE", "KI"}
    Private ReadOnly RecLen() As Integer = {0, 462, 1855, 287}
    Private ReadOnly GunPos() As Integer = {0, 0, 57, 55}      ' 群別 byte (SE A_04, KI K_03)
    Private ReadOnly CyuPos() As Integer = {0, 0, 58, 56}      ' 抽出番号 (SE A_05 6, KI K_04 5)
    Private ReadOnly CntBase() As Integer = {0, 1, 5, 11}     ' first of cnt, on, off, cmp(, kibo, kibo_flg) per kind

    Private Class Ledger
        Public Cod, Nam As String, Gun, Hs, Se, Ki, Oft As Integer
    End Class

    ' ---------------- entry points ----------------

    ' Loads up to fileNum ledger lines as 60-byte kj_hoken_no_tbl entries.
    Public Function KJLH_HokenInfoGet(ByVal fileName As String, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef cnt As Integer) As Integer
        cnt = 0
        Dim led = ReadLedger(Norm(fileName))
        If led Is Nothing Then Return -1
        For Each l In led.Take(fileNum)
            Dim b(59) As Byte
            Put(b, 0, SJ, l.Cod, 5)
            Put(b, 6, SJ, l.Nam, 45)
            Dim v() As Short = {CShort(l.Gun), CShort(l.Hs), CShort(l.Se), CShort(l.Ki)}
            Buffer.BlockCopy(v, 0, b, 52, 8)
            Marshal.Copy(b, 0, addr + 60 * cnt, 60)
            cnt += 1
        Next
        Return 0
    End Function

    ' Index of the entry whose code is cd in the caller's table (cyosaCd is not needed).
    Public Function KJLH_HokenOffsetGet(ByVal cd As String, ByVal cyosaCd As Integer, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef oft As Integer) As Integer
        For i = 0 To fileNum - 1
            If Txt(addr + 60 * i, 6) = Norm(cd).Trim() Then oft = i : Return 0
        Next
        Return -1
    End Function

    ' Insurer user: one entry for the insurer of the basic settings from DATA. Prefecture user: every
    ' ledger insurer of the prefecture, then insurers found only in IN_DATA, from their IN_DATA files.
    Public Function KJLH_KnrTblGet(ByVal max As Integer, ByVal addr As IntPtr, ByRef count As Integer) As Integer
        count = 0
        For Each l In Insurers()
            If count >= max Then Exit For
            PutCnt(addr + 124 * count, l, CountIns(l))
            count += 1
        Next
        Return 0
    End Function

    ' Prefecture attachment: insurers with submissions (cities / unions 300-399), and per 群 1-5 the
    ' insurers with household (SE) / member (KI) forms and the number of those forms.
    Public Function KJLH_TenpusyoGet1(ByVal addr As IntPtr) As Integer
        Dim t(21) As Integer
        For Each l In Insurers()
            Dim v = CountIns(l)
            If v(17) > 0 Then t(If(l.Cod.Substring(2) Like "3##", 1, 0)) += 1
            For Each k In {2, 3}
                Dim g = If(l.Gun >= 1 And l.Gun <= 5, l.Gun, v(CntBase(k) + 4))
                If v(CntBase(k)) > 0 And g >= 1 And g <= 5 Then
                    t(If(k = 2, 2, 12) + g - 1) += 1
                    t(If(k = 2, 7, 17) + g - 1) += v(CntBase(k))
                End If
            Next
        Next
        Marshal.Copy(t, 0, addr, 22)
        Return 0
    End Function

    ' Key (20 B): cyosa_kbn, hkn_no, err_kbn (" " = all), record_num; record_rec receives the count.
    ' Results (64 B each) for the records not flagged deleted. -1 no file, -3 record size or form type
    ' of another kind, -7 a record of another year.
    Public Function KJLH_CyosaDataSearch(ByVal file As String, ByVal keyAddr As IntPtr, ByVal resultAddr As IntPtr) As Integer
        Dim kind = Marshal.ReadInt32(keyAddr, 0), hkn = Txt(keyAddr + 4, 4), errKbn = Txt(keyAddr + 8, 2).Trim()
        Dim num = Marshal.ReadInt32(keyAddr, 12), n = 0
        Marshal.WriteInt32(keyAddr, 16, 0)
        Dim recs = ReadRecs(Norm(file))
        If recs Is Nothing Then Return -1
        If kind < 1 Or kind > 3 Then Return -3
        For Each r In recs
            If r.Length <> RecLen(kind) OrElse Fld(r, 22, 1) <> CStr(kind) Then Return -3
            If Fld(r, 0, 4) <> Ini("VAL", "VAL_YEAR") Then Return -7
        Next
        Dim gun = ExpectedGun(hkn)
        For Each r In recs
            If n >= num Then Exit For
            If Fld(r, 35, 1) = "1" OrElse (errKbn <> "" AndAlso Fld(r, 24, 1) <> errKbn) Then Continue For
            Dim b(63) As Byte
            Put(b, 0, SJ, Fld(r, 4, 10), 10)
            If kind > 1 Then Put(b, 11, SJ, Fld(r, CyuPos(kind), 8 - kind), 6)
            Put(b, 18, SJ, Fld(r, 24, 1), 1)
            Put(b, 20, SJ, Fld(r, 14, 8) & Fld(r, 27, 6), 14)
            If Differs(r, kind, hkn, gun) Then b(36) = 1
            Marshal.Copy(b, 0, resultAddr + 64 * n, 64)
            n += 1
        Next
        Marshal.WriteInt32(keyAddr, 16, n)
        Return 0
    End Function

    ' Copies the record numbered recNo (deleted or not) into the caller's buffer; -1 when absent.
    Public Function KJLH_CyosaDataGet(ByVal kind As Integer, ByVal file As String, ByVal recNo As String, ByVal addr As IntPtr) As Integer
        Dim recs = ReadRecs(Norm(file))
        If recs Is Nothing Or kind < 1 Or kind > 3 Then Return -1
        Dim i = FindRec(recs, Norm(recNo), RecLen(kind))
        If i < 0 Then Return -1
        Marshal.Copy(recs(i), 0, addr, RecLen(kind))
        Return 0
    End Function

    ' Work kind 1 adds the record (H_Record as numbered by the program), 3 flags it deleted, others
    ' rewrite it. The header gets errFlg and the date/time of the change; the record goes back into the
    ' caller's buffer and the insurer's counts (one kj_hokensya_cnt_tbl) into cntAddr.
    Public Function KJLH_CyosaDataRenewal(ByVal kind As Integer, ByVal sagyoKbn As Integer, ByVal errFlg As Integer, ByVal recAddr As IntPtr, ByVal cntAddr As IntPtr) As Integer
        If kind < 1 Or kind > 3 Then Return -1
        Dim r(RecLen(kind) - 1) As Byte
        Marshal.Copy(recAddr, r, 0, r.Length)
        For i = 0 To r.Length - 1
            If r(i) < &H20 Then r(i) = &H20
        Next
        SJ.GetBytes(errFlg.ToString("0")).CopyTo(r, 24)
        SJ.GetBytes(Now.ToString("yyyyMMdd")).CopyTo(r, 14)
        SJ.GetBytes(Now.ToString("HHmmss")).CopyTo(r, 27)
        If sagyoKbn = 3 Then r(35) = AscW("1"c)
        Dim l = If(User1(), Insurers()(0), New Ledger With {.Cod = Fld(r, 50, 5), .Nam = "", .Oft = -1})
        Dim sf = SurveyFile(kind, l.Cod)
        Dim recs = If(ReadRecs(sf), New List(Of Byte()))
        Dim at = FindRec(recs, Fld(r, 4, 10), r.Length)
        If at >= 0 Then
            recs(at) = r
        ElseIf sagyoKbn = 1 Then
            recs.Add(r)
        Else
            Return -1
        End If
        WriteRecs(sf, recs)
        Marshal.Copy(r, 0, recAddr, r.Length)
        PutCnt(cntAddr, l, CountIns(l))
        Return 0
    End Function

    ' Delivery file OUT_DATA\<SYS_NAME>_<era><yy>_<pref><insurer>_HS|SE|KI.txt built from survey
    ' files: kbn 0 (only) / 1 (first) start it, 2 / 3 add to it. Deleted records are left out and
    ' the rest renumbered. -1 no input file, -2 bad record size, -3 a record of another prefecture
    ' or insurer (the delivery file is then removed).
    Public Function KJLH_NohinFilMake(ByVal kind As Integer, ByVal kbn As Integer, ByVal file As String) As Integer
        If kind < 1 Or kind > 3 Then Return -2
        Dim outFile = Path.Combine(DirOf("OUT_DATA"), NohinName(kind, Ini("VAL", "VAL_TODOUFUKEN_NO") & Ini("VAL", "VAL_HOKENSYA_NO")))
        Dim recs = ReadRecs(Norm(file))
        If recs Is Nothing Then Return -1
        Dim outRecs = If(kbn = 0 Or kbn = 1, Nothing, ReadRecs(outFile))
        If outRecs Is Nothing Then outRecs = New List(Of Byte())
        For Each r In recs
            If r.Length <> RecLen(kind) Then Return -2
            If Fld(r, 35, 1) = "1" Then Continue For
            If Differs(r, 1, Ini("VAL", "VAL_HOKENSYA_NO"), "") Then
                If IO.File.Exists(outFile) Then IO.File.Delete(outFile)
                Return -3
            End If
            SJ.GetBytes((outRecs.Count + 1).ToString("D10")).CopyTo(r, 4)
            outRecs.Add(r)
        Next
        WriteRecs(outFile, outRecs)
        Return 0
    End Function

    ' Submission file check: -1 missing or name not <SYS_NAME>_<era><yy>_<pref>NNN_HS|SE|KI.txt,
    ' -2 unreadable, -3 empty or a record of the wrong size (old sizes 1654 SE / 266 KI accepted).
    Public Function KJLH_CyosaDataCheck(ByVal file As String) As Integer
        Dim f = Norm(file)
        Dim m = InFile(Path.GetFileName(f))
        If Not IO.File.Exists(f) OrElse Not m.Success Then Return -1
        Dim recs As List(Of Byte())
        Try
            recs = ReadRecs(f)
        Catch
            Return -2
        End Try
        Dim kind = Array.IndexOf(Kinds, m.Groups(2).Value.ToUpper())
        Dim ok() As Integer = {RecLen(kind), If(kind = 2, 1654, If(kind = 3, 266, 462))}
        If recs.Count = 0 OrElse recs.Any(Function(r) Not ok.Contains(r.Length)) Then Return -3
        Return 0
    End Function

    ' Bulk print list OUT_DATA\[LIST]LST_CYOSAHYO_*_HF for the record_rec records listed (64-byte
    ' result entries): the survey record, and for HS/SE 10 blanks + prefecture name (10 bytes) +
    ' insurer name (30 bytes), as kj_PrintReport reads it.
    Public Function KJLH_CyosaLst(ByVal kind As Integer, ByVal keyAddr As IntPtr, ByVal listAddr As IntPtr) As Integer
        If kind < 1 Or kind > 3 Then Return -2
        Dim hkn = Txt(keyAddr + 4, 4)
        Dim l = If(User1(), Insurers()(0), Insurers().FirstOrDefault(Function(x) x.Cod = Ini("VAL", "VAL_TODOUFUKEN_NO") & hkn))
        If l Is Nothing Then l = New Ledger With {.Cod = Ini("VAL", "VAL_TODOUFUKEN_NO") & hkn, .Nam = ""}
        Dim recs = ReadRecs(SurveyFile(kind, l.Cod))
        If recs Is Nothing Then Return -1
        Dim tail = If(kind = 3, New Byte() {}, SJ.GetBytes(Space(10) & Pad(Ini("VAL", "VAL_TODOUFUKEN_NAME"), 10) & Pad(Left(l.Nam, 15), 30)))
        Dim lines As New List(Of Byte())
        For i = 0 To Marshal.ReadInt32(keyAddr, 16) - 1
            Dim at = FindRec(recs, Txt(listAddr + 64 * i, 11), RecLen(kind))
            If at >= 0 Then lines.Add(recs(at).Concat(tail).ToArray())
        Next
        WriteRecs(Path.Combine(DirOf("OUT_DATA"), Ini("LIST", "LST_CYOSAHYO_" & Kinds(kind) & "_HF")), lines)
        Return 0
    End Function

    ' ---------------- survey files and counts ----------------

    Private Function User1() As Boolean
        Return Ini("VAL", "VAL_USER_KBN") = "1"
    End Function

    Private Function NohinName(ByVal kind As Integer, ByVal prefIns As String) As String
        Return Ini("SYS", "SYS_NAME") & "_" & Ini("VAL", "VAL_NENGO_NAME") & Ini("VAL", "VAL_NENDO") & "_" & prefIns & "_" & Kinds(kind) & ".txt"
    End Function

    ' Name of a submission file of the prefecture and year: groups insurer number, HS|SE|KI.
    Private Function InFile(ByVal name As String) As Match
        Dim pre = Ini("SYS", "SYS_NAME") & "_" & Ini("VAL", "VAL_NENGO_NAME") & Ini("VAL", "VAL_NENDO") & "_" & Ini("VAL", "VAL_TODOUFUKEN_NO")
        Return Regex.Match(name, "^" & Regex.Escape(pre) & "([0-9]{3})_(HS|SE|KI)\.txt$", RegexOptions.IgnoreCase)
    End Function

    ' Insurer user: DATA\[NAME]CYOSA_DATA_*; prefecture user: the insurer's file in IN_DATA.
    Private Function SurveyFile(ByVal kind As Integer, ByVal cod As String) As String
        If User1() Then Return Path.Combine(DirOf("DATA"), Ini("NAME", "CYOSA_DATA_" & Kinds(kind)))
        Return Path.Combine(DirOf("IN_DATA"), NohinName(kind, cod))
    End Function

    ' Insurers the counts are for: the basic-settings insurer (insurer user), or the prefecture's
    ' ledger entries followed by other insurers with files in IN_DATA (prefecture user).
    Private Function Insurers() As List(Of Ledger)
        Dim pref = Ini("VAL", "VAL_TODOUFUKEN_NO")
        Dim led = If(ReadLedger(Path.Combine(DirOf("TXT_DB"), Ini("NAME", "HOKENSYA_INFO"))), New List(Of Ledger))
        If User1() Then
            Dim cod = pref & Ini("VAL", "VAL_HOKENSYA_NO")
            Dim l = led.FirstOrDefault(Function(x) x.Cod = cod)
            Dim gun As Integer
            Integer.TryParse(Ini("VAL", "VAL_HIHOKENSYA_KIBO"), gun)
            Return New List(Of Ledger) From {New Ledger With {.Cod = cod, .Nam = Ini("VAL", "VAL_HOKENSYA_NAME"), .Gun = gun, .Oft = If(l Is Nothing, -1, l.Oft)}}
        End If
        Dim res = led.Where(Function(x) x.Cod.StartsWith(pref)).ToList()
        Dim extra As New SortedSet(Of String)
        If Directory.Exists(DirOf("IN_DATA")) Then
            For Each f In Directory.GetFiles(DirOf("IN_DATA"))
                Dim m = InFile(Path.GetFileName(f))
                If m.Success AndAlso Not res.Any(Function(x) x.Cod = pref & m.Groups(1).Value) Then extra.Add(pref & m.Groups(1).Value)
            Next
        End If
        res.AddRange(extra.Select(Function(c) New Ledger With {.Cod = c, .Nam = "", .Oft = -1}))
        Return res
    End Function

    ' 18 counts in kj_hokensya_cnt_tbl order: oft; per HS: cnt, on (error/warning), off (normal),
    ' cmp_flg; SE and KI also kibo (群別 of the forms), kibo_flg (differs from the ledger); regist_cnt.
    Private Function CountIns(ByVal l As Ledger) As Integer()
        Dim v(17) As Integer
        v(0) = l.Oft
        For k = 1 To 3
            Dim recs = ReadRecs(SurveyFile(k, l.Cod))
            If recs Is Nothing Then Continue For
            Dim b = CntBase(k), len = RecLen(k)
            For Each r In recs.Where(Function(x) x.Length = len AndAlso Fld(x, 35, 1) <> "1")
                v(b) += 1
                v(b + If(Fld(r, 24, 1) = "1" Or Fld(r, 24, 1) = "2", 1, 2)) += 1
                If Differs(r, 1, l.Cod.Substring(2), "") Then v(b + 3) = 1
                If k > 1 Then
                    If v(b + 4) = 0 Then Integer.TryParse(Fld(r, GunPos(k), 1), v(b + 4))
                    If l.Gun > 0 AndAlso Fld(r, GunPos(k), 1) <> CStr(l.Gun) Then v(b + 5) = 1
                End If
            Next
            v(17) += v(b)
        Next
        Return v
    End Function

    Private Sub PutCnt(ByVal addr As IntPtr, ByVal l As Ledger, ByVal v() As Integer)
        Dim b(123) As Byte
        Put(b, 0, Encoding.UTF8, l.Cod, 5)
        Put(b, 6, Encoding.UTF8, l.Nam, 45)   ' Char fields: Mono marshals them as UTF-8
        Buffer.BlockCopy(v, 0, b, 52, 72)
        Marshal.Copy(b, 0, addr, 124)
    End Sub

    ' Prefecture / insurer (and for SE, KI the 群別) of the record differ from the settings.
    Private Function Differs(ByVal r() As Byte, ByVal kind As Integer, ByVal hkn As String, ByVal gun As String) As Boolean
        If Fld(r, 50, 2) <> Ini("VAL", "VAL_TODOUFUKEN_NO") OrElse Fld(r, 52, 3) <> hkn Then Return True
        Return kind > 1 AndAlso gun <> "" AndAlso Fld(r, GunPos(kind), 1) <> gun
    End Function

    Private Function ExpectedGun(ByVal hkn As String) As String
        Dim l = Insurers().FirstOrDefault(Function(x) x.Cod = Ini("VAL", "VAL_TODOUFUKEN_NO") & hkn)
        Return If(l Is Nothing OrElse l.Gun = 0, "", CStr(l.Gun))
    End Function

    Private Function FindRec(ByVal recs As List(Of Byte()), ByVal recNo As String, ByVal len As Integer) As Integer
        Dim no = Val(recNo)
        Return recs.FindIndex(Function(r) r.Length = len AndAlso IsNumeric(Fld(r, 4, 10)) AndAlso Val(Fld(r, 4, 10)) = no)
    End Function

    ' ---------------- files, INI, bytes ----------------

    ' Lines of the file as bytes (CR/LF removed, empty lines skipped); Nothing when it is missing.
    Private Function ReadRecs(ByVal file As String) As List(Of Byte())
        If Not IO.File.Exists(file) Then Return Nothing
        Dim all = IO.File.ReadAllBytes(file), res As New List(Of Byte()), s = 0
        For i = 0 To all.Length
            If i = all.Length OrElse all(i) = 10 Then
                Dim e = If(i > s AndAlso all(i - 1) = 13, i - 1, i)
                Dim r(e - s - 1) As Byte
                Array.Copy(all, s, r, 0, e - s)
                If e > s Then res.Add(r)
                s = i + 1
            End If
        Next
        Return res
    End Function

    Private Sub WriteRecs(ByVal file As String, ByVal recs As List(Of Byte()))
        Using fs As New FileStream(file, FileMode.Create)
            For Each r In recs
                fs.Write(r, 0, r.Length)
                fs.Write({13, 10}, 0, 2)
            Next
        End Using
    End Sub

    Private Function ReadLedger(ByVal file As String) As List(Of Ledger)
        If Not IO.File.Exists(file) Then Return Nothing
        Dim res As New List(Of Ledger)
        For Each line In IO.File.ReadAllLines(file, SJ).Where(Function(x) x.Trim() <> "")
            Dim f = line.Split(","c).Select(Function(x) x.Trim()).Concat({"0", "0", "0", "0", "0"}).ToArray()
            res.Add(New Ledger With {.Cod = f(0), .Nam = f(1), .Gun = CInt(Val(f(2))), .Hs = CInt(Val(f(3))), .Se = CInt(Val(f(4))), .Ki = CInt(Val(f(5))), .Oft = res.Count})
        Next
        Return res
    End Function

    Private iniVals As Dictionary(Of String, String), iniStamp As String

    ' Value from BIN\KJ_HF.ini (the current directory), re-read when the file changes; "NOT FOUND"
    ' reads as "".
    Private Function Ini(ByVal sec As String, ByVal key As String) As String
        Dim f = Path.Combine(Environment.CurrentDirectory, "KJ_HF.ini")
        Dim stamp = f & IO.File.GetLastWriteTimeUtc(f).Ticks & "|" & New FileInfo(f).Length
        If stamp <> iniStamp Then
            iniVals = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim cur = ""
            For Each line In IO.File.ReadAllLines(f, SJ).Select(Function(x) x.Trim())
                If line.StartsWith("[") Then
                    cur = line
                ElseIf line.Contains("=") Then
                    iniVals(cur & line.Split("="c)(0).Trim()) = line.Substring(line.IndexOf("="c) + 1).Trim()
                End If
            Next
            iniStamp = stamp
        End If
        Dim v = ""
        iniVals.TryGetValue("[" & sec & "]" & key, v)
        Return If(v = "NOT FOUND", "", v)
    End Function

    Private Function DirOf(ByVal key As String) As String
        Return Norm(Directory.GetParent(Environment.CurrentDirectory).FullName & Ini("DIR", key))
    End Function

    Private Function Norm(ByVal s As String) As String
        Return s.Replace(ChrW(0), "").Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Private Function Fld(ByVal r() As Byte, ByVal off As Integer, ByVal len As Integer) As String
        Return SJ.GetString(r, off, Math.Min(len, Math.Max(0, r.Length - off)))
    End Function

    ' NUL-terminated text at an address (at most max bytes), trimmed.
    Private Function Txt(ByVal p As IntPtr, ByVal max As Integer) As String
        Dim b(max - 1) As Byte
        Marshal.Copy(p, b, 0, max)
        Dim n = Array.IndexOf(b, CByte(0))
        Return Encoding.UTF8.GetString(b, 0, If(n < 0, max, n)).Trim()
    End Function

    ' Text into b at off, at most max bytes in enc, cut on a character boundary.
    Private Sub Put(ByVal b() As Byte, ByVal off As Integer, ByVal enc As Encoding, ByVal s As String, ByVal max As Integer)
        s = If(s, "")
        While enc.GetByteCount(s) > max
            s = s.Substring(0, s.Length - 1)
        End While
        enc.GetBytes(s).CopyTo(b, off)
    End Sub

    ' Text padded with blanks (or cut) to exactly n CP932 bytes.
    Private Function Pad(ByVal s As String, ByVal n As Integer) As String
        Dim b(n - 1) As Byte
        For i = 0 To n - 1 : b(i) = 32 : Next
        Put(b, 0, SJ, s, n)
        Return SJ.GetString(b)
    End Function
End Module
