' Holds shared routines for the reporting screens: logging and checking report output, setting up
' Spread drop-down cells, counting highlighted cells, enabling or disabling form controls, and
' running an external program until it exits. The two output routines follow the same order. They
' delete a leftover print log, write a start entry to the system log, produce or skip the output,
' and write a result entry. They then return the result of kj_ChkLogFile on that print log. Every
' log or message call takes its text from the module-level fields kj_strMsgCd, kj_strMsgX,
' kj_strMsgY and kj_strMsgZ, so these must be set just before each kj_SystemLog or kj_DispMsgBox
' call. Runtime errors go through gl_Com.VbErrorVB6 into the system log file and make the routine
' return False.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Module kj_HFCommon_v08
	'ﾘｽﾄ出力（保険者一覧）
	'UPGRADE_NOTE: Argument has an attribute that is not supported in Visual Basic.NET. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7B93701B-B28A-47A3-8317-4EB3A9A1AFC3"'
	Function kj_OutCyousahyoList(ByRef i_strChousaKnd As String) As Boolean
		Dim strLogCode As String
		Dim strCom As String
		Dim chkFile As String
		Dim strMode As String

		On Error GoTo ErrorHandle

		' The result starts as False, so an early exit for a locked log file or a jump through the
		' error handler reports failure; only a True from kj_ChkLogFile changes it.
		kj_OutCyousahyoList = False

		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

		'UPGRADE_WARNING: Select に 'Select Case' を使用しました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"' をクリックしてください。
		Select Case i_strChousaKnd
			' Only kinds "2" and "3" are recognised; any other value leaves strCom empty, so the
			' log text is just 出力処理.
			Case "2"
				strCom = "調査票（世帯票）"
			Case "3"
				strCom = "調査票（組合員票）"
		End Select

		'ログファイルﾁｪｯｸ
		If gl_Com.ChkExistFileVB6(kj_strIniLogDir & "\" & kj_strIniLstPrintLog, chkFile) Then
			' ChkExistFileVB6 fills chkFile, and "1" sends the print log to deletion before the
			' run; if deletion fails the user is told to clear the read-only flag and the routine
			' returns False without writing any system log entry.
			If chkFile = "1" Then
				If kj_DeleteFile(kj_strIniLogDir & "\" & kj_strIniLstPrintLog) = False Then
					kj_strMsgCd = "B0900"
					kj_strMsgX = "ログファイルが読み取り専用になってます。" & vbCr & "読み取り専用のチェックをはずして下さい。" & vbCr & "（" & kj_strIniLogDir & "\" & kj_strIniLstPrintLog & "）"
					Call kj_DispMsgBox()
					GoTo ExitSub
				End If
			End If
		End If

		'システムログ  開始
		kj_strMsgCd = "B0050"
		kj_strMsgX = strCom & "出力処理"
		kj_strMsgY = strMode & " " & strLogCode
		kj_strMsgZ = ""
		Call kj_SystemLog(gl_LOG_START)
		' A start entry (B0050) and a normal-end entry (B0060) are written one after the other
		' with no output step between them, so success here is decided only by the log file check
		' below.
		kj_strMsgCd = "B0060"
		kj_strMsgX = strCom & "出力処理"
		kj_strMsgY = strMode & " " & strLogCode
		kj_strMsgZ = ""
		Call kj_SystemLog(gl_LOG_NORMAL)
		'<---

		'ログﾌｧｲﾙ出力
		If kj_ChkLogFile(kj_strIniLstPrintLog, strCom & "出力") = True Then
			' The check receives the print log name and a label such as 調査票（世帯票）出力 for kind "2".
			kj_OutCyousahyoList = True
		End If

ExitSub:

		' Both the normal path and the error handler end here, so the wait cursor is restored in
		' every case.
		System.Windows.Forms.Cursor.Current = Cursors.Default

		Exit Function

ErrorHandle:

		' After recording the error, an error-level entry (B0080) is written and control jumps to
		' ExitSub with the result still False.
		Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_OutCyousahyoList", strCom & "印刷", "ﾘｽﾄ印刷中にｴﾗｰ", Err.Number, Err.Description)

		kj_strMsgCd = "B0080"
		kj_strMsgX = strCom & "出力処理"
		kj_strMsgY = strMode & " " & strLogCode
		kj_strMsgZ = ""
		Call kj_SystemLog(gl_LOG_ERROR)

		GoTo ExitSub

	End Function


	'----- add start ----- 2006/06/08
	'ﾘｽﾄ出力
	'UPGRADE_NOTE: Argument has an attribute that is not supported in Visual Basic.NET. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7B93701B-B28A-47A3-8317-4EB3A9A1AFC3"'
	Function kj_PrintReport(ByRef i_lngReportKnd As Integer, ByRef i_lngHWnd As Integer) As Boolean
		Dim chkFile As String
		Dim lngLogMode As Integer '0809
		Dim strKind_Name As String
		Dim strKind_KeyName As String '0809
		Dim blnRtn As Boolean
		Dim lngRetCd As Integer '0730

		On Error GoTo ErrorHandle
		' The same read-only log check as in kj_OutCyousahyoList runs first and ends the routine
		' with False before any printing if the file cannot be deleted.
		kj_PrintReport = False

		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

		'ログファイルﾁｪｯｸ
		If gl_Com.ChkExistFileVB6(kj_strIniLogDir & "\" & kj_strIniLstPrintLog, chkFile) Then
			If chkFile = "1" Then
				If kj_DeleteFile(kj_strIniLogDir & "\" & kj_strIniLstPrintLog) = False Then
					kj_strMsgCd = "B0900"
					kj_strMsgX = "ログファイルが読み取り専用になってます。" & vbCr & "読み取り専用のチェックをはずして下さい。" & vbCr & "（" & kj_strIniLogDir & "\" & kj_strIniLstPrintLog & "）"
					Call kj_DispMsgBox()

					GoTo ExitSub
				End If
			End If
		End If


		'UPGRADE_WARNING: Select に 'Select Case' を使用しました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"' をクリックしてください。
		Select Case i_lngReportKnd
			' Each report kind gives a display name for kj_strMsgX and a key name for kj_strMsgY
			' that matches the kj_PRCommon routine called below; for example kind 5 gives
			' 添付書（世帯調査用） and kj_PrintTenpu_SE, while a kind outside 1 to 8 leaves both empty.
			Case 1
				strKind_Name = "調査票（保険者票）"
				strKind_KeyName = "kj_PrintCyosahyo_HS"
			Case 2
				strKind_Name = "調査票（世帯票）"
				strKind_KeyName = "kj_PrintCyosahyo_SE"
			Case 3
				strKind_Name = "調査票（組合員票）"
				strKind_KeyName = "kj_PrintCyosahyo_KI"
			Case 4
				strKind_Name = "添付書（都道府県調査用）"
				strKind_KeyName = "kj_PrintTenpu_KEN"
			Case 5
				strKind_Name = "添付書（世帯調査用）"
				strKind_KeyName = "kj_PrintTenpu_SE"
			Case 6
				strKind_Name = "添付書（保険者調査用）"
				strKind_KeyName = "kj_PrintTenpu_KI"
			Case 7
				strKind_Name = "調査票登録一覧（世帯票）"
				strKind_KeyName = "kj_PrintEntryList_SE"
			Case 8
				strKind_Name = "調査票登録一覧（組合員票）"
				strKind_KeyName = "kj_PrintEntryList_KI"
		End Select
		'<---

		'ログ開始
		kj_strMsgCd = "B0050"
		kj_strMsgX = strKind_Name & "出力処理"
		kj_strMsgY = strKind_KeyName
		kj_strMsgZ = ""
		Call kj_SystemLog(gl_LOG_START)

		'UPGRADE_WARNING: Select に 'Select Case' を使用しました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"' をクリックしてください。
		Select Case i_lngReportKnd
			Case 1
				' The print routine gets the window handle and fills lngRetCd by reference; the
				' outcome is judged from lngRetCd rather than from blnRtn.
				blnRtn = kj_PRCommon.kj_PrintCyosahyo_HS(i_lngHWnd, lngRetCd)
			Case 2
				blnRtn = kj_PRCommon.kj_PrintCyosahyo_SE(i_lngHWnd, lngRetCd)
			Case 3
				blnRtn = kj_PRCommon.kj_PrintCyosahyo_KI(i_lngHWnd, lngRetCd)
			Case 4
				blnRtn = kj_PRCommon.kj_PrintTenpu_KEN(i_lngHWnd, lngRetCd)
			Case 5
				blnRtn = kj_PRCommon.kj_PrintTenpu_SE(i_lngHWnd, lngRetCd)
			Case 6
				blnRtn = kj_PRCommon.kj_PrintTenpu_KI(i_lngHWnd, lngRetCd)
			Case 7
				blnRtn = kj_PRCommon.kj_PrintEntryList_SE(i_lngHWnd, lngRetCd)
			Case 8
				blnRtn = kj_PRCommon.kj_PrintEntryList_KI(i_lngHWnd, lngRetCd)
		End Select
		'0730


		'UPGRADE_WARNING: Select に 'Select Case' を使用しました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"' をクリックしてください。
		Select Case lngRetCd
			' Success logs B0060 at normal level with empty detail; each listed failure logs B0080
			' and most put the code in kj_strMsgZ as ﾘﾀｰﾝｺｰﾄﾞ: followed by the constant's value.
			Case gl_PR_SUCCESS

				kj_strMsgCd = "B0060"
				lngLogMode = gl_LOG_NORMAL
				kj_strMsgZ = ""

			Case gl_PR_NODATA

				kj_strMsgCd = "B0080"
				lngLogMode = gl_LOG_ERROR
				kj_strMsgZ = "ﾘﾀｰﾝｺｰﾄﾞ:" & gl_PR_NODATA

			Case gl_PR_INVALIDPARAM

				kj_strMsgCd = "B0080"
				lngLogMode = gl_LOG_ERROR
				kj_strMsgZ = "ﾘﾀｰﾝｺｰﾄﾞ:" & gl_PR_INVALIDPARAM

			Case gl_PR_NOFUNDS

				kj_strMsgCd = "B0080"
				lngLogMode = gl_LOG_ERROR
				kj_strMsgZ = "ﾘﾀｰﾝｺｰﾄﾞ:" & gl_PR_NOFUNDS

			Case gl_PR_UNMATCHCHAR

				kj_strMsgCd = "B0080"
				lngLogMode = gl_LOG_ERROR
				kj_strMsgZ = "ﾘﾀｰﾝｺｰﾄﾞ:" & gl_PR_UNMATCHCHAR

			Case gl_PR_PRINTTERMINATE

				kj_strMsgCd = "B0080"
				lngLogMode = gl_LOG_ERROR
				kj_strMsgZ = "ﾘﾀｰﾝｺｰﾄﾞ:" & gl_PR_PRINTTERMINATE

			Case gl_PR_MASSOVER

				kj_strMsgCd = "B0080"
				' Unlike the other failures, gl_PR_MASSOVER uses log mode 6 and no return-code
				' text.
				lngLogMode = 6
				kj_strMsgZ = ""

			Case gl_PR_LOADFORMAT

				kj_strMsgCd = "B0080"
				lngLogMode = gl_LOG_ERROR
				kj_strMsgZ = "ﾘﾀｰﾝｺｰﾄﾞ:" & gl_PR_LOADFORMAT

		End Select

		'システムログ
		kj_strMsgX = strKind_Name & "出力処理"
		' A return code matching no case leaves lngLogMode at 0, kj_strMsgCd at B0050 and
		' kj_strMsgZ empty from the start entry, and that combination is logged.
		kj_strMsgY = strKind_KeyName
		Call kj_SystemLog(lngLogMode)

		'ログﾌｧｲﾙ出力
		If kj_ChkLogFile(kj_strIniLstPrintLog, strKind_Name & "出力") = True Then
			' True depends only on kj_ChkLogFile; lngRetCd affects only the system log entry.
			kj_PrintReport = True
		End If

ExitSub:

		System.Windows.Forms.Cursor.Current = Cursors.Default

		Exit Function

ErrorHandle:

		' The error handler records the error, logs B0080 at error level with the chosen names and
		' returns False through ExitSub.
		Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_PrintReport", strKind_Name & "印刷", "ﾘｽﾄ印刷中にｴﾗｰ", Err.Number, Err.Description)

		kj_strMsgCd = "B0080"
		kj_strMsgX = strKind_Name & "出力処理"
		kj_strMsgY = strKind_KeyName
		kj_strMsgZ = ""
		Call kj_SystemLog(gl_LOG_ERROR)

		GoTo ExitSub


	End Function
	'----- add end -----

	'UPGRADE_NOTE: Argument has an attribute that is not supported in Visual Basic.NET. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7B93701B-B28A-47A3-8317-4EB3A9A1AFC3"'
	Sub kj_SetComboBox(ByRef io_objSS As FpSpread, ByRef i_intWith As Short, ByRef i_intSearch As Short, Optional ByRef i_blnHanigai As Boolean = False, Optional ByRef i_blnLen As Boolean = False, Optional ByRef i_blnTypeVAlign As Boolean = False, Optional ByRef i_blnlng0 As Boolean = False)
		Dim intCnt As Integer
		Dim objCell As CellType.ComboBoxCellType
		Dim udtSelect() As CellRange

		With io_objSS
			' Every selected cell must already carry a combo box cell type; otherwise the cast or
			' the next property set raises an error, and with no handler here it passes to the
			' caller.
			udtSelect = .ActiveSheet.GetSelections

			'画面ちらつき防止
			.SuspendLayout()

			' With a block selected or any ranges listed, each range is processed; otherwise the
			' block from the selection model's anchor to its lead cell is used.
			If (.ActiveSheet.IsBlockSelected) Or udtSelect.Length > 0 Then
				For intCnt = 0 To udtSelect.Length - 1
					' The block runs from Row, Column to Row+RowCount-1, Column+ColumnCount-1; a
					' range at row 3, column 2 with 2 rows and 1 column covers rows 3 to 4 of
					' column 2.
					objCell = CType(.ActiveSheet.Cells(udtSelect(intCnt).Row, udtSelect(intCnt).Column, udtSelect(intCnt).Row + udtSelect(intCnt).RowCount - 1, udtSelect(intCnt).Column + udtSelect(intCnt).ColumnCount - 1).CellType, CellType.ComboBoxCellType) 'ComboList 列番号
					'Editable属性
					objCell.Editable = False
					Dim buf() As String
					buf = objCell.Items
					'範囲外は入力できる仕様だが、範囲外は出力用だけなので、入力規制する（範囲内のみ入力可）
					If i_blnHanigai Then
						' The appended entry depends on the flags: i_blnLen gives "99(範囲外)",
						' otherwise i_blnlng0 gives "0(範囲外)" and its absence gives "9(範囲外)".
						If i_blnLen = False Then
							If i_blnlng0 Then
								' ReDim Preserve to the old length grows the array by one; 5 items
								' (0 to 4) become 6 and index 5 receives the extra entry.
								ReDim Preserve buf(buf.Length)
								buf(buf.Length - 1) = "0(範囲外)"
							Else
								ReDim Preserve buf(buf.Length)
								buf(buf.Length - 1) = "9(範囲外)"
							End If
						Else
							ReDim Preserve buf(buf.Length)
							buf(buf.Length - 1) = "99(範囲外)" 'Items属性
						End If
					End If
					objCell.Items = buf

					' i_blnTypeVAlign chooses bottom alignment for the block; the default is
					' centre.
					If i_blnTypeVAlign = False Then
						.ActiveSheet.Cells(udtSelect(intCnt).Row, udtSelect(intCnt).Column, udtSelect(intCnt).Row + udtSelect(intCnt).RowCount - 1, udtSelect(intCnt).Column + udtSelect(intCnt).ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
					Else
						.ActiveSheet.Cells(udtSelect(intCnt).Row, udtSelect(intCnt).Column, udtSelect(intCnt).Row + udtSelect(intCnt).RowCount - 1, udtSelect(intCnt).Column + udtSelect(intCnt).ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Bottom
					End If

					objCell.ListWidth = 0
					objCell.AutoSearch = i_intSearch

					' Assigning the edited cell type back applies the items, editability and
					' search setting to every cell of the range.
					.ActiveSheet.Cells(udtSelect(intCnt).Row, udtSelect(intCnt).Column, udtSelect(intCnt).Row + udtSelect(intCnt).RowCount - 1, udtSelect(intCnt).Column + udtSelect(intCnt).ColumnCount - 1).CellType = objCell

				Next
			Else
				' This branch handles a single range taken from the selection model and follows
				' the same item rules as the loop above.
				objCell = CType(.ActiveSheet.Cells(.ActiveSheet.Models.Selection.AnchorRow, .ActiveSheet.Models.Selection.AnchorColumn, .ActiveSheet.Models.Selection.LeadRow, .ActiveSheet.Models.Selection.LeadColumn).CellType, CellType.ComboBoxCellType)

				'Editable属性
				objCell.Editable = False
				Dim buf() As String
				buf = objCell.Items
				'範囲外は入力できる仕様だが、範囲外は出力用だけなので、入力規制する（範囲内のみ入力可）
				If i_blnHanigai Then
					If i_blnLen = False Then
						If i_blnlng0 Then
							ReDim Preserve buf(buf.Length)
							buf(buf.Length - 1) = "0(範囲外)"
						Else
							ReDim Preserve buf(buf.Length)
							buf(buf.Length - 1) = "9(範囲外)"
						End If
					Else
						ReDim Preserve buf(buf.Length)
						buf(buf.Length - 1) = "99(範囲外)" 'Items属性
					End If
				End If
				objCell.Items = buf

				objCell.AllowEditorVerticalAlign = True
				If i_blnTypeVAlign = False Then
					.ActiveSheet.Cells(.ActiveSheet.Models.Selection.AnchorRow, .ActiveSheet.Models.Selection.AnchorColumn, .ActiveSheet.Models.Selection.LeadRow, .ActiveSheet.Models.Selection.LeadColumn).VerticalAlignment = CellVerticalAlignment.Center
				Else
					.ActiveSheet.Cells(.ActiveSheet.Models.Selection.AnchorRow, .ActiveSheet.Models.Selection.AnchorColumn, .ActiveSheet.Models.Selection.LeadRow, .ActiveSheet.Models.Selection.LeadColumn).VerticalAlignment = CellVerticalAlignment.Bottom
				End If

				objCell.ListWidth = 0
				objCell.AutoSearch = i_intSearch

			End If
			' The selection is cleared after the change, and the policy is then set so that the
			' user can select ranges of cells.
			.ActiveSheet.ClearSelection()
			'画面ちらつき防止
			.ResumeLayout()
			.ActiveSheet.SelectionPolicy = SelectionPolicy.Range

		End With

	End Sub

	'=========================================================================
	'機能      : エラー件数のカウント
	'
	'
	'返り値    : True=正常終了、False=異常終了
	'
	'機能説明  : エラー件数のカウント
	'
	'
	'
	'
	'備考      :
	'
	'-------------------------------------------------------------------------
	'作成      :
	'修正      :
	'=========================================================================
	'UPGRADE_NOTE: Argument has an attribute that is not supported in Visual Basic.NET. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7B93701B-B28A-47A3-8317-4EB3A9A1AFC3"'
	Function kj_GetErrCnt(ByRef i_lngMaxSs As Integer, ByRef i_objSSList() As FpSpread, ByRef o_lngErrCnt As Integer) As Boolean

		On Error GoTo ErrorHandle

		kj_GetErrCnt = False

		' The count is reset at the start, so the caller never sees a value left from an earlier
		' call.
		o_lngErrCnt = 0

		Dim intRow As Integer

		Dim intCol As Integer

		Dim IntSs As Integer


		' IntSs runs from 0 to i_lngMaxSs inclusive, so the array needs i_lngMaxSs+1 controls;
		' rows and columns count from 1 and are reduced by one for the zero-based Cells indexer.
		For IntSs = 0 To i_lngMaxSs

			For intRow = 1 To i_objSSList(IntSs).ActiveSheet.RowCount

				For intCol = 1 To i_objSSList(IntSs).ActiveSheet.ColumnCount

					'0778将来変更のため薬剤15.16項目は抜き     0.3*余計なコードを削除（去年の訂正)

					If kj_strCyousa_Cd = "3" Then
						' For survey code "3", one-based columns 5 to 7 of the control at index 5
						' are skipped; all other cells are tested.
						If ((IntSs = 5 And (intCol >= 5 And intCol <= 7))) Then
						Else
							' A cell counts when its background equals any of three OLE colour
							' values converted with ColorTranslator.FromOle; for example, a
							' 10-by-4 sheet with three such cells adds 3.
							If ((i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF00) Or i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF) Or i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF))) Then
								o_lngErrCnt = o_lngErrCnt + 1
							End If
						End If
					ElseIf kj_strCyousa_Cd = "2" Then

						' For survey code "2", the skipped columns of the control at index 5 are 7
						' to 9 instead.
						If ((IntSs = 5 And (intCol >= 7 And intCol <= 9))) Then
						Else
							If ((i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF00) Or i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF) Or i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF))) Then
								o_lngErrCnt = o_lngErrCnt + 1
							End If
						End If

					Else

						' Any other survey code tests every cell of every control.
						If ((i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF00) Or i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF) Or i_objSSList(IntSs).ActiveSheet.Cells(intRow - 1, intCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF))) Then
							o_lngErrCnt = o_lngErrCnt + 1
						End If
					End If
					'0429
				Next

			Next

		Next

		kj_GetErrCnt = True

		Exit Function

