' Validates and totals the household entry grids of frmSetai. ChkInput opens and locks cells of
' ssSetai_5 according to kj_lngSagyouKbn and how far entered data reaches. GetKisoKazei derives
' columns 14 and 15 for each row, and GetGoukei writes column sums into the last row, which acts
' as the totals row, so the per-row loops stop before it. ChkHissuItem checks required cells of
' ssSetai_1 and then ssSetai_5 in a fixed order, passing message text to kj_DispMsgBox through the
' shared kj_strMsgCd, kj_strMsgX and kj_strMsgY fields. Set_D00_A17 copies the position of the
' highest filled record into kj_se_details_rec.
Imports Microsoft.VisualBasic.FileIO
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmSetai
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナ生成コード "
#End Region

	''' <summary>
	''' Only index 5 is handled; any other value does nothing. It opens the input columns on every
	''' row but the totals row, then locks every row after the first empty row below the data, so
	''' entry advances one row at a time.
	''' </summary>
	Public Sub ChkInput(ByRef i_intIndex As Short)
		'
		' 機能：入力項目のロック制御処理
		' 返送：なし
		' 備考：ラベルを表示するスプレッド毎にコーディングを行って下さい。
		Dim li_lngi As Integer
		Dim li_lngj As Integer
		Dim strData As Object

		Dim lngnRow As Integer

		Select Case i_intIndex
			Case 5
				With ssSetai_5
					.SuspendLayout()
					' With kj_lngSagyouKbn = 1, columns 0–7, 9–13 and 16 are opened, leaving 8, 14
					' and 15 locked; otherwise columns 0–7 and 9 through the last column are
					' opened.
					If kj_lngSagyouKbn = 1 Then
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = True
						' The row range ends at RowCount - 2, so the totals row written by
						' GetGoukei is never opened here.
						.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 2, 7).Locked = False
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = True
						.ActiveSheet.Cells(0, 9, .ActiveSheet.RowCount - 2, 13).Locked = False
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = True
						.ActiveSheet.Cells(0, 16, .ActiveSheet.RowCount - 2, 16).Locked = False
					Else
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = True
						.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 2, 7).Locked = False
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = True

						.ActiveSheet.Cells(0, 9, .ActiveSheet.RowCount - 2, .ActiveSheet.ColumnCount - 1).Locked = False
					End If

					' Scans columns 2 to the last column of each row except the totals row.
					' li_lngj ends as the 1-based number of the last row holding any text, or 0 if
					' there is none.
					li_lngj = 0
					For li_lngi = 1 To .ActiveSheet.RowCount - 1
						For lngnRow = 3 To .ActiveSheet.ColumnCount
							strData = .ActiveSheet.GetText(li_lngi - 1, lngnRow - 1)
							If Trim(strData) <> "" Then
								li_lngj = li_lngi
								Exit For
							End If
						Next
					Next

					' Example: data in zero-based rows 0–2 gives li_lngj = 3, so row 3 stays open
					' and rows from 4 down are locked; with no data, row 0 stays open. The clamp
					' keeps the start row at RowCount - 1 or less: with RowCount 10 and data in
					' row 8, li_lngj is 9, reset to 8, so only row 9 is locked.
					If li_lngj + 1 > .ActiveSheet.RowCount - 1 Then li_lngj = .ActiveSheet.RowCount - 1 - 1

					' The columns relocked here mirror the columns opened for the same mode above.
					If kj_lngSagyouKbn = 1 Then
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = False
						.ActiveSheet.Cells(li_lngj + 1, 0, .ActiveSheet.RowCount - 1, 13).Locked = True
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = False
						.ActiveSheet.Cells(li_lngj + 1, 16, .ActiveSheet.RowCount - 1, 16).Locked = True
					Else
						.ActiveSheet.Protect = True
						CType(.ActiveSheet.DefaultStyle, GrapeCity.Spreadsheet.Win.BaseStyleInfo).Locked = False
						.ActiveSheet.Cells(li_lngj + 1, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = True
					End If
					.ActiveSheet.Protect = True
					.ResumeLayout()
				End With
		End Select
	End Sub

	''' <summary>
	''' Any column 15 value longer than 10 characters, counting separators, is replaced by "0", and
	''' blank cells are left as they are. For example, "12,345,678,901" (14 characters) becomes "0".
	''' </summary>
	Public Sub ChkGoukeiLen()
		'
		' 機能：合計障害者千人単位チェック
		' 返送：なし
		'
		Dim li_lngi As Integer
		Dim strData As Object


		With ssSetai_5
			For li_lngi = 1 To .ActiveSheet.RowCount - 1
				strData = .ActiveSheet.GetText(li_lngi - 1, 15)

				If Trim(strData) <> "" Then

					If strData = "0" Or Len(strData) > 10 Then
						.ActiveSheet.SetText(li_lngi - 1, 15, "0")
					End If
				End If
			Next
		End With
	End Sub


	''' <summary>
	''' For each row except the totals row, sums columns 11–13, counting blank or non-numeric cells
	''' as 0, and fills columns 14 and 15 from the result.
	''' </summary>
	Public Sub GetKisoKazei()
		'^********************************************************************************
		'*   機能：GetKisoKazei.
		'********************************************************************************
		Dim li_lngi As Integer
		Dim li_lngj As Integer
		Dim strData As Object
		Dim curGoukei As Decimal
		Dim flglen As Boolean

		With ssSetai_5
			For li_lngi = 1 To .ActiveSheet.RowCount - 1
				curGoukei = 0
				' flglen records whether at least one of the three cells was numeric. If none was,
				' both output cells are blanked.
				flglen = False
				For li_lngj = 12 To 14
					strData = .ActiveSheet.GetText(li_lngi - 1, li_lngj - 1)
					If Trim(strData) = "" Or IsNumeric(strData) = False Then
						strData = "0"
					Else
						flglen = True
					End If
					curGoukei = curGoukei + strData
				Next
				If flglen = True Then
					If curGoukei > 0 Then
						' Column 14 receives the kj_strIniValKisoKoujyo setting and column 15 the
						' sum minus that setting, floored at "0". Example: a setting of 330000 and
						' a sum of 500000 give 170000 in column 15, while a sum of 200000 gives
						' "0".
						.ActiveSheet.SetText(li_lngi - 1, 14, kj_SetFormat(kj_strIniValKisoKoujyo))
						curGoukei = curGoukei - CDec(kj_strIniValKisoKoujyo)
						If curGoukei > 0 Then
							' The length test is made on the unformatted number, so a result of 11
							' or more digits leaves column 15 blank.
							If Len(CStr(curGoukei)) < 11 Then
								.ActiveSheet.SetText(li_lngi - 1, 15, kj_SetFormat(CStr(curGoukei)))
							Else
								.ActiveSheet.SetText(li_lngi - 1, 15, "")        ' 長さエラー
							End If
						Else
							.ActiveSheet.SetText(li_lngi - 1, 15, "0")
						End If
					Else
						.ActiveSheet.SetText(li_lngi - 1, 14, "")
						.ActiveSheet.SetText(li_lngi - 1, 15, "")
					End If
				Else
					.ActiveSheet.SetText(li_lngi - 1, 14, "")
					.ActiveSheet.SetText(li_lngi - 1, 15, "")
				End If
			Next
		End With
	End Sub
	''' <summary>
	''' Sums each column from 11 to the last over all rows but the totals row and writes the result
	''' into the totals row, left blank when the sum is 0. Columns 14 and 15 are included, so
	''' GetKisoKazei must run first for their totals to be current.
	''' </summary>
	Public Sub GetGoukei()
		'^********************************************************************************
		'*   機能：GetGoukei.
		'********************************************************************************
		Dim li_lngi As Integer
		Dim li_lngj As Integer
		Dim strData As Object
		Dim dc_num As Decimal

		With ssSetai_5
			For li_lngj = 12 To .ActiveSheet.ColumnCount

				dc_num = 0
				For li_lngi = 1 To .ActiveSheet.RowCount - 1
					strData = .ActiveSheet.GetText(li_lngi - 1, li_lngj - 1)
					If Trim(strData) = "" Or IsNumeric(strData) = False Then
						strData = "0"
					End If
					' Each cell passes through kj_GetNoKanma before CDec, after blanks and
					' non-numeric text have been replaced by "0".
					dc_num = dc_num + CDec(kj_GetNoKanma(CStr(strData), 0))
				Next

				If dc_num = 0 Then
					.ActiveSheet.SetText(.ActiveSheet.RowCount - 1, li_lngj - 1, "")
				Else
					.ActiveSheet.SetText(.ActiveSheet.RowCount - 1, li_lngj - 1, kj_SetFormat(CStr(dc_num)))
				End If
			Next
		End With
	End Sub

	''' <summary>
	''' Stops at the first failing cell. It shows the message, records the grid in kj_lngTargetSs,
	''' moves the active cell there and calls ssSetai_LeaveCell as though the cursor had entered
	''' that cell from no cell (-1, -1).
	''' </summary>
	Private Function ChkHissuItem() As Boolean
		'^********************************************************************************
		'*   機能：必須項目のチェック処理
		'*   返送：
		'*   　　True  - 正常
		'*   　　False - 必須項目のエラーあり
		'********************************************************************************
		On Error GoTo ExceptionHandler

		Dim strData As Object

		'戻り値をFalseに設定
		ChkHissuItem = False

		'' set message
		kj_strMsgCd = "B0120"
		' Code B0120 with Y "選択" is the default message; individual checks override the code or Y.
		kj_strMsgX = ""
		kj_strMsgY = "選択"

		With ssSetai_1
			' 抽出番号
			strData = .ActiveSheet.GetText(0, 2)
			' A blank value or "000000" asks for input (Y "入力"), while any other non-numeric value
			' switches to code B0100 with an empty Y.
			If Trim(strData) = "" Or Trim(strData) = "000000" Then
				kj_strMsgX = "抽出番号"
				kj_strMsgY = "入力"
				kj_DispMsgBox()
				kj_lngTargetSs = 1
				ssSetai_1.ActiveSheet.SetActiveCell(0, 2)
				ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, 0, 2))
				.Focus()
				Exit Function
			ElseIf IsNumeric(Trim(strData)) = False Then
				kj_strMsgCd = "B0100"
				kj_strMsgX = "抽出番号"
				kj_strMsgY = ""
				kj_DispMsgBox()
				kj_lngTargetSs = 1
				ssSetai_1.ActiveSheet.SetActiveCell(0, 2)
				ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, 0, 2))
				.Focus()
				Exit Function
			End If

			' 擬制世帯であるか
			strData = .ActiveSheet.GetText(0, 3)
			' For the coded cells in columns 3, 4 and 8, a value starting with "9" is rejected
			' with code B0100, while a blank keeps B0120. Column 5 is checked only for blank.
			If Trim(strData) = "" Or Microsoft.VisualBasic.Left(strData, 1) = "9" Then
				If Microsoft.VisualBasic.Left(strData, 1) = "9" Then kj_strMsgCd = "B0100"
				kj_strMsgX = "擬制世帯であるか"
				kj_DispMsgBox()
				kj_lngTargetSs = 1
				ssSetai_1.ActiveSheet.SetActiveCell(0, 3)
				ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, 0, 3))
				.Focus()
				Exit Function
			End If

			' 市町村民税　被保険者
			strData = .ActiveSheet.GetText(0, 4)
			If Trim(strData) = "" Or Microsoft.VisualBasic.Left(strData, 1) = "9" Then
				If Microsoft.VisualBasic.Left(strData, 1) = "9" Then kj_strMsgCd = "B0100"
				kj_strMsgX = "市町村民税"
				kj_DispMsgBox()
				kj_lngTargetSs = 1
				ssSetai_1.ActiveSheet.SetActiveCell(0, 4)
				ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, 0, 4))
				.Focus()
				Exit Function
			End If

			' 軽減世帯
			strData = .ActiveSheet.GetText(0, 5)
			If Trim(strData) = "" Then
				kj_strMsgX = "軽減世帯"
				kj_DispMsgBox()
				kj_lngTargetSs = 1
				ssSetai_1.ActiveSheet.SetActiveCell(0, 5)
				ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, 0, 5))
				.Focus()
				Exit Function
			End If

			' 世帯主職業区分
			strData = .ActiveSheet.GetText(0, 8)
			If Trim(strData) = "" Or Microsoft.VisualBasic.Left(strData, 1) = "9" Then
				If Microsoft.VisualBasic.Left(strData, 1) = "9" Then kj_strMsgCd = "B0100"
				kj_strMsgX = "世帯主職業区分"
				kj_DispMsgBox()
				kj_lngTargetSs = 1
				ssSetai_1.ActiveSheet.SetActiveCell(0, 8)
				ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, 0, 8))
				.Focus()
				Exit Function
			End If
		End With

		' In ssSetai_5 only row 0, columns 2 and 3, are required.
		With ssSetai_5
			strData = .ActiveSheet.GetText(0, 2)
			If Trim(strData) = "" Then
				kj_strMsgX = "被保険者区分"
				kj_DispMsgBox()
				kj_lngTargetSs = 5
				ssSetai_5.ActiveSheet.SetActiveCell(0, 2)
				ssSetai_LeaveCell(ssSetai_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_5), -1, -1, 0, 2))
				.Focus()
				Exit Function
			End If

			strData = .ActiveSheet.GetText(0, 3)
			If Trim(strData) = "" Then
				kj_strMsgX = "世帯主との続柄"
				kj_DispMsgBox()
				kj_lngTargetSs = 5
				ssSetai_5.ActiveSheet.SetActiveCell(0, 3)
				ssSetai_LeaveCell(ssSetai_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_5), -1, -1, 0, 3))
				.Focus()
				Exit Function
			End If
		End With
		' The message code and Y are cleared here on success and also in the handler, but
		' kj_strMsgX keeps its last value.
		kj_strMsgCd = ""
		kj_strMsgY = ""
		ChkHissuItem = True
		Exit Function
ExceptionHandler:
		If Err.Number Then
			gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog,
						   "frmSetai.ChkHissuItem", "必須項目入力チェック",
						   "ChkHissuItem", Err.Number, Err.Description)
		End If
		kj_strMsgCd = ""
		kj_strMsgY = ""
	End Function
	''' <summary>
	''' Searches kj_se_private_rec from the highest index down for the first record with any of the
	''' listed D fields non-blank. If no record has one, kj_se_details_rec is left unchanged.
	''' </summary>
	Public Sub Set_D00_A17()

		Dim li_lngi As Integer

		For li_lngi = UBound(kj_se_private_rec) To LBound(kj_se_private_rec) Step -1

			With kj_se_private_rec(li_lngi)
				If Trim(.D_02) <> "" Or
				   Trim(.D_03) <> "" Or
				   Trim(.D_04) <> "" Or
				   Trim(.D_05) <> "" Or
				   Trim(.D_06) <> "" Or
				   Trim(.D_07) <> "" Or
				   Trim(.D_08) <> "" Or
				   Trim(.D_12) <> "" Or
				   Trim(.D_13) <> "" Or
				   Trim(.D_15) <> "" Or
				   Trim(.D_16) <> "" Or
				   Trim(.D_17) <> "" Then

					' Example: if the highest filled record is at index 3, D_00 becomes "04", and
					' A_17 becomes "03" when A_06 is "1" or "04" otherwise.
					If kj_se_details_rec.A_06 = "1" Then
						kj_se_details_rec.A_17 = VB6.Format(li_lngi, "00")
					Else
						kj_se_details_rec.A_17 = VB6.Format(li_lngi + 1, "00")
					End If

					kj_se_details_rec.D_00 = VB6.Format(li_lngi + 1, "00")

					Exit For
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Forwards each change to hsbCyosa_Change with the bar's current value.
	''' </summary>
	Private Sub hsbCyosa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsbCyosa.ValueChanged
		hsbCyosa_Change(hsbCyosa.Value)
	End Sub

	Private Sub vsbErrMsg_Scroll(eventSender As Object, eventArgs As ScrollEventArgs) Handles vsbErrMsg.Scroll
		Select Case eventArgs.Type
			' Only the end of a scroll forwards the new value, so dragging the thumb does not call
			' vsbErrMsg_Change for each intermediate position.
			Case ScrollEventType.EndScroll
				Dim Value As Integer
				Value = eventArgs.NewValue
				vsbErrMsg_Change(Value)
		End Select
	End Sub

	''' <summary>
	''' Refreshes the status bar date and the HH:mm clock on every tick.
	''' </summary>
	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
		_StatusBar1_Panel2.Text = Today
		_StatusBar1_Panel3.Text = Format(Now, "HH:mm")
	End Sub

End Class
