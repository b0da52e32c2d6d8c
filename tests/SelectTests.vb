''' <summary>Registered forms: 調査票登録 → 修正 / 削除 → frmSelect (search), a row → the entry screen.</summary>
Public Class SelectTests
    ''' <summary>Household forms 101, 102 of 群別 A, then the settings changed to 群別 B and form 103 entered.</summary>
    Private Sub TwoMismatchedOfThree()
        ' Reset restores the shipped KJ_HF.ini, empties LOG, DATA, IN_DATA and OUT_DATA and starts
        ' the program, so forms 101 and 102 are saved under the shipped 群別.
        Reset()
        EnterSe("101", "102")
        ' The 群別 setting is changed only after 101 and 102 are saved, so those two keep the old
        ' code and later show as mismatched.
        SetIni("VAL", "VAL_HIHOKENSYA_KIBO", "2")
        ' Start.Main is run again so that the changed setting is read before 103 is entered;
        ' without it 103 would carry the old 群別 too.
        Start.Main()
        EnterSe("103")
    End Sub

    ''' <summary>
    ''' Each number in cyu is entered and saved on one frmSetai screen, then the screen is
    ''' cancelled; Run(1, 0) is called last because a driver only acts when its form opens.
    ''' </summary>
    Private Sub EnterSe(ParamArray cyu As String())
        Dialogs.Drive(Of frmSetai)(Sub(f)
                                       For Each n In cyu
                                           ' The second value is the number with a 0 appended, so
                                           ' 101 gives 1010, which later reads back as 1,010 on
                                           ' screen and as B_01 in the record.
                                           SeForm(f, n, "1 課税", n & "0") : SaveForm(f)
                                       Next
                                       ' Queued before the cancel, so the dialog that cancel opens
                                       ' gets No instead of the default OK.
                                       Dialogs.Answer(DialogResult.No)
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        Run(1, 0)
    End Sub

    <Fact>
    Public Sub SearchListsFormsWithMismatchesBlueAndSorts()
        TwoMismatchedOfThree()
        Dim rows As String() = Nothing, blue As Boolean() = Nothing, warn = "", sorted = "", cut = ""
        Dialogs.Drive(Of frmSelect)(Sub(f)
                                        Dim s = f.ssList.ActiveSheet
                                        ' Four rows are read although three forms exist, so the
                                        ' blank fourth row proves the list ends there.
                                        rows = Enumerable.Range(0, 4).Select(Function(r) s.GetText(r, 0) & " " & s.GetText(r, 1)).ToArray()
                                        ' Only forms 101 and 102, saved before the setting
                                        ' changed, are expected in blue.
                                        blue = Enumerable.Range(0, 3).Select(Function(r) s.Cells(r, 0).ForeColor = Drawing.Color.Blue).ToArray()
                                        warn = If(f.lblWarning.Visible, f.lblWarning.Text, "")
                                        ' An empty result means the warning label is neither
                                        ' clipped by its parent nor wrapped taller than itself.
                                        cut = NotWhole(f.lblWarning)
                                        ClickCell(f.ssList, -1, 1) : ClickCell(f.ssList, -1, 1)  ' 抽出番号 header twice: descending
                                        ' After the descending sort, the first row must hold 103,
                                        ' the highest 抽出番号.
                                        sorted = s.GetText(0, 1)
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        Run(1, 1)
        ' The list shows the 抽出番号 padded to ten digits and the form number padded to six, e.g. 1
        ' and 101 as 0000000001 000101.
        Assert.Equal({"0000000001 000101", "0000000002 000102", "0000000003 000103", " "}, rows)
        Assert.Equal({True, True, False}, blue)
        Assert.Equal("※青文字 = 都道府県又は保険者又は群別が基本情報と一致していません", warn)
        Assert.Equal("", cut)
        Assert.Equal("000103", sorted)
    End Sub

    <Fact>
    Public Sub ErrorClassWithoutFormsGivesEmptyListAndMessage()
        Reset()
        EnterSe("101")
        Dim cnt = ""
        Dialogs.Drive(Of frmSelect)(Sub(f)
                                        ' FindString selects the first item that starts with "0",
                                        ' so the test does not depend on that item's position.
                                        f.cmbErrKbn.SelectedIndex = f.cmbErrKbn.FindString("0")   ' 0 正常
                                        cnt = f.lblCnt.Text & "/" & f.ssList.ActiveSheet.NonEmptyRowCount
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        ' Clearing here drops the dialogs recorded while form 101 was entered, so only the dialogs
        ' from the search screen are checked.
        Dialogs.Shown.Clear()
        Run(1, 1)
        Assert.Equal("0/0", cnt)
        Assert.Contains("データが存在しません。" & vbCrLf & " ", Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub ModifyRewritesTheFormAndPagesOn()
        Reset()
        EnterSe("101", "102")
        ' A delivery date and an empty delivery file are set up, because modifying a form must
        ' reset the date to ― and remove the file.
        SetIni("VAL", "VAL_NOHIN_DATE_HOSHLD", "2026/12/01")     ' as after the delivery file was made
        File.WriteAllText(Path.Combine(Root, "OUT_DATA", "KJ_R08_01001_SE.txt"), "")
        ' The program is restarted so that it reads the delivery date just written.
        Start.Main()
        Dim shown = "", paged = "", cut = ""
        Dialogs.Drive(Of frmSelect)(Sub(f)
                                        ' Clicking row 0 opens form 101 on frmSetai, which is
                                        ' answered by the second driver below.
                                        ClickCell(f.ssList, 0, 1)
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        Dialogs.Drive(Of frmSetai)(Sub(f)
                                       ' Column 2 of the first grid shows the saved value 1010
                                       ' with a thousands separator, as 1,010.
                                       shown = f.lblBango.Text & " " & f.ssSetai_1.ActiveSheet.GetText(0, 2) & " " & f.ssSetai_2.ActiveSheet.GetText(0, 0)
                                       cut = NotWhole(f.lblBango, f.lblUpdate)
                                       Type(f.ssSetai_2, 0, 0, "5555")
                                       Dialogs.Answer(DialogResult.Yes)                 ' 変更箇所があります。｢登録｣処理を行いますか？
                                       f.cmdPage(1).PerformClick()                       ' 次
                                       paged = f.lblBango.Text & " " & f.ssSetai_1.ActiveSheet.GetText(0, 2)
                                       Type(f.ssSetai_1, 0, 4, "2 非課税")
                                       ' Form 102 is the last one listed, so saving it closes the
                                       ' screen instead of paging on.
                                       SaveForm(f)                                       ' the last one: the screen closes
                                   End Sub)
        Run(1, 1)
        Assert.Equal("0000000001 000101 1,010", shown)
        Assert.Equal("", cut)
        Assert.Equal("0000000002 000102", paged)
        ' B_01 is stored right-aligned in eleven characters from offset 109, so 5555 is padded
        ' with seven spaces.
        Assert.Equal("       5555", SavedRecord("SE", 0).Substring(109, 11))    ' B_01
        Assert.Equal("2", SavedRecord("SE", 1).Substring(65, 1))                ' A_07 住民税
        ' Both saves wrote over the existing records, so the count stays at two.
        Assert.Equal(2, Recs("SE").Length)                              ' rewritten, not added
        Assert.False(File.Exists(Path.Combine(Root, "OUT_DATA", "KJ_R08_01001_SE.txt")))
        Assert.Equal("―", GetIni("VAL", "VAL_NOHIN_DATE_HOSHLD"))
    End Sub

    <Fact>
    Public Sub DeleteFlagsTheFormAndItIsNoLongerListedOrCounted()
        Reset()
        Dialogs.Drive(Of frmKumiHyo)(Sub(f)
                                         ' Two forms, 12 and 13, are saved on one screen so that
                                         ' one can be deleted and the other left in place.
                                         KiForm(f, "12", "1000") : SaveForm(f)
                                         KiForm(f, "13", "2000") : SaveForm(f)
                                         f.cmdCancel.PerformClick()
                                     End Sub)
        Run(2, 0)
        Dim listed = 0, readOnlyForm = False
        Dialogs.Drive(Of frmSelect)(Sub(f)
                                        ' The click opens frmKumiHyo modally from inside this
                                        ' action; its driver below deletes the form, and only
                                        ' after that screen closes does the search refresh.
                                        ClickCell(f.ssList, 0, 1)
                                        f.cmdSearch.PerformClick()                       ' 最新
                                        listed = f.ssList.ActiveSheet.NonEmptyRowCount
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        Dialogs.Drive(Of frmKumiHyo)(Sub(f)
                                         ' A form opened from the list may be deleted but not
                                         ' saved.
                                         readOnlyForm = f.cmdDel.Enabled AndAlso Not f.cmdSave.Enabled
                                         Dialogs.Answer(DialogResult.Yes)
                                         f.cmdDel.PerformClick()                        ' goes on to the next form
                                         f.cmdCancel.PerformClick()
                                     End Sub)
        Run(2, 2)
        Assert.True(readOnlyForm)
        Assert.Equal(1, listed)
        ' The delete flag at offset 35 is set to 1 on the first record only; the second stays
        ' blank.
        Assert.Equal("1", SavedRecord("KI", 0).Substring(35, 1))                 ' H_Del_flg
        Assert.Equal(" ", SavedRecord("KI", 1).Substring(35, 1))
        ' Only the form that was not deleted is still counted.
        Assert.Equal(1, Run(2, -1).Count)
    End Sub

    <Fact>
    Public Sub BulkCorrectGivesMismatchedFormsTheSettingsCodes()
        TwoMismatchedOfThree()
        Dim blueAfter = True
        Dialogs.Drive(Of frmSelect)(Sub(f)
                                        ' While mismatched forms are listed, this button offers a
                                        ' bulk correction.
                                        Assert.Equal("不一致分一括修正", f.cmdDel.Text)
                                        Dialogs.Answer(DialogResult.Yes)
                                        f.cmdDel.PerformClick()
                                        ' Once every form carries the settings' codes, the
                                        ' blue-text warning is hidden.
                                        blueAfter = f.lblWarning.Visible
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        ' Clearing before Run keeps only the confirmation and completion messages of the bulk
        ' correction.
        Dialogs.Shown.Clear()
        Run(1, 1)
        Assert.False(blueAfter)
        Assert.Equal({"都道府県番号・保険者番号・群別の不一致分一括修正しますか？", "不一致分一括修正が終了しました。"}, Dialogs.Shown)
        ' A_04 at offset 57 reads 2 on all three records, including the two that were entered with
        ' the old 群別.
        Assert.Equal({"2", "2", "2"}, {0, 1, 2}.Select(Function(i) SavedRecord("SE", i).Substring(57, 1)))   ' A_04 群別
        ' The correction changes only the codes, so B_01 of form 101 keeps 1010.
        Assert.Equal("       1010", SavedRecord("SE", 0).Substring(109, 11))
    End Sub

    <Fact>
    Public Sub BulkDeleteRemovesMismatchedForms()
        TwoMismatchedOfThree()
        Dim listed = 0, noData As List(Of String) = Nothing
        Dialogs.Drive(Of frmSelect)(Sub(f)
                                        Dialogs.Answer(DialogResult.Yes)
                                        f.cmdDel.PerformClick()                          ' 不一致分一括削除
                                        listed = f.ssList.ActiveSheet.NonEmptyRowCount
                                        Dim shown = Dialogs.Shown.Count
                                        f.cmbErrKbn.SelectedIndex = 1                    ' 正常: none left, and the user is told
                                        ' Only messages added after the index change are kept, so
                                        ' the single expected message is the empty-list notice.
                                        noData = Dialogs.Shown.Skip(shown).ToList()
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        Run(1, 2)
        Assert.Equal(1, listed)
        Assert.StartsWith("データが存在しません。", Assert.Single(noData))
        ' The two mismatched forms get the delete flag; form 103 keeps a blank flag.
        Assert.Equal({"1", "1", " "}, {0, 1, 2}.Select(Function(i) SavedRecord("SE", i).Substring(35, 1)))
        Assert.Equal(1, Run(1, -1).Count)
    End Sub

    <Fact>
    Public Sub TheOnlyInsurerFormOpensDirectlyToModifyAndDelete()
        Reset()
        Dim leftOpen = 0
        ' This counts how often frmSelect opens, and cancels it each time; the final check expects
        ' 0, proving it never opened.
        Dim selectLeftOpen = Sub(f As frmSelect)                         ' frmSelect is to close with the insurer form
                                 leftOpen += 1
                                 f.cmdCancel.PerformClick()
                             End Sub
        Dialogs.Drive(Of frmHokenshaHyo)(Sub(f)
                                             ' Column 1 of the first row of the insurer grid gets
                                             ' 120 before the only insurer form is saved.
                                             Type(f.ssHokensha_1, 0, 1, "120") : SaveForm(f)
                                         End Sub)
        Run(0, 0)
        Dialogs.Drive(Of frmHokenshaHyo)(Sub(f)
                                             ClickCell(f.ssHokensha_1, 0, 1)
                                             ClickAndType(f.ssHokensha_1, "150")      ' clicked once more, typed over 120
                                             ' Tab ends the cell edit so the typed 150 is
                                             ' committed before saving.
                                             Key(f.ssHokensha_1.EditingControl, Keys.Tab)
                                             SaveForm(f)
                                         End Sub)
        Dialogs.Drive(Of frmSelect)(selectLeftOpen)
        Run(0, 1)
        ' I_01 is stored right-aligned in seven characters from offset 197.
        Assert.Equal("    150", SavedRecord("HS", 0).Substring(197, 7))        ' I_01
        Dialogs.Drive(Of frmHokenshaHyo)(Sub(f)
                                             Dialogs.Answer(DialogResult.Yes)
                                             f.cmdDel.PerformClick()
                                         End Sub)
        Dialogs.Drive(Of frmSelect)(selectLeftOpen)
        Run(0, 2)
        Assert.Equal("1", SavedRecord("HS", 0).Substring(35, 1))
        Dim m = Run(0, -1)
        ' After deletion no insurer form is counted, a new one can be added, and frmSelect never
        ' opened.
        Assert.Equal((0, True, 0), (m.Count, m.CanAdd, leftOpen))
    End Sub
End Class