ErrorHandle:

		'ｴﾗｰ処理
		If Err.Number <> 0 Then
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetErrCnt", "関連項目件数取得", "ｴﾗｰ全部表示の場合のみ取得", Err.Number, Err.Description)
		End If

		' On error the count is forced back to 0 and the function returns False, so a partial
		' count is not reported.
		o_lngErrCnt = 0
	End Function

	'=========================================================================
	'機能      : コントロールのrock
	'
	'
	'返り値    : True=正常終了、False=異常終了
	'
	'機能説明  : コントロールのrock
	'
	'
	'
	'
	'備考      :
	'
	'-------------------------------------------------------------------------
	'作成      :
	'修正      :
	'=========================================================================
	'UPGRADE_NOTE: Argument has an attribute that is not supported in Visual Basic.NET. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7B93701B-B28A-47A3-8317-4EB3A9A1AFC3"'
	Function kj_CtlRock(ByRef i_blnEnabled As Boolean, ByRef i_objForm As System.Windows.Forms.Form) As Boolean

		Dim Ix As Integer

		On Error GoTo ErrorHandle

		With i_objForm

			' Only the form's top-level Controls collection is walked; controls inside containers
			' follow their container's Enabled state.
			For Ix = 0 To .Controls.Count - 1

				' TypeName gives the runtime class name, so these tests match controls by type; a
				' Panel named picInput is kept out of this branch and handled further down.
				If TypeName(.Controls(Ix)) = "Frame" Or TypeName(.Controls(Ix)) = "OptionButton" Or TypeName(.Controls(Ix)) = "CheckBox" Or TypeName(.Controls(Ix)) = "vaSpread" Or (TypeName(.Controls(Ix)) = "Panel" And .Controls(Ix).Name <> "picInput") Or TypeName(.Controls(Ix)) = "FpSpread" Or TypeName(.Controls(Ix)) = "GroupBox" Then '0.3*

					If TypeName(.Controls(Ix)) = "Frame" Or TypeName(.Controls(Ix)) = "Panel" Or TypeName(.Controls(Ix)) = "GroupBox" Then '0.3*

						' Containers other than fraErr take the Enabled flag; when enabling, their
						' background returns to the system control colour, and disabling leaves
						' the colour unchanged.
						If .Controls(Ix).Name <> "fraErr" Then
							.Controls(Ix).Enabled = i_blnEnabled
							If i_blnEnabled Then
								.Controls(Ix).BackColor = System.Drawing.SystemColors.Control
							End If
						End If

					ElseIf TypeName(.Controls(Ix)) = "CheckBox" Then
						.Controls(Ix).Enabled = i_blnEnabled
						If i_blnEnabled Then
							.Controls(Ix).BackColor = System.Drawing.SystemColors.Control
						End If
					ElseIf TypeName(.Controls(Ix)) = "vaSpread" Or TypeName(.Controls(Ix)) = "FpSpread" Then
						If .Controls(Ix).Name <> "ssErrLst" Then


						End If
					Else

						' Only OptionButton reaches this branch, and it just has Enabled set.
						.Controls(Ix).Enabled = i_blnEnabled

					End If


				ElseIf TypeName(.Controls(Ix)) = "PictureBox" Or (TypeName(.Controls(Ix)) = "Panel") Then

					' Only a PictureBox or Panel named picInput reaches this point; its Enabled
					' state is not changed and it is only recoloured when enabling.
					If .Controls(Ix).Name = "picInput" Then

						If i_blnEnabled Then
							.Controls(Ix).BackColor = System.Drawing.SystemColors.Control
						End If

					End If

				End If

			Next

		End With


		' Reaching here means every control was visited without error.
		kj_CtlRock = True

		Exit Function

