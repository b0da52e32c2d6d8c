Imports System.Reflection
Imports System.Text
Imports kj_HokensyaMenu_v20.kj_HFVariable_v08

''' <summary>The prefecture user's jobs: insurers' delivery files read, listed, inquired, written as CSV and saved.</summary>
Public Class PrefTests
    ''' <summary>
    ''' Both folders sit under Root. MakeSubmissions deletes and recreates them before each test, so
    ''' files left by an earlier test never reach ReadIn or the CSV checks.
    ''' </summary>
    Private Shared ReadOnly Submit As String = Path.Combine(Root, "SUBMIT"), Out As String = Path.Combine(Root, "OUT")

    ''' <summary>
    ''' Insurer 01001 saves 1 insurer, 2 household (1 and 2 members) and 3 member forms as the entry screens do,
    ''' makes its three delivery files (kept in Root\SUBMIT), and the tree is reset for a prefecture user.
    ''' </summary>
    Private Shared Sub MakeSubmissions()
        ' Resets with no settings first, so the forms below are saved under the plain insurer
        ' setup. The prefecture settings come only at the end.
        Reset()
        ' Directory.Delete with True removes the folder and its contents recursively. Recreating
        ' it leaves Submit and Out empty, which lets the later File.Copy calls run without an
        ' overwrite flag.
        For Each d In {Submit, Out}
            If Directory.Exists(d) Then Directory.Delete(d, True)
            Directory.CreateDirectory(d)
        Next
        ' The same work value PrintTests' AddForm sets before calling kj_KJLH_CyosaDataRenewal.
        kj_lngSagyouKbn = 1
        Dim rtn As Integer
        ' The inner loop runs kind times, so kind 1 saves one insurer form, kind 2 two household
        ' forms, and kind 3 three member forms. These counts reappear later as 1, 2 and 3 in the
        ' list and CSV checks.
        For kind = 1 To 3
            For n = 1 To kind
                ' The record number is n in ten digits, for example 2 gives "0000000002".
                ' H_Chosa_knd is the kind, so each form is saved under its own type.
                kj_header_rec = Rec(Of header_rec)("H_Year=" & kj_strIniValNendoS & " H_Record=" & n.ToString("D10") & " H_Chosa_knd=" & kind & " H_Make_kbn=2 H_Err_Flg=0")
                kj_hs_details_rec = Rec(Of hs_details_format)("H_01=01 H_02=001 K_01=0012345")
                ' A_05 becomes "000001" or "000002". The household CSV test expects exactly these
                ' in its fifth column.
                kj_se_details_rec = Rec(Of se_details_format)("A_01=01 A_02=001 A_04=1 A_05=00000" & n & " D_00=0" & n)
                ' ReDim without Preserve makes a fresh 13-slot array (indexes 0 to 12) for every
                ' form, so slots of the previous household cannot carry over.
                ReDim kj_se_private_rec(12)
                For i = 0 To 12 : kj_se_private_rec(i) = Rec(Of se_private_format)(If(i < n, "SETAI_REC_NO=0" & i & " D_02=1 D_03=" & i, "")) : Next
                ' K_04 runs "00001" to "00003" for the three member forms.
                kj_ki_details_rec = Rec(Of ki_details_format)("K_01=01 K_02=001 K_03=1 K_04=0000" & n)
                kj_ki_private_rec = Rec(Of ki_private_format)("")
                ReDim kj_ki_private_rec2(11)
                For i = 0 To 11 : kj_ki_private_rec2(i) = Rec(Of ki_private_format2)("") : Next
                ' Saves the form currently held in the kj_ structures; the result is stored as the
                ' kind's form.
                Assert.True(kj_HFCommon_v08.kj_KJLH_CyosaDataRenewal(CStr(kind), rtn))
            Next
            ' Once a kind's forms are saved, its delivery file is built. The INI key is picked by
            ' kind, for example 2 gives CYOSA_DATA_SE; index 0 is never used because kind starts
            ' at 1.
            Assert.True(kj_HFCommon_v08.kj_KJLH_NohinFilMake(kind, 0, kj_strIniDatDir & "\" & GetIni("NAME", "CYOSA_DATA_" & {"", "HS", "SE", "KI"}(kind)), rtn))
        Next
        ' Only files whose names start with KJ_ are taken from OUT_DATA. These are the three
        ' delivery files that FileRead later expects under Submit.
        For Each f In Directory.GetFiles(Path.Combine(Root, "OUT_DATA"), "KJ_*")
            File.Copy(f, Path.Combine(Submit, Path.GetFileName(f)))
        Next
        ' Switches to the prefecture user, with the insurer values set to NOT FOUND. This runs
        ' after the submissions exist, so the tests see them as another insurer's files.
        Reset("VAL.VAL_USER_KBN=2;VAL.VAL_HOKENSYA_NO=NOT FOUND;VAL.VAL_HOKENSYA_NAME=NOT FOUND;VAL.VAL_HOKENSYA_KBN=NOT FOUND;VAL.VAL_HIHOKENSYA_KIBO=NOT FOUND")
    End Sub

    ''' <summary>The prefecture menu's button i pressed (its screen driven by the Dialogs.Drive queued before).</summary>
    Private Shared Sub Menu(i As Integer)
        ' The Using block disposes the menu after the click returns. Any Dialogs.Drive for the
        ' screen the button opens must therefore be queued before Menu is called.
        Using m As New frmMenuTodofuken
            m.Show() : Pump()
            m.cmdMenu(i).PerformClick()
        End Using
    End Sub

    ''' <summary>保険者提出ファイル読込: the folder SUBMIT chosen in the folder list, 全部追加, 読込, Yes.</summary>
    Private Shared Sub ReadIn()
        ' The action runs on the next frmFileRead. The Yes answer is queued before cmdFileRead so
        ' the read's confirmation finds it, and cmdCancel closes the screen so Menu(0) can return.
        Dialogs.Drive(Of frmFileRead)(Sub(f)
                                          f.dirSelect.Path = Root
                                          ' FindIndex compares trimmed entries and gives -1 when
                                          ' no entry matches.
                                          f.dirSelect.SelectedIndex = f.dirSelect.Items.Cast(Of String).ToList().FindIndex(Function(x) x.Trim() = "SUBMIT")
                                          f.cmdAdd.PerformClick()
                                          Dialogs.Answer(DialogResult.Yes)
                                          f.cmdFileRead.PerformClick()
                                          f.cmdCancel.PerformClick()
                                      End Sub)
        ' Button 0 of the prefecture menu opens the file-read screen driven above.
        Menu(0)
    End Sub

    ''' <summary>The next frmFileSelect: the folder dir chosen (its parent, then dir in the list, OK), or Cancel when "".</summary>
    Private Shared Sub PickFolder(dir As String)
        ' Queued only; it takes effect when a later cmdFileSelect click opens frmFileSelect.
        ' Passing "" tests the cancelled case, which leaves no folder chosen.
        Dialogs.Drive(Of frmFileSelect)(Sub(s)
                                            If dir = "" Then s.cmdCancel.PerformClick() : Return
                                            ' The list is filled from the parent folder, and the
                                            ' wanted folder is then selected by name. For Out this
                                            ' means Root, then "OUT".
                                            s.dirSelect.Path = Path.GetDirectoryName(dir)
                                            s.dirSelect.SelectedIndex = s.dirSelect.Items.Cast(Of String).ToList().FindIndex(Function(x) x.Trim() = Path.GetFileName(dir))
                                            s.cmdOk.PerformClick()
                                        End Sub)
    End Sub

    ''' <summary>Lines of a text file the program wrote: UTF-8 (Mono's FileOpen) or CP932.</summary>
    Private Shared Function Lines(relPath As String) As String()
        ' A strict UTF-8 decoder (throwOnInvalid True) throws on bytes that are not valid UTF-8,
        ' and only then is CP932 tried. Text that happens to be valid in both is read as UTF-8.
        Dim b = File.ReadAllBytes(Path.Combine(Root, relPath)), t As String
        Try
            t = New UTF8Encoding(False, True).GetString(b)
        Catch ex As DecoderFallbackException
            t = Encoding.GetEncoding(932).GetString(b)
        End Try
        ' Splitting on CRLF with empties removed drops the final empty piece after a trailing line
        ' break. Lines ended by LF alone stay joined.
        Return t.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub FileReadCopiesTheDeliveryFilesPadsOldWidthsAndRefusesAWrongSize()
        MakeSubmissions()
        ' A single 100-character record, which the reader is expected to refuse as the wrong size
        ' (レコードサイズ不正).
        File.WriteAllText(Path.Combine(Submit, "KJ_R08_01002_SE.txt"), New String("2"c, 100) & vbCrLf)
        ' Every data line after the header is cut to 1654 characters, giving a household file of
        ' an older, narrower width.
        File.WriteAllLines(Path.Combine(Submit, "KJ_R08_01301_SE.txt"), File.ReadAllLines(Path.Combine(Submit, "KJ_R08_01001_SE.txt")).Select(Function(l, i) If(i = 0, l, l.Substring(0, 1654))))
        ReadIn()
        For Each k In {"HS", "SE", "KI"}
            ' Files of the current width are copied into IN_DATA byte for byte.
            Assert.Equal(File.ReadAllBytes(Path.Combine(Submit, "KJ_R08_01001_" & k & ".txt")), File.ReadAllBytes(Path.Combine(Root, "IN_DATA", "KJ_R08_01001_" & k & ".txt")))
        Next
        Dim padded = File.ReadAllLines(Path.Combine(Root, "IN_DATA", "KJ_R08_01301_SE.txt"))
        ' The padding adds "10", "11" and "12", each followed by 65 spaces, which is 3 × 67 = 201
        ' characters. 1654 + 201 = 1855, the household record length AddForm pads to.
        Assert.Equal(File.ReadAllLines(Path.Combine(Submit, "KJ_R08_01001_SE.txt")).Select(Function(l, i) If(i = 0, l, l.Substring(0, 1654) & "10" & Space(65) & "11" & Space(65) & "12" & Space(65))), padded)
        Assert.False(File.Exists(Path.Combine(Root, "IN_DATA", "KJ_R08_01002_SE.txt")))
        ' Four files are read normally (three for 01001 plus the padded 01301 SE) and one is
        ' refused.
        Assert.Contains(Dialogs.Shown, Function(s) s.Contains("正常読込 = 4ファイル") AndAlso s.Contains("読込不可 = 1ファイル"))
        Assert.Contains(Lines("LOG\FILE_READ_ERR.log"), Function(l) l.Contains("KJ_R08_01002_SE.txt"))
        Assert.Contains(Lines("LOG\FILE_READ_ERR.log"), Function(l) l.Contains("レコードサイズ不正"))
    End Sub

    <Fact>
    Public Sub ListCountsTheFilesReadAndAnInsurersFormOpensReadOnlyAndPrints()
        MakeSubmissions()
        ReadIn()
        Dim rows As New List(Of String), kei = "", cnt = "", shown = ""
        ' Reads list rows 0 to 2 (columns 1 to 12) and the totals row before driving frmSelect.
        ' The frmSelect action is queued before ClickCell opens it.
        Dialogs.Drive(Of frmHokensyaList)(Sub(f)
                                              For r = 0 To 2
                                                  rows.Add(String.Join("|", Enumerable.Range(1, 12).Select(Function(c) f.ssList_Sheet1.GetText(r, c))))
                                              Next
                                              kei = String.Join("|", Enumerable.Range(0, 12).Select(Function(c) f.ssKei_Sheet1.GetText(0, c)))
                                              Dialogs.Drive(Of frmSelect)(Sub(s)
                                                                              s.cmbList.SelectedIndex = 0
                                                                              cnt = s.lblCnt.Text
                                                                              s.cmdPrint.PerformClick()
                                                                              ' Applies to the next frmHokenshaHyo shown from
                                                                              ' frmSelect. Its visibility flags and first cell are
                                                                              ' captured before it prints and closes.
                                                                              Dialogs.Drive(Of frmHokenshaHyo)(Sub(e)
                                                                                                                   shown = String.Join("|", e.cmdSave.Visible, e.cmdChk.Visible, e.cmdDel.Visible, e.ssHokensha_1.ActiveSheet.GetText(0, 0))
                                                                                                                   e.cmdPrint.PerformClick()
                                                                                                                   e.cmdCancel.PerformClick()
                                                                                                               End Sub)
                                                                              ClickCell(s.ssList, 0, 1)
                                                                              s.cmdCancel.PerformClick()
                                                                          End Sub)
                                              ClickCell(f.ssList, 0, 2)
                                              f.cmdCancel.PerformClick()
                                          End Sub)
        ' The inquired form is printed from the list (調査票印刷) and from its read-only screen.
        Dim pages = PrintTests.Printed(Sub() Menu(1), 2)
        ' Printed returns an empty array when fewer than the requested two PDFs appear in time. A
        ' length of 2 therefore also proves both prints happened.
        Assert.Equal(2, pages.Length)
        Assert.All(pages, Sub(p) Assert.Contains("12,345", p))
        ' Only insurer 001 submitted, so only its row has counts: 1 insurer, 2 household and 3
        ' member forms with 0 errors each.
        Assert.Equal({"001|札幌市|1 市町村|1 A群|1|0|2|0|1 A群|3|0|1 A群", "002|函館市|1 市町村|2 B群||||||||", "301|北海道医師国民健康保険組合|2 国保組合|1 A群||||||||"}, rows)
        Assert.Equal("全保険者 ： 3 （ 提出済 ： 1 / 未提出 ： 2 ）|||||1|0|2|0||3|0", kei)
        Assert.Equal("1", cnt)
        ' All three editing buttons are hidden on the inquired form. K_01=0012345 is shown
        ' formatted as 12,345.
        Assert.Equal("False|False|False|12,345", shown)
    End Sub

    <Fact>
    Public Sub CsvOfInsurerAndHouseholdFormsHoldsEveryFormRead()
        MakeSubmissions()
        ReadIn()
        Dim noFolder = True
        Dialogs.Drive(Of frmHokensyaList)(Sub(f)
                                              Dialogs.Drive(Of frmOutCsvCiSe)(Sub(c)
                                                                                  ' Cancelling the folder pick must leave cmdCsv
                                                                                  ' disabled. The later Assert.False(noFolder) checks
                                                                                  ' exactly this.
                                                                                  PickFolder("") : c.cmdFileSelect.PerformClick()
                                                                                  noFolder = c.cmdCsv.Enabled
                                                                                  PickFolder(Out) : c.cmdFileSelect.PerformClick()
                                                                                  Dialogs.Answer(DialogResult.Yes)
                                                                                  c.cmdCsv.PerformClick()
                                                                                  ' optList(1) switches the output to household forms.
                                                                                  ' The folder is chosen again before the second CSV.
                                                                                  c.optList(1).Checked = True
                                                                                  PickFolder(Out) : c.cmdFileSelect.PerformClick()
                                                                                  Dialogs.Answer(DialogResult.Yes)
                                                                                  c.cmdCsv.PerformClick()
                                                                                  c.cmdCancel.PerformClick()
                                                                              End Sub)
                                              f.cmdCsv.PerformClick()
                                              f.cmdCancel.PerformClick()
                                          End Sub)
        Menu(1)
        Assert.False(noFolder)
        Dim hs = Lines("OUT\R08_01_保険者票ﾃﾞｰﾀ.csv"), se = Lines("OUT\R08_01_世帯票ﾃﾞｰﾀ.csv")
        Assert.Equal(2, hs.Length)
        ' The data line has 8 fields (01, 001, five empty, 0012345) plus 50 more commas, which
        ' makes 58 fields, the same as the header.
        Assert.Equal(58, hs(0).Split(","c).Length)
        Assert.StartsWith("H01,H02,H03", hs(0))
        Assert.Equal("01,001,,,,,,0012345" & New String(","c, 50), hs(1))
        Assert.Equal(3, se.Length)
        Assert.All(se, Sub(l) Assert.Equal(se(0).Split(","c).Length, l.Split(","c).Length))
        Assert.Equal({"01,001,,1,000001", "01,001,,1,000002"}, se.Skip(1).Select(Function(l) l.Substring(0, 16)))
        ' The last field of each household line is 1 and 2, the n that household was saved with.
        Assert.Equal({"1", "2"}, se.Skip(1).Select(Function(l) l.Split(","c).Last()))
        Assert.Equal({"A01,A02,A03,A04,A05,D01,D02,D03,D04,D05,D06,D07,D08,D12,D13,D15,D16,D17",
                      "01,001,,1,000001,00,1,0,,,,,,,,,,", "01,001,,1,000002,00,1,0,,,,,,,,,,", "01,001,,1,000002,01,1,1,,,,,,,,,,"},
                     Lines("OUT\R08_01_世帯票ﾃﾞｰﾀ(世帯員).csv"))
    End Sub

    <Fact>
    Public Sub InsurerListFileHasALinePerInsurer()
        MakeSubmissions()
        ReadIn()
        Dim noFolder = True
        Dialogs.Drive(Of frmHokensyaList)(Sub(f)
                                              Dialogs.Drive(Of frmMakeHokensyaList)(Sub(m)
                                                                                        ' The same cancelled-pick check as in the CSV test,
                                                                                        ' this time on cmdOutCsv.
                                                                                        PickFolder("") : m.cmdFileSelect.PerformClick()
                                                                                        noFolder = m.cmdOutCsv.Enabled
                                                                                        PickFolder(Out) : m.cmdFileSelect.PerformClick()
                                                                                        m.cmdOutCsv.PerformClick()
                                                                                        m.cmdCancel.PerformClick()
                                                                                    End Sub)
                                              f.cmdOutCsv.PerformClick()
                                              f.cmdCancel.PerformClick()
                                          End Sub)
        Menu(1)
        Assert.False(noFolder)
        ' ○/× mark which form types each insurer covers. Count columns are filled only for 001,
        ' the one insurer whose files were read.
        Assert.Equal({"都道府県番号,保険者番号,保険者名,群別,保険者票対象　有無,世帯票対象　有無,組合員票対象　有無,保険者票受付枚数,保険者票エラー枚数,世帯票受付枚数,世帯票エラー枚数,世帯票_群別,組合員票受付枚数,組合員票エラー枚数,組合員票_群別",
                      "01,001,札幌市,A,○,○,○,1,0,2,0,A,3,0,A", "01,002,函館市,B,○,○,×,,,,,,,,", "01,301,北海道医師国民健康保険組合,A,○,×,○,,,,,,,,"},
                     Lines("OUT\R08_HOKENSYA_LIST.csv"))
    End Sub

    <Fact>
    Public Sub FileSaveCopiesTheChosenFilesAndOverwritesOnlyAfterYes()
        MakeSubmissions()
        ReadIn()
        ' An older file already at the destination. It lets the test see whether saving overwrites
        ' it or keeps it.
        File.WriteAllText(Path.Combine(Out, "KJ_R08_01001_HS.txt"), "old")
        Dim kept = "", listed = ""
        Dialogs.Drive(Of frmFileSave)(Sub(f)
                                          f.cmbFileKnd.SelectedIndex = 3
                                          f.cmdAdd.PerformClick()
                                          ' Saving before any folder is chosen is expected to show
                                          ' only the prompt ファイルの保存場所を選択して下さい。
                                          f.cmdFileSave.PerformClick()
                                          PickFolder(Out) : f.cmdFileSelect.PerformClick()
                                          ' With Yes, then No, two files are saved and the
                                          ' existing HS file still reads "old".
                                          Dialogs.Answer(DialogResult.Yes, DialogResult.No)
                                          f.cmdFileSave.PerformClick()
                                          kept = File.ReadAllText(Path.Combine(Out, "KJ_R08_01001_HS.txt"))
                                          ' Four Yes answers let all three files be saved. The
                                          ' test then expects them to match IN_DATA byte for byte.
                                          Dialogs.Answer(DialogResult.Yes, DialogResult.Yes, DialogResult.Yes, DialogResult.Yes)
                                          f.cmdFileSave.PerformClick()
                                          ' Removing the first entry leaves 2 in lblCnt, and
                                          ' cmdAllDel empties it, giving "2|".
                                          f.lstFile.SetSelected(0, True) : f.cmdDel.PerformClick()
                                          listed = f.lblCnt.Text
                                          f.cmdAllDel.PerformClick()
                                          listed &= "|" & f.lblCnt.Text
                                          f.cmdCancel.PerformClick()
                                      End Sub)
        Menu(2)
        Assert.Contains(Dialogs.Shown, Function(s) s.Contains("ファイルの保存場所を選択して下さい。"))
        Assert.Equal("old", kept)
        Assert.Contains(Dialogs.Shown, Function(s) s.Contains("保存件数 = 2ファイル"))
        Assert.Contains(Dialogs.Shown, Function(s) s.Contains("保存件数 = 3ファイル"))
        For Each k In {"HS", "SE", "KI"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(Root, "IN_DATA", "KJ_R08_01001_" & k & ".txt")), File.ReadAllBytes(Path.Combine(Out, "KJ_R08_01001_" & k & ".txt")))
        Next
        Assert.Equal("2|", listed)
    End Sub
End Class
