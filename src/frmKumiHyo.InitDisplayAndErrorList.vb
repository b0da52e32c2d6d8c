' Prepares the group-sheet form for its work type and shows its error list. InitDisp sets the
' title and header labels and chooses which buttons and paging controls appear from
' kj_lngSagyouKbn. It then configures the six spreads ssKumi_0 to ssKumi_5 with redraw switched
' off around the work. DispErrList first wipes ssErrLst and repaints the six spreads white, then,
' when asked to show the list, fills ssErrLst from the shared kj_errmsg_info_ki array, filtering
' by the character position given by kj_strIniUserType. From the rows written it picks a red,
' yellow or plain status, sets lblErrCnt(0) and lblErrKbn, and stores "1", "2" or "0" in
' kj_header_rec.H_Err_Flg.
Imports gl_Common32.GL_MdiCommon
Imports gl_Common32.GL_Common
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    '================================================================================
    '機能：初期表示
    '
    '
    '戻値：True-初期表示成功、False-初期表示失敗
    '
    '備考：
    '================================================================================
    Private Function InitDisp() As Boolean

        '---------------------------------------------------------------------------
        '   変数宣言
        '---------------------------------------------------------------------------
        Dim i As Integer							'インデックス

        '初期値設定
        InitDisp = False

        '画面のタイトルを設定する(Ver.x.xx)
        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

        'アイテムにメニュー名を設定
        If kj_strIniValUserKbn = "1" Then
            ' Trim applies only to the joined inner text, so the 【】 brackets are always present
            ' even when every part is empty.
            lblItem.Text = "【" & Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName) & "】"
        Else
            ' For any user class other than "1", the header ends with kj_strKeyHokensyaName
            ' instead of the insurer name from the ini values.
            lblItem.Text = "【" & Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strKeyHokensyaName) & "】"
        End If
        '対象リスト名を設定
        lblList.Text = kj_strTargetListName
        '作業区分名を設定
        lblSagyouKbn.Text = kj_strSagyouName
        ' kj_lngSagyouColor holds an OLE colour value, converted here to a .NET Color for the
        ' work-type label.
        lblSagyouKbn.BackColor = System.Drawing.ColorTranslator.FromOle(kj_lngSagyouColor)

        ' Work type 1 hides paging and delete, and every other type shows paging. Type 2 hides
        ' delete, and types other than 1 and 2 hide save and check and disable both history-delete
        ' buttons, with type 4 also hiding delete. This method only ever hides cmdDel, cmdSave and
        ' cmdChk, so for types 3 and 5 or more cmdDel keeps whatever visibility it already had.
        If kj_lngSagyouKbn = 1 Then		'一覧表示の場合
            cmdDel.Visible = False
            cmdPage(0).Visible = False						'前のページボタン
            cmdPage(1).Visible = False						'次のページボタン
            lblPageWaku.Visible = False
            lblPage.Visible = False
            lblBefore.Visible = False
            lblNext.Visible = False
        Else
            cmdPage(0).Visible = True							'前のページボタン
            cmdPage(1).Visible = True							'次のページボタン
            lblPageWaku.Visible = True
            lblPage.Visible = True
            lblBefore.Visible = True
            lblNext.Visible = True

            If kj_lngSagyouKbn = 2 Then		'新規作成の場合
                cmdDel.Visible = False
            Else											'新規作成以外の場合

                cmdSave.Visible = False						'保存ボタンを不可視
                cmdChk.Visible = False						'チェックボタンを不可視
                cmdHistory(0).Enabled = False				'履歴削除ボタン(最終ページ)を不能
                cmdHistory(1).Enabled = False				'履歴削除ボタン(先頭ページ)を不能

                If kj_lngSagyouKbn = 4 Then	'作業が削除の場合
                    cmdDel.Visible = False					'削除ボタンを不可視
                End If
            End If
        End If

        '再描画しない
        SSReDraw(False)

        'fraKUMIの枠線をなくす(非表示だと印刷されない)
        fraKUMI.BorderStyle = BorderStyle.None
        'スプレッドシートの初期設定
        For i = 0 To 5
            ' Each pass configures one spread, and no case reads another spread, so the order of
            ' passes has no effect. Cases 1 to 5 share one pattern, case 0 leaves its first column
            ' unchanged, and case 5 adds row-header and corner colouring.
            Select Case i
                '組票１のスプレッドの表示形式を設定
                Case 0
                    With ssKumi_0
                        .SelectionBlockOptions = False
                        .EditModePermanent = True
                        .EditModeReplace = True
                        .SetCursor(0, System.Windows.Forms.Cursors.Arrow)
                        .ActiveSheet.OperationMode = 0
                        ' For types 3 and above, the mode 0 set just above is replaced by mode 1
                        ' and buttons are drawn only in the current cell; types 1 and 2 keep mode
                        ' 0.
                        If kj_lngSagyouKbn >= 3 Then	'作業が検索・更新の場合
                            .ButtonDrawMode = ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = 1
                        End If
                        .TextTipPolicy = 2
                        .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control  '薄いグレー
                    End With
                    '組票２のスプレッドの表示形式を設定
                Case 1
                    With ssKumi_1
                        .SelectionBlockOptions = False
                        .EditModePermanent = True
                        .EditModeReplace = True
                        .SetCursor(0, System.Windows.Forms.Cursors.Arrow)
                        .ActiveSheet.OperationMode = 0
                        If kj_lngSagyouKbn >= 3 Then	'作業が検索・更新の場合
                            ' Column 0 of every row becomes a text cell drawn with a raised bevel
                            ' and silver fill, so it keeps a button look without a button cell
                            ' type. The range runs to RowCount - 1, so it covers only the rows the
                            ' sheet has at this moment.
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).CellType = New TextCellType
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).BackColor = Color.Silver
                            .ButtonDrawMode = ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = 1
                        Else
                            Dim cell As New ButtonCellType
                            cell.ButtonColor = System.Drawing.SystemColors.Control
                        End If
                        .TextTipPolicy = 2
                        .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control	'薄いグレー
                    End With
                    '組票３のスプレッドの表示形式を設定
                Case 2
                    With ssKumi_2
                        .SelectionBlockOptions = False
                        .EditModePermanent = True
                        .EditModeReplace = True
                        .SetCursor(0, System.Windows.Forms.Cursors.Arrow)
                        .ActiveSheet.OperationMode = 0
                        If kj_lngSagyouKbn >= 3 Then	'作業が検索・更新の場合
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).CellType = New TextCellType
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).BackColor = Color.Silver
                            .ButtonDrawMode = ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = 1
                        Else
                            Dim cell As New ButtonCellType
                            cell.ButtonColor = System.Drawing.SystemColors.Control
                        End If
                        .TextTipPolicy = 2
                        .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control  '薄いグレー
                    End With
                    '組票４のスプレッドの表示形式を設定   
                Case 3
                    With ssKumi_3
                        .SelectionBlockOptions = False
                        .EditModePermanent = True
                        .EditModeReplace = True
                        .SetCursor(0, System.Windows.Forms.Cursors.Arrow)
                        .ActiveSheet.OperationMode = 0
                        If kj_lngSagyouKbn >= 3 Then	'作業が検索・更新の場合
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).CellType = New TextCellType
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).BackColor = Color.Silver
                            .ButtonDrawMode = ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = 1
                        Else
                            Dim cell As New ButtonCellType
                            cell.ButtonColor = System.Drawing.SystemColors.Control
                        End If
                        .TextTipPolicy = 2
                        .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control  '薄いグレー
                    End With
                    '組票５のスプレッドの表示形式を設定
                Case 4
                    With ssKumi_4
                        .SelectionBlockOptions = False
                        .EditModePermanent = True
                        .EditModeReplace = True
                        .SetCursor(0, System.Windows.Forms.Cursors.Arrow)
                        .ActiveSheet.OperationMode = 0
                        If kj_lngSagyouKbn >= 3 Then	'作業が検索・更新の場合
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).CellType = New TextCellType
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).BackColor = Color.Silver
                            .ButtonDrawMode = ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = 1
                        Else
                            Dim cell As New ButtonCellType
                            cell.ButtonColor = System.Drawing.SystemColors.Control
                        End If
                        .TextTipPolicy = 2
                        .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control  '薄いグレー
                    End With
                    '組票６のスプレッドの表示形式を設定
                Case 5
                    With ssKumi_5
                        .SelectionBlockOptions = False
                        .EditModePermanent = True
                        .EditModeReplace = True
                        .SetCursor(0, System.Windows.Forms.Cursors.Arrow)
                        .ActiveSheet.OperationMode = 0
                        If kj_lngSagyouKbn >= 3 Then	'作業が検索・更新の場合
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).CellType = New TextCellType
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
                            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).BackColor = Color.Silver
                            .ButtonDrawMode = ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = 1
                        Else
                            Dim cell As New ButtonCellType
                            cell.ButtonColor = System.Drawing.SystemColors.Control
                        End If
                        .TextTipPolicy = 2
                        .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control  '薄いグレー
                        ' Only ssKumi_5 also paints its row headers, its top-left cell and its
                        ' sheet corner in the control colour. DispErrList later whitens this
                        ' spread from column 2 only, so the top-left cell keeps this colour.
                        .ActiveSheet.RowHeader.Rows(0, .ActiveSheet.RowCount - 1).BackColor = System.Drawing.SystemColors.Control '薄いグレー
                        .ActiveSheet.Cells(0, 0).BackColor = System.Drawing.SystemColors.Control
                        .ActiveSheet.SheetCorner.Cells(0, 0).BackColor = System.Drawing.SystemColors.Control
                    End With
            End Select
        Next

        '再描画する
        SSReDraw(True)

        ' Reached only when every step above completes; InitDisp has no error handler, so an
        ' exception leaves the method rather than returning False.
        InitDisp = True

    End Function

    '================================================================================
    '機能：エラーリストの表示
    '
    '
    '引数：i_blnDispFlg() - エラーリストの表示フラグ(TRUE:表示、FALSE:非表示)
    '
    '備考：
    '================================================================================
    Private Function DispErrList(ByRef i_blnDispFlg As Boolean)

        '---------------------------------------------------------------------------
        '   変数宣言
        '---------------------------------------------------------------------------
        Dim i, j As Integer				'インデックス
        ' Holds one character of Err_Knd, taken at the user-type position; "1", "2" or anything
        ' else decides the status code written to column 3.
        Dim strKbn As String			'エラー区分
        Dim strMsg As String = ""		'エラーメッセージ
        ' Counts listed rows whose kind character is "1"; any value above zero gives the red
        ' status.
        Dim k As Integer

        ' These w_ values are the arguments passed to kj_GetCodeName when the status label text is
        ' looked up.
        Dim w_strCodeKbn As String      'コード区分
        Dim w_strKey As String          'コード取得キー
        Dim w_strItemName As String     'コード取得項目名
        Dim w_strItem As String = ""
        Dim w_intKeta As Integer

        ' DispErrList returns True only when everything below completes; any runtime error jumps
        ' to DispErrList_Err with the return value still False from the next line.
        On Error GoTo DispErrList_Err

        DispErrList = False
        k = 0

        '表示エラーメッセージの初期化
        lblErrMsg1.Text = ""
        ' Both message labels are emptied whether or not the list is then shown.
        lblErrMsg2.Text = ""

        '---------------------------------------------------------------------------
        'エラーリストシートを初期化する
        '---------------------------------------------------------------------------
        With ssErrLst

            ' The sheet is cut back to ERR_LIST_ROW_CNT rows before clearing, so rows added by an
            ' earlier, longer list are dropped. ClearRange with True clears data only, and the
            ' background is then reset to the control colour.
            .SuspendLayout()

            '一旦行数を確保する
            .ActiveSheet.RowCount = ERR_LIST_ROW_CNT

            '全セルクリア
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)

            '表示設定
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control

            .ResumeLayout()

        End With

        '---------------------------------------------------------------------------
        '各スプレッドのエラーデータクリア
        '---------------------------------------------------------------------------
        For i = 0 To 5

            ' Resets every cell background of the six spreads to white so colouring from a
            ' previous run does not linger; this runs whether or not the list is shown.
            Select Case i
                Case 0
                    With ssKumi_0
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 1
                    With ssKumi_1
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 2
                    With ssKumi_2
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 3
                    With ssKumi_3
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 4
                    With ssKumi_4
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 5
                    With ssKumi_5
                        .SuspendLayout()
                        ' ssKumi_5 is whitened only from column 2: row 0 up to the last column,
                        ' and later rows up to the second-to-last column. With 10 columns, row 0
                        ' clears columns 2 to 9 and other rows clear 2 to 8, so columns 0 and 1
                        ' keep their colours.
                        .ActiveSheet.Cells(0, 2, 0, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ActiveSheet.Cells(1, 2, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 2).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
            End Select

        Next


        '---------------------------------------------------------------------------
        '   エラーリストを表示
        '---------------------------------------------------------------------------
        If i_blnDispFlg = False Then					'表示しない場合

            ' Hiding the list also re-enables the check button, while the status labels and
            ' H_Err_Flg keep their previous values.
            fraErr.Visible = False						'エラーリストは非表示
            cmdChk.Enabled = True						'[チェック]ボタンを有効にする

        Else											'表示すれば

            fraErr.Visible = True						'エラーリストは表示

            With ssErrLst

                '再計算をしない
                .SuspendLayout()

                '内部行数が表示行数より多くなった場合
                If kj_errmsg_info_ki.Err_num > ERR_LIST_ROW_CNT Then
                    ' The sheet gets a row for every stored error and never fewer than
                    ' ERR_LIST_ROW_CNT, so every entry that passes the filter below has a row; the
                    ' count is trimmed after the loop.
                    .ActiveSheet.RowCount = kj_errmsg_info_ki.Err_num			'シートの行数を設定
                Else
                    .ActiveSheet.RowCount = ERR_LIST_ROW_CNT					'シートの行数を設定
                End If

                'エラーリストシートにセット
                For i = 0 To kj_errmsg_info_ki.Err_num - 1

                    '対象日付のチェック(TRUE:エラーあり、FALSE:エラーなし)
                    If Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Flg), Chr(0)) - 1)) <> "0" And Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Lbl), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Lbl), Chr(0)) - 1)), CInt(kj_strIniUserType), 1) = "1" And IsNumeric(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Knd), Chr(0)) - 1))) = True Then
                        ' An entry is listed only when its Err_Flg text is not "0", the Err_Lbl
                        ' character at position CInt(kj_strIniUserType) is "1", and the whole
                        ' Err_Knd text is numeric. Each byte field is decoded as Shift_JIS (code
                        ' page 932) and cut before its first NUL; a field with no NUL gives
                        ' Strings.Left a length of -1, which raises an error and lands in
                        ' DispErrList_Err. Because the tests are joined with And, all three fields
                        ' are decoded for every entry.
                        j = j + 1

                        ' j counts listed entries only, so rows are packed without gaps: if
                        ' entries 0 and 3 pass, they land in rows 0 and 1. Column 1 gets the error
                        ' number.
                        w_strKey = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_No), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_No), Chr(0)) - 1))
                        .ActiveSheet.SetText(j - 1, 1, w_strKey)

                        ' Read at the same user-type position as the label test; Mid returns ""
                        ' when the text is shorter, which falls to the "0" branch. With Err_Knd
                        ' "12" and user type 2, strKbn is "2".
                        strKbn = Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Knd), Chr(0)) - 1)), CInt(kj_strIniUserType), 1)
                        ' Kind "1" rows raise k, get status "1" in column 3 and a "!" mark in
                        ' column 0, which is painted red below.
                        If strKbn = "1" Then
                            k = k + 1
                            strMsg = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Msg), Chr(0)) - 1))
                            .ActiveSheet.SetText(j - 1, 3, "1")
                            .ActiveSheet.SetText(j - 1, 0, "!")
                        ElseIf strKbn = "2" Then
                            strMsg = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Msg), Chr(0)) - 1))
                            .ActiveSheet.SetText(j - 1, 3, "2")
                        Else
                            strMsg = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(i).Err_Msg), Chr(0)) - 1))
                            .ActiveSheet.SetText(j - 1, 3, "0")
                        End If
                        ' Column 2 holds the decoded message whatever the kind.
                        .ActiveSheet.SetText(j - 1, 2, strMsg)
                        ' Column 4 keeps the entry's index in kj_errmsg_info_ki.Err_Renamed, since
                        ' packed rows no longer match it; in the example above, row 1 stores 3.
                        ssErrLst.ActiveSheet.SetText(j - 1, 4, i)
                    End If
                Next

                'シートの行数を一旦エラーリスト最終カウントに設定する
                If .ActiveSheet.NonEmptyRowCount > ERR_LIST_ROW_CNT Then
                    ' Rows past the last filled one are dropped, but never below ERR_LIST_ROW_CNT.
                    ' With 500 stored errors of which 12 pass, the sheet shrinks to
                    ' ERR_LIST_ROW_CNT rows, or to 12 if that is larger.
                    .ActiveSheet.RowCount = .ActiveSheet.NonEmptyRowCount
                Else
                    .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
                End If

                '表示設定
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = System.Drawing.Color.Black
                ' Column 0 carries the "!" marks, so only that column is drawn in red over the
                ' black set just above.
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).ForeColor = System.Drawing.Color.Red

                ' Pairs with the SuspendLayout above, after all rows and colours are set.
                .ResumeLayout()

            End With

            'エラー件数を表示
            lblErrCnt(0).Text = VB6.Format(lngErrCntDll, "#,##0")

            '画面上部のエラー件数と区分を表示
            If k > 0 Then
                ' Any kind-1 row (k > 0) gives the red status with code key "1". The count text
                ' set just above comes from lngErrCntDll with digit grouping, so 1234 shows as
                ' "1,234", and does not depend on the rows written here.
                lblErrCnt(0).BackColor = Color.Red
                lblErrCnt(0).ForeColor = Color.White

                'コードマスタから引く
                w_strCodeKbn = "s_gl_mas_code_info_tbl"
                w_strItemName = "err_kbn"
                w_strKey = "1"
                w_intKeta = 2
                ' The err_kbn name for key "1" is looked up with a digit count of 2. On failure
                ' the label shows "＊＊＊", otherwise strMsg as it stands after the call.
                If kj_GetCodeName(w_strCodeKbn, w_strItemName, w_strKey, w_intKeta, strMsg, w_strItem, kj_lngDllRtn) = False Then
                    lblErrKbn.Text = "＊＊＊"
                Else
                    lblErrKbn.Text = strMsg
                End If

                lblErrKbn.ForeColor = Color.White
                lblErrKbn.BackColor = Color.Red
                kj_header_rec.H_Err_Flg = "1"
            ElseIf ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
                ' With no kind-1 row but at least one listed row, the status is yellow with key
                ' "2", even when every listed row has kind "0".
                lblErrCnt(0).BackColor = Color.Yellow
                lblErrCnt(0).ForeColor = Color.Black

                'コードマスタから引く
                w_strCodeKbn = "s_gl_mas_code_info_tbl"
                w_strItemName = "err_kbn"
                w_strKey = "2"
                w_intKeta = 2
                If kj_GetCodeName(w_strCodeKbn, w_strItemName, w_strKey, w_intKeta, strMsg, w_strItem, kj_lngDllRtn) = False Then
                    lblErrKbn.Text = "＊＊＊"
                Else
                    lblErrKbn.Text = strMsg
                End If

                lblErrKbn.ForeColor = Color.Black
                lblErrKbn.BackColor = Color.Yellow
                kj_header_rec.H_Err_Flg = "2"
            Else
                ' An empty list gives the plain status with key "0".
                lblErrCnt(0).BackColor = Color.White
                lblErrCnt(0).ForeColor = Color.Black

                'コードマスタから引く
                w_strCodeKbn = "s_gl_mas_code_info_tbl"
                w_strItemName = "err_kbn"
                w_strKey = "0"
                w_intKeta = 2
                If kj_GetCodeName(w_strCodeKbn, w_strItemName, w_strKey, w_intKeta, strMsg, w_strItem, kj_lngDllRtn) = False Then
                    lblErrKbn.Text = "＊＊＊"
                Else
                    lblErrKbn.Text = strMsg
                End If

                lblErrKbn.ForeColor = Color.Black
                lblErrKbn.BackColor = System.Drawing.SystemColors.Control
                ' H_Err_Flg mirrors the chosen status and is written only when the list is shown.
                kj_header_rec.H_Err_Flg = "0"
            End If
        End If

        'Return
        DispErrList = True
        ' Stops normal flow from falling into the error routine below.
        Exit Function

        '----- ERROR ROUTIN ----------------------------------------------------------
DispErrList_Err:
        ' Logs the program name, log path, routine name and error details; DispErrList keeps its
        ' False result.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.DispErrList", "エラーリスト表示", "DispErrList", Err.Number, Err.Description)
        ' Resumes ssErrLst layout in case the error struck between its SuspendLayout and
        ' ResumeLayout calls.
        ssErrLst.ResumeLayout()

    End Function

End Class