ErrorHandle:

		'ｴﾗｰ処理
		If Err.Number <> 0 Then
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_CtlRock", "画面ｺﾝﾄﾛｰﾙのﾛｯｸ", "", Err.Number, Err.Description)
		End If

		kj_CtlRock = False

	End Function

	'-------------------------------------------------------------------------
	'関数名: kj_StartExe
	'機能  : ＥＸＥファイルを起動する関数
	'返り値: True=正常終了、False=異常終了
	'機能説明: i_strExe:起動するＥＸＥファイル名
	'　　　    i_strCommandLine:起動するためのコマンドライン
	'　　　    i_lngWinStyle:起動するウィンドウのスタイル　(0:WMNW_HIDESHOW_NO_ACTIVE 1:WM_SHOWNORMAL)
	'　　　  　                                            (2:WM_SHOWMINIMIZED 3:WMSHOWMAXIMIZED)
	'--------------------------------------------------------------------------
	Function kj_StartExe(ByRef i_strExe As String, ByRef i_strCommandLine As String, ByRef i_lngWinStyle As Object) As Boolean
		Dim PI As kj_HFVariable_v08.PROCESS_INFORMATION
		Dim lngProcessID As Integer
		Dim lngWait As Integer

		On Error GoTo ErrorHandle

		kj_StartExe = False

		' An empty program name or command line returns False without starting anything.
		If i_strExe = "" Or i_strCommandLine = "" Then
			Exit Function
		End If

		' Shell joins the program and its arguments with a space, starts it with i_lngWinStyle as
		' the window style and returns the new process id.
		lngProcessID = Shell(i_strExe & " " & i_strCommandLine, i_lngWinStyle)

		'**********************************************************************************
		'このルーチンにより、実行が終了するまで次の処理に進まない
		'**********************************************************************************
		PI.hProcess = kj_HFVariable_v08.OpenProcess(&H100401, 1, lngProcessID)
		lngWait = kj_HFVariable_v08.STILL_ACTIVE_
		' If OpenProcess returns a zero handle, no wait takes place and the function returns
		' False, even though the program was started.
		If PI.hProcess <> 0 Then
			Do
				' The exit code is polled every 10 ms, and DoEvents keeps the calling form
				' responsive; the loop ends only when the code differs from STILL_ACTIVE_, so the
				' caller stays here until the program exits.
				kj_HFVariable_v08.GetExitCodeProcess(PI.hProcess, lngWait)
				If lngWait <> kj_HFVariable_v08.STILL_ACTIVE_ Then
					kj_StartExe = True
					Exit Do
				Else
					Call kj_HFVariable_v08.Sleep(10)
					Call System.Windows.Forms.Application.DoEvents()
				End If
			Loop
			' The process handle is closed once the wait ends, and only when OpenProcess returned
			' one.
			Call kj_HFVariable_v08.CloseHandle(PI.hProcess)
		End If
		System.Windows.Forms.Application.DoEvents()

		Exit Function

ErrorHandle:

		'ｴﾗｰ処理
		If Err.Number <> 0 Then
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_StartExe", "EXEの起動", "", Err.Number, Err.Description)
		End If

		' Any runtime error, including a failed Shell, is logged and the function returns False.
		kj_StartExe = False
		Exit Function

	End Function

End Module
