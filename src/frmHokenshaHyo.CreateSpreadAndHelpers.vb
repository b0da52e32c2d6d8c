' Resets and maintains an entry form made of three spread grids, an error-list grid and several
' message labels, and keeps the grids' sum cells from holding totals that are too long.
' CreateSpread clears every grid and label and sets each grid's locking and tab order from the
' mode value kj_lngSagyouKbn. In mode 1 it also writes the header codes from the kj_strIniVal
' values and resets the shared details, header and history records. ClearType resets the same
' input position, sequence limit and history, but keeps the current records as the new baseline.
' ChkGoukeiLen recomputes each sum cell's total and either restores its spreadsheet formula or
' replaces it with a fixed 0. SSReDraw suspends and resumes layout of the three grids, and
' SSSetFocus moves the cursor to the first count cell in mode 2.
Partial Friend Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    '　機能：スプレッドのセルを設定する
    '　戻値：True  - 設定成功
    '　　　　False - 設定失敗
    '-------------------------------------------------------------------------------
    Function CreateSpread(ByRef i_blnSSAllClear As Boolean) As Boolean

        ' Returns the form to an empty state. i_blnSSAllClear decides whether the prefecture and
        ' insurer labels are cleared and, in mode 1, refilled from the ini values; with False they
        ' keep their text. Both colour strings are filled by kj_GetCodeName further down.
        Dim w_strForeColor As String = ""
        Dim w_strBackColor As String = ""

        On Error GoTo CreateSpreadErr

        ' Set before any work, so an error that jumps to CreateSpreadErr ends the function with
        ' False; True is assigned only after every step has run.
        CreateSpread = False
        '窓口情報
        lblUpdate.Text = ""                     '更新日
        lblBango.Text = ""                      '処理番号

        'ｴﾗｰﾒｯｾｰｼﾞｴﾘｱ
        lblErrMsg1.Text = ""                    '1行目
        lblErrMsg2.Text = ""                    '2行目
        lblErrCnt(0).Text = ""                  'ｴﾗｰ件数
        lblErrCnt(0).BackColor = System.Drawing.Color.White
        lblErrCnt(0).ForeColor = System.Drawing.Color.Black
        lblErrCnt(1).Text = ""                  '警告件数
        lblErrCnt(1).BackColor = System.Drawing.Color.White
        lblErrCnt(1).ForeColor = System.Drawing.Color.Black
        lblErrKbn.Text = ""                     'エラー・警告区分
        lblErrKbn.ForeColor = System.Drawing.Color.Black
        lblErrKbn.BackColor = System.Drawing.SystemColors.Control

        ' On a partial clear the header labels are left alone, so the same prefecture and insurer
        ' stay on screen.
        If i_blnSSAllClear = True Then

            lblPrefecture.Text = ""                 '都道府県
            lblAssoc.Text = ""                      '保険者

        End If

        ' Moves the message scroll bar back to the top to match the emptied message labels.
        vsbErrMsg.Value = 0                     '縦ｽｸﾛｰﾙﾊﾞｰ 位置

        'エラーリスト
        With ssErrLst.ActiveSheet
            ssErrLst.SuspendLayout()            '再描画をオフ
            ' The list is resized to ERR_LIST_ROW_CNT rows before clearing, so the clear and the
            ' grey background cover exactly that many rows. Layout is suspended around the batch.
            .RowCount = ERR_LIST_ROW_CNT
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .Cells(0, 0, .RowCount - 1, .ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
            ssErrLst.ResumeLayout()             '再描画をオン
        End With

        With ssHokensha_0                       '保険者
            .TabStop = False
            ' Protection is switched on, the default style is locked and every existing cell is
            ' unlocked, then protection is switched off again. This grid therefore ends
            ' unprotected, unlike the other two grids.
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
            .ActiveSheet.Protect = True
            .ActiveSheet.DefaultStyle.Locked = True
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = False
            .ActiveSheet.Protect = False
        End With
        ' LockHokenshaSpread runs for each grid only in mode 1; in any other mode the grids keep
        ' the lock state set in this method.
        If kj_lngSagyouKbn = 1 Then
            LockHokenshaSpread(0)                   '保険者　ロック解除
        End If

        With ssHokensha_1                       '被保険者・レセプト件数
            ' Modes below 3 keep this grid in the tab order; from mode 3 upward, keyboard
            ' navigation skips it.
            If (kj_lngSagyouKbn < 3) Then
                .TabStop = True
            Else
                .TabStop = False
            End If
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
            ' Protection stays on for this grid after the method ends, so the Locked flags set
            ' below decide which cells can be edited.
            .ActiveSheet.Protect = True
            .ActiveSheet.DefaultStyle.Locked = True
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = False

            .ActiveSheet.RowHeader.DefaultStyle.Locked = False
            .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
            .ActiveSheet.SheetCorner.DefaultStyle.Locked = False

            If kj_lngSagyouKbn = 1 Then
                LockHokenshaSpread(1)               '被保険者・レセプト件数 ロック解除
            End If

            '保険者拠出金
            .ActiveSheet.Cells(14, 2, 14, 2).BackColor = System.Drawing.SystemColors.Control
            ' Row 14, column 2 becomes a grey currency cell. A new cell type is assigned first,
            ' then read back into w_cell_type1, given the comma separator and assigned again, so
            ' the range uses the changed type.
            .ActiveSheet.Cells(14, 2, 14, 2).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType 'カンマ設定
            Dim w_cell_type1 As New FarPoint.Win.Spread.CellType.CurrencyCellType
            w_cell_type1 = .ActiveSheet.Cells(14, 2, 14, 2).CellType
            w_cell_type1.Separator = ","
            .ActiveSheet.Cells(14, 2, 14, 2).CellType = w_cell_type1
            .Refresh()
            ' With protection on, the default style is unlocked and only this cell is locked, so
            ' the cell cannot be typed into while the other cells stay editable.
            .ActiveSheet.Protect = True                 'ロック
            .ActiveSheet.DefaultStyle.Locked = False    '保険者拠出金のみロック解除
            .ActiveSheet.Cells(14, 2, 14, 2).Locked = True

            '保険料負担額 (現物給付・現金給付)
            .ActiveSheet.Cells(16, 1, 19, 2).BackColor = System.Drawing.SystemColors.Control
            ' Same steps for rows 16 to 19, columns 1 and 2. That range is eight cells, and all of
            ' them become grey, comma-formatted and locked.
            .ActiveSheet.Cells(16, 1, 19, 2).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType 'カンマ設定
            w_cell_type1 = .ActiveSheet.Cells(16, 1, 19, 2).CellType
            w_cell_type1.Separator = ","
            .ActiveSheet.Cells(16, 1, 19, 2).CellType = w_cell_type1
            .Refresh()
            .ActiveSheet.Protect = True                 'ロック
            .ActiveSheet.DefaultStyle.Locked = False    '保険料負担額のみロック解除
            .ActiveSheet.Cells(16, 1, 19, 2).Locked = True

            '１行目ヘッダー
            .ActiveSheet.RowHeader.DefaultStyle.Locked = False      'ロック解除
            .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False   'ロック解除
            .ActiveSheet.SheetCorner.DefaultStyle.Locked = False    'ロック解除

        End With

        With ssHokensha_2                       '自己負担額
            ' Same tab-order rule as ssHokensha_1. This grid has no fixed locked cells; only
            ' LockHokenshaSpread(2) changes its locking, and only in mode 1.
            If (kj_lngSagyouKbn < 3) Then
                .TabStop = True
            Else
                .TabStop = False
            End If
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
            .ActiveSheet.Protect = True
            .ActiveSheet.DefaultStyle.Locked = True
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = False

            .ActiveSheet.RowHeader.DefaultStyle.Locked = False
            .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
            .ActiveSheet.SheetCorner.DefaultStyle.Locked = False

            If kj_lngSagyouKbn = 1 Then
                LockHokenshaSpread(2)               '自己負担額 ロック解除
            End If

        End With

        If i_blnSSAllClear = True Then

            ' On a full clear in mode 1, the labels and row 0, columns 0 to 2 of ssHokensha_0 are
            ' filled from the ini values.
            If kj_lngSagyouKbn = 1 Then

                lblPrefecture.Text = kj_strIniValTodoufukenName                 '都道府県
                lblAssoc.Text = kj_strIniValHokensyaName                        '保険者

                ssHokensha_0.ActiveSheet.SetText(0, 0, kj_strIniValTodoufukenNo)    '都道府県　No.
                ssHokensha_0.ActiveSheet.SetText(0, 1, kj_strIniValHokensyaNo)      '保険者No.
                ' If the lookup of the insurer class code fails, the raw code is shown. Otherwise
                ' whatever kj_GetCodeName left in w_strBackColor is written to the cell.
                If kj_GetCodeName("s_gl_mas_code_info_tbl", "s_hokensya_kbn", kj_strIniValHokensyaKbn, 1, w_strBackColor, w_strForeColor, kj_lngDllRtn) = False Then
                    ssHokensha_0.ActiveSheet.SetText(0, 2, kj_strIniValHokensyaKbn)     '保険者区分
                Else
                    ssHokensha_0.ActiveSheet.SetText(0, 2, w_strBackColor)              '保険者区分
                End If
            End If

        End If
        ' Brings fraHokensha in front of the other controls.
        fraHokensha.BringToFront()

        '入力シーケンスを初期化する
        If kj_lngSagyouKbn = 1 Then
            ' In mode 1 the input position restarts at 0 and the highest sequence value at 99, the
            ' same values ClearType uses.
            kj_lngNowIdx = 0                        '現在の入力位置を初期化する
            kj_lngMaxSeq = 99                       '最高位入力シーケンスの初期値を初期化する

            'コードを変換する
            With kj_hs_details_rec
                'レコード区分
                .H_01 = kj_strIniValTodoufukenNo        '都道府県番号
                ' H_01 to H_03 take the ini codes, so the record matches what row 0 of
                ' ssHokensha_0 now shows.
                .H_02 = kj_strIniValHokensyaNo          '保険者番号
                .H_03 = kj_strIniValHokensyaKbn         '保険者区分

                ' K_, I_ and T_ fields are blanked to 7 spaces, and H_04 to H_07 to 12 spaces.
                ' These are the same widths as the length limits ChkGoukeiLen applies to the count
                ' totals and the self-pay total.
                .K_01 = Space(7)            '都道府県番号
                .K_02 = Space(7)            '保険者番号
                .K_03 = Space(7)            '記号
                .K_04 = Space(7)            '初病
                .K_05 = Space(7)            '入院から転棟等
                .K_06 = Space(7)            '循環器改善
                .K_07 = Space(7)            '循環器から改善
                .K_08 = Space(7)            '痴呆2A以上
                .K_09 = Space(7)            '2A以上から改善
                .K_10 = Space(7)            '精神障害改善
                .K_11 = Space(7)            '精神障害から改善
                .K_12 = Space(7)            '内分泌系統出産
                .K_13 = Space(7)            '内分泌系統出産以外
                .K_14 = Space(7)            '消化器系入院の時
                .K_15 = Space(7)            '呼吸器系入院の時
                .K_16 = Space(7)            '脳神経系入院の時
                .K_17 = Space(7)            '腫瘍系入院の時
                .K_18 = Space(7)            '整形系その他入院の時
                .K_19 = Space(7)            '熱傷入院の時
                .K_20 = Space(7)            '食科器中毒入院の時

                .I_01 = Space(7)            '入院の時
                .I_02 = Space(7)            '循環器改善の時
                .I_03 = Space(7)            '循環器から改善の時
                .I_04 = Space(7)            '痴呆2A以上の時
                .I_05 = Space(7)            '2A以上から改善の時
                .I_06 = Space(7)            '精神障害改善の時
                .I_07 = Space(7)            '精神障害から改善の時
                .I_08 = Space(7)            '内分泌系統出産の時
                .I_09 = Space(7)            '内分泌系統出産以外の時
                .I_10 = Space(7)            '消化器系入院の時
                .I_11 = Space(7)            '呼吸器系入院の時
                .I_12 = Space(7)            '脳神経系入院の時
                .I_13 = Space(7)            '腫瘍系入院の時
                .I_14 = Space(7)            '整形系その他入院の時
                .I_15 = Space(7)            '熱傷入院の時
                .I_16 = Space(7)            '食科器中毒入院の時

                .T_01 = Space(7)            '入院の時
                .T_02 = Space(7)            '循環器改善の時
                .T_03 = Space(7)            '循環器から改善の時
                .T_04 = Space(7)            '痴呆2A以上の時
                .T_05 = Space(7)            '2A以上から改善の時
                .T_06 = Space(7)            '精神障害改善の時
                .T_07 = Space(7)            '精神障害から改善の時
                .T_08 = Space(7)            '内分泌系統出産の時
                .T_09 = Space(7)            '内分泌系統出産以外の時
                .T_10 = Space(7)            '消化器系入院の時
                .T_11 = Space(7)            '呼吸器系入院の時
                .T_12 = Space(7)            '脳神経系入院の時
                .T_13 = Space(7)            '腫瘍系入院の時
                .T_14 = Space(7)            '整形系その他入院の時
                .T_16 = Space(7)            '出産

                .H_04 = Space(12)           '本人の計
                .H_05 = Space(12)           '家族の計（高額所得者を除く）
                .H_06 = Space(12)           '高額所得者
                .H_07 = Space(12)           '（本人＋家族＋高額所得者）合計
            End With

            '履歴レコード初期化
            ReDim kj_hs_history_rec(0)                  '履歴レコード
            ' ReDim without Preserve leaves the history with a single fresh element. The blanked
            ' details become the baseline record, and both the baseline and the current header
            ' take that element's HEADER, so all of them start from the same empty state.
            kj_hs_details_ini_rec = kj_hs_details_rec
            kj_header_ini_rec = kj_hs_history_rec(0).HEADER
            kj_header_rec = kj_hs_history_rec(0).HEADER
        End If

        CreateSpread = True

        Exit Function

        '----- エラートラップ -----
CreateSpreadErr:
        ' Error exit: logs the program name, the log path under kj_strIniLogDir, the location and
        ' the VB error number and text through gl_Com.VbErrorVB6. The function then returns the
        ' False set on entry.
        With gl_Com
            .VbErrorVB6(kj_strIniPgName, _
                        kj_strIniLogDir & "\" & kj_strIniSysLog, _
                        "frmHokenshaHyo.CreateSpread", _
                        "未入力ﾁｪｯｸ", _
                        "未入力が存在するかﾁｪｯｸを行う", _
                        Err.Number, Err.Description)
        End With

    End Function

    '-------------------------------------------------------------------------------
    '　機能：カーソル位置を設定する
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Sub SSSetFocus()

        ' Does nothing until blnIniOK is True, and acts only in mode 2. There it puts the active
        ' cell at row 0, column 0 of ssHokensha_1 and gives that grid focus.
        If blnIniOK = False Then Exit Sub
        If kj_lngSagyouKbn <> 2 Then Exit Sub

        With ssHokensha_1                       '被保険者・レセプト件数フォーカス設定
            .ActiveSheet.SetActiveCell(0, 0)
            .Focus()
        End With

    End Sub

    '-------------------------------------------------------------------------------
    '　機能：スプレッドの再描画を行う・止める
    '　引数：I/ True - 再描画を行う, False - 再描画を止める
    '-------------------------------------------------------------------------------
    Sub SSReDraw(ByRef i_blnReDraw As Boolean)

        ' False suspends layout on all three entry grids and True resumes it, so a False call
        ' should be matched by a later True call around a batch of changes. The error-list grid is
        ' not affected.
        If i_blnReDraw = False Then
            '再描画を止める
            ssHokensha_0.SuspendLayout()        '再描画をオフ
            ssHokensha_1.SuspendLayout()        '再描画をオフ
            ssHokensha_2.SuspendLayout()        '再描画をオフ
        Else
            '再描画を行う
            ssHokensha_0.ResumeLayout()         '再描画をオン
            ssHokensha_1.ResumeLayout()         '再描画をオン
            ssHokensha_2.ResumeLayout()         '再描画をオン
        End If

    End Sub

    '-------------------------------------------------------------------------------
    '　機能：帳票変更
    '　引数：無し
    '　戻値：ステータスコード
    '-------------------------------------------------------------------------------
    Function ClearType() As Boolean

        ' The function is declared Boolean, so 0 becomes False and 1 becomes True. The result is
        ' True once the reset below has run.
        ClearType = 0

        kj_lngNowIdx = 0                        '現在の入力位置を初期化する
        kj_lngMaxSeq = 99                       '最高位入力シーケンスの初期値を初期化する

        ' Unlike CreateSpread, the current header and details are kept and become the baseline
        ' records instead of being blanked; only the position, the sequence limit and the history
        ' are reset.
        kj_header_ini_rec = kj_header_rec
        kj_hs_details_ini_rec = kj_hs_details_rec

        '履歴レコード初期化
        ReDim kj_hs_history_rec(0)                  '履歴レコード

        ClearType = 1

    End Function

    '-------------------------------------------------------------------------------
    '　機能：被保険者・レセプト件数合計データ長調整
    '　引数：無し
    '　戻値：無し
    '-------------------------------------------------------------------------------
    Sub ChkGoukeiLen()
        ' Every sum cell is handled the same way. Its operands are read, any non-numeric value
        ' counts as 0, and the length of the total's text is checked. If it is too long, the
        ' formula is removed and the cell shows 0. Otherwise the A1-style formula is written back;
        ' it shows the sum when any operand is non-blank, and an empty string when all of them are
        ' blank.
        Dim i As Integer
        Dim j As Integer
        Dim varTotal As Object

        Dim varVal1 As Object
        Dim varVal2 As Object

        'レセプト種類別件数
        With ssHokensha_1
            ' Rows 1 to 15 in formula notation are row indexes 0 to 14, and column A (index 0)
            ' holds the sum of columns B and C in the same row. Example: 5000000 and 6000000 give
            ' 11000000, eight characters, so column A of that row is set to 0. 4000000 and 3000000
            ' give 7000000, seven characters, so the formula stays.
            For i = 1 To 15
                varVal1 = .ActiveSheet.GetValue(i - 1, 1)
                If IsNumeric(varVal1) = False Then varVal1 = 0
                varVal2 = .ActiveSheet.GetValue(i - 1, 2)
                If IsNumeric(varVal2) = False Then varVal2 = 0

                varTotal = varVal1 + varVal2
                If IsNothing(varTotal) Then varTotal = ""

                If Trim(varTotal) <> "" Then
                    If Len(CStr(varTotal)) > 7 Then
                        .ActiveSheet.Cells(i - 1, 0).Formula = ""
                        .ActiveSheet.SetText(i - 1, 0, "0")
                    Else
                        .ActiveSheet.Cells(i - 1, 0).Formula = "IF(OR(B" & i & "<>""""," & _
                                                                "C" & i & "<>""""),SUM(B" & i & ":C" & i & "),"""")"
                    End If
                End If
            Next

            '合計（本人、家族、高額）
            For j = 1 To 3
                ' varTotal starts as Nothing, and late-bound addition treats it as 0 on the first
                ' row. After the inner loop it holds the total of rows 0 to 14 for column j-1.
                varTotal = Nothing
                For i = 0 To 14
                    varVal1 = .ActiveSheet.GetValue(i, j - 1)
                    If IsNumeric(varVal1) = False Then varVal1 = 0
                    varTotal = varTotal + varVal1
                Next
                If IsNothing(varTotal) Then varTotal = ""

                If Trim(varTotal) <> "" Then
                    ' Row index 15 holds each column's total. Above 7 characters it becomes a
                    ' fixed 0; otherwise the formula summing rows 1 to 15 is restored.
                    If Len(CStr(varTotal)) > 7 Then
                        .ActiveSheet.Cells(15, j - 1).Formula = ""
                        .ActiveSheet.SetText(15, j - 1, "0")
                    Else
                        ' j selects the column letter used in the formula: 1 is A, 2 is B and 3 is
                        ' C, which are the same columns as indexes 0, 1 and 2 read above.
                        Select Case j
                            Case 1
                                .ActiveSheet.Cells(15, j - 1).Formula = "IF(OR(A1<>""""," & _
                                                                         "A2<>""""," & _
                                                                         "A3<>""""," & _
                                                                         "A4<>""""," & _
                                                                         "A5<>""""," & _
                                                                         "A6<>""""," & _
                                                                         "A7<>""""," & _
                                                                         "A8<>""""," & _
                                                                         "A9<>""""," & _
                                                                         "A10<>""""," & _
                                                                         "A11<>""""," & _
                                                                         "A12<>""""," & _
                                                                         "A13<>""""," & _
                                                                         "A14<>""""," & _
                                                                         "A15<>""""),SUM(A1:A15),"""")"

                            Case 2
                                .ActiveSheet.Cells(15, j - 1).Formula = "IF(OR(B1<>""""," & _
                                                                         "B2<>""""," & _
                                                                         "B3<>""""," & _
                                                                         "B4<>""""," & _
                                                                         "B5<>""""," & _
                                                                         "B6<>""""," & _
                                                                         "B7<>""""," & _
                                                                         "B8<>""""," & _
                                                                         "B9<>""""," & _
                                                                         "B10<>""""," & _
                                                                         "B11<>""""," & _
                                                                         "B12<>""""," & _
                                                                         "B13<>""""," & _
                                                                         "B14<>""""," & _
                                                                         "B15<>""""),SUM(B1:B15),"""")"

                            Case 3
                                .ActiveSheet.Cells(15, j - 1).Formula = "IF(OR(C1<>""""," & _
                                                                         "C2<>""""," & _
                                                                         "C3<>""""," & _
                                                                         "C4<>""""," & _
                                                                         "C5<>""""," & _
                                                                         "C6<>""""," & _
                                                                         "C7<>""""," & _
                                                                         "C8<>""""," & _
                                                                         "C9<>""""," & _
                                                                         "C10<>""""," & _
                                                                         "C11<>""""," & _
                                                                         "C12<>""""," & _
                                                                         "C13<>""""," & _
                                                                         "C14<>""""," & _
                                                                         "C15<>""""),SUM(C1:C15),"""")"

                        End Select
                    End If
                End If
            Next
        End With

        '自己負担額
        With ssHokensha_2
            ' Row 0 of ssHokensha_2: columns A and B are summed into column C, with a 12-character
            ' limit. Example: 600000000000 + 500000000000 = 1100000000000, thirteen characters, so
            ' C1 is set to 0.
            varVal1 = .ActiveSheet.GetValue(0, 0)
            If IsNumeric(varVal1) = False Then varVal1 = 0
            varVal2 = .ActiveSheet.GetValue(0, 1)
            If IsNumeric(varVal2) = False Then varVal2 = 0

            varTotal = varVal1 + varVal2
            If IsNothing(varTotal) Then varTotal = ""

            If Trim(varTotal) <> "" Then
                If Len(CStr(varTotal)) > 12 Then
                    .ActiveSheet.Cells(0, 2).Formula = ""
                    .ActiveSheet.SetText(0, 2, "0")
                Else
                    ' When the total fits, column C gets a formula that shows an empty string
                    ' while both A1 and B1 are blank.
                    .ActiveSheet.Cells(0, 2).Formula = _
                        "IF(OR(A1<>"""",B1<>""""),SUM(A1:B1),"""")"
                End If
            End If
        End With
    End Sub
End Class
