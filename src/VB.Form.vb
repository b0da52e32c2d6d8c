' Manages input and navigation on a form with three FarPoint spreads (ssHokensha_0 to _2) and an
' error list. Each shared handler gets its spread's index from the digit after "ssHokensha_" in
' the control name, so the handlers rely on that naming. The work mode in kj_lngSagyouKbn drives
' behaviour: below 3 the edit logic runs, where leaving a cell trims and reformats it and, in mode
' 2, entering a cell passes its text through kj_GetNoKanma; at 3 and above InitDisp makes the
' grids read-only. Enter, Leave, CellClick and Advance all route through ssHokensha_LeaveCell by
' building LeaveCellEventArgs themselves, passing -1 as the left cell when only the entered cell
' should be processed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmHokenshaHyo
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' When True, the next entry into ssHokensha_2 jumps to its last cell. ssHokensha_2's Enter
	''' clears it, and so does leaving any of the three spreads.
	''' </summary>
	Private blnChkForcus As Boolean
	Friend WithEvents ssHokensha_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssTitle As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssHokensha_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssHeader As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrLst As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssHokensha_0 As FarPoint.Win.Spread.FpSpread
	''' <summary>
	''' The ssSeqHokensha_n sheets are read cell for cell to supply tooltips for the matching
	''' ssHokensha_n sheet, so their row and column layout must match.
	''' </summary>
	Friend WithEvents ssSeqHokensha_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqHokensha_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqHokensha_0 As FarPoint.Win.Spread.FpSpread

	'ssErrLst のKey Downｲﾍﾞﾝﾄ
	Private Sub ssErrLst_KeyDownEvent(ByVal eventSender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ssErrLst.KeyDown

		' Up and Down wrap around the non-empty rows. Each move calls ssErrLst_ClickEvent with
		' built click arguments at the new cell's rectangle, so keyboard selection goes through
		' the same path as a mouse click.
		With ssErrLst

			'最終行の場合、以降処理なし
			If (.ActiveSheet.ActiveRowIndex > .ActiveSheet.NonEmptyRowCount - 1) Then Exit Sub

			'キー入力を取得し、＋１して次の行をアクティブにする
			If (e.KeyCode = Keys.Down) Then
				' For example, with 5 non-empty rows, Down from row 2 goes to row 3, and Down from
				' row 4 wraps to row 0.
				If (.ActiveSheet.ActiveRowIndex < .ActiveSheet.NonEmptyRowCount - 1) Then
					.ActiveSheet.SetActiveCell(.ActiveSheet.ActiveRowIndex + 1, .ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New FarPoint.Win.Spread.CellClickEventArgs(New FarPoint.Win.Spread.SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(e.KeyData, System.Windows.Forms.MouseButtons), False, False))
				ElseIf (.ActiveSheet.ActiveRowIndex = .ActiveSheet.NonEmptyRowCount - 1) Then
					.ActiveSheet.SetActiveCell(0, .ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New FarPoint.Win.Spread.CellClickEventArgs(New FarPoint.Win.Spread.SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(e.KeyData, System.Windows.Forms.MouseButtons), False, False))
				End If
			ElseIf (e.KeyCode = Keys.Up) Then
				' Up from row 0 wraps to the last non-empty row (row 4 when there are 5).
				If (.ActiveSheet.ActiveRowIndex > 0) Then
					.ActiveSheet.SetActiveCell(.ActiveSheet.ActiveRowIndex - 1, .ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New FarPoint.Win.Spread.CellClickEventArgs(New FarPoint.Win.Spread.SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(e.KeyData, System.Windows.Forms.MouseButtons), False, False))
				ElseIf (.ActiveSheet.ActiveRowIndex = 0) Then
					.ActiveSheet.SetActiveCell(.ActiveSheet.NonEmptyRowCount - 1, .ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New FarPoint.Win.Spread.CellClickEventArgs(New FarPoint.Win.Spread.SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(e.KeyData, System.Windows.Forms.MouseButtons), False, False))
				End If
			End If
		End With

	End Sub

	Private Sub ssErrLst_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssErrLst.TextTipFetch
		'エラーコメント表示
		Dim code1 As Object

		' Only column 2 cells with non-blank tip text get a detailed tip. It is prefixed with the
		' column 1 text of the same row and a line break. Every other position gets the fixed
		' prompt text.
		If Not e.RowHeader And Not e.ColumnHeader And e.Row > -1 And e.Column = 2 And Trim(e.TipText) <> "" Then

			code1 = ssErrLst.ActiveSheet.GetText(e.Row, 1)
			e.TipText = code1 & "：" & ControlChars.Cr & Trim(e.TipText)
			e.ShowTip = True

		Else
			e.TipText = "エラーを選択します"
			e.ShowTip = True

		End If

		e.WrapText = True

	End Sub

	'スプレッドで入力値が風景する時に、セル情報を書き換える
	Private Sub ssHokensha_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssHokensha_2.Leave, ssHokensha_1.Leave, ssHokensha_0.Leave
		' Substring(11, 1) is the digit after the 11-character prefix "ssHokensha_". For example,
		' "ssHokensha_1" gives 1.
		Dim index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(11, 1))
		Dim spread As FarPoint.Win.Spread.FpSpread = CType(eventSender, FarPoint.Win.Spread.FpSpread)

		With spread
			' Writes the active cell's displayed text back into the cell so the value is stored
			' before formatting runs.
			.ActiveSheet.SetText(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .ActiveSheet.Cells(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Text)
			' Runs ssHokensha_LeaveCell with the active cell as the cell being left and (0,0) as
			' the new cell. In mode 2 that also passes cell (0,0) of sheet 1 or 2 through
			' kj_GetNoKanma.
			ssHokensha_LeaveCell(spread, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(spread), spread.ActiveSheet.ActiveRowIndex, spread.ActiveSheet.ActiveColumnIndex, 0, 0))
		End With

		If index = 1 Then
			' Resets sheet 1's active cell to (0,0), which is the "at or before the start"
			' position that ssHokensha_Enter checks on the next entry.
			ssHokensha_1.ActiveSheet.SetActiveCell(0, 0)
		End If
		blnChkForcus = False

	End Sub

	Private Sub ssHokensha_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssHokensha_2.TextTipFetch, ssHokensha_1.TextTipFetch, ssHokensha_0.TextTipFetch

		Dim index As Short
		Dim data As Object

		index = CShort(CType(sender, FarPoint.Win.Spread.FpSpread).Name.Substring(11, 1))

		' The tip for a data cell is the trimmed text at the same row and column of the matching
		' ssSeqHokensha sheet. Headers and out-of-range positions show no tip.
		If Not e.RowHeader And Not e.ColumnHeader And e.Row > -1 And e.Column > -1 Then
			Select Case index
				Case 0
					data = ssSeqHokensha_0.ActiveSheet.GetText(e.Row, e.Column)
				Case 1
					data = ssSeqHokensha_1.ActiveSheet.GetText(e.Row, e.Column)
				Case 2
					data = ssSeqHokensha_2.ActiveSheet.GetText(e.Row, e.Column)
			End Select

			e.TipText = Trim(data)
			e.ShowTip = True
			e.WrapText = True

		Else
			e.TipText = ""
			e.ShowTip = False

		End If

	End Sub

	Private Sub vsbErrMsg_Change(ByVal newScrollValue As Integer)

		' The scroll value is in twips and is negated, so the label moves up as the bar moves
		' down. For example, a value of 300 places its top above the container's top edge.
		lblErrMsg2.Top = VB6.TwipsToPixelsY(-newScrollValue)

	End Sub
	Private Sub vsbErrMsg_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles vsbErrMsg.Scroll
		Dim newScrollValue As Integer = eventArgs.NewValue
		Select Case eventArgs.Type
			' Only the final EndScroll position moves the label, not the intermediate drag
			' positions.
			Case System.Windows.Forms.ScrollEventType.EndScroll
				vsbErrMsg_Change(newScrollValue)
		End Select
	End Sub

	Private Sub ssHokensha_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssHokensha_2.Enter, ssHokensha_1.Enter, ssHokensha_0.Enter
		Dim index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(11, 1))

		'集計SSの場合、処理なし
		If index = 0 Then Exit Sub

		'集計処理以外
		If Not (kj_lngSagyouKbn < 3) Then Exit Sub

		' On entry into sheet 2, the blnChkForcus flag sends the cursor to the bottom-right cell,
		' RowCount-1 by ColumnCount-1. The flag is then cleared.
		If index = 2 Then
			If blnChkForcus = True Then
				ssHokensha_2.ActiveSheet.SetActiveCell(ssHokensha_2.ActiveSheet.RowCount - 1, ssHokensha_2.ActiveSheet.ColumnCount - 1)
			End If
			blnChkForcus = False

		ElseIf index = 1 Then
			' Only when no target spread is pending (kj_lngTargetSs = 0) and the cursor is at or
			' before (0,0) does this pick the start cell: (0,1) in mode 1 and (0,0) in mode 2.
			If kj_lngTargetSs = 0 Then
				If ssHokensha_1.ActiveSheet.ActiveColumnIndex <= 0 And ssHokensha_1.ActiveSheet.ActiveRowIndex <= 0 Then
					If kj_lngSagyouKbn = 1 Then
						ssHokensha_1.ActiveSheet.SetActiveCell(0, 1)
					ElseIf kj_lngSagyouKbn = 2 Then
						ssHokensha_1.ActiveSheet.SetActiveCell(0, 0)
					End If
				End If
			End If

			' Passing -1 as the left cell skips the reformat branch of ssHokensha_LeaveCell. Only
			' the entered cell is processed: mode 2 runs kj_GetNoKanma on it, and mode 1 runs
			' ChkGoukeiLen.
			ssHokensha_LeaveCell(ssHokensha_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_1), -1, -1, ssHokensha_1.ActiveSheet.ActiveRowIndex, ssHokensha_1.ActiveSheet.ActiveColumnIndex))
		End If

		'クリア
		kj_lngTargetSs = 0
		' The kj_lngTarget* values are reset here after every edit-mode entry into sheets 1 or 2.
		kj_lngTargetCol = 0
		kj_lngTargetRow = 0

	End Sub

	'スプレッドのセルをクリックした時の動作
	Private Sub ssHokensha_CellClick(ByVal eventSender As System.Object, ByVal EventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles ssHokensha_2.CellClick, ssHokensha_1.CellClick, ssHokensha_0.CellClick

		Dim index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(11, 1))

		'集計処理以外
		If kj_lngSagyouKbn < 3 Then

			With CType(eventSender, FarPoint.Win.Spread.FpSpread)
				' Commits the active cell's displayed text before handling the click, as the Leave
				' handler does.
				.ActiveSheet.SetText(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .ActiveSheet.Cells(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Text)
			End With

			' Header or out-of-range clicks are ignored. Data clicks pass (0,0) as the left cell
			' and the clicked cell as the new cell, so cell (0,0) is the one reformatted.
			If EventArgs.Column > -1 And Not EventArgs.ColumnHeader And EventArgs.Row > -1 And Not EventArgs.RowHeader Then
				Select Case index
					Case 0
						ssHokensha_LeaveCell(ssHokensha_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_0), 0, 0, EventArgs.Row, EventArgs.Column))
					Case 1
						ssHokensha_LeaveCell(ssHokensha_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_1), 0, 0, EventArgs.Row, EventArgs.Column))
					Case 2
						ssHokensha_LeaveCell(ssHokensha_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_2), 0, 0, EventArgs.Row, EventArgs.Column))
				End Select
			End If
		End If

	End Sub

	Private Sub ssHokensha_LeaveCell(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles ssHokensha_2.LeaveCell, ssHokensha_1.LeaveCell, ssHokensha_0.LeaveCell

		Dim index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(11, 1))
		Dim Target As Object
		Dim stDat As String
		Dim ip As Short
		' Maps the index to its spread so the reformat branch can read from any of the three with
		' one line.
		Dim tmp As FarPoint.Win.Spread.FpSpread() = {ssHokensha_0, ssHokensha_1, ssHokensha_2}

		If kj_lngSagyouKbn < 3 Then

			If kj_lngSagyouKbn = 1 Then

				' Mode 1 only calls ChkGoukeiLen for sheets 1 and 2, and reformats nothing.
				If index > 0 Then ChkGoukeiLen()

			Else
				' Entry branch, reached in any mode below 3 other than 1. The newly entered cell
				' of sheet 1 or 2 is always passed through kj_GetNoKanma and written back. ip is
				' reset to 0 before each call.
				If e.NewColumn > -1 And e.NewRow > -1 Then
					If index = 1 Then
						Target = ssHokensha_1.ActiveSheet.GetText(e.NewRow, e.NewColumn)
						stDat = CStr(Target)
						ip = Nothing
						Target = kj_GetNoKanma(stDat, ip)
						ssHokensha_1.ActiveSheet.SetText(e.NewRow, e.NewColumn, CStr(Target))

					ElseIf index = 2 Then
						Target = ssHokensha_2.ActiveSheet.GetText(e.NewRow, e.NewColumn)
						stDat = CStr(Target)
						ip = Nothing
						Target = kj_GetNoKanma(stDat, ip)
						ssHokensha_2.ActiveSheet.SetText(e.NewRow, e.NewColumn, CStr(Target))

					End If
				End If
				' Reformat branch for the cell being left. Its text is trimmed, and kj_GetNoKanma
				' is applied only if the text contains a comma. Sheet 1 keeps its first 7
				' characters and sheet 2 its first 12, then kj_SetFormat is applied. Sheet 0 is
				' only trimmed.
				If e.Column > -1 And e.Row > -1 Then

					Target = tmp(index).ActiveSheet.GetText(e.Row, e.Column)
					Target = Trim(CStr(Target))

					If InStr(CStr(Target), ",") <> 0 Then
						stDat = CStr(Target)
						ip = Nothing
						Target = kj_GetNoKanma(stDat, ip)
					End If
					'マスク設定
					If index = 1 Then
						stDat = VB.Left(CStr(Target), 7)
						Target = kj_SetFormat(stDat)
					ElseIf index = 2 Then
						' For example, a 15-character value in sheet 2 keeps its first 12
						' characters before kj_SetFormat runs; shorter values are passed
						' unchanged.
						stDat = VB.Left(CStr(Target), 12)
						Target = kj_SetFormat(stDat)
					End If
					Select Case index
						Case 0
							ssHokensha_0.ActiveSheet.SetText(e.Row, e.Column, CStr(Target))
						Case 1
							ssHokensha_1.ActiveSheet.SetText(e.Row, e.Column, CStr(Target))
						Case 2
							ssHokensha_2.ActiveSheet.SetText(e.Row, e.Column, CStr(Target))
					End Select
				End If
			End If
		End If

	End Sub

	'Enterを入力するする時の移動
	Private Sub ssHokensha_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles ssHokensha_2.Advance, ssHokensha_1.Advance, ssHokensha_0.Advance

		Dim index As Short = CShort(CType(sender, FarPoint.Win.Spread.FpSpread).Name.Substring(11, 1))
		Dim startCol As Integer
		Dim startRow As Integer
		Dim maxCol As Integer
		Dim MaxRow As Integer

		'集計SSの場合、処理なし
		If index = 0 Then Exit Sub

		'データの開始とMaxを取得する
		Select Case index
			' Sheet 1 limits: the forward exit is from column 0 on the last row. The backward exit
			' is from row 0 at column maxCol-1, which is column 1 in mode 1 and column 0
			' otherwise.
			Case 1
				startCol = 1
				MaxRow = ssHokensha_1.ActiveSheet.RowCount
				Select Case kj_lngSagyouKbn
					Case 1
						maxCol = 2
					Case 2
						maxCol = 1
					Case Else
						maxCol = 1
				End Select
				startRow = 1
			Case 2
				' Sheet 2 limits: startCol 4 makes the forward exit happen at row 0, column 3, and
				' the backward exit at row 0, column 0.
				startCol = 4
				MaxRow = 1
				maxCol = 1
				startRow = 1
		End Select

		Select Case index
			Case 1
				' Pressing Enter forward past sheet 1's last position moves focus to sheet 2's
				' first cell. The call with -1 then runs entry-cell processing there, because a
				' programmatic move does not raise LeaveCell for the new spread.
				If ssHokensha_1.ActiveSheet.ActiveColumnIndex = startCol - 1 And ssHokensha_1.ActiveSheet.ActiveRowIndex = MaxRow - 1 And e.AdvanceNext = True Then

					ssHokensha_2.ActiveSheet.SetActiveCell(0, 0)
					ssHokensha_2.Focus()
					ssHokensha_LeaveCell(ssHokensha_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_2), -1, -1, ssHokensha_2.ActiveSheet.ActiveRowIndex, ssHokensha_2.ActiveSheet.ActiveColumnIndex))

				ElseIf ssHokensha_1.ActiveSheet.ActiveColumnIndex = maxCol - 1 And ssHokensha_1.ActiveSheet.ActiveRowIndex = startRow - 1 And e.AdvanceNext = False Then

					' Going backward from sheet 1's first position goes to cmdErrALL, or to
					' cmdCancel when cmdErrALL is disabled.
					If cmdErrALL.Enabled = True Then
						cmdErrALL.Focus()
					Else
						cmdCancel.Focus()
					End If

				End If

			Case 2
				If ssHokensha_2.ActiveSheet.ActiveColumnIndex = startCol - 1 And ssHokensha_2.ActiveSheet.ActiveRowIndex = MaxRow - 1 And e.AdvanceNext = True Then
					cmdChk.Focus()

				ElseIf ssHokensha_2.ActiveSheet.ActiveColumnIndex = maxCol - 1 And ssHokensha_2.ActiveSheet.ActiveRowIndex = startRow - 1 And e.AdvanceNext = False Then

					' Going backward out of sheet 2 lands on sheet 1's last row, column 0. That is
					' the same cell the forward exit leaves from, so moving back and forth is
					' symmetric.
					startCol = 1
					MaxRow = ssHokensha_1.ActiveSheet.RowCount

					ssHokensha_1.ActiveSheet.SetActiveCell(MaxRow - 1, startCol - 1)
					ssHokensha_1.Focus()
					ssHokensha_LeaveCell(ssHokensha_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_1), -1, -1, ssHokensha_1.ActiveSheet.ActiveRowIndex, ssHokensha_1.ActiveSheet.ActiveColumnIndex))

				End If

		End Select

	End Sub

	'年齢別平均所得金額用の年月度タイトル設定
	Private Function InitDisp() As Boolean

		' Sets up the caption, labels, buttons and grid options for the current work mode. The
		' result is set to False at the start and to True only after every step has run.
		Dim ym As Integer
		Dim Target As String

		Dim nengoKanji As String = ""
		Dim nengoSeireki As String = ""
		Dim [Cdate] As String = ""


		'初期処理
		InitDisp = False

		'フォームの設定
		Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"
		' User type "1" shows the ini-file insurer name. Any other value shows
		' kj_strKeyHokensyaName.
		If kj_strIniValUserKbn = "1" Then
			lblItem.Text = "【" & Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName) & "】"
		Else
			lblItem.Text = "【" & Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strKeyHokensyaName) & "】"
		End If
		lblList.Text = kj_strTargetListName
		lblSagyouKbn.Text = kj_strSagyouName
		lblSagyouKbn.BackColor = System.Drawing.ColorTranslator.FromOle(kj_lngSagyouColor)

		' Modes 1 and 2 hide only the delete button. Higher modes hide save and check and disable
		' both history buttons, and mode 4 also hides delete.
		If kj_lngSagyouKbn = 1 Then
			'削除ボタンの非表示処理
			cmdDel.Visible = False
		ElseIf kj_lngSagyouKbn = 2 Then
			'削除ボタンの非表示処理
			cmdDel.Visible = False
		Else
			cmdSave.Visible = False
			cmdChk.Visible = False
			cmdHistory(0).Enabled = False
			cmdHistory(1).Enabled = False
			If kj_lngSagyouKbn = 4 Then
				'表示、印刷の場合
				cmdDel.Visible = False
			End If
		End If

		'データの初期処理( 表示クリア処理 )
		Call SSReDraw(False)

		'フレームの設定
		With fraHokensha
			.BorderStyle = System.Windows.Forms.BorderStyle.None
			.Refresh()
		End With

		'スプレッドの設定

		With ssHokensha_0
			.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
			.EditModePermanent = True
			.EditModeReplace = True
			.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.Arrow)
			' Sheet 0 is set read-only in every mode, not just in modes 3 and above.
			.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]

			If kj_lngSagyouKbn >= 3 Then
				.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
				.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
			End If
			.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
		End With

		With ssHokensha_1
			.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
			.EditModePermanent = True
			.EditModeReplace = True
			.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.Arrow)

			'項目列のスパンの設定
			.ActiveSheet.AddRowHeaderSpanCell(0, 0, 1, 2)
			.ActiveSheet.SheetCorner.Cells(0, 0).Text = "年齢階級別"

			'項目列の背景色の設定
			.ActiveSheet.SheetCorner.Columns(0).BackColor = System.Drawing.SystemColors.Control
			.ActiveSheet.RowHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
			.ActiveSheet.RowHeader.Columns(1).BackColor = System.Drawing.SystemColors.Control
			.ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control

			If kj_lngSagyouKbn >= 3 Then
				.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
				.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
			End If
			.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
		End With

		With ssHokensha_2
			.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
			.EditModePermanent = True
			.EditModeReplace = True
			.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.Arrow)
			.ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control
			If kj_lngSagyouKbn >= 3 Then
				.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
				.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
			End If
			.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
		End With

		' Passes the year before kj_strIniValNendoS to kj_ConvertDateForm. On failure only Cdate
		' is blanked. The title then reads its year and era code from gl_era_data_info_tbl.
		ym = CInt(kj_strIniValNendoS - 1)
		Target = CStr(ym)

		If Not kj_ConvertDateForm(Target, [Cdate]) Then
			[Cdate] = ""
		End If
		ym = CInt(gl_era_data_info_tbl.jp_year)
		nengoSeireki = Trim(gl_era_data_info_tbl.era_cd)
		' era_cd is a 1-based index into the era table, so code 3 reads era(2). The name is cut at
		' its first null character.
		nengoKanji = Trim(VB.Left(gl_mas_calender_info.era(CInt(nengoSeireki) - 1).era_name, InStr(gl_mas_calender_info.era(CInt(nengoSeireki) - 1).era_name, vbNullChar) - 1))

		' The title becomes the era name plus the year plus the income suffix.
		ssTitle.ActiveSheet.ColumnHeader.Columns(0).Label = nengoKanji & CStr(ym) & "年所得"
		ssTitle.ActiveSheet.ColumnHeader.Columns(0).Width = 600
		ssTitle.ActiveSheet.ColumnHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
		ssTitle.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns
		ssHeader.ActiveSheet.ColumnHeader.Columns(0).Label = "年齢階級別被保険者等数"
		ssHeader.ActiveSheet.ColumnHeader.Columns(0).Width = 600
		ssHeader.ActiveSheet.ColumnHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
		ssHeader.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns

		'データの初期処理( 表示クリア処理 )
		Call SSReDraw(True)

		'初期処理
		InitDisp = True

	End Function

End Class
