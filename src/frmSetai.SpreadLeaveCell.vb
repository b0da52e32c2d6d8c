' Handles leaving a cell in any of six ssSetai grids, which share this one handler and are told
' apart by the digit in the control's name. When fraErr is visible it first moves hsbCyosa so the
' scroll position follows the column being entered. The global kj_lngSagyouKbn then picks a path.
' Above 2 nothing more happens; 1 tidies a few fields, recomputes column 8 of grid 5 and calls the
' total helpers; any other value cleans the cell being entered and trims, reformats and writes
' back the cell being left. Grid 5 paths end by calling ssSetai_Change with an event built here.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' e.Column/e.Row identify the cell being left and e.NewColumn/e.NewRow the cell being entered;
    ''' the branches below use one pair or the other, so check which before changing a condition.
    ''' </summary>
    Private Sub ssSetai_LeaveCell(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles ssSetai_5.LeaveCell, ssSetai_4.LeaveCell, ssSetai_3.LeaveCell, ssSetai_2.LeaveCell, ssSetai_0.LeaveCell, ssSetai_1.LeaveCell
        ' The grid number is the single character at position 8 of the control name, so
        ' "ssSetai_3" gives 3; a name with a non-digit there, or one shorter than nine characters,
        ' throws here.
        Dim Index As Short = CShort(CType(eventSender, FpSpread).Name.Substring(8, 1))
        ' Holds cell text as an Object so Trim, Left and string comparisons work on it under
        ' Option Strict Off.
        Dim i As Object
        Dim strNen As String = ""
        Dim wStr As String
        Dim wStr2 As String
        '診査項目行スクロールチェック
        If (fraErr.Visible = True) Then
            ' Grid 0 has no case, so the scroll bar never moves for it; grids 1 and 5 use wider
            ' column thresholds than grids 2–4.
            Select Case Index
                Case 1
                    ' Maximum - LargeChange + 1 is the highest Value a user can reach by
                    ' scrolling, so it serves as the right-end position; for example Minimum 0,
                    ' Maximum 400 and LargeChange 100 give 301.
                    If hsbCyosa.Value = hsbCyosa.Minimum Then                                     '現在最小表示行列
                        ' At the left end, entering any column past 12 jumps straight to the right
                        ' end.
                        If e.NewColumn > 12 Then                                          '最小データなら
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                     '最右端に移動
                        End If
                    ElseIf hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1 Then      '現在最右端表示行
                        ' At the right end, entering columns 0 to 3 jumps back to the left end.
                        If e.NewColumn > -1 And e.NewColumn < 4 Then                         '最右端データなら
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最の端に移動
                        End If
                    Else                                                                        'それ以外だったら
                        ' In a middle position only the last column and column 0 move the bar; the
                        ' last column does so only while Value is below 300.
                        If e.NewColumn = ssSetai_1.ActiveSheet.ColumnCount - 1 Then              '行末データの時
                            If hsbCyosa.Value < 300 Then                                                  '行頭でない
                                hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                    '行頭に移動
                            End If
                        ElseIf e.NewColumn = 0 Then                                          '行最左データの時
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最右表示行に移動
                        End If
                    End If
                ' Grids 2 to 4 share one pattern: past column 7 moves right from the left end,
                ' only column 0 moves back from the right end, and unlike grid 1 the last column
                ' needs no Value check.
                Case 2
                    If hsbCyosa.Value = hsbCyosa.Minimum Then                                     '現在最小表示行列
                        If e.NewColumn > 7 Then                                          '最小データなら
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                     '最右端に移動
                        End If
                    ElseIf hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1 Then      '現在最右端表示行
                        If e.NewColumn > -1 And e.NewColumn < 1 Then                         '最右端データなら
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最の端に移動
                        End If
                    Else                                                                        'それ以外だったら
                        If e.NewColumn = ssSetai_2.ActiveSheet.ColumnCount - 1 Then              '行末データの時
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                    '行頭に移動
                        ElseIf e.NewColumn = 0 Then                                          '行最左データの時
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最右表示行に移動
                        End If
                    End If
                Case 3
                    If hsbCyosa.Value = hsbCyosa.Minimum Then                                     '現在最小表示行列
                        If e.NewColumn > 7 Then                                          '最小データなら
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                     '最右端に移動
                        End If
                    ElseIf hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1 Then      '現在最右端表示行
                        If e.NewColumn > -1 And e.NewColumn < 1 Then                         '最右端データなら
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最の端に移動
                        End If
                    Else                                                                        'それ以外だったら
                        If e.NewColumn = ssSetai_3.ActiveSheet.ColumnCount - 1 Then              '行末データの時
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                    '行頭に移動
                        ElseIf e.NewColumn = 0 Then                                          '行最左データの時
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最右表示行に移動
                        End If
                    End If
                Case 4
                    If hsbCyosa.Value = hsbCyosa.Minimum Then                                     '現在最小表示行列
                        If e.NewColumn > 7 Then                                          '最小データなら
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                     '最右端に移動
                        End If
                    ElseIf hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1 Then      '現在最右端表示行
                        If e.NewColumn > -1 And e.NewColumn < 1 Then                         '最右端データなら
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最の端に移動
                        End If
                    Else                                                                        'それ以外だったら
                        If e.NewColumn = ssSetai_4.ActiveSheet.ColumnCount - 1 Then              '行末データの時
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                    '行頭に移動
                        ElseIf e.NewColumn = 0 Then                                          '行最左データの時
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最右表示行に移動
                        End If
                    End If
                ' Grid 5 moves right when past column 13 and moves left when columns 0 to 5 are
                ' entered.
                Case 5
                    If hsbCyosa.Value = hsbCyosa.Minimum Then                                     '現在最小表示行列
                        If e.NewColumn > 13 Then                                          '最小データなら
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                     '最右端に移動
                        End If
                    ElseIf hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1 Then      '現在最右端表示行
                        If e.NewColumn > -1 And e.NewColumn < 6 Then                         '最右端データなら
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最の端に移動
                        End If
                    Else                                                                        'それ以外だったら
                        If e.NewColumn = ssSetai_5.ActiveSheet.ColumnCount - 1 Then              '行末データの時
                            hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1                    '行頭に移動
                        ElseIf e.NewColumn = 0 Then                                          '行最左データの時
                            hsbCyosa.Value = hsbCyosa.Minimum                                         '最右表示行に移動
                        End If
                    End If
            End Select
        End If

        ' The scroll handling above runs before this exit, so it still works when this exit is
        ' taken.
        If kj_HFVariable_v08.kj_lngSagyouKbn > 2 Then Exit Sub        '入力終了なら抜ける

        ' Only the value 1 takes this branch; 2 and every value below 1 take the Else branch.
        If kj_HFVariable_v08.kj_lngSagyouKbn = 1 Then
            ' Only row 0 of grid 1 is touched here, and only when leaving column 0 or column 2; a
            ' blank cell is left as it is.
            If Index = 1 And e.Row = 0 Then
                If e.Column = 0 Then
                    i = ssSetai_1.ActiveSheet.GetText(0, 0)
                    i = Trim(i)
                    If i <> "" Then
                        ' Column 0 uses 2 as the second argument and column 2 uses 6, the same
                        ' pairing the Else branch applies to these columns.
                        i = kj_HFCommon_v08.kj_GetNoKanma(i, 2)
                        ssSetai_1.ActiveSheet.SetText(0, 0, i)
                    End If
                ElseIf e.Column = 2 Then
                    i = ssSetai_1.ActiveSheet.GetText(0, 2)
                    i = Trim(i)
                    If i <> "" Then
                        i = kj_HFCommon_v08.kj_GetNoKanma(i, 6)
                        ssSetai_1.ActiveSheet.SetText(0, 2, i)
                    End If
                End If
            End If

            ' Leaving any of columns 5, 6 or 7 in a real row of grid 5 recomputes column 8 from
            ' all three; e.Row > -1 excludes the header-style row index -1.
            If Index = 5 And e.Row > -1 And (e.Column = 5 Or e.Column = 6 Or e.Column = 7) Then
                Dim vSaData As Object
                vSaData = ssSetai_5.ActiveSheet.GetText(e.Row, 5)
                Dim vTukiData As Object
                vTukiData = ssSetai_5.ActiveSheet.GetText(e.Row, 6)
                Dim vNTukiData As Object
                vNTukiData = ssSetai_5.ActiveSheet.GetText(e.Row, 7)
                ' When all three cells are blank, column 8 is left unchanged rather than cleared.
                If Trim(vSaData) <> "" Or Trim(vTukiData) <> "" Or Trim(vNTukiData) <> "" Then
                    Dim vWork As Object
                    ' Takes characters 5–6 of kj_strIniValUsedYear; Format then pads the result to
                    ' two digits.
                    vWork = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)
                    ' Joins the first character of column 5, columns 6 and 7 each passed through
                    ' kj_GetNoKanma with 2, and the literal "01" into the first value for
                    ' kj_GetAge.
                    wStr = Microsoft.VisualBasic.Left(vSaData, 1) & kj_HFCommon_v08.kj_GetNoKanma(vTukiData, 2) & kj_HFCommon_v08.kj_GetNoKanma(vNTukiData, 2) & "01"
                    ' The second value is kj_strIniValNengo, kj_strIniValNendoW padded to two
                    ' digits, the two characters above padded, and "30"; for example NendoW 5 and
                    ' characters "04" give the Nengo text followed by "050430".
                    wStr2 = kj_HFVariable_v08.kj_strIniValNengo & VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(vWork, "00") & "30"

                    ' On failure "?" goes to column 8, as in the Else branch.
                    If kj_HFCommon_v08.kj_GetAge(wStr, wStr2, strNen) = False Then
                        strNen = "?"
                    End If
                    ' strNen is written either way, so column 8 holds the kj_GetAge result or "?".
                    ssSetai_5.ActiveSheet.SetText(e.Row, 8, strNen)
                End If
            End If

            ' The helpers run in this order: GetKisoKazei, then ChkGoukeiLen, then ssSetai_Change.
            If Index = 5 And e.Column > 10 And e.Row > -1 Then
                GetKisoKazei()
            End If
            ' VB gives And higher precedence than Or, so this reads (grid 2 to 4) Or (grid 5 And
            ' column > 10).
            If Index >= 2 And Index <= 4 Or Index = 5 And e.Column > 10 Then
                ChkGoukeiLen()
            End If
            If Index = 5 Then
                ' Builds a ChangeEventArgs for the cell being left over a new SpreadView of the
                ' sender, so ssSetai_Change runs when the user leaves a cell in grid 5, even
                ' without a change event; this call does not check e.Row.
                ssSetai_Change(eventSender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(eventSender), e.Row, e.Column))
            End If
        Else
            '照査中の入力の場合
            '20140225 スプレッド列追加対応　↓にて　追加列指定とともに新型コード用列数を省略（一括処理）している為追加に対応出来ない
            '                ↓今後対応する場合　追加列にて一括処理の対象から外すことで対応すること

            '次の列の右寄せを解除 ------- START ----------
            If e.NewColumn > -1 And e.NewRow > -1 Then
                ' Rewrites the cell being entered through kj_GetNoKanma with 0 before editing
                ' starts; grid 0 is skipped, and grid 1 does this only for columns above 9.
                Select Case Index
                    Case 1
                        i = ssSetai_1.ActiveSheet.GetText(e.NewRow, e.NewColumn)
                        If e.NewColumn > 9 Then
                            i = kj_HFCommon_v08.kj_GetNoKanma(i, 0)
                            ssSetai_1.ActiveSheet.SetText(e.NewRow, e.NewColumn, i)
                        End If
                    Case 2
                        i = ssSetai_2.ActiveSheet.GetText(e.NewRow, e.NewColumn)
                        i = kj_HFCommon_v08.kj_GetNoKanma(i, 0)
                        ssSetai_2.ActiveSheet.SetText(e.NewRow, e.NewColumn, i)
                    Case 3
                        i = ssSetai_3.ActiveSheet.GetText(e.NewRow, e.NewColumn)
                        i = kj_HFCommon_v08.kj_GetNoKanma(i, 0)
                        ssSetai_3.ActiveSheet.SetText(e.NewRow, e.NewColumn, i)
                    Case 4
                        i = ssSetai_4.ActiveSheet.GetText(e.NewRow, e.NewColumn)
                        i = kj_HFCommon_v08.kj_GetNoKanma(i, 0)
                        ssSetai_4.ActiveSheet.SetText(e.NewRow, e.NewColumn, i)
                    Case 5
                        i = ssSetai_5.ActiveSheet.GetText(e.NewRow, e.NewColumn)
                        ' Grid 5 does this only for columns above 10, and never in its last row
                        ' (RowCount - 1).
                        If e.NewColumn > 10 And e.NewRow < ssSetai_5.ActiveSheet.RowCount - 1 Then
                            i = kj_HFCommon_v08.kj_GetNoKanma(i, 0)
                            ssSetai_5.ActiveSheet.SetText(e.NewRow, e.NewColumn, i)
                        End If
                End Select
            End If

            ' A negative row or column gives an empty string, which the write-back guard below
            ' then ignores.
            If e.Row < 0 Or e.Column < 0 Then
                i = ""
            Else
                Select Case Index
                    Case 0
                        i = ssSetai_0.ActiveSheet.GetText(e.Row, e.Column)
                    Case 1
                        i = ssSetai_1.ActiveSheet.GetText(e.Row, e.Column)
                    Case 2
                        i = ssSetai_2.ActiveSheet.GetText(e.Row, e.Column)
                    Case 3
                        i = ssSetai_3.ActiveSheet.GetText(e.Row, e.Column)
                    Case 4
                        i = ssSetai_4.ActiveSheet.GetText(e.Row, e.Column)
                    Case 5
                        i = ssSetai_5.ActiveSheet.GetText(e.Row, e.Column)
                End Select
            End If
            ' Trim removes leading and trailing spaces only; commas are handled in the next step.
            i = Trim(i)
            '全角→半角のチェックがずっとコメントになっておりました
            '2007/4/8〜一部端末においてＡＣＣＥＳＳ利用からスプレッドへ受け渡し時?に,が全角で登録されている問題による調整
            '新スプレッドオーナードローについては入力データのコントロールいれている為対象外
            '新規全角カンマは標準では登録できない為従って不要と思われる
            If InStr(i, ",") <> 0 Then                 '全角チェック
                ' Any value that contains the comma character in the literal above is passed
                ' through kj_GetNoKanma with 0 before the per-column formatting.
                i = kj_HFCommon_v08.kj_GetNoKanma(i, 0)
            End If
            ' Each grid/column pair maps to a character limit: Left takes at most that many
            ' characters (a shorter value stays whole) and the result goes to kj_SetFormat;
            ' columns not listed keep the trimmed text.
            If e.Column > -1 And e.Row > -1 Then
                Select Case Index
                    Case 1
                        ' Columns 0 and 2 use kj_GetNoKanma with 2 and 6 only when nonblank, as in
                        ' the kj_lngSagyouKbn = 1 branch; column 7 is limited to 11 characters and
                        ' columns 10–15 to 6.
                        Select Case e.Column
                            Case 0
                                If i <> "" Then
                                    i = kj_HFCommon_v08.kj_GetNoKanma(i, 2)
                                End If
                            Case 2
                                If i <> "" Then
                                    i = kj_HFCommon_v08.kj_GetNoKanma(i, 6)
                                End If
                            Case 7
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 11))
                            Case 10 To 15
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 6))
                        End Select
                    ' Grids 2–4 share limits: columns 0–1 take 11 characters, columns 2–3 and 8
                    ' take 9, columns 4, 6, 7 and 9 take 12, and column 5 takes 8; for example a
                    ' 14-character value in column 4 keeps its first 12.
                    Case 2, 3, 4
                        Select Case e.Column
                            Case 0 To 1
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 11))
                            Case 2 To 3, 8
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 9))
                            Case 4, 6, 7, 9
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 12))
                            Case 5
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 8))
                        End Select
                    Case 5
                        '異動者は新規用紙以下を処理
                        If e.Column = 5 Or e.Column = 6 Or e.Column = 7 Then
                            ' Same column-8 recalculation as the kj_lngSagyouKbn = 1 path; it
                            ' reads columns 5–7 from the sheet, so column 6 or 7 is used as
                            ' stored, before the formatting below.
                            Dim vSaData As Object
                            vSaData = ssSetai_5.ActiveSheet.GetText(e.Row, 5)
                            Dim vTukiData As Object
                            vTukiData = ssSetai_5.ActiveSheet.GetText(e.Row, 6)
                            Dim vNTukiData As Object
                            vNTukiData = ssSetai_5.ActiveSheet.GetText(e.Row, 7)
                            If Trim(vSaData) <> "" Or Trim(vTukiData) <> "" Or Trim(vNTukiData) <> "" Then
                                Dim vWorkX As Object
                                vWorkX = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)
                                ' Uses the same first-value layout as the kj_lngSagyouKbn = 1
                                ' path: the first character of column 5, columns 6 and 7 passed
                                ' through kj_GetNoKanma with 2, and "01".
                                wStr = Microsoft.VisualBasic.Left(vSaData, 1) & kj_HFCommon_v08.kj_GetNoKanma(vTukiData, 2) & kj_HFCommon_v08.kj_GetNoKanma(vNTukiData, 2) & "01"
                                wStr2 = kj_HFVariable_v08.kj_strIniValNengo & VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(vWorkX, "00") & "30"

                                ' On failure this branch writes "?" to column 8, as the
                                ' kj_lngSagyouKbn = 1 branch does.
                                If kj_HFCommon_v08.kj_GetAge(wStr, wStr2, strNen) = False Then
                                    strNen = "?"
                                End If
                                ' Column 8 is written before the cell being left is written back,
                                ' so that write-back only affects the cell being left.
                                ssSetai_5.ActiveSheet.SetText(e.Row, 8, strNen)
                            End If
                        End If

                        ' After the age step, columns 6 and 7 pass through kj_GetNoKanma with 2
                        ' when nonblank; columns 11, 13, 15 and 16 are limited to 10 characters,
                        ' 12 to 8 and 14 to 6.
                        Select Case (e.Column)
                            Case 6, 7
                                If (i <> "") Then
                                    i = kj_HFCommon_v08.kj_GetNoKanma(i, 2)
                                End If
                                '用紙追加に伴う処理　↓
                            Case 11, 13, 15, 16
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 10))
                            Case 12
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 8))
                            Case 14
                                i = kj_HFCommon_v08.kj_SetFormat(Microsoft.VisualBasic.Left(i, 6))
                        End Select
                End Select


                ' Every grid, grid 0 included, gets the trimmed and formatted text written back
                ' into the cell being left.
                Select Case Index
                    Case 0
                        ssSetai_0.ActiveSheet.SetText(e.Row, e.Column, i)
                    Case 1
                        ssSetai_1.ActiveSheet.SetText(e.Row, e.Column, i)
                    Case 2
                        ssSetai_2.ActiveSheet.SetText(e.Row, e.Column, i)
                    Case 3
                        ssSetai_3.ActiveSheet.SetText(e.Row, e.Column, i)
                    Case 4
                        ssSetai_4.ActiveSheet.SetText(e.Row, e.Column, i)
                    Case 5
                        ssSetai_5.ActiveSheet.SetText(e.Row, e.Column, i)
                End Select
                ' Only grid 5 refreshes totals: GetGoukei runs first, then ssSetai_Change gets an
                ' event built for the cell being left.
                If (Index = 5) Then
                    GetGoukei()
                    ssSetai_Change(eventSender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(eventSender), e.Row, e.Column))
                End If
            End If
        End If
    End Sub
End Class
