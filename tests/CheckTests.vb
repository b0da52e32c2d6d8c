Imports System.Drawing
Imports System.Reflection
Imports FarPoint.Win.Spread

''' <summary>
''' ★エラーチェック★, the error list (エラーリスト表示, 全部選択, a click showing the error's item and detail text),
''' 再計算 and the ◀ ▶ history on the insurer, household and union-member screens, opened for new input as the menu
''' and 新規 open them, and for correction as 修正 opens a saved form.
''' </summary>
Public Class CheckTests
    Implements IDisposable

    ''' <summary>
    ''' Every screen here is reached through the menu project's My.Forms default instances, so
    ''' disposing one makes the next access build a fresh form.
    ''' </summary>
    Private Shared ReadOnly Forms As Global.kj_HokensyaMenu_v20.My.MyProject.MyForms = Global.kj_HokensyaMenu_v20.My.MyProject.Forms
    ''' <summary>
    ''' Background colours the cell checks compare against. FromOle reads each value in OLE BGR
    ''' order.
    ''' </summary>
    Private Shared ReadOnly Red As Color = ColorTranslator.FromOle(&H8080FF), Yellow As Color = ColorTranslator.FromOle(&H80FFFF), Twice As Color = ColorTranslator.FromOle(&HFFFF00)
    ''' <summary>
    ''' A head-of-household row that raises no error of its own, typed into row 0 of the member grid
    ''' as "column=text".
    ''' </summary>
    Private Const CleanHead As String = "2=1 一般被保険者;3=0 世帯主;4=1 男;5=3 昭和;6=50;7=04;9=1 所得あり;10=04 給与所得;11=5000000"

    ''' <summary>Start, the basic settings screen, the menu with survey kind k (0 insurer, 1 household, 2 member) and 新規.</summary>
    Private Shared Sub Menu(k As Integer)
        Reset()
        Forms.frmConfig.Show()
        Forms.frmMenu.Show() : Pump()
        ' Checking another option first makes the change to k register even when k is already
        ' checked. For example, k = 2 checks option 0 first.
        Forms.frmMenu.optList((k + 1) Mod 3).Checked = True
        Forms.frmMenu.optList(k).Checked = True : Pump()
        ' Marks new input; Correct sets 2 instead.
        kj_HFVariable_v08.kj_lngSagyouKbn = 1
    End Sub

    ''' <summary>修正 of saved record 1: read as frmSelect reads it, with the globals it sets before opening the screen.</summary>
    Private Shared Sub Correct(kind As String)
        Dim rtn As Integer
        ' Loads record "0000000001" of the kind into kj_strTargetCyosaDat, and the test stops here
        ' if the read fails.
        Assert.True(kj_HFCommon_v08.kj_KJLH_CyosaDataGet(kind, kj_HFVariable_v08.kj_strTargetCyosaDat, "0000000001", rtn))
        kj_HFVariable_v08.kj_lngSagyouKbn = 2 : kj_HFVariable_v08.kj_lngNowIdx = 0 : kj_HFVariable_v08.kj_lngMaxSeq = 99
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy because disposing a form drops it from OpenForms while the loop
        ' runs.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>Types into cells of a row ("col=text;…", a list item for list cells), each ended with Tab (the editor's OnKeyDown).</summary>
    Private Shared Sub Fill(ss As FpSpread, row As Integer, cells As String)
        For Each kv In cells.Split(";"c)
            ' The row is fixed per call, and the text before "=" picks the column.
            ss.ActiveSheet.SetActiveCell(row, CInt(kv.Split("="c)(0)))
            ss.EditMode = True
            Dim ed = ss.EditingControl, cb = TryCast(ed, ComboBox), t = kv.Split("="c)(1)
            ' A list cell needs the exact item text, e.g. "1 男". A text not in the list gives
            ' index -1 and selects nothing. An empty value, as in "0=", clears the cell.
            If cb IsNot Nothing Then cb.SelectedIndex = cb.Items.IndexOf(t) Else ed.Text = t
            ' OnKeyDown is protected, so it is reached by reflection. The Tab commits the edit as
            ' a user's Tab would.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ed, {New KeyEventArgs(Keys.Tab)})
        Next
    End Sub

    ''' <summary>The error list: "!" for an error, then the number and the message.</summary>
    Private Shared Function Listed(ss As FpSpread) As String()
        ' Rows with an empty column 1 are skipped. Warnings carry no "!", so they start with their
        ' number.
        Return Enumerable.Range(0, ss.ActiveSheet.RowCount).Where(Function(r) ss.ActiveSheet.GetText(r, 1) <> "").
            Select(Function(r) ss.ActiveSheet.GetText(r, 0) & ss.ActiveSheet.GetText(r, 1) & " " & ss.ActiveSheet.GetText(r, 2)).ToArray()
    End Function

    Private Shared Function Back(ss As FpSpread, r As Integer, c As Integer) As Color
        Return ss.ActiveSheet.Cells(r, c).BackColor
    End Function

    <Fact>
    Public Sub InsurerFormChecksStepsBackAndRecalculates()
        Menu(0)
        Dim f = Forms.frmHokenshaHyo
        f.Show() : Pump()
        ' I01 100 (K01 and K16 follow), K17 500 for a 政令指定都市, H04 100 and H07 500
        Fill(f.ssHokensha_1, 0, "1=100")
        Fill(f.ssHokensha_1, 16, "0=500")
        Fill(f.ssHokensha_2, 0, "0=100;3=500")
        f.cmdChk.PerformClick() : Pump()
        ' H047 has no "!", so it is the one warning; the other three are errors.
        Assert.Equal({"!H008 K17 はK16以下で入力してください", "!H036 H03が01～04のとき、K17～K20の合計は0にしてください",
                      "!H043 H06 はH07以上で入力してください", "H047 H06÷K16が200未満です"}, Listed(f.ssErrLst))
        ' lblErrCnt(0) counts the four listed rows. lblErrCnt(1), at 8 here, falls to 2 once a
        ' single error is clicked and returns with 全部選択.
        Assert.Equal({"4", "8", "エラー"}, {f.lblErrCnt(0).Text, f.lblErrCnt(1).Text, f.lblErrKbn.Text})
        ' K17 (grid 1, row 16) and H06 (grid 2, column 2) are each named by two listed rows and
        ' are expected in Twice. The typed I01 cell stays white.
        Assert.Equal({Red, Twice, Twice, Red, Color.White}, {Back(f.ssHokensha_0, 0, 2), Back(f.ssHokensha_1, 16, 0), Back(f.ssHokensha_2, 0, 2), Back(f.ssHokensha_2, 0, 3), Back(f.ssHokensha_1, 0, 1)})
        ClickCell(f.ssErrLst, 1, 2) : Pump()
        ' Clicking H036 moves focus into grid 0 at row 0, column 2.
        Assert.Equal({True, 0, 2}, {f.ssHokensha_0.ContainsFocus, f.ssHokensha_0.ActiveSheet.ActiveRowIndex, f.ssHokensha_0.ActiveSheet.ActiveColumnIndex})
        ClickCell(f.ssErrLst, 2, 2) : Pump()
        ' Row 2 is H043. Its detail text is the file of the same number, and only its own cells
        ' keep a colour.
        Assert.Equal({"H06 はH07以上で入力してください", ReadCP932("ERR_MSG\H043.txt"), "2"}, {f.lblErrMsg1.Text, f.lblErrMsg2.Text, f.lblErrCnt(1).Text})
        Assert.Equal({Red, Color.White}, {Back(f.ssHokensha_2, 0, 3), Back(f.ssHokensha_0, 0, 2)})
        Assert.Equal({0, 3}, {f.ssHokensha_2.ActiveSheet.ActiveRowIndex, f.ssHokensha_2.ActiveSheet.ActiveColumnIndex})
        f.cmdErrALL.PerformClick()
        Assert.Equal({Red, "8"}, {Back(f.ssHokensha_0, 0, 2), f.lblErrCnt(1).Text})

        ' Clears K17 and sets H04 and H05 so that H06 works out as 40,000 + 20,000 = 60,000, shown
        ' as 60,000 when history 1 is brought back.
        Fill(f.ssHokensha_1, 0, "2=50")
        Fill(f.ssHokensha_1, 16, "0=")
        Fill(f.ssHokensha_2, 0, "0=40000;1=20000;3=20000")
        f.cmdChk.PerformClick() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        ' The second check of the form becomes history 1.
        Assert.Equal({"0", "正常", "1"}, {f.lblErrCnt(0).Text, f.lblErrKbn.Text, f.lblHistory.Text})
        f.cmdHistory(0).PerformClick()
        ' ◀ brings back history 0: K17 at 500 and H06 at 100.
        Assert.Equal({"0", "500", "100"}, {f.lblHistory.Text, f.ssHokensha_1.ActiveSheet.GetText(16, 0), f.ssHokensha_2.ActiveSheet.GetText(0, 2)})
        f.cmdHistory(1).PerformClick()
        Assert.Equal({"1", "", "60,000"}, {f.lblHistory.Text, f.ssHokensha_1.ActiveSheet.GetText(16, 0), f.ssHokensha_2.ActiveSheet.GetText(0, 2)})

        ' Answers the save confirmation so the form is written before Correct reads it back.
        Dialogs.Answer(DialogResult.Yes)
        f.cmdSave.PerformClick() : Pump()
        Correct("1")
        f = Forms.frmHokenshaHyo
        f.Show() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        ' I02 becomes 70 and H04 becomes 50,000 with nothing else changed, raising the three
        ' mismatch errors below.
        Fill(f.ssHokensha_1, 1, "1=70")
        Fill(f.ssHokensha_2, 0, "0=50000")
        f.cmdChk.PerformClick() : Pump()
        Assert.Equal({"!H016 I01～I15の合計とI16が一致しません", "!H021 K02 はI02＋T02と一致させてください", "!H041 H06 はH04＋H05と一致させてください"}, Listed(f.ssErrLst))
        f.cmdCal.PerformClick()
        ' Column 0 of a row is column 1 plus column 2, so K02 = 70 + 0. Row 15 holds the column
        ' totals: 100 + 70 = 170, then 50, then 220. H06 = 50,000 + 20,000 = 70,000.
        Assert.Equal({"70", "220", "170", "50", "70,000"}, {f.ssHokensha_1.ActiveSheet.GetText(1, 0), f.ssHokensha_1.ActiveSheet.GetText(15, 0),
                     f.ssHokensha_1.ActiveSheet.GetText(15, 1), f.ssHokensha_1.ActiveSheet.GetText(15, 2), f.ssHokensha_2.ActiveSheet.GetText(0, 2)})
        f.cmdChk.PerformClick() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        ' After history 99 the next check starts the history again at 0, with no error
        Dim shown = Dialogs.Shown.Count
        For i = 1 To 98 : f.cmdChk.PerformClick() : Next
        Assert.Equal("0", f.lblHistory.Text)
        Assert.Equal(shown, Dialogs.Shown.Count)
    End Sub

    <Fact>
    Public Sub HouseholdFormListsAMistakeOfEachRuleGroup()
        Menu(1)
        Dim f = Forms.frmSetai
        f.Show() : Pump()
        ' A05 with a point, A06 empty, A22 0, A21 7 without B47/E47/C47, B09 and C09 off their rows, a spouse of the head's sex
        Fill(f.ssSetai_1, 0, "2=0001.5;4=1 課税;5=1 軽減なし;6=0;7=500000;8=3 被用者;9=3 被用者;16=1 交付なし;17=7 旧被扶養者減免")
        Fill(f.ssSetai_2, 0, "0=20000;2=30000;3=25000;8=70000")
        Fill(f.ssSetai_3, 0, "0=10000;2=10000;3=5000;8=25000")
        Fill(f.ssSetai_4, 0, "0=8000;2=9000;3=3000;8=19000")
        Fill(f.ssSetai_5, 0, CleanHead)
        ' The spouse row shares the head's sex "1 男" from CleanHead.
        Fill(f.ssSetai_5, 1, "2=1 一般被保険者;3=1 配偶者;4=1 男;5=3 昭和;6=55;7=04;9=2 所得なし")
        f.cmdChk.PerformClick() : Pump()
        ' S236 and S246 are the two warnings; every other row is an error.
        Assert.Equal({"!S004 A06 は1または2を入力してください", "!S051 B09 はB05－B06－B07－B08と一致させてください（差100以内）",
                      "!S053 B49 はB45－B46－B47－B48と一致させてください（差200以内）", "!S117 C09 はC05－C06－C07－C08と一致させてください（差100未満）",
                      "!S119 C49 はC45－C46－C47－C48と一致させてください（差200未満）", "!S131-1 D04-1 続柄1の世帯員が世帯主と同じ性別です",
                      "!S203 A21が7のときB47＋E47＋C47は0より大です", "!S231 A22 は1～99で入力してください",
                      "S236 A08が1でA23が330,000＋520,000×A22を超えています", "!S239 A欄に小数点が入力されています",
                      "S246 A22 は0以外で、A08が1以外なら必須です"}, Listed(f.ssErrLst))
        Assert.Equal({"11", "42", "エラー"}, {f.lblErrCnt(0).Text, f.lblErrCnt(1).Text, f.lblErrKbn.Text})
        Assert.Equal({Red, Twice, Red, Red, Red, Color.White, Color.White}, {Back(f.ssSetai_1, 0, 3), Back(f.ssSetai_1, 0, 6), Back(f.ssSetai_2, 0, 8),
                     Back(f.ssSetai_4, 0, 8), Back(f.ssSetai_5, 1, 4), Back(f.ssSetai_2, 0, 0), Back(f.ssSetai_5, 0, 4)})
        ' The error frame starts hidden and cmdErrList toggles it, changing its own text each
        ' time.
        Assert.False(f.fraErr.Visible)
        f.cmdErrList.PerformClick()
        Assert.Equal({True, "エラーリスト非表示"}, {f.fraErr.Visible, f.cmdErrList.Text})
        ' Counting from 0, S004, S051, S053, S117 and S119 come first, so row 5 is S131-1. Its
        ' only coloured cell is the sex of family row 1.
        ClickCell(f.ssErrLst, 5, 2) : Pump()
        Assert.Equal({"D04-1 続柄1の世帯員が世帯主と同じ性別です", ReadCP932("ERR_MSG\S131.txt"), "1"}, {f.lblErrMsg1.Text, f.lblErrMsg2.Text, f.lblErrCnt(1).Text})
        Assert.Equal({Red, Color.White}, {Back(f.ssSetai_5, 1, 4), Back(f.ssSetai_1, 0, 3)})
        Assert.Equal({1, 4}, {f.ssSetai_5.ActiveSheet.ActiveRowIndex, f.ssSetai_5.ActiveSheet.ActiveColumnIndex})
        f.cmdErrALL.PerformClick()
        Assert.Equal({Red, "42"}, {Back(f.ssSetai_1, 0, 3), f.lblErrCnt(1).Text})
        f.cmdErrList.PerformClick()
        Assert.Equal({False, "エラーリスト表示"}, {f.fraErr.Visible, f.cmdErrList.Text})

        ' Fixes A05, A06, A22 and A21 and the two totals, and gives the spouse "2 女", clearing
        ' every listed row.
        Fill(f.ssSetai_1, 0, "2=000001;3=2 擬制世帯主でない;6=1;17=1 国保のみ")
        Fill(f.ssSetai_2, 0, "8=75000")
        Fill(f.ssSetai_4, 0, "8=20000")
        Fill(f.ssSetai_5, 1, "4=2 女")
        f.cmdChk.PerformClick() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        Assert.Equal({"0", "正常", Color.White}, {f.lblErrCnt(0).Text, f.lblErrKbn.Text, Back(f.ssSetai_1, 0, 3)})

        ' A08 2 with E43 empty: E46 is compared with E44 alone (not with B43+B44 too); the spouse's year left empty is
        ' S133, not a system error that ends the check
        Fill(f.ssSetai_1, 0, "5=2 2割軽減")
        Fill(f.ssSetai_3, 0, "0=10000;2=;3=15000;5=3000;8=22000")
        Fill(f.ssSetai_5, 1, "6=")
        f.cmdChk.PerformClick() : Pump()
        Assert.Contains("!S133-1 D05-1 生年月が正しくありません", Listed(f.ssErrLst))
        Assert.DoesNotContain("S244 B46・E46・C46が(43＋44)×A08の割合と合いません（差100以上）", Listed(f.ssErrLst))
    End Sub

    <Fact>
    Public Sub HouseholdFormStepsThroughItsHistoryAndRecalculates()
        Menu(1)
        Dim f = Forms.frmSetai
        f.Show() : Pump()
        ' The same values the previous test ends with, a form that checks clean.
        Fill(f.ssSetai_1, 0, "2=000001;3=2 擬制世帯主でない;4=1 課税;5=1 軽減なし;6=1;7=500000;8=3 被用者;9=3 被用者;16=1 交付なし;17=1 国保のみ")
        Fill(f.ssSetai_2, 0, "0=20000;2=30000;3=25000;8=75000")
        Fill(f.ssSetai_3, 0, "0=10000;2=10000;3=5000;8=25000")
        Fill(f.ssSetai_4, 0, "0=8000;2=9000;3=3000;8=20000")
        Fill(f.ssSetai_5, 0, CleanHead)
        f.cmdChk.PerformClick() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        ' Column 15 is column 11 less column 14: 5,000,000 − 330,000 = 4,670,000.
        Assert.Equal({"0", "330,000", "4,670,000"}, {f.lblHistory.Text, f.ssSetai_5.ActiveSheet.GetText(0, 14), f.ssSetai_5.ActiveSheet.GetText(0, 15)})
        Fill(f.ssSetai_2, 0, "0=21000")
        f.cmdChk.PerformClick() : Pump()
        ' Column 4 is expected as 21,000 + 30,000 + 25,000 = 76,000. At the newest history ◀ is
        ' enabled and ▶ is not.
        Assert.Equal({"1", "76,000", True, False}, {f.lblHistory.Text, f.ssSetai_2.ActiveSheet.GetText(0, 4), f.cmdHistory(0).Enabled, f.cmdHistory(1).Enabled})
        f.cmdHistory(0).PerformClick()
        ' At history 0, ◀ turns off and ▶ turns on.
        Assert.Equal({"0", "20,000", "75,000", False, True}, {f.lblHistory.Text, f.ssSetai_2.ActiveSheet.GetText(0, 0), f.ssSetai_2.ActiveSheet.GetText(0, 4), f.cmdHistory(0).Enabled, f.cmdHistory(1).Enabled})
        f.cmdHistory(1).PerformClick()
        Assert.Equal({"1", "21,000", "76,000"}, {f.lblHistory.Text, f.ssSetai_2.ActiveSheet.GetText(0, 0), f.ssSetai_2.ActiveSheet.GetText(0, 4)})
        ' Steps back to history 0, so the save below stores the form as shown at that point.
        f.cmdHistory(0).PerformClick()

        Dialogs.Answer(DialogResult.Yes)
        f.cmdSave.PerformClick() : Pump()
        ' Disposing lets Forms.frmSetai build a new screen from the record Correct reads.
        f.Dispose()
        Correct("2")
        f = Forms.frmSetai
        f.Show() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        Fill(f.ssSetai_2, 0, "0=30000;8=85000")
        ' Income rises to 6,000,000 while column 15 keeps its old value, hence S148-0.
        Fill(f.ssSetai_5, 0, "11=6000000")
        f.cmdChk.PerformClick() : Pump()
        Assert.Contains("!S048 B05 はB01～B04の合計と一致させてください（差100以内）", Listed(f.ssErrLst))
        Assert.Contains("!S148-0 D16-0 はD08＋D12＋D13－D15（0未満は0）です", Listed(f.ssErrLst))
        f.cmdCal.PerformClick()
        ' After recalculation column 4 is 30,000 + 30,000 + 25,000 = 85,000, and column 15 is
        ' 6,000,000 − 330,000 = 5,670,000. Row 2 of grid 2 and row 13 of grid 5 are expected to
        ' carry the new figures.
        Assert.Equal({"85,000", "30,000", "85,000", "5,670,000", "6,000,000"}, {f.ssSetai_2.ActiveSheet.GetText(0, 4), f.ssSetai_2.ActiveSheet.GetText(2, 0),
                     f.ssSetai_2.ActiveSheet.GetText(2, 8), f.ssSetai_5.ActiveSheet.GetText(0, 15), f.ssSetai_5.ActiveSheet.GetText(13, 11)})
        f.cmdChk.PerformClick() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        ' Text after a minus sign that is no number stays as typed
        Fill(f.ssSetai_2, 0, "1=-1a")
        Assert.Equal("-1a", f.ssSetai_2.ActiveSheet.GetText(0, 1))
    End Sub

    <Fact>
    Public Sub MemberFormChecksWithTheSuiteCheckAndItsOwnRules()
        Menu(2)
        ' K_50 holds a lone NUL, which reads as empty wherever text is cut at its first NUL.
        kj_HFVariable_v08.kj_ki_details_rec.K_50 = vbNullChar
        Dim f = Forms.frmKumiHyo
        f.Show() : Pump()
        ' K04 empty, K33 with nobody aged 40 to 64, two spouses, one born in 平成40
        Fill(f.ssKumi_1, 0, "0=100000;1=2000;2=3000")
        Fill(f.ssKumi_3, 0, "2=1000")
        Fill(f.ssKumi_5, 0, "3=1 男;4=3 昭和;5=30;6=4;8=1 被保険者である")
        Fill(f.ssKumi_5, 1, "2=1 配偶者;3=2 女;4=3 昭和;5=35;6=6")
        Fill(f.ssKumi_5, 2, "2=1 配偶者;3=2 女;4=4 平成;5=40;6=6")
        f.cmdChk.PerformClick() : Pump()
        Assert.Equal({"!K004 K04 は必須です。数字で入力してください", "!K036 続柄1（配偶者）が2人以上入力されています",
                      "!K066-2 K53-2 生年月が正しくないため年齢が計算できません", "K136 40～64歳の者がいないのにK33が入力されています"}, Listed(f.ssErrLst))
        ' The age cell of family row 2 shows "?" because its birth date gives no age.
        Assert.Equal({"4", "エラー", "?"}, {f.lblErrCnt(0).Text, f.lblErrKbn.Text, f.ssKumi_5.ActiveSheet.GetText(2, 7)})
        ' Yellow marks K33, the cell of the warning K136. The error cells are Red or Twice, and
        ' the second spouse's sex stays white.
        Assert.Equal({Red, Yellow, Red, Twice, Color.White}, {Back(f.ssKumi_0, 0, 3), Back(f.ssKumi_3, 0, 2), Back(f.ssKumi_5, 1, 2), Back(f.ssKumi_5, 2, 4), Back(f.ssKumi_5, 1, 3)})
        ClickCell(f.ssErrLst, 0, 2) : Pump()
        ' Row 0 is K004, and its detail text comes from ERR_MSG\K004.txt.
        Assert.Equal({"K04 は必須です。数字で入力してください", ReadCP932("ERR_MSG\K004.txt")}, {f.lblErrMsg1.Text, f.lblErrMsg2.Text})
        Assert.Equal({Red, Color.White}, {Back(f.ssKumi_0, 0, 3), Back(f.ssKumi_5, 1, 2)})

        ' Fills K04, moves the head's year to 50, and makes family row 2 a child born in 平成20.
        Fill(f.ssKumi_0, 0, "3=12345")
        Fill(f.ssKumi_5, 0, "5=50")
        Fill(f.ssKumi_5, 2, "2=2 子;4=4 平成;5=20")
        f.cmdChk.PerformClick() : Pump()
        Assert.Empty(Listed(f.ssErrLst))
        Assert.Equal({"0", "正常", "1"}, {f.lblErrCnt(0).Text, f.lblErrKbn.Text, f.lblHistory.Text})
        f.cmdHistory(0).PerformClick()
        ' History 0 shows K04 empty again and family row 2 back as a spouse.
        Assert.Equal({"0", "", "1 配偶者"}, {f.lblHistory.Text, f.ssKumi_0.ActiveSheet.GetText(0, 3).Trim(), f.ssKumi_5.ActiveSheet.GetText(2, 2)})
    End Sub
End Class
