' Resets the household entry screen for a fresh or edited record. It blanks the status and error
' labels, empties the error list, then works through the six Spread controls ssSetai_0 to
' ssSetai_5 in order, clearing their data and setting tab stops and protection. Only when
' i_blnSSAllClear is True and kj_lngSagyouKbn is 1 does it rebuild the numeric cell types, locked
' cells and subtotal formulas of sheets 1 to 5. Whenever kj_lngSagyouKbn is 1, whatever the flag,
' it then loads the configured defaults into the screen and the shared kj_ record variables and
' copies them into the matching _ini_ variables. Any runtime error goes to one handler that logs
' it and returns False.
Imports System.Math
Imports FarPoint.Win.Spread

Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

#Region " 関数 "

#Region " Spreadの作成 "
    ''' <summary>
    ''' Spreadの作成
    ''' </summary>
    ''' <param name="i_blnSSAllClear">True=セルの内容をクリアする</param>
    ''' <returns>True=正常,False=初期化異常</returns>
    Public Function CreateSpread(ByRef i_blnSSAllClear As Boolean) As Boolean
        ' Every statement below runs under this handler. A failure at any step jumps straight to
        ' ExceptionCatch, so the sheets and record variables stay however far setup had got, and
        ' the caller receives False.
        On Error GoTo ExceptionCatch

        ' The result starts as False. The real exits at the end use explicit Return statements:
        ' True after the last step, False from the handler.
        CreateSpread = False

        ' The update and number labels are blanked on every call, whichever way i_blnSSAllClear is
        ' set.
        lblUpdate.Text = ""         '★更新ﾗﾍﾞﾙの設定
        lblBango.Text = ""          '★SPREAD-[No]ラベルの設定

        ' Both error message lines are emptied before the error list below is rebuilt, so text
        ' about the previous record does not stay beside the empty list.
        lblErrMsg1.Text = ""        '★ｴﾗｰﾒｯｾｰｼﾞ行1
        lblErrMsg2.Text = ""        '★ｴﾗｰﾒｯｾｰｼﾞ行2
        ' Both error-count labels go back to black text on white, and the error kind label to
        ' black on the system control colour, replacing whatever colours they held before this
        ' call.
        lblErrCnt(0).Text = ""        'ｴﾗｰ件数ﾗﾍﾞﾙ（エラー）
        lblErrCnt(0).ForeColor = Color.Black
        lblErrCnt(0).BackColor = System.Drawing.Color.White
        lblErrCnt(1).Text = ""        'ｴﾗｰ件数ﾗﾍﾞﾙ（警告）
        lblErrCnt(1).ForeColor = Color.Black
        lblErrCnt(1).BackColor = System.Drawing.Color.White
        lblErrKbn.Text = ""         'エラー区分
        lblErrKbn.ForeColor = Color.Black
        lblErrKbn.BackColor = System.Drawing.SystemColors.Control

        ' The prefecture and insurer name labels are cleared only on a full clear. When
        ' kj_lngSagyouKbn is 1 they are filled again from the settings after the sheet loop.
        If i_blnSSAllClear = True Then
            lblPrefecture.Text = ""     '都道府県名
            lblAssoc.Text = ""          '保険者名
        End If
        vsbErrMsg.Value = 0             'ｽｸﾛｰﾙﾊﾞｰの位置設定
        ' The scrollbar has just been moved to position 0, and its change routine is called
        ' explicitly with that position instead of waiting for a control event.
        vsbErrMsg_Change(vsbErrMsg.Value)               'ｴﾗｰ件数設定


#Region " エラーリストの設定 "
        ' エラーリストの設定
        With ssErrLst
            ' Layout is suspended while the list is resized, cleared and recoloured, then resumed
            ' once, so the control is not redrawn after each of those steps.
            .SuspendLayout()
            ' The row count is set to ERR_LIST_ROW_CNT before clearing, so the clear and the
            ' colouring that follow cover exactly that many rows, however many the list held
            ' before.
            .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
            ' ClearRange takes a start cell plus row and column counts, so RowCount and
            ' ColumnCount are passed unchanged, and its final True limits it to data. Cells(r1,
            ' c1, r2, c2) below takes inclusive end indices instead, which is why those calls
            ' subtract one.
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            ' The whole error list is shaded in the system control colour, unlike the entry sheets
            ' below, which are painted white.
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor =
                System.Drawing.SystemColors.Control
            .ResumeLayout()
        End With
#End Region

        ' On each pass intPageNo selects which sheet the Select Case sets up. After the loop it is
        ' reused as the item index of the combo search.
        Dim intPageNo As Integer            'シート番号
        ' Used only after the loop, as the index over the 13-element record arrays.
        Dim intRowCnt As Integer            'スプレッドの行数

        intPageNo = 0
        ' The body runs for intPageNo 0 through 5, one sheet per pass. The Until test comes after
        ' the body, so sheet 0 is always handled, and the loop ends once the counter reaches 6.
        Do

            ' Each case refers to one fixed control, so the sheets are always set up in the order
            ' 0 to 5. No case reads cells of another sheet.
            Select Case intPageNo
                Case 0
#Region " 改頁欄 "
                    ' No cell types, locks or formulas are set on ssSetai_0 here. Its first two
                    ' cells in row 0 are written after the loop when kj_lngSagyouKbn is 1.
                    With ssSetai_0

                        ' This sheet is always kept out of the Tab order. Sheets 1 to 5 instead
                        ' take their tab stop from kj_lngSagyouKbn.
                        .TabStop = False        'タブストップ

                        ' Clears all data on the sheet and paints every cell white. The range
                        ' arguments work as described for the error list.
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

                        ' Protection with an unlocked default style leaves every cell editable.
                        ' Spread enforces a cell's Locked flag only while its sheet is protected,
                        ' so only cells set Locked = True afterwards become read-only.
                        .ActiveSheet.Protect = True                                         'シートのロック
                        .ActiveSheet.DefaultStyle.Locked = False                            'ロック解除
                        ' Row and column headers have their own default styles, so they are
                        ' unlocked by separate assignments. Unlike sheets 1 to 5, this sheet does
                        ' not set its corner style.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False                  'ロック解除（行ヘッダー）
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False               'ロック解除（列ヘッダー）
                    End With
#End Region

                Case 1
#Region " 明細情報Ⅰ欄 "
                    With ssSetai_1

                        ' Sheets 1 to 5 stay in the Tab order only while kj_lngSagyouKbn is below
                        ' 3, which covers the values 1 and 2 listed in the inline notes. Any value
                        ' of 3 or more takes them out.
                        If Not (kj_lngSagyouKbn < 3) Then
                            .TabStop = False        'タブストップ
                        Else
                            .TabStop = True        'タブストップ
                        End If

                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

                        ' Protection is turned on for this sheet on every call. The locks, cell
                        ' types and formulas below are applied only on a full clear of a new
                        ' record; on any other call the sheet keeps what an earlier call set up
                        ' and has only its data cleared.
                        .ActiveSheet.Protect = True                                         'シートのロック
                        .ActiveSheet.DefaultStyle.Locked = False                            'ロック解除
                        If i_blnSSAllClear = True Then
                            ' Per the inline note, 1 is the new-record case. For 2 or any other
                            ' value this whole block is skipped.
                            If kj_lngSagyouKbn = 1 Then                                         'kj_lngSagyouKbn    1.新規  2.修正 
                                'スプレットシートの固定ｾﾙを設定
                                .ActiveSheet.Protect = True                         'シートのロック
                                ' Protection and the unlocked default are set again just before
                                ' cell (0,1) is locked, so that cell ends up as the only locked
                                ' one on the sheet.
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                ' Users cannot type into cell (0,1). After the sheet loop, code
                                ' picks its value from the combo items so that it matches
                                ' kj_strIniValHihokensyaKibo.
                                .ActiveSheet.Cells(0, 1, 0, 1).Locked = True        'ロック（療養用写使用欄)

                                ' Each numeric range follows the same pattern. A plain
                                ' CurrencyCellType is assigned first, alignment is then set on the
                                ' cells, and a configured type finally replaces the plain one.
                                ' Alignment belongs to the cells rather than the type, so it
                                ' survives the replacement.
                                .ActiveSheet.Cells(0, 6, 0, 6).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 6, 0, 6).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 6, 0, 6).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 6 of row 0 takes whole numbers from 0 to 99, shown with a
                                ' comma separator and no currency symbol. DecimalPlaces 0 allows
                                ' no fraction digits.
                                Dim cctCol6 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol6
                                    ' CDec(CDbl("0")) turns the text into a Decimal by way of a
                                    ' Double. Every bound in this routine is a whole number of at
                                    ' most 12 digits, far below 2^53, so the Double step holds
                                    ' each one exactly.
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("99"))
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    ' Turns off the type's pop-up sub-editor, so values are
                                    ' entered only by typing into the cell.
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 6, 0, 6).CellType = cctCol6

                                .ActiveSheet.Cells(0, 7, 0, 7).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 7, 0, 7).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 7, 0, 7).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 7 allows up to 11 digits. Its largest value,
                                ' 99,999,999,999, is 14 characters once the three separators are
                                ' added.
                                Dim cctCol7 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol7
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("99999999999"))
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 7, 0, 7).CellType = cctCol7

                                .ActiveSheet.Cells(0, 10, 0, 15).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 10, 0, 15).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 10, 0, 15).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' One type capped at six digits (999,999) is shared by the six
                                ' cells in columns 10 to 15. On this sheet only row 0 receives
                                ' cell types; any other rows keep the types they already had.
                                Dim cctCol10to15 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol10to15
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("999999"))
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 10, 0, 15).CellType = cctCol10to15

                            End If
                        End If
                        ' Headers and the top-left corner are unlocked on every call, outside the
                        ' full-clear branch.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False                  'ロック解除（行ヘッダー）
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False               'ロック解除（列ヘッダー）
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False                '左上隅

                    End With
#End Region

                Case 2
#Region " 明細情報Ⅱ欄 "
                    ' Sheets 2, 3 and 4 are set up by the same sequence with the same column
                    ' limits. The only difference is that this sheet also gets a subtotal formula
                    ' in column 9 (J), and sheets 3 and 4 do not.
                    With ssSetai_2

                        If Not (kj_lngSagyouKbn < 3) Then
                            .TabStop = False        'タブストップ
                        Else
                            .TabStop = True        'タブストップ
                        End If

                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

                        .ActiveSheet.Protect = True                                         'シートのロック
                        .ActiveSheet.DefaultStyle.Locked = False                            'ロック解除
                        If i_blnSSAllClear = True Then
                            If kj_lngSagyouKbn = 1 Then                                         'kj_lngSagyouKbn    1.新規  2.修正 
                                'スプレットシートの固定ｾﾙを設定
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                ' Column 4 is locked on every row because its cells hold formulas.
                                ' Rows 0 and 1 each add up columns 0 to 3 of their own row, and
                                ' row 2 combines those two results.
                                .ActiveSheet.Cells(0, 4, .ActiveSheet.RowCount - 1, 4).Locked = True    'ロック（各期間の日数）
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                ' Row 2 is locked across all columns because the subtotal formulas
                                ' set below live there.
                                .ActiveSheet.Cells(2, 0, 2, .ActiveSheet.ColumnCount - 1).Locked = True        'ロック（小計欄)

                                ' Every cell first gets a 12-digit type (0 to 999,999,999,999, no
                                ' decimals) and right/bottom alignment. The narrower types for
                                ' columns 0-1, 2-3, 5 and 8 are assigned afterwards and replace it
                                ' in those columns. This broad assignment must stay first, or it
                                ' would overwrite them.
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctAll As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctAll
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("999999999999"))    '整数部12桁
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cctAll

                                '入力日付ｾﾙ
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Columns 0 and 1 are capped at 11 digits, the same figure their
                                ' subtotal formulas test with LEN <= 11. This type and the other
                                ' narrow types below set no MinimumValue or DecimalPlaces, so
                                ' those come from CurrencyCellType's own defaults rather than the
                                ' 0 given to the all-cells type. They also set no horizontal
                                ' alignment, so the right alignment from the broad pass stays.
                                Dim cctCol0to1 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol0to1
                                    .MaximumValue = CDec(CDbl("99999999999"))    '整数部11桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).CellType = cctCol0to1

                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Columns 2 and 3 allow 9 digits, the same limit their C and D
                                ' subtotals test.
                                Dim cctCol2to3 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol2to3
                                    .MaximumValue = CDec(CDbl("999999999"))    '整数部9桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).CellType = cctCol2to3

                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 5 allows 8 digits, matching the LEN <= 8 test in the F
                                ' subtotal.
                                Dim cctCol5 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol5
                                    .MaximumValue = CDec(CDbl("99999999"))    '整数部8桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = cctCol5

                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 8 allows 9 digits. Columns 6, 7 and 9 keep the 12-digit
                                ' all-cells type, which matches the LEN <= 12 tests for G, H and
                                ' J.
                                Dim cctCol8 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol8
                                    .MaximumValue = CDec(CDbl("999999999"))    '整数部9桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).CellType = cctCol8

                                '計算式の設定（入力日付の小計）
                                .ActiveSheet.Cells(2, 0).Formula = "IF(OR(A1<>" & Chr(34) & Chr(34) & ",A2<>" & Chr(34) & Chr(34) & "),IF(LEN(A1+A2)<=11,SUM(A1:A2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 1).Formula = "IF(OR(B1<>" & Chr(34) & Chr(34) & ",B2<>" & Chr(34) & Chr(34) & "),IF(LEN(B1+B2)<=11,SUM(B1:B2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 2).Formula = "IF(OR(C1<>" & Chr(34) & Chr(34) & ",C2<>" & Chr(34) & Chr(34) & "),IF(LEN(C1+C2)<=9,SUM(C1:C2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 3).Formula = "IF(OR(D1<>" & Chr(34) & Chr(34) & ",D2<>" & Chr(34) & Chr(34) & "),IF(LEN(D1+D2)<=9,SUM(D1:D2),0)," & Chr(34) & Chr(34) & ")"
                                ' Column E (4) handles its inputs differently. Only when both rows
                                ' hold a value are they summed under the 12-character test. When
                                ' just one row holds a value, that value passes through without a
                                ' length test, and when neither does the cell stays blank.
                                ' Example: E1 = 17 and E2 blank give 17; E1 = 17 and E2 = 20 give
                                ' 37.
                                .ActiveSheet.Cells(2, 4).Formula = "IF(AND(E1<>" & Chr(34) & Chr(34) & ",E2<>" & Chr(34) & Chr(34) & "),IF(LEN(E1+E2)<=12,SUM(E1:E2),0),IF(E1<>" & Chr(34) & Chr(34) & ",E1,IF(E2<>" & Chr(34) & Chr(34) & ",E2," & Chr(34) & Chr(34) & ")))"
                                .ActiveSheet.Cells(2, 5).Formula = "IF(OR(F1<>" & Chr(34) & Chr(34) & ",F2<>" & Chr(34) & Chr(34) & "),IF(LEN(F1+F2)<=8,SUM(F1:F2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 6).Formula = "IF(OR(G1<>" & Chr(34) & Chr(34) & ",G2<>" & Chr(34) & Chr(34) & "),IF(LEN(G1+G2)<=12,SUM(G1:G2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 7).Formula = "IF(OR(H1<>" & Chr(34) & Chr(34) & ",H2<>" & Chr(34) & Chr(34) & "),IF(LEN(H1+H2)<=12,SUM(H1:H2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 8).Formula = "IF(OR(I1<>" & Chr(34) & Chr(34) & ",I2<>" & Chr(34) & Chr(34) & "),IF(LEN(I1+I2)<=9,SUM(I1:I2),0)," & Chr(34) & Chr(34) & ")"
                                ' Column J (9) gets a subtotal on this sheet only; on sheets 3 and
                                ' 4 the subtotals stop at column I.
                                .ActiveSheet.Cells(2, 9).Formula = "IF(OR(J1<>" & Chr(34) & Chr(34) & ",J2<>" & Chr(34) & Chr(34) & "),IF(LEN(J1+J2)<=12,SUM(J1:J2),0)," & Chr(34) & Chr(34) & ")"

                                '各期間の日数
                                .ActiveSheet.Cells(0, 4).Formula = "IF(OR(A1<>" & Chr(34) & Chr(34) & ",B1<>" & Chr(34) & Chr(34) & ",C1<>" & Chr(34) & Chr(34) & ",D1<>" & Chr(34) & Chr(34) & "),SUM(A1:D1)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(1, 4).Formula = "IF(OR(A2<>" & Chr(34) & Chr(34) & ",B2<>" & Chr(34) & Chr(34) & ",C2<>" & Chr(34) & Chr(34) & ",D2<>" & Chr(34) & Chr(34) & "),SUM(A2:D2)," & Chr(34) & Chr(34) & ")"
                            End If
                        End If
                        ' The header and corner styles are unlocked on every call, whether or not
                        ' the full-clear branch ran.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False                  'ロック解除（行ヘッダー）
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False               'ロック解除（列ヘッダー）
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False                '左上隅

                    End With
#End Region
                Case 3
#Region " 明細情報Ⅲ欄 "
                    ' Set up exactly like sheet 2 except for the column-9 subtotal. Each case
                    ' builds its own cell types and formula strings, so a change made to one of
                    ' sheets 2 to 4 does not carry over to the others.
                    With ssSetai_3

                        If Not (kj_lngSagyouKbn < 3) Then
                            .TabStop = False        'タブストップ
                        Else
                            .TabStop = True        'タブストップ
                        End If

                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

                        .ActiveSheet.Protect = True                                         'シートのロック
                        .ActiveSheet.DefaultStyle.Locked = False                            'ロック解除
                        If i_blnSSAllClear = True Then
                            ' As on sheet 2, the types, locks and formulas are applied only on a
                            ' full clear with kj_lngSagyouKbn equal to 1.
                            If kj_lngSagyouKbn = 1 Then                                         'kj_lngSagyouKbn    1.新規  2.修正 
                                'スプレットシートの固定ｾﾙを設定
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                ' Column 4 and row 2 are locked because they hold the row-total
                                ' and subtotal formulas, as on sheet 2.
                                .ActiveSheet.Cells(0, 4, .ActiveSheet.RowCount - 1, 4).Locked = True   'ロック（各期間の日数）
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                .ActiveSheet.Cells(2, 0, 2, .ActiveSheet.ColumnCount - 1).Locked = True    'ロック（小計欄)

                                ' The same order applies as on sheet 2: the broad 12-digit type
                                ' comes first, and the narrower column types replace it
                                ' afterwards.
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctAll As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctAll
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("999999999999"))
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cctAll

                                '入力日付ｾﾙ
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol0to1 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol0to1
                                    .MaximumValue = CDec(CDbl("99999999999"))    '整数部11桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).CellType = cctCol0to1

                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol2to3 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol2to3
                                    .MaximumValue = CDec(CDbl("999999999"))    '整数部9桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).CellType = cctCol2to3

                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol5 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol5
                                    .MaximumValue = CDec(CDbl("99999999"))    '整数部8桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = cctCol5

                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol8 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol8
                                    .MaximumValue = CDec(CDbl("999999999"))    '整数部9桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).CellType = cctCol8

                                '計算式の設定（入力日付の小計）
                                .ActiveSheet.Cells(2, 0).Formula = "IF(OR(A1<>" & Chr(34) & Chr(34) & ",A2<>" & Chr(34) & Chr(34) & "),IF(LEN(A1+A2)<=11,SUM(A1:A2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 1).Formula = "IF(OR(B1<>" & Chr(34) & Chr(34) & ",B2<>" & Chr(34) & Chr(34) & "),IF(LEN(B1+B2)<=11,SUM(B1:B2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 2).Formula = "IF(OR(C1<>" & Chr(34) & Chr(34) & ",C2<>" & Chr(34) & Chr(34) & "),IF(LEN(C1+C2)<=9,SUM(C1:C2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 3).Formula = "IF(OR(D1<>" & Chr(34) & Chr(34) & ",D2<>" & Chr(34) & Chr(34) & "),IF(LEN(D1+D2)<=9,SUM(D1:D2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 4).Formula = "IF(AND(E1<>" & Chr(34) & Chr(34) & ",E2<>" & Chr(34) & Chr(34) & "),IF(LEN(E1+E2)<=12,SUM(E1:E2),0),IF(E1<>" & Chr(34) & Chr(34) & ",E1,IF(E2<>" & Chr(34) & Chr(34) & ",E2," & Chr(34) & Chr(34) & ")))"
                                .ActiveSheet.Cells(2, 5).Formula = "IF(OR(F1<>" & Chr(34) & Chr(34) & ",F2<>" & Chr(34) & Chr(34) & "),IF(LEN(F1+F2)<=8,SUM(F1:F2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 6).Formula = "IF(OR(G1<>" & Chr(34) & Chr(34) & ",G2<>" & Chr(34) & Chr(34) & "),IF(LEN(G1+G2)<=12,SUM(G1:G2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 7).Formula = "IF(OR(H1<>" & Chr(34) & Chr(34) & ",H2<>" & Chr(34) & Chr(34) & "),IF(LEN(H1+H2)<=12,SUM(H1:H2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 8).Formula = "IF(OR(I1<>" & Chr(34) & Chr(34) & ",I2<>" & Chr(34) & Chr(34) & "),IF(LEN(I1+I2)<=9,SUM(I1:I2),0)," & Chr(34) & Chr(34) & ")"

                                '各期間の日数
                                .ActiveSheet.Cells(0, 4).Formula = "IF(OR(A1<>" & Chr(34) & Chr(34) & ",B1<>" & Chr(34) & Chr(34) & ",C1<>" & Chr(34) & Chr(34) & ",D1<>" & Chr(34) & Chr(34) & "),SUM(A1:D1)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(1, 4).Formula = "IF(OR(A2<>" & Chr(34) & Chr(34) & ",B2<>" & Chr(34) & Chr(34) & ",C2<>" & Chr(34) & Chr(34) & ",D2<>" & Chr(34) & Chr(34) & "),SUM(A2:D2)," & Chr(34) & Chr(34) & ")"
                            End If
                        End If
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False                  'ロック解除（行ヘッダー）
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False               'ロック解除（列ヘッダー）
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False                '左上隅

                    End With
#End Region
                Case 4
#Region " 明細情報Ⅳ欄 "
                    ' Sheet 4 repeats the sheet 3 setup step for step, again without a column-9
                    ' subtotal.
                    With ssSetai_4

                        If Not (kj_lngSagyouKbn < 3) Then
                            .TabStop = False        'タブストップ
                        Else
                            .TabStop = True        'タブストップ
                        End If

                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

                        .ActiveSheet.Protect = True                                         'シートのロック
                        .ActiveSheet.DefaultStyle.Locked = False                            'ロック解除
                        If i_blnSSAllClear = True Then
                            ' Locks, types and formulas are rebuilt only on a full clear of a new
                            ' record; otherwise only the data is cleared.
                            If kj_lngSagyouKbn = 1 Then                                         'kj_lngSagyouKbn    1.新規  2.修正 
                                'スプレットシートの固定ｾﾙを設定
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                .ActiveSheet.Cells(0, 4, .ActiveSheet.RowCount - 1, 4).Locked = True   'ロック（各期間の日数）
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                .ActiveSheet.Cells(2, 0, 2, .ActiveSheet.ColumnCount - 1).Locked = True    'ロック（小計欄)

                                ' The broad type comes first and the narrower types for columns
                                ' 0-1, 2-3, 5 and 8 follow, the same order as on sheets 2 and 3.
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctAll As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctAll
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("999999999999"))
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cctAll

                                '入力日付ｾﾙ
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol0to1 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol0to1
                                    .MaximumValue = CDec(CDbl("99999999999"))    '整数部11桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 1).CellType = cctCol0to1

                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol2to3 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol2to3
                                    .MaximumValue = CDec(CDbl("999999999"))    '整数部9桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, 3).CellType = cctCol2to3

                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol5 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol5
                                    .MaximumValue = CDec(CDbl("99999999"))    '整数部8桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = cctCol5

                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol8 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol8
                                    .MaximumValue = CDec(CDbl("999999999"))    '整数部9桁
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).CellType = cctCol8

                                '計算式の設定（入力日付の小計）
                                .ActiveSheet.Cells(2, 0).Formula = "IF(OR(A1<>" & Chr(34) & Chr(34) & ",A2<>" & Chr(34) & Chr(34) & "),IF(LEN(A1+A2)<=11,SUM(A1:A2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 1).Formula = "IF(OR(B1<>" & Chr(34) & Chr(34) & ",B2<>" & Chr(34) & Chr(34) & "),IF(LEN(B1+B2)<=11,SUM(B1:B2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 2).Formula = "IF(OR(C1<>" & Chr(34) & Chr(34) & ",C2<>" & Chr(34) & Chr(34) & "),IF(LEN(C1+C2)<=9,SUM(C1:C2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 3).Formula = "IF(OR(D1<>" & Chr(34) & Chr(34) & ",D2<>" & Chr(34) & Chr(34) & "),IF(LEN(D1+D2)<=9,SUM(D1:D2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 4).Formula = "IF(AND(E1<>" & Chr(34) & Chr(34) & ",E2<>" & Chr(34) & Chr(34) & "),IF(LEN(E1+E2)<=12,SUM(E1:E2),0),IF(E1<>" & Chr(34) & Chr(34) & ",E1,IF(E2<>" & Chr(34) & Chr(34) & ",E2," & Chr(34) & Chr(34) & ")))"
                                .ActiveSheet.Cells(2, 5).Formula = "IF(OR(F1<>" & Chr(34) & Chr(34) & ",F2<>" & Chr(34) & Chr(34) & "),IF(LEN(F1+F2)<=8,SUM(F1:F2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 6).Formula = "IF(OR(G1<>" & Chr(34) & Chr(34) & ",G2<>" & Chr(34) & Chr(34) & "),IF(LEN(G1+G2)<=12,SUM(G1:G2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 7).Formula = "IF(OR(H1<>" & Chr(34) & Chr(34) & ",H2<>" & Chr(34) & Chr(34) & "),IF(LEN(H1+H2)<=12,SUM(H1:H2),0)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(2, 8).Formula = "IF(OR(I1<>" & Chr(34) & Chr(34) & ",I2<>" & Chr(34) & Chr(34) & "),IF(LEN(I1+I2)<=9,SUM(I1:I2),0)," & Chr(34) & Chr(34) & ")"

                                '各期間の日数
                                .ActiveSheet.Cells(0, 4).Formula = "IF(OR(A1<>" & Chr(34) & Chr(34) & ",B1<>" & Chr(34) & Chr(34) & ",C1<>" & Chr(34) & Chr(34) & ",D1<>" & Chr(34) & Chr(34) & "),SUM(A1:D1)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(1, 4).Formula = "IF(OR(A2<>" & Chr(34) & Chr(34) & ",B2<>" & Chr(34) & Chr(34) & ",C2<>" & Chr(34) & Chr(34) & ",D2<>" & Chr(34) & Chr(34) & "),SUM(A2:D2)," & Chr(34) & Chr(34) & ")"
                            End If
                        End If
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False                  'ロック解除（行ヘッダー）
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False               'ロック解除（列ヘッダー）
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False                '左上隅

                    End With
#End Region
                Case 5
#Region " 手当計算欄 "
                    ' The calculation sheet works differently from the others. Columns 0 and 1
                    ' keep their contents, column 1 is shaded in the control colour, and the last
                    ' row holds totals of the rows above in columns L to Q.
                    With ssSetai_5

                        If Not (kj_lngSagyouKbn < 3) Then
                            .TabStop = False        'タブストップ
                        Else
                            .TabStop = True        'タブストップ
                        End If

                        ' Column 1 is shaded in the control colour and columns 2 onward are
                        ' painted white on every call. Column 0 keeps its existing colour.
                        .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).BackColor = System.Drawing.SystemColors.Control
                        .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

                        ' The clear starts at column 2, so whatever columns 0 and 1 hold survives
                        ' every reset of this sheet.
                        .ActiveSheet.ClearRange(0, 2, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)

                        .ActiveSheet.Protect = True                                         'シートのロック
                        .ActiveSheet.DefaultStyle.Locked = False                            'ロック解除
                        If i_blnSSAllClear = True Then
                            If kj_lngSagyouKbn = 1 Then                                         'kj_lngSagyouKbn    1.新規  2.修正 
                                'スプレットシートの固定ｾﾙを設定
                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                ' Column 1 is locked on every row, in line with its shading.
                                ' Columns 8, 14 and 15 are locked below as well, so users cannot
                                ' type into those cells even though code can still write to them.
                                .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).Locked = True    'ロック（各期間の日数）

                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                .ActiveSheet.Cells(0, 8, .ActiveSheet.RowCount - 1, 8).Locked = True    'ロック（頭記号コード)

                                .ActiveSheet.Protect = True                         'シートのロック
                                .ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                                .ActiveSheet.Cells(0, 14, .ActiveSheet.RowCount - 1, 15).Locked = True    'ロック（適用年月)


                                ' Columns 6 and 7 get a 0 to 99 type on every row except the last,
                                ' since RowCount - 2 is the second-to-last index. The total row
                                ' keeps whatever type it already had in those columns.
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 2, 7).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 2, 7).VerticalAlignment = CellVerticalAlignment.Bottom
                                Dim cctCol6to7 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol6to7
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("99"))
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 2, 7).CellType = cctCol6to7

                                .ActiveSheet.Cells(0, 11, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 11, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Columns 11 to the last column first share a non-negative
                                ' 10-digit type (0 to 9,999,999,999). Columns 11, 12 and 14 are
                                ' then given their own types by the assignments that follow, so
                                ' those must stay after this one.
                                Dim cctCol11ToEnd As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol11ToEnd
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("9999999999"))
                                    .ShowSeparator = True
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .DecimalPlaces = 0
                                    .Separator = ","
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 11, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cctCol11ToEnd

                                .ActiveSheet.Cells(0, 11, .ActiveSheet.RowCount - 1, 11).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 11 is the only column with a negative lower bound
                                ' (-999,999,999), with the same 9,999,999,999 upper bound. Its
                                ' range includes the last row, so the total cell gets this type
                                ' too. Example: L1 = 100 and L2 = -40 with the rest blank give a
                                ' total of 60.
                                Dim cctCol11 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol11
                                    .MinimumValue = CDec(CDbl("-999999999"))
                                    .MaximumValue = CDec(CDbl("9999999999"))
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 11, .ActiveSheet.RowCount - 1, 11).CellType = cctCol11

                                .ActiveSheet.Cells(0, 12, .ActiveSheet.RowCount - 1, 12).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 12 is capped at 8 digits (99,999,999) on every row, the
                                ' total row included.
                                Dim cctCol12 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol12
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("99999999"))
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 12, .ActiveSheet.RowCount - 1, 12).CellType = cctCol12

                                .ActiveSheet.Cells(0, 14, .ActiveSheet.RowCount - 1, 14).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' Column 14 is given a cell type twice in a row; the assignment
                                ' that comes last decides its range.
                                Dim cctCol14First As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol14First
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("99999999"))
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 14, .ActiveSheet.RowCount - 1, 14).CellType = cctCol14First

                                .ActiveSheet.Cells(0, 14, .ActiveSheet.RowCount - 1, 14).VerticalAlignment = CellVerticalAlignment.Bottom
                                ' This type is assigned after cctCol14First to the same range, so
                                ' column 14 ends up limited to 0 to 999,999.
                                Dim cctCol14Second As New FarPoint.Win.Spread.CellType.CurrencyCellType
                                With cctCol14Second
                                    .MinimumValue = CDec(CDbl("0"))
                                    .MaximumValue = CDec(CDbl("999999"))
                                    .ShowSeparator = True
                                    .Separator = ","
                                    .ShowCurrencySymbol = False         '通貨記号を表示する場合はTrue
                                    .EnableSubEditor = False
                                End With
                                .ActiveSheet.Cells(0, 14, .ActiveSheet.RowCount - 1, 14).CellType = cctCol14Second

                                '手当金計算額欄
                                .ActiveSheet.Cells(.ActiveSheet.RowCount - 1, 11).Formula = "IF(OR(L1<>" & Chr(34) & Chr(34) & ",L2<>" & Chr(34) & Chr(34) & ",L3<>" &
                                                                      Chr(34) & Chr(34) & ",L4<>" & Chr(34) & Chr(34) & ",L5<>" & Chr(34) & Chr(34) & ",L6<>" & Chr(34) & Chr(34) & ",L7<>" & Chr(34) & Chr(34) & ",L8<>" &
                                                                      Chr(34) & Chr(34) & ",L9<>" & Chr(34) & Chr(34) & ",L10<>" & Chr(34) & Chr(34) & ",L11<>" & Chr(34) & Chr(34) & ",L12<>" & Chr(34) & Chr(34) & ",L13<>" &
                                                                      Chr(34) & Chr(34) & "),SUM(L1:L13)," & Chr(34) & Chr(34) & ")"
                                ' Each total in the last row, columns L to Q, adds rows 1 to 13 in
                                ' A1 notation (indices 0 to 12) when any of those 13 cells is
                                ' filled, and is blank otherwise. The row references are fixed
                                ' text and do not follow RowCount. Unlike the detail sheets, these
                                ' totals have no length test.
                                .ActiveSheet.Cells(.ActiveSheet.RowCount - 1, 12).Formula = "IF(OR(M1<>" & Chr(34) & Chr(34) & ",M2<>" & Chr(34) & Chr(34) & ",M3<>" &
                                                                      Chr(34) & Chr(34) & ",M4<>" & Chr(34) & Chr(34) & ",M5<>" & Chr(34) & Chr(34) & ",M6<>" & Chr(34) & Chr(34) & ",M7<>" & Chr(34) & Chr(34) & ",M8<>" &
                                                                      Chr(34) & Chr(34) & ",M9<>" & Chr(34) & Chr(34) & ",M10<>" & Chr(34) & Chr(34) & ",M11<>" & Chr(34) & Chr(34) & ",M12<>" & Chr(34) & Chr(34) & ",M13<>" &
                                                                      Chr(34) & Chr(34) & "),SUM(M1:M13)," & Chr(34) & Chr(34) & ")"
                                ' Columns 13 (N), 15 (P) and 16 (Q) keep the broad 0 to
                                ' 9,999,999,999 type. Columns 14 and 15 are locked, so only their
                                ' formulas and code-written values fill them.
                                .ActiveSheet.Cells(.ActiveSheet.RowCount - 1, 13).Formula = "IF(OR(N1<>" & Chr(34) & Chr(34) & ",N2<>" & Chr(34) & Chr(34) & ",N3<>" &
                                                                      Chr(34) & Chr(34) & ",N4<>" & Chr(34) & Chr(34) & ",N5<>" & Chr(34) & Chr(34) & ",N6<>" & Chr(34) & Chr(34) & ",N7<>" & Chr(34) & Chr(34) & ",N8<>" &
                                                                      Chr(34) & Chr(34) & ",N9<>" & Chr(34) & Chr(34) & ",N10<>" & Chr(34) & Chr(34) & ",N11<>" & Chr(34) & Chr(34) & ",N12<>" & Chr(34) & Chr(34) & ",N13<>" &
                                                                      Chr(34) & Chr(34) & "),SUM(N1:N13)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(.ActiveSheet.RowCount - 1, 14).Formula = "IF(OR(O1<>" & Chr(34) & Chr(34) & ",O2<>" & Chr(34) & Chr(34) & ",O3<>" &
                                                                      Chr(34) & Chr(34) & ",O4<>" & Chr(34) & Chr(34) & ",O5<>" & Chr(34) & Chr(34) & ",O6<>" & Chr(34) & Chr(34) & ",O7<>" & Chr(34) & Chr(34) & ",O8<>" &
                                                                      Chr(34) & Chr(34) & ",O9<>" & Chr(34) & Chr(34) & ",O10<>" & Chr(34) & Chr(34) & ",O11<>" & Chr(34) & Chr(34) & ",O12<>" & Chr(34) & Chr(34) & ",O13<>" &
                                                                      Chr(34) & Chr(34) & "),SUM(O1:O13)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(.ActiveSheet.RowCount - 1, 15).Formula = "IF(OR(P1<>" & Chr(34) & Chr(34) & ",P2<>" & Chr(34) & Chr(34) & ",P3<>" &
                                                                      Chr(34) & Chr(34) & ",P4<>" & Chr(34) & Chr(34) & ",P5<>" & Chr(34) & Chr(34) & ",P6<>" & Chr(34) & Chr(34) & ",P7<>" & Chr(34) & Chr(34) & ",P8<>" &
                                                                      Chr(34) & Chr(34) & ",P9<>" & Chr(34) & Chr(34) & ",P10<>" & Chr(34) & Chr(34) & ",P11<>" & Chr(34) & Chr(34) & ",P12<>" & Chr(34) & Chr(34) & ",P13<>" &
                                                                      Chr(34) & Chr(34) & "),SUM(P1:P13)," & Chr(34) & Chr(34) & ")"
                                .ActiveSheet.Cells(.ActiveSheet.RowCount - 1, 16).Formula = "IF(OR(Q1<>" & Chr(34) & Chr(34) & ",Q2<>" & Chr(34) & Chr(34) & ",Q3<>" &
                                                                      Chr(34) & Chr(34) & ",Q4<>" & Chr(34) & Chr(34) & ",Q5<>" & Chr(34) & Chr(34) & ",Q6<>" & Chr(34) & Chr(34) & ",Q7<>" & Chr(34) & Chr(34) & ",Q8<>" &
                                                                      Chr(34) & Chr(34) & ",Q9<>" & Chr(34) & Chr(34) & ",Q10<>" & Chr(34) & Chr(34) & ",Q11<>" & Chr(34) & Chr(34) & ",Q12<>" & Chr(34) & Chr(34) & ",Q13<>" &
                                                                      Chr(34) & Chr(34) & "),SUM(Q1:Q13)," & Chr(34) & Chr(34) & ")"
                            End If
                        End If

                        'スプレットシートの固定ｾﾙを設定
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False                  'ロック解除（行ヘッダー）
                        ' Header and corner styles are unlocked on every call, including when the
                        ' full-clear branch was skipped.
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False               'ロック解除（列ヘッダー）
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False                '左上隅

                    End With

#End Region
            End Select

            ' Moves on to the next sheet. After sheet 5 the counter becomes 6 and the Until test
            ' ends the loop.
            intPageNo = intPageNo + 1

        Loop Until intPageNo > 5

        ' Runs whenever kj_lngSagyouKbn is 1, even when i_blnSSAllClear is False, loading the
        ' configured defaults into both the screen and the record variables.
        If kj_lngSagyouKbn = 1 Then                             '新規データ作成
            lblPrefecture.Text = kj_strIniValTodoufukenName     '都道府県名ﾗﾍﾞﾙ
            lblAssoc.Text = kj_strIniValHokensyaName            '保険者名ﾗﾍﾞﾙ
            ' The prefecture and insurer codes are written as text into the first two cells of row
            ' 0 on ssSetai_0, whose data was just cleared in the loop.
            ssSetai_0.ActiveSheet.SetText(0, 0, kj_strIniValTodoufukenNo)
            ssSetai_0.ActiveSheet.SetText(0, 1, kj_strIniValHokensyaNo)

            '被保険者期間Ⅱの保険者区分欄の設定
            Dim pcmbBin As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            ' Takes the combo type already on cell (0,1) of ssSetai_1, replacing the object
            ' created by New in the declaration. That cell must hold a ComboBoxCellType: a
            ' different type makes the conversion fail, and control passes to the handler.
            pcmbBin = ssSetai_1.ActiveSheet.Cells(0, 1).CellType
            pcmbBin.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.String
            ' Tries each item position in turn. It writes the index into the cell, reads back the
            ' cell's displayed text, and stops at the first item whose first character equals
            ' kj_strIniValHihokensyaKibo. If no item matches, the loop runs to the end and the
            ' cell keeps the last index written.
            For intPageNo = 0 To pcmbBin.Items.Length - 1
                ssSetai_1.ActiveSheet.Cells(0, 1).Value = intPageNo
                If Strings.Left(ssSetai_1.ActiveSheet.Cells(0, 1).Text, 1) = kj_strIniValHihokensyaKibo Then
                    Exit For
                End If
            Next

            ' A kind of "5" opens cell (0,0) of ssSetai_1 for typing, and any other value locks
            ' it. Both branches turn protection on, because the Locked flag has no effect without
            ' it.
            If kj_strIniValHihokensyaKibo = "5" Then
                '被保険者期間Ⅱの記号、番号を入力可能とする
                ssSetai_1.ActiveSheet.Protect = True                                         'シートのロック
                ssSetai_1.ActiveSheet.Cells(0, 0).Locked = False
            Else
                ssSetai_1.ActiveSheet.Protect = True
                ssSetai_1.ActiveSheet.DefaultStyle.Locked = False            'ロック解除
                ssSetai_1.ActiveSheet.Cells(0, 0).Locked = True
            End If

            kj_lngNowIdx = 0                    '現在の申請書画面番号
            kj_lngMaxSeq = 99                   '最大件数


            '初期値をセットした被保険者情報
            With kj_se_details_rec
                ' The details record is rebuilt field by field. A_01, A_02 and A_04 take the
                ' setting strings as character arrays, so their lengths follow the settings, while
                ' the other A fields are space-filled to fixed widths of 1, 2 or 6 characters.
                .A_01 = CType(kj_strIniValTodoufukenNo, Char())                  '1:都道府県番号
                .A_02 = CType(kj_strIniValHokensyaNo, Char())                    '2:保険者番号
                .A_03 = "  ".ToCharArray                                         '代行機関番号
                .A_04 = CType(kj_strIniValHihokensyaKibo, Char())                '3:被保険者の種類
                .A_05 = New String(" ", 6).ToCharArray                           '被保険者整理番号
                .A_06 = " ".ToCharArray                                          'ﾁｪｯｸ
                .A_07 = " ".ToCharArray                                          'ﾁｪｯｸ
                .A_08 = " ".ToCharArray                                          '申請履歴
                .A_09 = " ".ToCharArray                                          '5:性別
                .A_11 = " ".ToCharArray

                .A_13 = New String(" ", 6).ToCharArray                           'DB　和暦
                .A_14 = New String(" ", 6).ToCharArray                           'DB　年
                .A_15 = New String(" ", 6).ToCharArray                           'DB　月
                .A_16 = New String(" ", 6).ToCharArray                           'DB　日
                ' A_17 starts as the two characters "00" instead of spaces, as does D_00 at the
                ' end of this block.
                .A_17 = "00".ToCharArray                                         'DB　性別
                .A_18 = New String(" ", 6).ToCharArray                           'CO　和暦
                .A_19 = New String(" ", 6).ToCharArray                           'CO　月
                .A_20 = " ".ToCharArray                                          'FH　Ｆ/Ｈ区分
                .A_21 = " ".ToCharArray                                          'FH　番号


                ' B_01 to B_10 are space-filled to widths 11, 11, 9, 9, 12, 8, 12, 12, 9 and 12,
                ' the same digit limits given to columns 0 to 9 of the detail sheets above.
                .B_01 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .B_02 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .B_03 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .B_04 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .B_05 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .B_06 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .B_07 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .B_08 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .B_09 = New String(" ", 9).ToCharArray          '修正チェック
                .B_10 = New String(" ", 12).ToCharArray         '直近の被保険者資格取得決定年月　CO

                ' The B_21 to B_30 group repeats those ten widths exactly.
                .B_21 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .B_22 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .B_23 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .B_24 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .B_25 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .B_26 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .B_27 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .B_28 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .B_29 = New String(" ", 9).ToCharArray          '修正チェック
                .B_30 = New String(" ", 12).ToCharArray         '最後に勤務に服さなかった日  CO

                ' The B_41 to B_50 group uses the same ten widths again.
                .B_41 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .B_42 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .B_43 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .B_44 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .B_45 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .B_46 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .B_47 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .B_48 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .B_49 = New String(" ", 9).ToCharArray          '修正チェック
                .B_50 = New String(" ", 12).ToCharArray         '(資)被保険者資格喪失日  CO

                ' The E groups use the same widths for their first nine fields and have no tenth
                ' field.
                .E_01 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .E_02 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .E_03 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .E_04 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .E_05 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .E_06 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .E_07 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .E_08 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .E_09 = New String(" ", 9).ToCharArray          '修正チェック

                .E_21 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .E_22 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .E_23 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .E_24 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .E_25 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .E_26 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .E_27 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .E_28 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .E_29 = New String(" ", 9).ToCharArray          '修正チェック

                .E_41 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .E_42 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .E_43 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .E_44 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .E_45 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .E_46 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .E_47 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .E_48 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .E_49 = New String(" ", 9).ToCharArray          '修正チェック

                ' The C groups follow the E pattern: nine fields each, at the same widths.
                .C_01 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .C_02 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .C_03 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .C_04 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .C_05 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .C_06 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .C_07 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .C_08 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .C_09 = New String(" ", 9).ToCharArray          '修正チェック

                .C_21 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .C_22 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .C_23 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .C_24 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .C_25 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .C_26 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .C_27 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .C_28 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .C_29 = New String(" ", 9).ToCharArray          '修正チェック

                .C_41 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　開始
                .C_42 = New String(" ", 11).ToCharArray         '就労状況(0)　療養の給付期間　終了
                .C_43 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　開始
                .C_44 = New String(" ", 9).ToCharArray          '就労状況(0)　手当の支給を受けた期間　終了	
                .C_45 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　DB
                .C_46 = New String(" ", 8).ToCharArray          '就労状況(0)　手当の支給開始　上限　DB
                .C_47 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　初回支給年月日　CO
                .C_48 = New String(" ", 12).ToCharArray         '就労状況(0)　手当の支給開始　上限　CO
                .C_49 = New String(" ", 9).ToCharArray          '修正チェック

                .D_00 = "00".ToCharArray                        '分類
            End With


            '印刷履歴削除
            kj_header_rec.A_22 = New String(" ", 2).ToCharArray             '16:ＣＯ小数点以下金額表示桁
            kj_header_rec.A_23 = New String(" ", 11).ToCharArray             '17:処理年月日  CPUの年月日を設定

            '明細情報配列の初期化
            '明細情報配列の拡げる
            ReDim kj_se_private_rec(12)
            ' ReDim without Preserve throws away any earlier entries. An upper bound of 12 gives
            ' 13 elements, indices 0 to 12, for both the private records and the age strings.
            ReDim kj_se_Age(12)
            ' Each of the 13 entries gets an empty age string and a private record with fields
            ' space-filled to fixed widths. The loop is bounded by the private array, which covers
            ' kj_se_Age too because both were given bound 12.
            For intRowCnt = 0 To UBound(kj_se_private_rec)
                kj_se_Age(intRowCnt) = ""               '和暦からの変換値

                With kj_se_private_rec(intRowCnt)
                    .SETAI_REC_NO = New String(" ", 2).ToCharArray     '2:世帯内の整理番号
                    .D_02 = " ".ToCharArray             '頭記号
                    .D_03 = " ".ToCharArray             '和暦
                    .D_04 = " ".ToCharArray             '記号
                    .D_05 = New String(" ", 5).ToCharArray             '番号
                    .D_06 = " ".ToCharArray             '性別
                    .D_07 = New String(" ", 2).ToCharArray             '手帳記号番号
                    .D_08 = New String(" ", 10).ToCharArray             '被保険者の氏名

                    .D_12 = New String(" ", 8).ToCharArray             '生年月日
                    .D_13 = New String(" ", 10).ToCharArray             '和暦設定用
                    .D_15 = New String(" ", 6).ToCharArray             'ＣＯ　和暦
                    .D_16 = New String(" ", 10).ToCharArray             'ＣＯ　年
                    .D_17 = New String(" ", 10).ToCharArray             '手続者の氏名
                End With
            Next intRowCnt

            ' The history array is reset to one entry, index 0, with one-element PRIVATES and AGE
            ' arrays, so the reads of entry 0 below have a valid index.
            ReDim kj_se_history_rec(0)
            ReDim kj_se_history_rec(0).PRIVATES(0)
            ReDim kj_se_history_rec(0).AGE(0)

            '初期値使用の履歴バックアップ
            kj_se_details_ini_rec = kj_se_details_rec
            ' The ini variables take the values just set up. The details record is assigned as a
            ' whole, and the two ini arrays are re-dimensioned to 13 elements and filled element
            ' by element from the working arrays.
            ReDim kj_se_private_ini_rec(12)
            ReDim kj_se_Age_ini(12)
            For intRowCnt = 0 To UBound(kj_se_private_rec)
                kj_se_private_ini_rec(intRowCnt) = kj_se_private_rec(intRowCnt)
            Next
            ' The age copy is bounded by kj_se_Age itself; both arrays have upper bound 12 here.
            For intRowCnt = 0 To UBound(kj_se_Age)
                kj_se_Age_ini(intRowCnt) = kj_se_Age(intRowCnt)
            Next
            ' The header and its ini counterpart both come from the HEADER of history entry 0,
            ' which the ReDim above has just created.
            kj_header_ini_rec = kj_se_history_rec(0).HEADER     'ヘッダー情報はセットするので同じ、、前の情報
            kj_header_rec = kj_se_history_rec(0).HEADER         '前の情報最新にセットする


        End If

        ' On every successful run, the active cell of the calculation sheet goes back to its
        ' top-left cell.
        ssSetai_5.ActiveSheet.SetActiveCell(0, 0)
        ' Returning here keeps the normal path from running on into the error handler label below.
        Return True
ExceptionCatch:
        ' On any runtime error, the error number and description are logged through
        ' gl_Com.VbErrorVB6, along with the program name, the routine name frmSetai.CreateSpread
        ' and a log path built from kj_strIniLogDir, a backslash and kj_strIniSysLog.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, _
        "frmSetai.CreateSpread", "未入力ﾁｪｯｸ", "未入力が存在するかﾁｪｯｸを行う", Err.Number, Err.Description)
        ' Returns False, so the caller can tell that the screen and record setup did not finish.
        Return False

    End Function

#End Region

#End Region


End Class
