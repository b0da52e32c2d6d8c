Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Printing (kj_PrintReport, kinds 1-8) to the PDF printer from the screens that print: entry forms, bulk print,
''' registration list, attachments. Each checks the text of the PDF pages, the print log and its Notepad window.
''' </summary>
Public Class PrintTests
    Friend Shared ReadOnly PdfDir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
    Private Const PrefUser = "VAL.VAL_USER_KBN=2;VAL.VAL_HOKENSYA_NO=NOT FOUND;VAL.VAL_HOKENSYA_NAME=NOT FOUND;VAL.VAL_HOKENSYA_KBN=NOT FOUND;VAL.VAL_HIHOKENSYA_KIBO=NOT FOUND"

    ''' <summary>Runs the action; returns the pages (text) of the PDFs (count of them) the printer wrote meanwhile,
    ''' none if it wrote fewer.</summary>
    Friend Shared Function Printed(action As Action, Optional count As Integer = 1, Optional wait As Integer = 20000) As String()
        Directory.CreateDirectory(PdfDir)
        Dim before = Directory.GetFiles(PdfDir)
        action()
        Dim t = Environment.TickCount, pages As New List(Of String), done As New HashSet(Of String)
        Do While Environment.TickCount - t < wait AndAlso done.Count < count
            For Each pdf In Directory.GetFiles(PdfDir).Except(before).Except(done).OrderBy(Function(x) File.GetLastWriteTime(x)).ToList()
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = Encoding.UTF8})
                Dim text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode = 0 Then done.Add(pdf) : pages.AddRange(text.Split(ChrW(12)).Take(text.Split(ChrW(12)).Length - 1))
            Next
            Pump(200)
        Loop
        Return If(done.Count < count, {}, pages.ToArray())
    End Function

    ''' <summary>Size (points) and rotation of each page of the newest PDF, as "841x595 rot 0".</summary>
    Private Shared Function PageShapes() As String()
        Dim pdf = Directory.GetFiles(PdfDir).OrderBy(Function(x) File.GetLastWriteTime(x)).Last()
        Dim p = Process.Start(New ProcessStartInfo("pdfinfo", "-l 99 """ & pdf & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim info = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return RegularExpressions.Regex.Matches(info, "size: +(\d+)\S* x (\d+)\S*.*\n.*rot: +(\d+)").Cast(Of RegularExpressions.Match).Select(Function(m) m.Groups(1).Value & "x" & m.Groups(2).Value & " rot " & m.Groups(3).Value).ToArray()
    End Function

    ''' <summary>The print log, after checking that Notepad (a child of this process) shows it; the window is closed.</summary>
    Private Shared Function PrintLog() As String
        Dim shown = False
        For Each d In Directory.GetDirectories("/proc").Where(Function(x) Path.GetFileName(x).All(AddressOf Char.IsDigit))
            Try
                Dim stat = File.ReadAllText(d & "/stat")
                If stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1) <> CStr(Process.GetCurrentProcess().Id) Then Continue For
                If Not File.ReadAllText(d & "/cmdline").Contains("Notepad.exe") Then Continue For
                shown = shown Or File.ReadAllText(d & "/cmdline").Contains("LIST_PRINT.log")
                Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
            Catch ex As Exception
            End Try
        Next
        Assert.True(shown, "Notepad shows the print log")
        Return ReadCP932("LOG\LIST_PRINT.log")
    End Function

    ''' <summary>Start screen, then the menu of the insurer user with the form type (0 HS, 1 SE, 2 KI) chosen.</summary>
    Private Shared Sub Menu(type As Integer, Optional fresh As Boolean = True)
        If fresh Then Reset()
        Dim c As New frmConfig
        c.Show() : Pump()
        Dim m As New frmMenu
        m.Show() : Pump()
        m.optList(type).Checked = True : Pump()
    End Sub

    ''' <summary>The details of form n of the type (1 HS, 2 SE, 3 KI); Values(type, n) are among the printed values.</summary>
    Private Shared Function Details(type As Integer, n As Integer) As String
        Select Case type
            Case 1 : Return "0100101" & String.Concat(Enumerable.Range(1, 51).Select(Function(i) CStr(n * 1000 + i).PadLeft(7))) & CStr(n * 100000 + 4).PadLeft(12)
            Case 2 : Return ("01001011" & CStr(123450 + n)).PadRight(932) & "01" & "01111405121" & "01" & CStr(1500000 + n).PadLeft(10)
            Case Else : Return "010011" & CStr(12340 + n) & CStr(2500000 + n).PadLeft(12)
        End Select
    End Function
    Private Shared Function Values(type As Integer, n As Integer) As String()
        Return {({"", n & ",021", CStr(123450 + n), CStr(12340 + n)})(type), ({"", n & "00,004", "1,500,00" & n, "2,500,00" & n})(type)}
    End Function

    ''' <summary>Registers form n of the type as record no (default n) through the program's kj_KJLH_CyosaDataRenewal,
    ''' its structures read from the record text.</summary>
    Private Shared Sub AddForm(type As Integer, n As Integer, Optional no As Integer = 0)
        Dim b = Encoding.GetEncoding(932).GetBytes((("2026" & If(no = 0, n, no).ToString("D10")).PadRight(22) & type & "20" & Space(25) & Details(type, n)).PadRight({0, 462, 1855, 287}(type)))
        Dim p = Marshal.AllocHGlobal(b.Length), at = 0
        Marshal.Copy(b, 0, p, b.Length)
        Dim take = Function(t As Type)
                       at += Marshal.SizeOf(t)
                       Return Marshal.PtrToStructure(p + at - Marshal.SizeOf(t), t)
                   End Function
        ReDim kj_HFVariable_v08.kj_se_private_rec(12), kj_HFVariable_v08.kj_ki_private_rec2(11)
        kj_HFVariable_v08.kj_header_rec = take(GetType(kj_HFVariable_v08.header_rec))
        If type = 1 Then kj_HFVariable_v08.kj_hs_details_rec = take(GetType(kj_HFVariable_v08.hs_details_format))
        If type = 2 Then
            kj_HFVariable_v08.kj_se_details_rec = take(GetType(kj_HFVariable_v08.se_details_format))
            For i = 0 To 12 : kj_HFVariable_v08.kj_se_private_rec(i) = take(GetType(kj_HFVariable_v08.se_private_format)) : Next
        ElseIf type = 3 Then
            kj_HFVariable_v08.kj_ki_details_rec = take(GetType(kj_HFVariable_v08.ki_details_format))
            kj_HFVariable_v08.kj_ki_private_rec = take(GetType(kj_HFVariable_v08.ki_private_format))
            For i = 0 To 11 : kj_HFVariable_v08.kj_ki_private_rec2(i) = take(GetType(kj_HFVariable_v08.ki_private_format2)) : Next
        End If
        Marshal.FreeHGlobal(p)
        kj_HFVariable_v08.kj_lngSagyouKbn = 1
        Assert.True(kj_HFCommon_v08.kj_KJLH_CyosaDataRenewal(CStr(type), 0))
    End Sub

    ''' <summary>Types the text into the cell as a user does, through the grid's editor.</summary>
    Private Shared Sub TypeIn(ss As FarPoint.Win.Spread.FpSpread, r As Integer, c As Integer, text As String)
        ss.ActiveSheet.SetActiveCell(r, c)
        ss.EditMode = True
        ss.EditingControl.Text = text
        ss.EditMode = False
    End Sub

    ''' <summary>印刷 in the entry form prints the form on screen (kinds 1-3), the insurer form under its screen's headings.</summary>
    <Theory, InlineData(1), InlineData(2), InlineData(3)>
    Public Sub EntryFormPrintsTheFormOnScreen(type As Integer)
        Menu(type - 1)
        kj_HFVariable_v08.kj_lngSagyouKbn = 1
        Dim f As Form
        Select Case type
            Case 1
                Dim hs As New frmHokenshaHyo : f = hs : f.Show() : Pump()
                TypeIn(hs.ssHokensha_1, 0, 1, "1021") : TypeIn(hs.ssHokensha_2, 0, 0, "100004")
            Case 2
                Dim se As New frmSetai : f = se : f.Show() : Pump()
                TypeIn(se.ssSetai_1, 0, 2, "123451") : TypeIn(se.ssSetai_5, 0, 11, "1500001")
            Case Else
                Dim ki As New frmKumiHyo : f = ki : f.Show() : Pump()
                TypeIn(ki.ssKumi_0, 0, 3, "12341") : TypeIn(ki.ssKumi_1, 0, 0, "2500001")
        End Select
        Dim pages = Printed(Sub() CType(CallByName(f, "cmdPrint", CallType.Get), Button).PerformClick())
        Assert.Single(pages)
        Assert.All(Values(type, 1).Concat(If(type = 3, {"令和 08 年度"}, {"北海道", "札幌市", "令和 08 年度"})), Sub(v) Assert.Contains(v, pages(0)))
        If type = 1 Then
            Assert.All({"年齢階級別被保険者等数", "一般被保険者数", "退職被保険者等数", "（別掲）後期高齢被保険者で", "所得（旧ただし書き方式による課税標準額）の状況", "退職被保険者等分", "（再掲）介護保険"}, Sub(v) Assert.Contains(v, pages(0)))
            Assert.Matches("０歳 ～\s+４歳 +1,021 +1,021", pages(0))
        End If
        ' The income year before 令和 08 is 令和 07, on both forms that print it.
        If type = 1 Then Assert.Matches("令 +和 +07 +年", pages(0))
        If type = 2 Then Assert.Matches("課税所得の状況（ *令和 +07 *年", pages(0))
        Assert.Contains("印刷枚数 : 1枚", PrintLog())
        f.Close()
    End Sub

    ''' <summary>frmSelect in mode 5 prints the listed forms, one page each in screen order and in the layout's orientation (kinds 1-3).</summary>
    <Theory, InlineData(1), InlineData(2), InlineData(3)>
    Public Sub BulkPrintGivesAPagePerListedForm(type As Integer)
        Reset()
        For n = 1 To 3 : AddForm(type, n) : Next
        Menu(type - 1, False)
        kj_HFVariable_v08.kj_lngSagyouKbn = 5
        Using f As New frmSelect
            f.Show() : Pump()
            Dim order = Enumerable.Range(0, 3).Select(Function(r) CInt(f.ssList.ActiveSheet.GetText(r, 0))).ToArray()
            Dim pages = Printed(Sub() f.cmdPrint.PerformClick())
            Assert.Equal(3, pages.Length)
            Assert.Equal(Enumerable.Repeat(If(type = 2, "841x595 rot 0", "595x841 rot 0"), 3), PageShapes())
            For i = 0 To 2
                Assert.All(Values(type, order(i)), Sub(v) Assert.Contains(v, pages(i)))
            Next
        End Using
        Dim log = PrintLog()
        Assert.Contains("印刷枚数 : 3枚", log)
        Assert.Contains("正常終了", log)
    End Sub

    ''' <summary>Cancelling the print dialog prints nothing and the print log says the user stopped it.</summary>
    <Fact>
    Public Sub CancellingThePrintDialogPrintsNothing()
        Menu(1)
        Using f As New frmAppendSe
            f.Show() : Pump()
            Dialogs.Answer(DialogResult.Cancel)
            Assert.Empty(Printed(Sub() f.cmdPrint.PerformClick(), 4000))
        End Using
        Assert.Contains("Print", Dialogs.Shown)
        Assert.Contains("印刷中断 : ユーザーによって印刷処理が中断されました", PrintLog())
    End Sub

    ''' <summary>frmList lists the registered forms, sorts on a header click and prints the rows in that order (kinds 7, 8).</summary>
    <Theory, InlineData(2), InlineData(3)>
    Public Sub RegistrationListShowsSortsAndPrintsTheForms(type As Integer)
        Reset()
        For i = 1 To 3 : AddForm(type, {3, 1, 2}(i - 1), i) : Next
        Menu(type - 1, False)
        Using f As New frmList
            f.Show() : Pump()
            Dim rows = Function() Enumerable.Range(0, f.ssList.ActiveSheet.NonEmptyRowCount).Select(Function(r) String.Join(" ", Enumerable.Range(0, 3).Select(Function(c) f.ssList.ActiveSheet.GetText(r, c)))).ToArray()
            Assert.Equal({"0000000001 " & Values(type, 3)(0) & " 0 正常", "0000000002 " & Values(type, 1)(0) & " 0 正常", "0000000003 " & Values(type, 2)(0) & " 0 正常"}, rows())
            ClickCell(f.ssList, -1, 1)
            Dim sorted = rows()
            Assert.Equal(Enumerable.Range(1, 3).Select(Function(n) Values(type, n)(0)), sorted.Select(Function(r) r.Split(" "c)(1)))
            Dim pages = Printed(Sub() f.cmdPrint.PerformClick())
            Assert.Single(pages)
            Dim listed = pages(0).Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.Contains("0 正常")).Select(Function(l) String.Join(" ", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Skip(1))).ToArray()
            Assert.Equal(sorted, listed)
            Assert.Contains("札幌市", pages(0))
        End Using
        Assert.Contains("正常終了", PrintLog())
    End Sub

    ''' <summary>frmAppendSe shows the insurer's data and count, takes the current number and prints them under the attachment's title (kinds 5, 6).</summary>
    <Theory, InlineData(2), InlineData(3)>
    Public Sub AttachmentShowsCountsAndPrintsTheTypedNumber(type As Integer)
        Reset()
        For n = 1 To 3 : AddForm(type, n) : Next
        Menu(type - 1, False)
        Using f As New frmAppendSe
            f.Show() : Pump()
            Assert.Equal({"A", "", "3"}, Enumerable.Range(0, 3).Select(Function(c) f.ssList_2.ActiveSheet.GetText(0, c)))
            Assert.Equal("札幌市", f.ssList_1.ActiveSheet.GetText(0, 2))
            TypeIn(f.ssList_2, 0, 1, "4567")
            Dim pages = Printed(Sub() f.cmdPrint.PerformClick())
            Assert.Single(pages)
            Assert.Matches("A +4,567 +3", pages(0))
            Assert.Contains("国民健康保険実態調査添付書（" & If(type = 2, "世帯", "組合員") & "調査用）", pages(0))
            Assert.Matches("01 北海道 +001 +札幌市", pages(0))
        End Using
        Assert.Contains("正常終了", PrintLog())
    End Sub

    ''' <summary>frmAppendKmIdSe shows the counts of the files read in, refuses a number past its limit, prints (kind 4).</summary>
    <Fact>
    Public Sub PrefectureAttachmentChecksAndPrintsTheNumbers()
        Reset(PrefUser)
        For n = 1 To 2 : AddForm(2, n) : Next
        AddForm(3, 1)
        Dim c As New frmConfig
        c.Show() : Pump()
        Using f As New frmAppendKmIdSe
            f.Show() : Pump()
            Dim cells = Function(ss As FarPoint.Win.Spread.FpSpread, r As Integer) String.Join(",", Enumerable.Range(0, 3).Select(Function(i) ss.ActiveSheet.GetText(r, i)))
            Assert.Equal("1,1,0", cells(f.ssList_2, 0))
            Assert.Equal("1,,2", cells(f.ssList_3, 0))
            Assert.Equal("1,,1", cells(f.ssList_4, 0))
            Assert.Equal("0,,0", cells(f.ssList_3, 1))
            For i = 0 To 2 : TypeIn(f.ssList_1, 0, i, {"35", "30", "5"}(i)) : Next
            TypeIn(f.ssList_3, 0, 1, "150")
            TypeIn(f.ssList_4, 0, 1, "60")
            f.cmdPrint.PerformClick()
            Assert.StartsWith("入力した現在世帯数又は現在組合員数について", Dialogs.Shown.Last())
            Assert.False(File.Exists(Path.Combine(Root, "OUT_DATA", "LST_TENPU_KEN.txt")))
            TypeIn(f.ssList_3, 0, 1, "149")
            Dim pages = Printed(Sub() f.cmdPrint.PerformClick())
            Assert.Single(pages)
            Assert.Matches("〔 +令和 +08年度 +〕", pages(0))
            Assert.Matches("35 +30 +5", pages(0))
            Assert.Matches("A群 +1 +149 +2", pages(0))
            Assert.Matches("A群 +1 +60 +1", pages(0))
            Assert.Matches("計 +1 +149 +2", pages(0))
        End Using
        Assert.Contains("正常終了", PrintLog())
    End Sub
End Class
