Imports FarPoint.Win.Spread

''' <summary>Entering new survey forms: 処理メニュー → form type → 調査票登録 → 新規 → the entry screen → 登録.</summary>
Public Class EntryTests
    <Fact>
    Public Sub InsurerFormIsSavedWithItsValuesAndCounted()
        Reset()
        Dialogs.Drive(Of frmHokenshaHyo)(Sub(f)
                                             Type(f.ssHokensha_1, 0, 1, "120")   ' 0～4歳 一般
                                             Type(f.ssHokensha_1, 1, 2, "35")    ' 5～9歳 退職
                                             Type(f.ssHokensha_2, 0, 0, "4567")  ' 所得 一般
                                             SaveForm(f)                          ' closes the screen
                                         End Sub)
        Run(0, 0)
        Dim r = SavedRecord("HS", 0)
        Assert.Equal(462, r.Length)
        Assert.Equal("0100101", r.Substring(50, 7))                       ' H_01-H_03 from the settings
        Assert.Equal(("    120", "     35"), (r.Substring(197, 7), r.Substring(316, 7)))  ' I_01, T_02
        Assert.Equal(("    120", "     35"), (r.Substring(57, 7), r.Substring(64, 7)))    ' K_01, K_02 (計)
        Assert.Equal("        4567", r.Substring(414, 12))                ' H_04
        Dim m = Run(0, -1)
        Assert.Equal(1, m.Count)
        Assert.False(m.CanAdd)                                           ' one insurer form only
        Assert.Equal("", m.Cut)
    End Sub

    <Fact>
    Public Sub TwoHouseholdFormsAreSavedInTurnAndCounted()
        Reset("VAL.VAL_NOHIN_DATE_HOSHLD=2026/12/01")
        File.WriteAllText(Path.Combine(Root, "OUT_DATA", "KJ_R08_01001_SE.txt"), "")
        Dialogs.Drive(Of frmSetai)(Sub(f)
                                       SeForm(f, "123", "1 課税", "12345") : SaveForm(f)
                                       SeForm(f, "124", "2 非課税", "777") : SaveForm(f)
                                       Dialogs.Answer(DialogResult.No)          ' the emptied screen counts as changed
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        Assert.Equal(2, Run(1, 0).Count)
        For Each i In {0, 1}
            Dim r = SavedRecord("SE", i)
            Assert.Equal(1855, r.Length)
            Assert.Equal("01001  100012" & (3 + i) & "2" & (1 + i) & "13", r.Substring(50, 18))  ' A_01-A_09 (A_04 群別 1)
            Assert.Equal({"      12345", "        777"}(i), r.Substring(109, 11))       ' B_01
            Assert.Equal("00101345062", r.Substring(984, 11))              ' 世帯主: 一般, 男, 昭和45年6月, 所得なし
            Assert.Equal("01112402112", r.Substring(1051, 11))             ' 配偶者: 一般, 女, 平成2年11月
        Next
        Assert.False(File.Exists(Path.Combine(Root, "OUT_DATA", "KJ_R08_01001_SE.txt")))  ' delivery file invalidated
        Assert.Equal("―", GetIni("VAL", "VAL_NOHIN_DATE_HOSHLD"))
    End Sub

    <Fact>
    Public Sub TwoUnionMemberFormsAreSavedInTurnAndCounted()
        Reset()
        Dialogs.Drive(Of frmKumiHyo)(Sub(f)
                                         KiForm(f, "12", "1000") : SaveForm(f)
                                         KiForm(f, "13", "2000") : SaveForm(f)
                                         f.cmdCancel.PerformClick()
                                     End Sub)
        Assert.Equal(2, Run(2, 0).Count)
        For Each i In {0, 1}
            Dim r = SavedRecord("KI", i)
            Assert.Equal(287, r.Length)
            Assert.Equal("0100110001" & (2 + i), r.Substring(50, 11))            ' K_01-K_04
            Assert.Equal({"        1000", "        2000"}(i), r.Substring(61, 12))  ' K_11
            Assert.Equal("      345", r.Substring(184, 9))                      ' K_43
            Assert.Equal("01350041" & "1240307", r.Substring(195, 15))         ' 本人 (男, 昭和50年4月, 国保), 配偶者
        Next
    End Sub

    <Fact>
    Public Sub SaveWithoutExtractionNumberIsRefused()
        Reset()
        Dialogs.Drive(Of frmSetai)(Sub(f)
                                       SeForm(f, "", "1 課税", "100") : SaveForm(f)
                                       Dialogs.Answer(DialogResult.No)
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        Run(1, 0)
        Dialogs.Drive(Of frmKumiHyo)(Sub(f)
                                         KiForm(f, "", "1000") : SaveForm(f)
                                         Dialogs.Answer(DialogResult.No)
                                         f.cmdCancel.PerformClick()
                                     End Sub)
        Run(2, 0)
        Assert.Equal(2, Dialogs.Shown.Where(Function(t) t = "抽出番号を入力して下さい。").Count())
        Assert.DoesNotContain("登録しますか？", Dialogs.Shown)
        Assert.Empty(Directory.GetFiles(Path.Combine(Root, "DATA")))
    End Sub

    <Fact>
    Public Sub BackWithUnsavedInputOffersToSave()
        Reset()
        Dialogs.Drive(Of frmKumiHyo)(Sub(f)
                                         KiForm(f, "12", "1000")
                                         Dialogs.Answer(DialogResult.Yes)
                                         f.cmdCancel.PerformClick()
                                     End Sub)
        Assert.Equal(1, Run(2, 0).Count)
        Assert.Equal({"変更箇所があります。" & vbCrLf & "｢登録｣処理を行いますか？"}, Dialogs.Shown)
        Assert.Equal("0100110001" & "2", SavedRecord("KI", 0).Substring(50, 11))
    End Sub
End Class

''' <summary>What the entry and search tests share: a job run from the start, typing into grids, the survey file.</summary>
Friend Module EntryJobs
    ''' <summary>
    ''' Runs a job from the start as the user does: the basic settings screen, 処理メニュー, the form type (0 保険者票,
    ''' 1 世帯票, 2 組合員票), 調査票登録 and a work (0 新規, 1 修正, 2 削除, -1 none); what the user does on the screens
    ''' that then open is queued beforehand with Dialogs.Drive. Returns the menu's form count for the type
    ''' afterwards, whether 新規 was on and the 作業区分 buttons not shown whole.
    ''' </summary>
    Function Run(type As Integer, work As Integer) As (Count As Integer, CanAdd As Boolean, Cut As String)
        Dim res As (Count As Integer, CanAdd As Boolean, Cut As String)
        Dialogs.Drive(Of frmMenu)(Sub(m)
                                      m.optList(type).Checked = True
                                      m.cmdMenu(0).PerformClick()
                                      res.Count = CInt(m.lblCnt(type * 2).Text) + CInt(m.lblCnt(type * 2 + 1).Text)
                                      m.cmdCancel.PerformClick()
                                  End Sub)
        Dialogs.Drive(Of frmSagyoKbn)(Sub(s)
                                          If work >= 0 Then s.cmdSagyo(work).PerformClick()
                                          res.CanAdd = s.cmdSagyo(0).Enabled
                                          res.Cut = NotWhole(s.Controls.Cast(Of Control).ToArray())
                                          s.cmdCancel.PerformClick()
                                      End Sub)
        Using c As New frmConfig
            c.Show() : Pump()
            c.cmdMenu.PerformClick()
        End Using
        Return res
    End Function

    ''' <summary>Types into a cell as a user does: the cell made active, its editor given the text (or list item), Tab.</summary>
    Sub Type(s As FpSpread, r As Integer, c As Integer, text As String)
        s.Focus()
        s.ActiveSheet.SetActiveCell(r, c)
        s.EditMode = True
        s.EditingControl.Text = text
        Key(s.EditingControl, Keys.Tab)
    End Sub

    Sub Key(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>A click on the open editor of the active cell, then the text typed into it key by key.</summary>
    Sub ClickAndType(s As FpSpread, text As String)
        Dim ed = s.EditingControl, e As New MouseEventArgs(MouseButtons.Left, 1, ed.Width - 2, ed.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ed, {e})
        Next
        For Each ch In text ' WM_CHAR
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ed, {Message.Create(ed.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>The records of the survey file DATA\KJ_R08_01001_{kind}.txt, one a line.</summary>
    Function Recs(kind As String) As String()
        Return ReadCP932("DATA\KJ_R08_01001_" & kind & ".txt").Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Function SavedRecord(kind As String, i As Integer) As String
        Return Recs(kind)(i)
    End Function

    ''' <summary>A household form: 抽出番号, 住民税, 医療 (1) and two members (世帯主, 配偶者).</summary>
    Sub SeForm(f As frmSetai, cyu As String, kazei As String, b01 As String)
        Type(f.ssSetai_1, 0, 2, cyu)
        For Each c In {(3, "2 擬制世帯主でない"), (4, kazei), (5, "1 軽減なし"), (8, "3 被用者")}
            Type(f.ssSetai_1, 0, c.Item1, c.Item2)
        Next
        Type(f.ssSetai_2, 0, 0, b01)
        Dim members = {({"1 一般被保険者", "0 世帯主", "1 男", "3 昭和", "45", "6"}), ({"1 一般被保険者", "1 配偶者", "2 女", "4 平成", "2", "11"})}
        For r = 0 To 1
            For c = 0 To 5
                Type(f.ssSetai_5, r, c + 2, members(r)(c))
            Next
            Type(f.ssSetai_5, r, 9, "2 所得なし")
        Next
    End Sub

    ''' <summary>A union-member form: 抽出番号 (K04), K11, K43 and two members (本人, 配偶者), whose rows are gone
    ''' through from 本人's 続柄 with Tab, each list opened to pick its item (Nothing: a cell passed over).</summary>
    Sub KiForm(f As frmKumiHyo, cyu As String, k11 As String)
        Type(f.ssKumi_0, 0, 3, cyu)
        Type(f.ssKumi_1, 0, 0, k11)
        Type(f.ssKumi_4, 0, 2, "345")
        ClickCell(f.ssKumi_5, 0, 2)
        For Each v In {"0 組合員本人", "1 男", "3 昭和", "50", "4", Nothing, "1 被保険者である", Nothing, Nothing, "1 配偶者", "2 女", "4 平成", "3", "7"}
            Dim ed = f.ssKumi_5.EditingControl
            If TypeOf ed Is FarPoint.Win.FpCombo Then DirectCast(ed, FarPoint.Win.FpCombo).DroppedDown = True
            If v IsNot Nothing Then ed.Text = v
            Key(If(ed, f.ssKumi_5), Keys.Tab)
        Next
    End Sub

    ''' <summary>エラーチェック (登録 stays off until it ran), then 登録 answered Yes.</summary>
    Sub SaveForm(f As Form)
        CType(f.Controls.Find("cmdChk", True)(0), Button).PerformClick()
        Dialogs.Answer(DialogResult.Yes)
        CType(f.Controls.Find("cmdSave", True)(0), Button).PerformClick()
    End Sub
End Module
