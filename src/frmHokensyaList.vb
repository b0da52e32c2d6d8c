' Shows the insurer management table in a spreadsheet grid, one row per record, with a separate
' one-row grid of totals. On Load, InitDisp fetches the table through kj_KJLH_KnrTblGet and fills
' both grids through DispData; its result goes into blnIniOK, which the first Activated event
' checks before closing the form. Clicking a data row whose record has registered entries copies
' that record's keys into shared kj_ variables and opens frmSelect. Clicking a header sorts the
' grid. Each button opens a modal dialog, with BtnCtrl disabling the form while the dialog is
' open.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Friend Class frmHokensyaList
	Inherits System.Windows.Forms.Form

	'変数定義
	
	Private Sub frmHokensyaList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'SSセルタイプ マスタ参照
		Call SetSpreadCellType(Me)

		'画面初期表示
		If InitDisp = False Then
			blnIniOK = False
		Else
			blnIniOK = True
		End If

        ' Rows past 35 do not fit in the visible area, so the vertical scroll bar is forced on.
        ' DispData gives the sheet either 38 rows or hoken_num rows, whichever is larger.
        If ssList.ActiveSheet.RowCount > 35 Then
            ssList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        End If

        ssList.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
    End Sub
	
	Private Sub frmHokensyaList_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		' A form cannot be closed cleanly while it is still loading, so a failed InitDisp is acted
		' on here, at the first activation, instead of in Load.
		If blnIniOK = False Then
			Call Me.Close()
		End If
		
		' Detaches this handler so that the blnIniOK check runs only on the first activation, not
		' every time the form regains focus.
		RemoveHandler Activated, AddressOf frmHokensyaList_Activated
	End Sub
	
	Private Sub frmHokensyaList_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		'管理情報用にメモリクリア
		ReDim kj_hokensya_kanri_tbl_rec.dat(0)

        Call Me.Dispose()
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Call Me.Close()
	End Sub
	
	Private Sub cmdAppend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAppend.Click
		
		' Every button follows the same sequence: disable, show a modal dialog, re-enable, then
		' put focus on cmdAppend. This prevents the list from receiving input while the dialog is
		' open.
		Call BtnCtrl(False)

		frmAppendKmIdSe.ShowDialog()
		' Disposes the default instance so that the next click builds a fresh dialog, not the one
		' left over from the previous run.
		frmAppendKmIdSe.Dispose()
		
		Call BtnCtrl(True)

        Call cmdAppend.Select()
    End Sub
	
	Private Sub cmdCsv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCsv.Click
		
		Call BtnCtrl(False)

		' Sets the shared operation name, colour and kind 4 that the next screen reads. These are
		' the same values the row click sets before it opens frmSelect.
		kj_strSagyouName = "照　会"
		kj_lngSagyouColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.Control)
		kj_lngSagyouKbn = 4

		frmOutCsvCiSe.ShowDialog()

		Call BtnCtrl(True)

        Call cmdAppend.Select()

    End Sub
	
	Private Sub cmdOutCsv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOutCsv.Click
		
		Call BtnCtrl(False)

		frmMakeHokensyaList.ShowDialog()
		
		Call BtnCtrl(True)

        Call cmdAppend.Select()
    End Sub
	
	Private Sub ssList_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssList.CellClick
		
		Dim wkInteger As Object
		Dim wsSpread As FpSpread
		
		wsSpread = ssList
		
		' Only data-area clicks below the header take the first branch. Clicks on column headers
		' take the sorting branch, and any other click skips both and only resets the selection
		' below.
		If e.Row >= 0 And e.ColumnHeader = False Then
			' Rows at or beyond hoken_num are empty padding rows, which DispData adds up to a
			' minimum of 38, so clicks on them do nothing.
			If kj_hokensya_kanri_tbl_rec.hoken_num - 1 >= e.Row Then
				
				'背景色 全クリア
				wsSpread.ActiveSheet.Cells(0, 1, wsSpread.ActiveSheet.RowCount - 1, wsSpread.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
				
				'選択行の管理テーブルオフセットを取得
				wkInteger = wsSpread.ActiveSheet.GetText(e.Row, wsSpread.ActiveSheet.ColumnCount - 1)
				' The last column holds the record's index into dat, which DispData writes in
				' column 13. Because sorting reorders the rows, this stored index is the only link
				' back to the record. It relies on column 13 being the last column.
				kj_lngKeySeq = CInt(wkInteger)
				
				'選択行に調査票が存在することを判定(存在しないときはエラーメッセージなし）
				If kj_hokensya_kanri_tbl_rec.dat(kj_lngKeySeq).regist_cnt > 0 Then
					
					' Only the row whose record is opened keeps the light-green highlight. Every
					' other row was reset to white just above.
					wsSpread.ActiveSheet.Cells(e.Row, 1, e.Row, wsSpread.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
					
					'選択行の情報を取得
					wkInteger = wsSpread.ActiveSheet.GetText(e.Row, 1) '保険者番号取得
					' The number and name are taken from the grid text, so they carry the display
					' forms DispData produced, for example the code with its first two characters
					' removed.
					kj_strKeyHokensyaNo = CStr(wkInteger)
					wkInteger = wsSpread.ActiveSheet.GetText(e.Row, 2) '保険者正式名称取得
					kj_strKeyHokensyaName = CStr(wkInteger)

					'照会指定
					kj_strSagyouName = "照　会"
					kj_lngSagyouColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.Control)
					kj_lngSagyouKbn = 4
					
					Call BtnCtrl(False)

					'被保険者リスト画面へ遷移
					frmSelect.ShowDialog()
					' The target list name is cleared after the dialog returns, so a value left by
					' frmSelect does not carry over to the next selection.
					kj_strTargetListName = ""
					
					Call BtnCtrl(True)

                End If
			End If
			
		ElseIf e.ColumnHeader = True And e.RowHeader = False Then 
			Select Case e.Column
				Case 0 '並べ替えボタン
					Dim list(2) As FarPoint.Win.Spread.SortInfo
					' The status column is sorted first, then the insurer number, then column 13.
					' Because column 13 holds the original record index, ties fall back to the
					' table order, so the sort result is stable.
					list(0) = New FarPoint.Win.Spread.SortInfo(0, True, System.Collections.Comparer.Default)
					list(1) = New FarPoint.Win.Spread.SortInfo(1, True, System.Collections.Comparer.Default)
					list(2) = New FarPoint.Win.Spread.SortInfo(13, True, System.Collections.Comparer.Default)
					' Only NonEmptyRowCount rows are sorted, so the blank padding rows stay at the
					' bottom.
					wsSpread.ActiveSheet.SortRange(0, 0, wsSpread.ActiveSheet.NonEmptyRowCount, wsSpread.ActiveSheet.ColumnCount, True, list)
				Case 1 To 4
					Dim list(1) As FarPoint.Win.Spread.SortInfo
					' Repeated clicks on the same header alternate direction. If the column
					' currently shows Ascending, the sort is Descending; any other state,
					' including None, gives Ascending.
					If ssList.ActiveSheet.GetColumnSortIndicator(e.Column) = FarPoint.Win.Spread.Model.SortIndicator.Ascending Then
						list(0) = New FarPoint.Win.Spread.SortInfo(e.Column, False)
                        ssList.ActiveSheet.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
					Else
						list(0) = New FarPoint.Win.Spread.SortInfo(e.Column, True)
                        ssList.ActiveSheet.Columns(e.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
					End If
					' Column 13 is the secondary key, so rows with equal values keep their
					' original table order.
					list(1) = New FarPoint.Win.Spread.SortInfo(13, True)
					wsSpread.ActiveSheet.SortRange(0, 0, wsSpread.ActiveSheet.NonEmptyRowCount, wsSpread.ActiveSheet.ColumnCount, True, list)
					' Scrolls back to the first row, so the top of the newly sorted list is
					' visible.
					ssList.SetViewportTopRow(0, 0)
			End Select
			
			'ソートアイコンを一旦クリア
			For intSoFor As Integer = 0 To 4
                ' ヘッダーのソートアイコンを更新します
                If intSoFor <> e.Column Then
                    ' Clears the sort arrow on headers 0 to 4 except the one clicked, so at most
                    ' the clicked column shows a direction.
                    ssList.ActiveSheet.SetColumnSortIndicator(intSoFor, FarPoint.Win.Spread.Model.SortIndicator.None)
                End If
            Next
			
		End If

		' Runs after every click, whether on a row or a header. It removes the grid's own
		' selection highlight, leaving the custom back colour as the only visible mark.
		wsSpread.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
		wsSpread.ActiveSheet.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionNone
		wsSpread.ActiveSheet.ClearSelection()
		
		wsSpread = Nothing
		
	End Sub
	
	Private Sub ssList_TextTipFetch(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssList.TextTipFetch
		
		Dim wkInteger As Object
		If e.ColumnHeader = True And e.RowHeader = False Then
			' Only headers 0 to 4 are sortable, so only they get a tip. Column 0 uses fixed text;
			' the others use their header caption, followed by the suffix meaning "sort by".
			If e.Column > - 1 And e.Column < 5 Then
				If e.Column = 0 Then
					wkInteger = "提出済/未提出"
				Else
					wkInteger = ssList_Sheet1.GetText(e.Row, e.Column)
					wkInteger = ssList.ActiveSheet.ColumnHeader.Cells(e.Row, e.Column).Text
				End If
				
				e.TipText = wkInteger & "にてソート"
				e.ShowTip = True
			Else
				e.TipText = ""
				e.ShowTip = False
			End If
		Else
			e.TipText = ""
			e.ShowTip = False
		End If
		e.WrapText = True
	End Sub
	
	Private Function InitDisp() As Boolean
		
		' The function returns False on every path except the one that reaches the success
		' assignment near the end. Both the table-fetch failure and runtime errors end at
		' InitDispErr.
		On Error GoTo InitDispErr
		
		InitDisp = False
		
		'マウスポインタを砂時計にする
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'ウィンドウタイトル
		Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"
		'キャプション：保険者・西暦・都道府県
		Me.lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName)
		
		'スプレッドのクリア
		ssList_Sheet1.ClearRange(0, 0, ssList_Sheet1.RowCount, ssList_Sheet1.ColumnCount, True)
		' Both grids are cleared first, so no values, colours or cell types from an earlier
		' display remain before DispData refills them.
		ssKei_Sheet1.ClearRange(0, 0, ssKei_Sheet1.RowCount, ssKei_Sheet1.ColumnCount, True)

        ssKei_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        ssKei_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionNone
        ssKei_Sheet1.ClearSelection()

        ' There are two failure messages. A nonzero return code gives message B0010, which
        ' includes the code. A zero return code with a False result gives B0030, which names the
        ' data-file directory. In both cases execution falls through to InitDispErr with
        ' Err.Number 0, so kj_DispMsgBox shows the prepared message.
        If kj_KJLH_KnrTblGet(kj_lngDllRtn) = False Then
			
			'エラーメッセージ
			If kj_lngDllRtn <> 0 Then
				kj_strMsgCd = "B0010"
				kj_strMsgX = "管理情報"
				kj_strMsgY = "kjLH_KnrTblGet"
				kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
			Else
				kj_strMsgCd = "B0030"
				kj_strMsgX = "調査票ﾌｧｲﾙ"
				kj_strMsgY = kj_strIniDatDir & "\*"
			End If
			
		Else
			
			'管理ファイルの表示
			If DispData() = False Then
				'＊処理結果戻値(False)のみによる続行 or 終了の分岐はプログラム変更時の処理漏れの原因になるため禁止
				GoTo InitDispErr
			End If
			
			'初期表示任意処理＊＊＊（エラーメッセージ無し）
			kj_strMsgCd = ""
			' The message fields are cleared on success, so a code left over from an earlier call
			' cannot be shown later.
			kj_strMsgX = ""
			kj_strMsgY = ""
			kj_strMsgZ = ""
			
			'処理結果戻り（True）

			ssList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
			ssList_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionNone
			ssList_Sheet1.ClearSelection()

			'マウスポインタを元に戻す
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			
			InitDisp = True
			
			Exit Function
			
		End If
		
InitDispErr: 
		' A real runtime error is logged to the system log file and reported through gl_Com.
		' Otherwise the prepared message is shown, but only when a message code was set.
		If Err.Number <> 0 Then
			'メッセージボックスの表示
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokensyaList.InitDisp", "初期表示_保険者一覧画面", "初期表示時失敗", Err.Number, Err.Description)
		Else
			If kj_strMsgCd <> "" Then
				'メッセージボックスの表示
				Call kj_DispMsgBox()
			End If
		End If
		
		'マウスポインタを元に戻す
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Function
	
	''' <summary>
	''' Fills ssList row by row from kj_hokensya_kanri_tbl_rec.dat, adds up the per-record counts
	''' for the ssKei totals row, and marks records that are missing or inconsistent. It returns
	''' True on success. Any runtime error is logged and reported, and the function returns False.
	''' </summary>
	Function DispData() As Boolean
		
		Dim wlngSeKei As Integer
		Dim wlngSeOnKei As Integer
		Dim wlngKiKei As Integer
		Dim wlngKiOnKei As Integer
		Dim wlngHsKei As Integer
		Dim wlngHsOnKei As Integer
		
		Dim lngCnt As Integer
		Dim lngGEINo As Integer
		Dim stTemp As String
		
		Dim wstrHokensyaCodeName As String
		Dim wstrHokensyaCodeName2 As String
		
		Dim wblnKiboExist As Boolean
		
		Dim wstrHokensyaSyu As String
		Dim wstrHokensyaSyu2 As String
		
		On Error GoTo DispDataErr
		
		DispData = False
		
		Dim wintGunNo As Integer
		
		Dim wlngMiteisyutuCount As Integer
		Dim wlngTeisyutuCount As Integer
		
		wlngTeisyutuCount = 0
		wlngMiteisyutuCount = 0
		
		'保険者種別名称取得
		If kj_GetCodeName("s_gl_mas_code_info_tbl", "hokensya_syu", "1", 1, wstrHokensyaCodeName, wstrHokensyaCodeName2, kj_lngDllRtn) = False Then
			wstrHokensyaSyu = ""
		Else
			wstrHokensyaSyu = wstrHokensyaCodeName
		End If
		
		'保険者種別名称取得
		If kj_GetCodeName("s_gl_mas_code_info_tbl", "hokensya_syu", "2", 1, wstrHokensyaCodeName, wstrHokensyaCodeName2, kj_lngDllRtn) = False Then
			wstrHokensyaSyu2 = ""
		Else
			wstrHokensyaSyu2 = wstrHokensyaCodeName
		End If
		
		ssList.SuspendLayout()
		ssKei.SuspendLayout()

        'スプレッドの設定
        With kj_hokensya_kanri_tbl_rec
            ' The sheet always has at least 38 rows. When there are more records, the sheet grows
            ' to hoken_num rows and the cell types are applied again, so the new rows get the same
            ' formats.
            If .hoken_num > 38 Then
                ssList_Sheet1.RowCount = .hoken_num

                '日付以外のフォーマット
                Call SetSpreadCellType(Me)

                '金額フォーマット設定
                With ssList_Sheet1.Cells(0, 5, ssList_Sheet1.RowCount - 1, 8)
                    Dim typeCurrency As New CurrencyCellType
                    With typeCurrency
                        .MinimumValue = 0
                        ' The amount columns accept whole numbers from 0 to 99999999, shown with
                        ' comma grouping and no currency symbol.
                        .MaximumValue = 99999999
                        .Separator = ","
                        .DecimalPlaces = 0
                        .ShowCurrencySymbol = False
                    End With
                    .CellType = typeCurrency
                End With

                '金額フォーマット設定
                With ssList_Sheet1.Cells(0, 10, ssList_Sheet1.RowCount - 1, 11)
                    Dim typeCurrency As New CurrencyCellType
                    With typeCurrency
                        .MinimumValue = 0
                        .MaximumValue = 99999999
                        .Separator = ","
                        .DecimalPlaces = 0
                        .ShowCurrencySymbol = False
                    End With
                    .CellType = typeCurrency
                End With

                Dim typeText As New TextCellType
                typeText.Static = True
                ssList_Sheet1.Cells(0, 9, ssList_Sheet1.RowCount - 1, 9).CellType = typeText
                ssList_Sheet1.Cells(0, 12, ssList_Sheet1.RowCount - 1, 12).CellType = typeText
            Else
                ssList_Sheet1.RowCount = 38
            End If

            For lngCnt = 0 To .hoken_num - 1
                wblnKiboExist = False

                With .dat(lngCnt)
                    lngGEINo = lngCnt + 1
                    ' Column 0 marks submission status. A record with no registrations gets a red
                    ' cell and is counted as not submitted. Otherwise the cell gets a single
                    ' space.
                    If .regist_cnt = 0 Then
                        ssList_Sheet1.Cells(lngGEINo - 1, 0).BackColor = System.Drawing.Color.Red
                        wlngMiteisyutuCount = wlngMiteisyutuCount + 1
                    Else
                        ssList_Sheet1.SetText(lngGEINo - 1, 0, " ")
                    End If
                    ' Each string field is cut at its first null character, so every field must
                    ' contain one; otherwise Left receives -1 and the error handler ends the
                    ' display. Column 1 then drops the first two characters, for example "01345"
                    ' becomes "345".
                    ssList_Sheet1.SetText(lngGEINo - 1, 1, Mid(Trim(Microsoft.VisualBasic.Left(.hoken_cod, InStr(.hoken_cod, vbNullChar) - 1)), 3))
                    stTemp = Trim(Microsoft.VisualBasic.Left(.hoken_nam, InStr(.hoken_nam, vbNullChar) - 1))
                    ssList_Sheet1.SetText(lngGEINo - 1, 2, stTemp)
                    stTemp = Trim(Microsoft.VisualBasic.Left(.hoken_cod, InStr(.hoken_cod, vbNullChar) - 1))
                    ' A negative offset means there is no entry in kj_hoken_tbl_rec, so the scale
                    ' column stays blank. A group number of 0 also leaves it blank. If the name
                    ' lookup fails, the raw group number is shown instead.
                    If .hoken_no_tbl_oft < 0 Then
                        ssList_Sheet1.SetText(lngGEINo - 1, 4, "")
                    Else
                        wintGunNo = kj_hoken_tbl_rec.dat(.hoken_no_tbl_oft).gun_no
                        If wintGunNo = 0 Then
                        Else
                            If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", CStr(wintGunNo), 1, wstrHokensyaCodeName, wstrHokensyaCodeName2, kj_lngDllRtn) = False Then
                                ssList_Sheet1.SetText(lngGEINo - 1, 4, wintGunNo)
                            Else
                                ssList_Sheet1.SetText(lngGEINo - 1, 4, wstrHokensyaCodeName)
                            End If
                        End If
                        wblnKiboExist = True
                    End If
                    ' Column 3 depends on the code. A numeric code with a scale entry gets the
                    ' type-2 name when the digits after the first two fall between 300 and 399,
                    ' for example "01345" gives 345. Any other such code gets the type-1 name. A
                    ' numeric code with no entry gets the asterisk placeholder, and a non-numeric
                    ' code gets a blank.
                    If IsNumeric(stTemp) = True Then
                        If wblnKiboExist = True Then
                            If CInt(Mid(stTemp, 3)) >= 300 And CInt(Mid(stTemp, 3)) < 400 Then
                                ssList_Sheet1.SetText(lngGEINo - 1, 3, wstrHokensyaSyu2)
                            Else
                                ssList_Sheet1.SetText(lngGEINo - 1, 3, wstrHokensyaSyu)
                            End If
                        Else
                            ssList_Sheet1.SetText(lngGEINo - 1, 3, "* ＊＊＊")
                        End If
                    Else
                        ssList_Sheet1.SetText(lngGEINo - 1, 3, "")
                    End If

                    ' Counts are shown only for records with registrations. The "_on" counts turn
                    ' red when nonzero. The se and ki groups, including their scale codes, are
                    ' filled only when their counts are positive or their codes are nonzero.
                    If .regist_cnt > 0 Then
                        ssList_Sheet1.SetText(lngGEINo - 1, 5, .hs_cnt)
                        ssList_Sheet1.SetText(lngGEINo - 1, 6, .hs_cnt_on)
                        If .hs_cnt_on > 0 Then
                            ssList_Sheet1.Cells(lngGEINo - 1, 6).ForeColor = System.Drawing.Color.Red
                        End If
                        If .se_cnt > 0 Then
                            ssList_Sheet1.SetText(lngGEINo - 1, 7, .se_cnt)
                            ssList_Sheet1.SetText(lngGEINo - 1, 8, .se_cnt_on)
                            If .se_cnt_on > 0 Then
                                ssList_Sheet1.Cells(lngGEINo - 1, 8).ForeColor = System.Drawing.Color.Red
                            End If
                        End If
                        If .ki_cnt > 0 Then
                            ssList_Sheet1.SetText(lngGEINo - 1, 10, .ki_cnt)
                            ssList_Sheet1.SetText(lngGEINo - 1, 11, .ki_cnt_on)
                            If .ki_cnt_on > 0 Then
                                ssList_Sheet1.Cells(lngGEINo - 1, 11).ForeColor = System.Drawing.Color.Red
                            End If
                        End If
                        If .se_kibo <> 0 Then
                            If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", CStr(.se_kibo), 1, wstrHokensyaCodeName, wstrHokensyaCodeName2, kj_lngDllRtn) = False Then
                                ssList_Sheet1.SetText(lngGEINo - 1, 9, .se_kibo)
                            Else
                                ssList_Sheet1.SetText(lngGEINo - 1, 9, wstrHokensyaCodeName)
                            End If
                        End If
                        If .ki_kibo <> 0 Then
                            If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", CStr(.ki_kibo), 1, wstrHokensyaCodeName, wstrHokensyaCodeName2, kj_lngDllRtn) = False Then
                                ssList_Sheet1.SetText(lngGEINo - 1, 12, .ki_kibo)
                            Else
                                ssList_Sheet1.SetText(lngGEINo - 1, 12, wstrHokensyaCodeName)
                            End If
                        End If
                    End If
                    ' The record's index in dat is stored here. The row click uses it to find the
                    ' record again after sorting, and the sorts use it as the final tie-breaker.
                    ssList_Sheet1.SetText(lngGEINo - 1, 13, lngCnt)

                    '合計行用
                    wlngHsKei = wlngHsKei + .hs_cnt
                    ' The totals include every record, whether or not it has registrations.
                    wlngHsOnKei = wlngHsOnKei + .hs_cnt_on
                    wlngSeKei = wlngSeKei + .se_cnt
                    wlngSeOnKei = wlngSeOnKei + .se_cnt_on
                    wlngKiKei = wlngKiKei + .ki_cnt
                    wlngKiOnKei = wlngKiOnKei + .ki_cnt_on

                    '件数経由不整合表示
                    If .se_cmp_flg = 1 Or .hs_cmp_flg = 1 Or .ki_cmp_flg = 1 Or .se_kibo_flg = 1 Or .ki_kibo_flg = 1 Then
                        lblWarning.Visible = True
                        ssList.ActiveSheet.SetText(lngGEINo - 1, 0, "!")
                        ssList.ActiveSheet.Cells(lngGEINo - 1, 0).BackColor = System.Drawing.Color.Blue
                        ssList.ActiveSheet.Cells(lngGEINo - 1, 0, lngGEINo - 1, 3).ForeColor = System.Drawing.Color.Blue
                        ssList.ActiveSheet.Cells(lngGEINo - 1, 0, lngGEINo - 1, 3).Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(ssList.Font, True)

                        If .hs_cmp_flg = 1 Then
                            ssList_Sheet1.Cells(lngGEINo - 1, 5, lngGEINo - 1, 6).ForeColor = System.Drawing.Color.Blue
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 5, lngGEINo - 1, 6).Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(ssList.Font, True)
                        End If
                        If .se_cmp_flg = 1 Or .se_kibo_flg = 1 Then
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 4).ForeColor = System.Drawing.Color.Blue
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 4).Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(ssList.Font, True)
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 7, lngGEINo - 1, 9).ForeColor = System.Drawing.Color.Blue
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 7, lngGEINo - 1, 9).Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(ssList.Font, True)
                        End If
                        If .ki_cmp_flg = 1 Or .ki_kibo_flg = 1 Then
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 4).ForeColor = System.Drawing.Color.Blue
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 4).Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(ssList.Font, True)
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 10, lngGEINo - 1, 12).ForeColor = System.Drawing.Color.Blue
                            ssList.ActiveSheet.Cells(lngGEINo - 1, 10, lngGEINo - 1, 12).Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(ssList.Font, True)
                        End If
                    End If
                End With
            Next lngCnt
            If .hoken_num < 38 Then
                ' Padding rows get the numbers hoken_num+1 through 38 in column 13. These never
                ' equal a real index, because real indexes run from 0 to hoken_num-1.
                For lngGEINo = .hoken_num + 1 To 38
                    ssList_Sheet1.SetText(lngGEINo - 1, 13, lngGEINo)
                Next lngGEINo
            End If
        End With

        With ssList_Sheet1
			Dim list(1) As FarPoint.Win.Spread.SortInfo
			list(0) = New FarPoint.Win.Spread.SortInfo(1, True)
			list(1) = New FarPoint.Win.Spread.SortInfo(13, True)
			' The initial order is by displayed insurer number, with ties kept in table order.
			' Only non-empty rows are sorted.
			.SortRange(0, 0, .NonEmptyRowCount, .ColumnCount, True, list)
		End With
		
		With ssKei_Sheet1
			' The number of submitted records is the total minus the not-submitted count gathered
			' in the loop. For example, 40 records with 3 unsubmitted are shown as 37 submitted
			' and 3 not submitted.
			wlngTeisyutuCount = kj_hokensya_kanri_tbl_rec.hoken_num - wlngMiteisyutuCount
			.SetText(0, 0, "全保険者 ： " & kj_hokensya_kanri_tbl_rec.hoken_num & " （ 提出済 ： " & wlngTeisyutuCount & " / 未提出 ： " & wlngMiteisyutuCount & " ）")
			.SetText(0, 5, wlngHsKei)
			.SetText(0, 6, wlngHsOnKei)
			If wlngHsOnKei > 0 Then
				.Cells(0, 6).ForeColor = System.Drawing.Color.Red
			End If
			.SetText(0, 7, wlngSeKei)
			.SetText(0, 8, wlngSeOnKei)
			If wlngSeOnKei > 0 Then
				.Cells(0, 8).ForeColor = System.Drawing.Color.Red
			End If
			.SetText(0, 10, wlngKiKei)
			.SetText(0, 11, wlngKiOnKei)
			If wlngKiOnKei > 0 Then
				.Cells(0, 11).ForeColor = System.Drawing.Color.Red
			End If
		End With
		
		If wlngMiteisyutuCount > 0 Then
			lblMiteisyutu.Visible = True
		Else
			lblMiteisyutu.Visible = False
		End If
		
		ssList.ResumeLayout()
		ssKei.ResumeLayout()
		
		DispData = True
		
		Exit Function
		
DispDataErr: 
		' The error is logged and a message is shown. DispData stays False, which sends InitDisp
		' to its own error path.
		Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokensyaList.DispData", "データ表示", "DispData", Err.Number, Err.Description)
	End Function
	
	''' <summary>
	''' Enables or disables all buttons, the list frame and the form as a group. Callers pass False
	''' before a modal dialog and True after it.
	''' </summary>
	Private Sub BtnCtrl(ByRef i_blnOnOff As Boolean)
		
		cmdAppend.Enabled = i_blnOnOff
		cmdOutCsv.Enabled = i_blnOnOff
		cmdCsv.Enabled = i_blnOnOff
		cmdCancel.Enabled = i_blnOnOff
		fraList.Enabled = i_blnOnOff
		Me.Enabled = i_blnOnOff
		
	End Sub
End Class
