' Handles the error-list panel, the history stepping and the list printing for frmSetai. Clicking
' a row of ssErrLst, or pressing Up or Down, which replays the click handler, loads that error's
' message text file and sizes the message label and its scroll range. It then calls kj_GetSsItemNo
' to locate the related cell and moves into one of the six ssSetai grids. cmdHistory copies one of
' ten kj_se_history_rec slots into the shared kj_header_rec, kj_se_details_rec and
' kj_se_private_rec, then redisplays. cmdPrint runs the check, packs those same shared records
' into one fixed-width line, writes it to the list file and passes that file to kj_PrintReport.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmSetai
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Clears the message labels and error-list highlighting, asks kj_GetSsItemNo in mode 1 for the
	''' next flagged cell, refreshes the count label lblErrCnt(1), then scrolls hsbCyosa and clears
	''' the pending target values.
	''' </summary>
	Private Sub cmdErrALL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErrALL.Click
		
		Dim intMode, intSs As Integer
		Dim lngErrCnt As Integer
		Dim intCnt As Integer
		Dim vntRelationNo As String
		vntRelationNo = ""
		
		' The three arrays are parallel: index n in each refers to the nth grid of its kind, and
		' kj_GetSsItemNo receives all three together.
		Dim ss() As FarPoint.Win.Spread.FpSpread = {ssSetai_0, ssSetai_1, ssSetai_2, ssSetai_3, ssSetai_4, ssSetai_5}
		
		Dim ssErrCnt() As FarPoint.Win.Spread.FpSpread = {ssErrCntSetai_0, ssErrCntSetai_1, ssErrCntSetai_2, ssErrCntSetai_3, ssErrCntSetai_4, ssErrCntSetai_5}
		
		Dim ssSeq() As FarPoint.Win.Spread.FpSpread = {ssSeqSetai_0, ssSeqSetai_1, ssSeqSetai_2, ssSeqSetai_3, ssSeqSetai_4, ssSeqSetai_5}
		
		'上の画面にフォーカスを移してから呼ばれた場合は何もしない
		If lblErrCnt(0).Text = "" Then Exit Sub
		
		lblErrMsg1.Text = ""
		lblErrMsg2.Text = ""
		
		With ssErrLst
			.SuspendLayout()
			' The guard stops an empty list from producing a cell range that ends at row -1.
			If .ActiveSheet.NonEmptyRowCount > 0 Then
				' Paints every populated cell in the colour the click handler uses for a selected
				' row, so no single row stands out as the current one.
				.ActiveSheet.Cells(0, 0, .ActiveSheet.NonEmptyRowCount - 1, .ActiveSheet.NonEmptyColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
			End If
			.ResumeLayout()
		End With
		
		'エラーコードの次のcntlを探す．
		intMode = 1
		lngErrCnt = 0
		intSs = kj_strIniUserType
		
		' On failure, shows message B0030 with whatever vntRelationNo holds after the call.
		' Processing continues either way.
		If Not kj_GetSsItemNo(intMode, lngErrCnt, intSs, 5, ss, ssErrCnt, ssSeq, vntRelationNo, kj_errmsg_info_se, kj_errmsg_item_info_se) Then
			kj_strMsgCd = "B0030"
			kj_strMsgX = "関連番号 = " & vntRelationNo
			Call kj_DispMsgBox()
		End If
		
		intSs = 5
		' A failed count and a zero count both reset the label to "0" in black on white. A
		' positive count is formatted with separators, for example 1234 becomes "1,234", and takes
		' lblErrCnt(0)'s colours.
		If Not kj_GetErrCnt(intSs, ss, intCnt) Then
			lblErrCnt(1).Text = "0"
			lblErrCnt(1).BackColor = System.Drawing.Color.White
			lblErrCnt(1).ForeColor = System.Drawing.Color.Black
		Else
			If intCnt = 0 Then
				lblErrCnt(1).Text = "0"
				lblErrCnt(1).BackColor = System.Drawing.Color.White
				lblErrCnt(1).ForeColor = System.Drawing.Color.Black
			Else
				lblErrCnt(1).Text = VB6.Format(intCnt, "#,##0")
				lblErrCnt(1).BackColor = lblErrCnt(0).BackColor
				lblErrCnt(1).ForeColor = lblErrCnt(0).ForeColor
			End If
		End If
		
		' The column cut-off depends on kj_lngTargetSsJyufuku: 13 for case 1, 8 for cases 2 and 3,
		' and 15 for case 4. For example, case 1 with column 14 scrolls to the far end, and column
		' 5 scrolls to Minimum. Column 0, or any other kj_lngTargetSsJyufuku value, leaves the
		' scrollbar where it is.
		If fraErr.Visible = True Then
			Select Case kj_lngTargetSsJyufuku
				Case 1
					If kj_lngTargetSsJyufukuCol > 13 Then
						' Maximum - LargeChange + 1 is the highest Value a WinForms scrollbar
						' reaches through the user interface, so this shows the right-hand end.
						hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1
					ElseIf kj_lngTargetSsJyufukuCol > 0 And kj_lngTargetSsJyufukuCol < 14 Then 
						hsbCyosa.Value = hsbCyosa.Minimum
					End If
				Case 2, 3
					If kj_lngTargetSsJyufukuCol > 8 Then
						hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1
					ElseIf kj_lngTargetSsJyufukuCol > 0 And kj_lngTargetSsJyufukuCol < 9 Then 
						hsbCyosa.Value = hsbCyosa.Minimum
					End If
				Case 4
					If kj_lngTargetSsJyufukuCol > 15 Then
						hsbCyosa.Value = hsbCyosa.Maximum - hsbCyosa.LargeChange + 1
					ElseIf kj_lngTargetSsJyufukuCol > 0 And kj_lngTargetSsJyufukuCol < 16 Then 
						hsbCyosa.Value = hsbCyosa.Minimum
					End If
			End Select
		End If
		
		' Clears the target values used above, so a later call does not scroll again from stale
		' values.
		kj_lngTargetSsJyufuku = 0
		kj_lngTargetSsJyufukuCol = 0
		kj_lngTargetSsJyufukuRow = 0
		lngChkForcus = 0
		
	End Sub

	
	''' <summary>
	''' Index 0 steps back and any other index steps forward through the ten history slots 0 to 9,
	''' wrapping around: back from 0 gives 9, and forward from 9 gives 0.
	''' </summary>
	Private Sub cmdHistory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHistory.Click
		Dim Index As Short = cmdHistory.GetIndex(eventSender)
		
		'UPGRADE_WARNING: COM オブジェクト MousePointer のプロパティを設定すると画面描画のタイミングが変更されるため、1回で [MousePointer が WaitCursor] に設定してください。 をクリックしてください。
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If Index = 0 Then
			If kj_lngNowIdx = 0 Then
				kj_lngNowIdx = 9
			Else
				kj_lngNowIdx = kj_lngNowIdx - 1
			End If
		Else
			If kj_lngNowIdx = 9 Then
				kj_lngNowIdx = 0
			Else
				kj_lngNowIdx = kj_lngNowIdx + 1
			End If
		End If
		
		' Copies the chosen slot into the shared working records that DispData displays and
		' cmdPrint serializes.
		With kj_se_history_rec(kj_lngNowIdx)
			lblHistory.Text = .SEQ
			kj_header_rec = .HEADER
			kj_se_details_rec = .DETAILS
			' ReDim to 12 gives 13 fresh elements, 0 to 12, and drops the previous contents. The
			' loop below follows the bounds of .PRIVATES, so those bounds must fall within 0 to 12
			' and .AGE must share them. Any element that .PRIVATES does not cover keeps its
			' default value.
			ReDim kj_se_private_rec(12)
			ReDim kj_se_Age(12)
			
			Dim intCnt As Integer
			For intCnt = LBound(.PRIVATES) To UBound(.PRIVATES)
				
				kj_se_private_rec(intCnt) = .PRIVATES(intCnt)
				kj_se_Age(intCnt) = .AGE(intCnt)
				
			Next 
		End With
		
		' BtnCtrl runs only when DispData reports success. The cursor is restored in every case.
		If DispData() Then
			Call BtnCtrl()
		End If
		
		'UPGRADE_WARNING: COM オブジェクト MousePointer のプロパティを設定すると画面描画のタイミングが変更されるため、1回で [MousePointer が Default] に設定してください。 をクリックしてください。
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
		'-----------------------------------------------------------------------
		'　機能      : リスト印刷処理
		'  返り値      : なし
		'-----------------------------------------------------------------------
		
		On Error GoTo ErrorHandler
		
		Dim intFileNo As Short
		Dim lngTotalLen As Integer
		Dim strOutPrt As String
		strOutPrt = ""
		
		'UPGRADE_WARNING: COM オブジェクト MousePointer のプロパティを設定すると画面描画のタイミングが変更されるため、1回で [MousePointer が WaitCursor] に設定してください。 をクリックしてください。
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' blnPrint stays set while cmdChk_Click runs and is cleared on both the ExitProc path and
		' the ErrorHandler path, each of which also calls BtnCtrl.
		blnPrint = True
		
		' The check handler is called directly, before the list file is opened.
		Call cmdChk_Click(cmdChk, New System.EventArgs())
		
		'調査票作成処理
		
		'出力ファイル名生成
		If Not gl_ComParts.FileOpenVB6(kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoSeHf, intFileNo, GL_B_FileOpen_MODE_OUTPUT) Then
			'メッセージボックス表示(kj_DispMsgBox)　※ファイルOPENエラー
			kj_strMsgCd = "B0080"
			kj_strMsgX = "調査票（世帯票）リストOPEN"
			kj_strMsgY = "FileOpenVB6"
			kj_strMsgZ = "FILE = " & kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoSeHf
			Call kj_DispMsgBox()
			' An open failure skips the writing and the printing and goes straight to the shared
			' cleanup.
			GoTo ExitProc
		End If
		
		lngTotalLen = 1855
		
		' The line starts as a fixed buffer of 1855 spaces that the marshalled records overwrite.
		strOutPrt = Space(lngTotalLen)
		
		Dim intSetaiCnt As Integer
		' Pins the buffer and writes the header, the details and then each private record back to
		' back, advancing p by each type's marshalled size. This order fixes where every field
		' sits in the output line.
		Dim buf As Object = System.Runtime.InteropServices.GCHandle.Alloc(strOutPrt, System.Runtime.InteropServices.GCHandleType.Pinned)
		Dim p As IntPtr = buf.AddrOfPinnedObject()
		System.Runtime.InteropServices.Marshal.StructureToPtr(kj_header_rec, p, False)
		p = p + System.Runtime.InteropServices.Marshal.SizeOf(GetType(Header_Rec))
		System.Runtime.InteropServices.Marshal.StructureToPtr(kj_se_details_rec, p, False)
		p = p + System.Runtime.InteropServices.Marshal.SizeOf(GetType(se_Details_Format))
		' Writes one block for each kj_se_private_rec element from 0 up, which is 13 blocks after
		' cmdHistory's ReDim.
		For intSetaiCnt = 0 To UBound(kj_se_private_rec)
			System.Runtime.InteropServices.Marshal.StructureToPtr(kj_se_private_rec(intSetaiCnt), p, False)
			p = p + System.Runtime.InteropServices.Marshal.SizeOf(GetType(se_PRIVATE_Format))
		Next 
		
		' The result is cut to 1855 characters before the trailing fields are appended.
		strOutPrt = Strings.Left(System.Text.Encoding.UTF8.GetString(System.Text.Encoding.GetEncoding("UNICODE").GetBytes(strOutPrt)), 1855)
		buf.Free()
		' After the records come 10 spaces, the prefecture label passed to FillStringVB6 with a
		' space fill and width 10, and the association label with width 30.
		strOutPrt = strOutPrt & Space(10)
		
		Dim strPrefecture As String
		strPrefecture = lblPrefecture.Text
		Call gl_Com.FillStringVB6(strPrefecture, " ", 10, "2")
		strOutPrt = strOutPrt & strPrefecture
		
		Dim strAssoc As String
		' The association text is cut to its first 15 characters before the width-30 fill call.
		strAssoc = Strings.Left(lblAssoc.Text, 15)
		Call gl_Com.FillStringVB6(strAssoc, " ", 30, "2")
		strOutPrt = strOutPrt & strAssoc
		
		PrintLine(intFileNo, strOutPrt)
		' A close failure skips the printing.
		If Not gl_ComParts.FileCloseVB6(intFileNo) Then GoTo ExitProc
		
		' The written file must pass kj_ChkLstFile before kj_PrintReport is called with report
		' kind 2 and this form's window handle.
		If kj_ChkLstFile("調査票（世帯票）リスト", kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoSeHf) Then
			Call kj_PrintReport(2, Me.Handle.ToInt32)
		Else
			GoTo ExitProc
		End If
		
ExitProc: 
		
		blnPrint = False
		Call BtnCtrl()
		'UPGRADE_WARNING: COM オブジェクト MousePointer のプロパティを設定すると画面描画のタイミングが変更されるため、1回で [MousePointer が Default] に設定してください。 をクリックしてください。
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Exit Sub
		
ErrorHandler: 
		' Logs the error number and description to the system log under the program name, then
		' does the same cleanup as ExitProc.
		Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.cmdPrint_Click", "調査票（世帯票）リスト", "cmdPrint_Click", Err.Number, Err.Description)
		
		blnPrint = False
		Call BtnCtrl()
		'UPGRADE_WARNING: COM オブジェクト MousePointer のプロパティを設定すると画面描画のタイミングが変更されるため、1回で [MousePointer が Default] に設定してください。 をクリックしてください。
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Ignores header clicks. A row with a blank error code changes nothing except the final
	''' e.Cancel and the reset of kj_lngTargetSs. Otherwise it highlights the row, loads and shows
	''' the message, locates the related cell and moves to it.
	''' </summary>
	Public Sub ssErrLst_ClickEvent(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssErrLst.CellClick
		
		Dim vntErrCd As Object
		Dim vntErrFlg As Object
		
		Dim strErrMsg As String
		strErrMsg = ""
		
		Dim lngErrNo As Integer
		Dim strErrMsgFile As String
		strErrMsgFile = ""
		Dim strRelationNo As String
		strRelationNo = ""
		Dim intMsgCnt As Integer
		
		Dim ss() As FarPoint.Win.Spread.FpSpread = {ssSetai_0, ssSetai_1, ssSetai_2, ssSetai_3, ssSetai_4, ssSetai_5}
		
		Dim ssErrCnt() As FarPoint.Win.Spread.FpSpread = {ssErrCntSetai_0, ssErrCntSetai_1, ssErrCntSetai_2, ssErrCntSetai_3, ssErrCntSetai_4, ssErrCntSetai_5}
		
		Dim ssSeq() As FarPoint.Win.Spread.FpSpread = {ssSeqSetai_0, ssSeqSetai_1, ssSeqSetai_2, ssSeqSetai_3, ssSeqSetai_4, ssSeqSetai_5}
		
		Dim ss1 As FarPoint.Win.Spread.FpSpread
		ss1 = ssErrLst
		If e.ColumnHeader = True Then
			Exit Sub
		End If
		
		ss1.SuspendLayout()
		vntErrCd = ss1.ActiveSheet.GetText(e.Row, iErrAryCol.ERR_CD)
		If Trim(vntErrCd) <> "" Then
			
			With ss1.ActiveSheet
				' Returns every row to the Control colour, then highlights only the clicked row.
				.Cells(0, 0, ss1.ActiveSheet.RowCount - 1, ss1.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
				ss1.ActiveSheet.Cells(e.Row, 0, e.Row, ss1.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
				
				lblErrMsg1.Text = vntErrCd
			End With
			
			vntErrFlg = ss1.ActiveSheet.GetText(e.Row, iErrAryCol.ERR_NO)
			' The ERR_NO column holds the index into kj_errmsg_info_se.Err_Renamed. CInt raises an
			' error if that text is not numeric.
			lngErrNo = CInt(vntErrFlg)
			
			' Err_Txt is decoded as code page 932, cut at the first NUL, trimmed and used as a
			' file name under kj_strIniErrMsgDir. The bytes are therefore expected to contain a
			' NUL.
			strErrMsgFile = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(lngErrNo).Err_Txt), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(lngErrNo).Err_Txt), vbNullChar) - 1))
			' If the file cannot be read, shows B0500, restores layout, cancels the click and
			' leaves before any grid navigation.
			If Not gl_Com.GetTextFileVB6(kj_strIniErrMsgDir & "\" & strErrMsgFile, strErrMsg) Then
				kj_strMsgCd = "B0500"
				kj_strMsgX = "チェックエラー詳細"
				kj_strMsgZ = strErrMsgFile
				Call kj_DispMsgBox()
				ss1.ResumeLayout()
				e.Cancel = True
				Exit Sub
			Else
				strErrMsg = kj_ReplaceMessage(strErrMsg)
				' Sets the label height to (line count + 4) × 180 twips. For example, a three-line
				' message splits with UBound 2, giving 2 + 5 = 7 and a height of 1260 twips.
				intMsgCnt = UBound(Split(strErrMsg, vbLf)) + 5
				lblErrMsg2.Height = VB6.TwipsToPixelsY(intMsgCnt * 180)
				' When the label is taller than the scrollbar, Maximum becomes the overflow +
				' LargeChange - 1, so the highest reachable Value equals the overflow in twips.
				' For example, 1260 against 900 allows scrolling by 360. Otherwise only 0 is
				' reachable.
				If VB6.PixelsToTwipsY(lblErrMsg2.Height) > VB6.PixelsToTwipsY(vsbErrMsg.Height) Then
					vsbErrMsg.Maximum = VB6.PixelsToTwipsY(lblErrMsg2.Height) - VB6.PixelsToTwipsY(vsbErrMsg.Height) + vsbErrMsg.LargeChange - 1
				Else
					vsbErrMsg.Maximum = 0 + vsbErrMsg.LargeChange - 1
				End If
				lblErrMsg2.Text = strErrMsg
				vsbErrMsg.Value = 0
				
			End If
			
			' Applies scroll position 0, so each newly shown message starts at its top.
			Call vsbErrMsg_Change(vsbErrMsg.Value)
			
			' Mode 0 looks up the cell for this specific error number. On success the count shows
			' Item_num, in white on red when Err_Flg reads "1" and in black on yellow otherwise.
			If Not kj_GetSsItemNo(0, lngErrNo, kj_strIniUserType, 5, ss, ssErrCnt, ssSeq, strRelationNo, kj_errmsg_info_se, kj_errmsg_item_info_se) Then
				kj_strMsgCd = "B0030"
				kj_strMsgX = "関連番号 = " & strRelationNo
				Call kj_DispMsgBox()
			Else
				lblErrCnt(1).Text = VB6.Format(kj_errmsg_info_se.Err_Renamed(lngErrNo).Item_num, "#,##0")
				
				If Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(lngErrNo).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(lngErrNo).Err_Flg), vbNullChar) - 1)) = "1" Then
					lblErrCnt(1).BackColor = System.Drawing.Color.Red
					lblErrCnt(1).ForeColor = System.Drawing.Color.White
				Else
					lblErrCnt(1).BackColor = System.Drawing.Color.Yellow
					lblErrCnt(1).ForeColor = System.Drawing.Color.Black
				End If
				
				' The six cases differ only in the grid used. When kj_lngSagyouKbn ≤ 2, the target
				' row and column are reduced by 1 for SetActiveCell, the LeaveCell handler is
				' invoked with -1 as the previous cell and the new active cell, and the grid takes
				' focus. Otherwise LeaveCell receives the unadjusted target values, and focus is
				' not moved.
				Select Case kj_lngTargetSs
					Case 0
						With ssSetai_0
							If kj_lngSagyouKbn <= 2 Then
								.ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
								ssSetai_LeaveCell(ssSetai_0, New LeaveCellEventArgs(New SpreadView(ssSetai_0), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
								
								.Focus()
							Else
								ssSetai_LeaveCell(ssSetai_0, New LeaveCellEventArgs(New SpreadView(ssSetai_0), -1, -1, kj_lngTargetRow, kj_lngTargetCol))
								
							End If
						End With
					Case 1
						With ssSetai_1
							If kj_lngSagyouKbn <= 2 Then
								.ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
								ssSetai_LeaveCell(ssSetai_1, New LeaveCellEventArgs(New SpreadView(ssSetai_1), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
								
								.Focus()
							Else
								ssSetai_LeaveCell(ssSetai_1, New LeaveCellEventArgs(New SpreadView(ssSetai_1), -1, -1, kj_lngTargetRow, kj_lngTargetCol))
								
							End If
						End With
					Case 2
						With ssSetai_2
							If kj_lngSagyouKbn <= 2 Then
								.ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
								ssSetai_LeaveCell(ssSetai_2, New LeaveCellEventArgs(New SpreadView(ssSetai_2), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
								
								.Focus()
							Else
								ssSetai_LeaveCell(ssSetai_2, New LeaveCellEventArgs(New SpreadView(ssSetai_2), -1, -1, kj_lngTargetRow, kj_lngTargetCol))
								
							End If
						End With
					Case 3
						With ssSetai_3
							If kj_lngSagyouKbn <= 2 Then
								.ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
								ssSetai_LeaveCell(ssSetai_3, New LeaveCellEventArgs(New SpreadView(ssSetai_3), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
								
								.Focus()
							Else
								ssSetai_LeaveCell(ssSetai_3, New LeaveCellEventArgs(New SpreadView(ssSetai_3), -1, -1, kj_lngTargetRow, kj_lngTargetCol))
								
							End If
						End With
					Case 4
						With ssSetai_4
							If kj_lngSagyouKbn <= 2 Then
								.ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
								ssSetai_LeaveCell(ssSetai_4, New LeaveCellEventArgs(New SpreadView(ssSetai_4), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
								
								.Focus()
							Else
								ssSetai_LeaveCell(ssSetai_4, New LeaveCellEventArgs(New SpreadView(ssSetai_4), -1, -1, kj_lngTargetRow, kj_lngTargetCol))
								
							End If
						End With
					Case 5
						With ssSetai_5
							If kj_lngSagyouKbn <= 2 Then
								.ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
								ssSetai_LeaveCell(ssSetai_5, New LeaveCellEventArgs(New SpreadView(ssSetai_5), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
								
								.Focus()
							Else
								ssSetai_LeaveCell(ssSetai_5, New LeaveCellEventArgs(New SpreadView(ssSetai_5), -1, -1, kj_lngTargetRow, kj_lngTargetCol))
								
							End If
						End With
				End Select
			End If
		End If
		ss1.ResumeLayout()
		
		' Sets kj_lngTargetSs to 99, which matches no case from 0 to 5, so a later click does not
		' navigate unless something sets it again.
		e.Cancel = True
		kj_lngTargetSs = 99
		
		'UPGRADE_NOTE: オブジェクト ss1 を解放できませんでした。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6"'をクリックしてください。
		ss1 = Nothing
	End Sub
	''' <summary>
	''' Up and Down move the active row through the populated rows with wrap-around and replay the
	''' click handler for the new row. For example, with 5 populated rows, Down from row 4 goes to
	''' row 0, and Up from row 0 goes to row 4.
	''' </summary>
	Private Sub ssErrLst_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ssErrLst.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Dim ss1 As FarPoint.Win.Spread.FpSpread
		ss1 = ssErrLst
		
		' ソートしていたら抜ける
		If ss1.ActiveSheet.ActiveRowIndex > ss1.ActiveSheet.NonEmptyRowCount - 1 Then
			'UPGRADE_NOTE: オブジェクト ss1 を解放できませんでした。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6"'をクリックしてください。
			ss1 = Nothing
			Exit Sub
		End If
		With ss1
			If KeyCode = System.Windows.Forms.Keys.Down Then
				If ss1.ActiveSheet.ActiveRowIndex < ss1.ActiveSheet.NonEmptyRowCount - 1 Then
					ss1.ActiveSheet.SetActiveCell(ss1.ActiveSheet.ActiveRowIndex + 1, ss1.ActiveSheet.ActiveColumnIndex)
					' The synthesized click uses the cell's rectangle for its coordinates. Casting
					' KeyData to MouseButtons only fills that argument, because the click handler
					' reads just ColumnHeader and Row.
					ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).X, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
					'UPGRADE_WARNING: イベント ssErrLst.ClickEvent には、クリック時の座標を判断するための Event が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="41DED4CF"'をクリックしてください。
				ElseIf ss1.ActiveSheet.ActiveRowIndex = ss1.ActiveSheet.NonEmptyRowCount - 1 Then 
					ss1.ActiveSheet.SetActiveCell(0, ss1.ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).X, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
					'UPGRADE_WARNING: イベント ssErrLst.ClickEvent には、クリック時の座標を判断するための Event が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="41DED4CF"'をクリックしてください。
				End If
			ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
				If ss1.ActiveSheet.ActiveRowIndex > 0 Then
					ss1.ActiveSheet.SetActiveCell(ss1.ActiveSheet.ActiveRowIndex - 1, ss1.ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).X, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
					'UPGRADE_WARNING: イベント ssErrLst.ClickEvent には、クリック時の座標を判断するための Event が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="41DED4CF"'をクリックしてください。
				ElseIf ss1.ActiveSheet.ActiveRowIndex = 0 Then 
					ss1.ActiveSheet.SetActiveCell(ss1.ActiveSheet.NonEmptyRowCount - 1, ss1.ActiveSheet.ActiveColumnIndex)
					ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).X, Me.ssErrLst.GetCellRectangle(0, 0, ss1.ActiveSheet.ActiveRowIndex, ss1.ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
					'UPGRADE_WARNING: イベント ssErrLst.ClickEvent には、クリック時の座標を判断するための Event が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="41DED4CF"'をクリックしてください。
				End If
			End If
		End With
		
		'UPGRADE_NOTE: オブジェクト ss1 を解放できませんでした。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6"'をクリックしてください。
		ss1 = Nothing
	End Sub
End Class
