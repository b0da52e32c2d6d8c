Imports System.Text.RegularExpressions

''' <summary>Data intake and check (データ受付): start screen → menu → frmDataAccept.</summary>
Public Class AcceptTests
    ''' <summary>An insurer's input file per form type: forms with and without mistakes (and one deleted), and the
    ''' error classes the intake should give the forms it keeps.</summary>
    <Fact>
    Public Sub IntakeChecksEachFormAndLogsTheCounts()
        ' The three VAL keys start out holding a date. That way the last assertion of each pass
        ' can see intake write "―" into the key of its own kind.
        Reset("VAL.VAL_NOHIN_DATE_INSUR=2026/06/01;VAL.VAL_NOHIN_DATE_HOSHLD=2026/06/01;VAL.VAL_NOHIN_DATE_ASSOC=2026/06/01")
        Dim menu = Survey.OpenMenu()
        ' want(k) lists, in file order, the character expected at position 24 of each form intake
        ' keeps for kind k. Index 0 only pads the array. Its length is the logged input count, and
        ' its 1s and 2s are the error and warning counts. For example, "0211" means 4 forms, 2
        ' errors and 1 warning. Kind 2 adds four forms and expects three back; kind 3 adds five
        ' and expects four.
        Dim want = {"", "1", "021", "0211"}
        For Each k In {1, 2, 3}
            Dim name = "KJ_R08_01001_" & Survey.Kinds(k) & ".txt", input = Path.Combine(Root, "IN_DATA", name)
            If k = 1 Then Survey.Add(1, 1, "H_03=")
            If k = 2 Then Survey.Add(2, 1, "") : Survey.Add(2, 2, "", head:="") : Survey.Add(2, 3, "", True) : Survey.Add(2, 4, "A_04=9")
            If k = 3 Then
                Survey.Add(3, 1, "") : Survey.Add(3, 2, "K_50=02", ppl:={"K_51=0 K_52=1 K_53=35001 K_54=1", "K_51=2 K_52=1 K_53=34001"})
                Survey.Add(3, 3, "", True) : Survey.Add(3, 4, "", ppl:={"K_51=0 K_53=35001 K_54=1"})
                ' the fourth family member born in 平成40: an age that can't be worked out is an error
                Survey.Add(3, 5, "K_50=05", ppl:={"K_51=0 K_52=1 K_53=35001 K_54=1", "K_51=2 K_52=1 K_53=42004", "K_51=2 K_52=1 K_53=42004", "K_51=2 K_52=1 K_53=42004", "K_51=2 K_52=2 K_53=44006"})
            End If
            ' Moving the file out of DATA leaves intake to rebuild DATA\name from the input alone.
            ' The copy in OUT_DATA lets the later assertion show that intake removes it.
            File.Move(Path.Combine(Root, "DATA", name), input)
            File.Copy(input, Path.Combine(Root, "OUT_DATA", name))
            ' The kind is chosen on the menu before the intake form opens.
            menu.optList(k - 1).Checked = True : Pump()
            Dim f As New frmDataAccept
            f.Show() : Pump()
            ' The file selection that cmdFileSelect opens gets input. The text box is expected to
            ' show a backslash before the name even where Path.Combine put a slash.
            Survey.PickNext(input)
            f.cmdFileSelect.PerformClick() : Pump()
            Assert.Equal(input.Replace("/" & name, "\" & name), f.txtIn.Text)
            Dialogs.Shown.Clear()
            Dialogs.Answer(DialogResult.Yes)
            f.cmdDataAccept.PerformClick() : Pump()
            ' Only the start question may appear, so any other dialog raised during intake fails
            ' here.
            Assert.Equal({"データ受付を開始しますか？"}, Dialogs.Shown)
            Dim recs = File.ReadAllLines(Path.Combine(Root, "DATA", name))
            Assert.Equal(want(k), String.Concat(recs.Select(Function(r) r(24))))
            ' Takes the first number after each of the three log labels, in the order they appear
            ' in the log.
            Dim log = Regex.Matches(ReadCP932("LOG\DATA_READ_" & Survey.Kinds(k) & ".log"), "(入力件数|エラー件数|ワーニング)[^\d\r\n]*(\d+)").Cast(Of Match).Select(Function(m) m.Groups(2).Value)
            Assert.Equal({want(k).Length, want(k).Count(Function(c) c = "1"c), want(k).Count(Function(c) c = "2"c)}.Select(Function(n) CStr(n)), log)
            Assert.False(File.Exists(Path.Combine(Root, "OUT_DATA", name)))
            Assert.Equal("―", GetIni("VAL", {"", "VAL_NOHIN_DATE_INSUR", "VAL_NOHIN_DATE_HOSHLD", "VAL_NOHIN_DATE_ASSOC"}(k)))
        Next
        menu.Close()
        menu = Survey.OpenMenu()
        ' The six labels read in pairs, one pair per kind. They equal, kind by kind, the number of
        ' kept forms not classed 0 and the number classed 0 in want: 1 and 0, 2 and 1, 3 and 1.
        Assert.Equal({"1", "0", "2", "1", "3", "1"}, Enumerable.Range(0, 6).Select(Function(i) CStr(menu.lblCnt(i).Text)))
        Survey.Quit(menu)
    End Sub

    <Fact>
    Public Sub MissingInputFileIsRefused()
        Reset()
        Dim menu = Survey.OpenMenu()
        Survey.Add(2, 1, "")
        menu.optList(1).Checked = True : Pump()
        Dim f As New frmDataAccept
        f.Show() : Pump()
        ' The path is typed rather than picked, so only the existence check can refuse it.
        f.txtIn.Text = Path.Combine(Root, "IN_DATA", "NONE.txt")
        f.cmdDataAccept.PerformClick() : Pump()
        Assert.StartsWith("入力したファイルが存在しません。", Dialogs.Shown.Single())
        ' DATA still holds just the one form added above, showing a refused intake leaves it
        ' untouched.
        Assert.Single(File.ReadAllLines(Path.Combine(Root, "DATA", "KJ_R08_01001_SE.txt")))
        f.Close() : Survey.Quit(menu)
    End Sub
End Class
