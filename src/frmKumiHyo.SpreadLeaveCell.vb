' Cleans up the text of a cell on one of the six ssKumi grids when focus leaves it, following the
' global work mode kj_lngSagyouKbn and the sheet the event came from. Mode 1 only reformats the
' type cell on sheet 0 and recomputes the age on sheet 5. Any other mode up to 2 also normalizes
' the cell being entered on sheets 1–4, then cleans the cell being left by sheet and column and
' writes it back. After every leave on sheet 5, ssKumi_Change is called for the active cell, so
' that its change handling follows the reformatting.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmKumiHyo
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' One handler serves all six grids, so every grid lookup below dispatches on the sheet number
	''' taken from the sender's name.
	''' </summary>
	Private Sub ssKumi_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles ssKumi_0.LeaveCell, ssKumi_1.LeaveCell, ssKumi_2.LeaveCell, ssKumi_3.LeaveCell, ssKumi_4.LeaveCell, ssKumi_5.LeaveCell

		Dim typThisCell As Object
		' The character at index 7 of the control name is the sheet number, e.g. "ssKumi_4" gives
		' 4; a name without a digit there makes CShort throw.
		Dim intThisWorkSheet As Short = CShort(CType(eventSender, FpSpread).Name.Substring(7, 1))
		Dim Value2 As Object
		Dim Value3 As Object
		Dim Value4 As Object
		Dim intYear As Object
		Dim strTemp As String = ""
		Dim strAfter As String
		Dim intRetCD As Short
		Dim strStart As String
		Dim strEnd As String

		' Modes above 2 leave cells untouched, so only mode 1 and the other values up to 2 reach
		' the Select below.
		If kj_HFVariable_v08.kj_lngSagyouKbn > 2 Then
			Exit Sub
		End If

		Select Case kj_HFVariable_v08.kj_lngSagyouKbn
			Case 1

				' In mode 1, sheet 0 is touched only at row 0, column 3; blank text there is left
				' as is and not written back.
				If intThisWorkSheet = 0 And eventArgs.Row = 0 Then

					If eventArgs.Column = 3 Then
						typThisCell = ssKumi_0.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column) '型式
						typThisCell = Trim(typThisCell)
						If typThisCell = "" Then
							'処理なし
						Else
							'8桁にする。
							strAfter = CType(typThisCell, String)
							intRetCD = 5
							typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
							ssKumi_0.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
						End If
					End If
				End If

				' Leaving any of columns 4–6 on sheet 5 recomputes the age, and one non-blank cell
				' among the three is enough.
				If intThisWorkSheet = 5 And (eventArgs.Column = 4 Or eventArgs.Column = 5 Or eventArgs.Column = 6) Then
					'年月日
					Value2 = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, 4) '年
					Value3 = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, 5) '月
					Value4 = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, 6) '日
					If Trim(CStr(Value2)) <> "" Or Trim(CStr(Value3)) <> "" Or Trim(CStr(Value4)) <> "" Then
						' The fifth and sixth characters of kj_strIniValUsedYear become the middle
						' part of the end date built below.
						intYear = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)

						'生年月日の設定
						strStart = Strings.Left(CStr(Value2), 1)
						' The start key joins the first character of the year cell, the month and
						' day passed through kj_GetNoKanma with code 2, and the literal "01".
						strStart = strStart & kj_HFCommon_v08.kj_GetNoKanma(CType(Value3, String), CShort("2"))
						strStart = strStart & kj_HFCommon_v08.kj_GetNoKanma(CType(Value4, String), CShort("2"))
						strStart = strStart & "01"

						'算定年月日をセット
						strEnd = kj_HFVariable_v08.kj_strIniValNengo & VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(CStr(intYear), "00") & "30"
						' The end key above joins kj_strIniValNengo, kj_strIniValNendoW padded to
						' two digits, intYear padded to two digits and "30"; when kj_GetAge
						' returns False, column 7 shows "?", otherwise it shows whatever strTemp
						' holds after the call.
						If kj_HFCommon_v08.kj_GetAge(strStart, strEnd, strTemp) = False Then
							strTemp = "?"
						End If

						'算定年齢の設定
						ssKumi_5.ActiveSheet.SetText(eventArgs.Row, 7, strTemp)
					End If
				End If

				If intThisWorkSheet = 5 Then
					' The active cell is passed rather than the event's cell, with Nothing as the
					' view.
					Call ssKumi_Change(ssKumi_5, New ChangeEventArgs(Nothing, ssKumi_5.ActiveSheet.ActiveRowIndex, ssKumi_5.ActiveSheet.ActiveColumnIndex))
				End If

			Case Else
				' This first pass works on the cell being entered; a -1 row or column means there
				' is no such cell.
				If eventArgs.NewColumn > -1 And eventArgs.NewRow > -1 Then
					Select Case intThisWorkSheet
						Case 0
							typThisCell = ssKumi_0.ActiveSheet.GetText(eventArgs.NewRow, eventArgs.NewColumn)
						Case 1
							typThisCell = ssKumi_1.ActiveSheet.GetText(eventArgs.NewRow, eventArgs.NewColumn)
						Case 2
							typThisCell = ssKumi_2.ActiveSheet.GetText(eventArgs.NewRow, eventArgs.NewColumn)
						Case 3
							typThisCell = ssKumi_3.ActiveSheet.GetText(eventArgs.NewRow, eventArgs.NewColumn)
						Case 4
							typThisCell = ssKumi_4.ActiveSheet.GetText(eventArgs.NewRow, eventArgs.NewColumn)
						Case 5
							typThisCell = ssKumi_5.ActiveSheet.GetText(eventArgs.NewRow, eventArgs.NewColumn)
					End Select

					'数値型のデータは'を取る
					Select Case intThisWorkSheet
						' On sheets 1–4 the entered cell is normalized with code 0 and written
						' back at once; sheet 5 has no step here, and sheet 0 checks the left cell
						' at row 0, column 3 instead.
						Case 1
							strAfter = CType(typThisCell, String)
							intRetCD = 0
							typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
							ssKumi_1.ActiveSheet.SetText(eventArgs.NewRow, eventArgs.NewColumn, typThisCell)
						Case 2
							strAfter = CType(typThisCell, String)
							intRetCD = 0
							typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
							ssKumi_2.ActiveSheet.SetText(eventArgs.NewRow, eventArgs.NewColumn, typThisCell)
						Case 3
							strAfter = CType(typThisCell, String)
							intRetCD = 0
							typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
							ssKumi_3.ActiveSheet.SetText(eventArgs.NewRow, eventArgs.NewColumn, typThisCell)
						Case 4
							strAfter = CType(typThisCell, String)
							intRetCD = 0
							typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
							ssKumi_4.ActiveSheet.SetText(eventArgs.NewRow, eventArgs.NewColumn, typThisCell)
						Case 5
						Case 0
							'最初のシートの２列
							If eventArgs.Column = 3 And eventArgs.Row = 0 Then
								typThisCell = ssKumi_0.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column) '型式
								typThisCell = Trim(typThisCell)
								If typThisCell = "" Then
									'処理なし
								Else
									'8桁にする。
									strAfter = CType(typThisCell, String)
									intRetCD = 5
									typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
									ssKumi_0.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
								End If
							End If
					End Select
				End If

				'UPGRADE_WARNING: (2065) Form イベント frmKumiHyo.ssKumi_LeaveCell には Column パラメータ がありません。ssKumi_LeaveCell の呼び出しを確認してください。
				If eventArgs.Row < 0 Or eventArgs.Column < 0 Then
				Else
					' The left cell is read again from the grid, so the changes written above
					' apply only when the entered cell is the same one.
					Select Case intThisWorkSheet
						Case 0
							typThisCell = ssKumi_0.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column)
						Case 1
							typThisCell = ssKumi_1.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column)
						Case 2
							typThisCell = ssKumi_2.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column)
						Case 3
							typThisCell = ssKumi_3.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column)
						Case 4
							typThisCell = ssKumi_4.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column)
						Case 5
							typThisCell = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, eventArgs.Column)
					End Select
				End If

				' Every sheet gets this code-0 pass before its own rules; with a negative row or
				' column the result is never written, because the block below is skipped.
				typThisCell = Trim(CStr(typThisCell))
				strAfter = CType(typThisCell, String)
				intRetCD = 0
				typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)

				If eventArgs.Column > -1 And eventArgs.Row > -1 Then
					Select Case intThisWorkSheet
						Case 0
							' In this mode column 3 of sheet 0 is reformatted on any row, while
							' mode 1 limits it to row 0.
							If eventArgs.Column = 3 Then
								If typThisCell = "" Then
									'処理なし
								Else
									'8桁にする。
									strAfter = CType(typThisCell, String)
									intRetCD = 5
									typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
								End If
							End If
						Case 1, 2, 3, 4
							' Columns 0 and 1 keep at most their first 12 characters before
							' kj_SetFormat, and column 2 keeps at most 9; for example, a
							' 15-character entry keeps its first 12.
							Select Case eventArgs.Column
								Case 0, 1
									'番号、生年月日
									strAfter = Strings.Left(CStr(typThisCell), 12)
									typThisCell = kj_HFCommon_v08.kj_SetFormat(strAfter)
								Case 2
									'機関コード
									strAfter = Strings.Left(CStr(typThisCell), 9)
									typThisCell = kj_HFCommon_v08.kj_SetFormat(strAfter)
							End Select
						' The age reads columns 4–6 straight from the grid before the cleaned
						' value is written back below, so the left cell contributes its text as it
						' stood on leaving.
						Case 5
							'生年月日、処置年月日
							If eventArgs.Column = 4 Or eventArgs.Column = 5 Or eventArgs.Column = 6 Then
								'年月日
								Value2 = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, 4) '年
								Value3 = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, 5) '月
								Value4 = ssKumi_5.ActiveSheet.GetText(eventArgs.Row, 6) '日
								If Trim(CStr(Value2)) <> "" Or Trim(CStr(Value3)) <> "" Or Trim(CStr(Value4)) <> "" Then
									intYear = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)

									'生年月日の設定
									strStart = Strings.Left(CStr(Value2), 1)
									strStart = strStart & kj_HFCommon_v08.kj_GetNoKanma(CType(Value3, String), CShort("2"))
									strStart = strStart & kj_HFCommon_v08.kj_GetNoKanma(CType(Value4, String), CShort("2"))
									strStart = strStart & "01"

									'算定年月日をセット
									strEnd = kj_HFVariable_v08.kj_strIniValNengo & VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(CStr(intYear), "00") & "30"
									' A failed age calculation writes "?" here, as mode 1
									' does.
									If kj_HFCommon_v08.kj_GetAge(strStart, strEnd, strTemp) = False Then
										strTemp = "?"
									End If

									'算定年齢の設定
									ssKumi_5.ActiveSheet.SetText(eventArgs.Row, 7, strTemp)
								End If
							End If

							' Month and day get code 2 on top of the code-0 pass, but only when
							' non-blank; the year in column 4 keeps only the code-0 result.
							Select Case eventArgs.Column
								Case 5, 6
									If typThisCell = "" Then
										'処理なし
									Else
										strAfter = CType(typThisCell, String)
										intRetCD = 2
										typThisCell = kj_HFCommon_v08.kj_GetNoKanma(strAfter, intRetCD)
									End If
								Case Else
							End Select


					End Select

					' The write-back runs for every sheet, so the left cell always gets at least
					' the code-0 pass, even when no sheet-specific rule changed it.
					Select Case intThisWorkSheet
						Case 0
							ssKumi_0.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
						Case 1
							ssKumi_1.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
						Case 2
							ssKumi_2.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
						Case 3
							ssKumi_3.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
						Case 4
							ssKumi_4.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
						Case 5
							ssKumi_5.ActiveSheet.SetText(eventArgs.Row, eventArgs.Column, typThisCell)
					End Select
				End If

				' The active cell is passed, as in mode 1, after the write-back, so ssKumi_Change
				' sees the cleaned text.
				If intThisWorkSheet = 5 Then
					Call ssKumi_Change(ssKumi_5, New ChangeEventArgs(Nothing, ssKumi_5.ActiveSheet.ActiveRowIndex, ssKumi_5.ActiveSheet.ActiveColumnIndex))
				End If

		End Select

	End Sub
End Class
