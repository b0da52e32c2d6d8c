Imports System.Runtime.InteropServices
Imports kj_HokensyaMenu_v20.kj_HFVariable_v08

''' <summary>Creating the delivery file (提出用調査票ﾌｧｲﾙ作成): start screen → menu → frmNohinList.</summary>
Public Class NohinTests
    Shared ReadOnly Today As String = Date.Today.ToString("yyyy/MM/dd")

    ''' <summary>The records of a file (a path under the data tree).</summary>
    Shared Function Lines(rel As String) As String()
        Return File.ReadAllLines(Path.Combine(Root, rel), Text.Encoding.GetEncoding(932))
    End Function

    ''' <summary>What a delivery file should hold: the records not flagged deleted, numbered from 1.</summary>
    Shared Function Renumbered(ParamArray files()() As String) As String()
        Return files.SelectMany(Function(x) x).Where(Function(r) r(35) <> "1"c).Select(Function(r, i) r.Substring(0, 4) & (i + 1).ToString("D10") & r.Substring(14)).ToArray()
    End Function

    <Fact>
    Public Sub DeliveryFileFromTheSurveyFileLeavesDeletedFormsOut()
        Reset()
        Dim menu = Survey.OpenMenu()
        For Each k In {1, 2, 3}
            Survey.Add(k, 1, "", True) : Survey.Add(k, 2, "") : If k > 1 Then Survey.Add(k, 3, "")
            menu.optList(k - 1).Checked = True : Pump()
            Dim f As New frmNohinList
            f.Show() : Pump()
            Survey.PickNext(Path.Combine(Root, "IN_DATA"))
            f.cmdFileSelect.PerformClick() : Pump()
            Dim name = "KJ_R08_01001_" & Survey.Kinds(k) & ".txt", orig = Lines("DATA\" & name)
            Assert.Equal(Path.Combine(Root, "IN_DATA") & "\" & name, f.lblFileName.Text)
            Dialogs.Shown.Clear()
            Dialogs.Answer(DialogResult.Yes)
            f.cmdNohin.PerformClick() : Pump()
            Assert.Equal(2, Dialogs.Shown.Count)
            Assert.Contains("保存調査票枚数 = " & If(k = 1, 1, 2) & "枚", Dialogs.Shown.Last())
            Assert.True(f.IsDisposed)
            Dim made = Lines("OUT_DATA\" & name)
            Assert.Equal(Renumbered(orig), made)
            Assert.Equal(made, Lines("IN_DATA\" & name))
            Assert.Equal(made, Lines("DATA\" & name))
            Assert.Equal(Today, GetIni("VAL", {"", "VAL_NOHIN_DATE_INSUR", "VAL_NOHIN_DATE_HOSHLD", "VAL_NOHIN_DATE_ASSOC"}(k)))
        Next
        menu.Close()
        menu = Survey.OpenMenu()
        Assert.Equal(New String() {Today, Today, Today}, {0, 1, 2}.Select(Function(i) CStr(menu.lblMakeDate(i).Text)).ToArray())
        Survey.Quit(menu)
    End Sub

    <Fact>
    Public Sub DeliveryFileMergesTheAddedSurveyFiles()
        Reset()
        Dim menu = Survey.OpenMenu(), other = Path.Combine(Root, "IN_DATA", "PC2")
        Directory.CreateDirectory(other)
        For Each k In {2, 3}
            Dim name = "KJ_R08_01001_" & Survey.Kinds(k) & ".txt"
            Survey.Add(k, 1, "") : Survey.Add(k, 2, "", True) : Survey.Add(k, 3, "")
            File.Move(Path.Combine(Root, "DATA", name), Path.Combine(other, name))
            File.Copy(Path.Combine(other, name), Path.Combine(other, "COPY.txt"), True)
            Survey.Add(k, 1, "")
            menu.optList(k - 1).Checked = True : Pump()
            Dim f As New frmNohinList
            f.Show() : Pump()
            For Each x In {name, "COPY.txt"}
                Survey.PickNext(Path.Combine(other, x))
                f.cmdInsert.PerformClick() : Pump()
            Next
            Assert.Equal("5", f.lblCnt.Text)
            ClickCell(f.ssFile, 2, 0) : Pump()
            f.cmdDel.PerformClick() : Pump()
            Assert.Equal("3", f.lblCnt.Text)
            Survey.PickNext(Path.Combine(Root, "IN_DATA"))
            f.cmdFileSelect.PerformClick() : Pump()
            Dim orig = Renumbered(Lines("DATA\" & name), Lines("IN_DATA\PC2\" & name))
            Dialogs.Answer(DialogResult.Yes)
            f.cmdNohin.PerformClick() : Pump()
            Assert.Contains("保存調査票枚数 = 3枚", Dialogs.Shown.Last())
            Assert.Equal(orig, Lines("OUT_DATA\" & name))
            Assert.Equal(orig, Lines("IN_DATA\" & name))
        Next
        Survey.Quit(menu)
    End Sub

    <Fact>
    Public Sub SurveyFileOfAnotherInsurerIsRefused()
        Reset()
        Dim menu = Survey.OpenMenu(), name = "KJ_R08_01001_SE.txt"
        Survey.Add(2, 1, "A_02=002")
        File.Move(Path.Combine(Root, "DATA", name), Path.Combine(Root, "IN_DATA", "OTHER.txt"))
        Survey.Add(2, 1, "")
        File.Copy(Path.Combine(Root, "DATA", name), Path.Combine(Root, "IN_DATA", "MINE.txt"))
        menu.optList(1).Checked = True : Pump()
        Dim f As New frmNohinList
        f.Show() : Pump()
        Survey.PickNext(Path.Combine(Root, "IN_DATA", "OTHER.txt"))
        f.cmdInsert.PerformClick() : Pump()
        Assert.True(f.lblWarning.Visible)
        Assert.Equal("※青文字 = 都道府県又は保険者又は群別が基本情報と一致していません", f.lblWarning.Text)
        Assert.False(f.cmdNohin.Enabled)
        ' A file that is no survey file is refused; the listed file's warning stays.
        File.WriteAllText(Path.Combine(Root, "IN_DATA", "NOTE.txt"), "x")
        Survey.PickNext(Path.Combine(Root, "IN_DATA", "NOTE.txt"))
        f.cmdInsert.PerformClick() : Pump()
        Assert.True(f.lblWarning.Visible)
        ClickCell(f.ssFile, 1, 0) : Pump()
        f.cmdDel.PerformClick() : Pump()
        Assert.True(f.cmdNohin.Enabled)
        ' A listed file that has become another insurer's by the time of 作成 is refused by the delivery-file maker.
        Survey.PickNext(Path.Combine(Root, "IN_DATA", "MINE.txt"))
        f.cmdInsert.PerformClick() : Pump()
        File.Copy(Path.Combine(Root, "IN_DATA", "OTHER.txt"), Path.Combine(Root, "IN_DATA", "MINE.txt"), True)
        Survey.PickNext(Path.Combine(Root, "IN_DATA"))
        f.cmdFileSelect.PerformClick() : Pump()
        Dialogs.Answer(DialogResult.Yes)
        f.cmdNohin.PerformClick() : Pump()
        Assert.StartsWith("基本設定と異なる都道府県･保険者が含まれる為、", Dialogs.Shown.Last())
        Assert.False(File.Exists(Path.Combine(Root, "OUT_DATA", name)))
        Assert.Equal("―", GetIni("VAL", "VAL_NOHIN_DATE_HOSHLD"))
        f.Close() : Survey.Quit(menu)
    End Sub
End Class

''' <summary>Survey forms saved as the entry screens save them, and the user's steps the tests share.</summary>
Friend Module Survey
    Public ReadOnly Kinds() As String = {"", "HS", "SE", "KI"}

    ''' <summary>A record structure with every field blank, then the "FIELD=value" pairs of fields set.</summary>
    Function Rec(Of T)(fields As String) As T
        Dim o As ValueType = CType(Activator.CreateInstance(GetType(T)), ValueType) ' not Object: VB would copy the boxed record
        Dim v As New Dictionary(Of String, String)
        For Each p In fields.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            v(p.Split("="c)(0)) = p.Split("="c)(1)
        Next
        For Each f In GetType(T).GetFields()
            Dim size = f.GetCustomAttributes(GetType(MarshalAsAttribute), False).Cast(Of MarshalAsAttribute)().First().SizeConst
            f.SetValue(o, If(v.ContainsKey(f.Name), v(f.Name), "").PadRight(size).ToCharArray())
        Next
        Return CType(CObj(o), T)
    End Function

    ''' <summary>Saves a new form of kind 1 (HS), 2 (SE), 3 (KI) numbered no into DATA's survey file through
    ''' kj_KJLH_CyosaDataRenewal as the entry screens do (and flags it deleted as their 削除 does, when asked): a form
    ''' of insurer 01 001 the checks find clean, with the details fields changed as given. ppl: the persons instead
    ''' (SE: household members; KI: the member, then family); head: the header's fields instead.</summary>
    Sub Add(kind As Integer, no As Integer, details As String, Optional deleted As Boolean = False, Optional ppl() As String = Nothing, Optional head As String = Nothing)
        kj_header_rec = Rec(Of header_rec)("H_Year=2026 H_Record=" & no.ToString("D10") & " H_Chosa_knd=" & kind & " H_Make_kbn=2 H_Err_Flg=0 " &
            If(head, If(kind = 2, "A_22=01 A_23=850000", "")))
        Select Case kind
            Case 1
                kj_hs_details_rec = Rec(Of hs_details_format)("H_01=01 H_02=001 H_03=01 " & details)
            Case 2
                kj_se_details_rec = Rec(Of se_details_format)("A_01=01 A_02=001 A_03=01 A_04=1 A_05=" & no.ToString("D6") &
                    " A_06=2 A_07=1 A_08=1 A_09=3 A_20=1 A_21=1 D_00=01 B_03=1 B_43=1 E_03=1 E_43=1 B_01=100000 B_05=100000 B_09=100000" &
                    " B_41=100000 B_45=100000 B_49=100000 E_01=50000 E_05=50000 E_09=50000 E_41=50000 E_45=50000 E_49=50000 " & details)
                ppl = If(ppl, {"SETAI_REC_NO=01 D_02=1 D_03=0 D_04=1 D_05=33001 D_06=1 D_07=04 D_08=1000000 D_15=330000 D_16=670000"})
                kj_se_private_rec = Enumerable.Range(0, 13).Select(Function(i) Rec(Of se_private_format)(If(i < ppl.Length, ppl(i), ""))).ToArray()
            Case 3
                kj_ki_details_rec = Rec(Of ki_details_format)("K_01=01 K_02=001 K_03=1 K_04=" & no.ToString("D5") & " K_50=01 " & details)
                ppl = If(ppl, {"K_51=0 K_52=1 K_53=35001 K_54=1"})
                kj_ki_private_rec = Rec(Of ki_private_format)(ppl(0))
                kj_ki_private_rec2 = Enumerable.Range(1, 12).Select(Function(i) Rec(Of ki_private_format2)(If(i < ppl.Length, ppl(i), ""))).ToArray()
        End Select
        For Each kbn In If(deleted, {1, 3}, {1})
            kj_lngSagyouKbn = kbn
            Assert.True(kj_HFCommon_v08.kj_KJLH_CyosaDataRenewal(CStr(kind), 0))
        Next
        kj_lngSagyouKbn = 0
    End Sub

    ''' <summary>The start screen (the program's main form) and the processing menu opened from it.</summary>
    Function OpenMenu() As frmMenu
        Quit(Nothing)
        Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmConfig.Show()
        Dim m As New frmMenu
        m.Show() : Pump()
        Return m
    End Function

    ''' <summary>Closes the menu and the start screen (without ending the program as its 終了 does).</summary>
    Sub Quit(menu As frmMenu)
        If menu IsNot Nothing Then menu.Close()
        Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmConfig = Nothing
    End Sub

    ''' <summary>The next frmFileSelect the program opens: a user opens the folders of target from the root and picks
    ''' the file (file mode) or stops at the folder (folder mode), then presses 決定.</summary>
    Sub PickNext(target As String)
        Dim f = Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmFileSelect
        AddHandler f.Shown, Sub()
                                Dim isFile = File.Exists(target)
                                For Each seg In If(isFile, Path.GetDirectoryName(target), target).Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                                    f.dirSelect.SelectedIndex = Enumerable.Range(0, f.dirSelect.Items.Count).Last(Function(i) CStr(f.dirSelect.Items(i)).Trim() = seg)
                                Next
                                If isFile Then f.filSelect.SelectedIndex = f.filSelect.Items.IndexOf(Path.GetFileName(target))
                                f.BeginInvoke(New Action(AddressOf f.cmdOk.PerformClick))
                            End Sub
    End Sub
End Module
