' Shows the records found by a shared search routine in a sortable, read-only grid and writes them
' to a list file for printing. Load calls InitDisp, which sets the captions and calls DispData;
' DispData runs the search, fills the grid from the shared kj_list_rec array and stores each
' record's array index in hidden column 4. cmdPrint_Click reads that index back from each grid
' row, so the file follows the order currently on screen, then hands the file to a report routine.
' The blnPrint flag ties the print handler, BtnCtrl and FormClosing together so the form cannot
' close or start a second print mid-run.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmList

	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the result of InitDisp from Load; it is read only on the first Activated event, which
	''' closes the form when it is False.
	''' </summary>
	Private blnIniOK As Boolean
	''' <summary>
	''' True only while cmdPrint_Click runs; FormClosing refuses to close and BtnCtrl disables the
	''' buttons while it is set.
	''' </summary>
	Private blnPrint As Boolean

	''' <summary>
	''' Minimum number of grid rows; the grid grows past it only when the search returns more
	''' records, and the vertical scroll bar is forced on above it.
	''' </summary>
	Private Const ERR_LIST_ROW_CNT As Integer = 35

	'UPGRADE_NOTE: DefInt を使用するデータ型をより明確な型に更新したコードに置き換えました。 付加情報: 関数 frmList_Load の形式を解決しました。ー 79B17668-3F0D-467C-B7A9-D6038793E451 をクリックしてください。
	Private Sub frmList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' The result is only recorded here; closing the form for a failed init happens later in
		' frmList_Activated.
		If InitDisp() = False Then
			blnIniOK = False
		Else
			blnIniOK = True
		End If
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
		' Set after DispData has filled the grid, so the user can sort but not edit;
		' ClearSelection drops the selection left by SetActiveCell in DispData.
		ssList.ActiveSheet.OperationMode = OperationMode.ReadOnly
		ssList.ActiveSheet.ClearSelection()
		ssList.SelectionBlockOptions = SelectionBlockOptions.None
		
        kj_HFCommon_v08.SetSpreadCellType(Me)
		
	End Sub
	
	Private Sub frmList_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Activated fires every time the form regains focus, so the handler detaches itself to
		' make the init check run once.
		If blnIniOK = False Then
			Me.Close()
		End If
		RemoveHandler Me.Activated, AddressOf frmList_Activated
	End Sub
	
	'UPGRADE_NOTE: Form_QueryUnload をアップグレードしました。 ー 88A25CEE-9127-4B7C-A97E-AF170993B1EF をクリックしてください。
	Private Sub frmList_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Any close request, including the window's close box, is refused while printing;
		' otherwise the shared record array is cut back to one element so stale search results do
		' not survive the form.
		If blnPrint = True Then
			eventArgs.Cancel = True
		Else
            ReDim kj_HFVariable_v08.kj_list_rec(0)
		End If
		
		' Dispose runs only when the close actually goes ahead.
		If eventArgs.Cancel = False Then
			MyBase.Dispose()
		End If
		
	End Sub
	
	''' <summary>
	''' Writes one line per non-empty grid row to the list file, in the grid's current sort order,
	''' then checks the file and prints the report.
	''' </summary>
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
		
		Dim i As Integer
		
		Dim SeqNo As Short
		Dim strSeq As String
		Dim varSeq As Object
		Dim strEntry As String
		
		Dim strWork1 As String
		
		Dim strWokName As String
		
		On Error GoTo ErrHandle
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' BtnCtrl disables Cancel, Print, the print picture and the list frame; both ExitHandle
		' and ErrHandle clear the flag and call BtnCtrl again.
		blnPrint = True
		Me.BtnCtrl()
		
		strWork1 = ""
		strWokName = ""
		
		' Codes "2" and "3" each pick their own list file name under the output directory.
		Select Case kj_HFVariable_v08.kj_strCyousa_Cd
			Case "2"
				strEntry = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstEntryAllSeHf
			Case "3"
				strEntry = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstEntryAllKiHf
		End Select
		
		' On open failure message B0080 is shown with the file path through the shared message
		' fields, nothing is written, and control falls through to ExitHandle.
		If FileOpenVB6(strEntry, SeqNo, GL_B_FileOpen_MODE_OUTPUT) = False Then
            kj_HFVariable_v08.kj_strMsgCd = "B0080"
            kj_HFVariable_v08.kj_strMsgX = "調査票登録一覧リストOPEN"
            kj_HFVariable_v08.kj_strMsgY = "FileOpenVB6"
            kj_HFVariable_v08.kj_strMsgZ = "FILE = " & strEntry
            kj_HFCommon_v08.kj_DispMsgBox()
		Else
			
			' Only rows holding data are walked; the blank padding rows up to ERR_LIST_ROW_CNT sit
			' below them after DispData's sort.
			For i = 1 To ssList.ActiveSheet.NonEmptyRowCount
				
				' Column 4 holds the kj_list_rec index written by DispData, so after a user sort a
				' row showing record 7 yields "7" and the right record is read regardless of
				' display order.
				varSeq = ssList.ActiveSheet.GetText(i - 1, 4)
				
				With kj_HFVariable_v08.kj_list_rec(CInt(varSeq))
					
					'抽出番号、一次一連ナンバーの取得
					strWork1 = Trim(Microsoft.VisualBasic.Left(.rec_no, InStr(.rec_no, vbNullChar) - 1))
                    ' Each record field is a null-terminated buffer cut at its first vbNullChar
                    ' and trimmed; a field with no null character gives a length of -1, which
                    ' raises an error and ends in ErrHandle. Fields are appended through
                    ' kj_GetNoKanma with a width, 10 for the record number.
                    strSeq = kj_HFCommon_v08.kj_GetNoKanma(strWork1, 10)
					
					' Code "2" appends cyu_no at width 6 and code "3" at width 5, matching how
					' DispData fills grid column 1; code "1" adds nothing here.
					Select Case kj_HFVariable_v08.kj_strCyousa_Cd
						Case "1"
						Case "2"
							strSeq = strSeq & kj_HFCommon_v08.kj_GetNoKanma(Trim(Microsoft.VisualBasic.Left(.cyu_no, InStr(.cyu_no, vbNullChar) - 1)), 6)
						Case "3"
							strSeq = strSeq & kj_HFCommon_v08.kj_GetNoKanma(Trim(Microsoft.VisualBasic.Left(.cyu_no, InStr(.cyu_no, vbNullChar) - 1)), 5)
					End Select
					
					'エラー区分の取得
					strSeq = strSeq & kj_HFCommon_v08.kj_GetNoKanma(Trim(Microsoft.VisualBasic.Left(.err_kbn, InStr(.err_kbn, vbNullChar) - 1)), 1)
					
					'更新日時の取得
					strSeq = strSeq & kj_HFCommon_v08.kj_GetNoKanma(VB6.Format(Trim(Microsoft.VisualBasic.Left(.date_time, InStr(.date_time, vbNullChar) - 1)), "yyyymmddhhmmss"), 14)
					
					'都道府県名の取得
					strSeq = strSeq & kj_HFVariable_v08.kj_strIniValTodoufukenNo
					' The prefecture number is appended as is, and its name goes through
					' FillStringVB6 with a space filler and length 10 before being appended.
					strWokName = kj_HFVariable_v08.kj_strIniValTodoufukenName
					kj_HFVariable_v08.gl_Com.FillStringVB6(strWokName, " ", 10, "2")
					strSeq = strSeq & strWokName
					
					'保険者番号の取得
					If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
						' User kind "1" takes the insurer number and name from the ini values, any
						' other kind the key values, the same choice InitDisp and DispData make;
						' the name is cut to 15 characters before FillStringVB6 is given length
						' 30.
						strSeq = strSeq & kj_HFVariable_v08.kj_strIniValHokensyaNo
						strWokName = Microsoft.VisualBasic.Left(kj_HFVariable_v08.kj_strIniValHokensyaName, 15)
						kj_HFVariable_v08.gl_Com.FillStringVB6(strWokName, " ", 30, "2")
						strSeq = strSeq & strWokName
					Else
						strSeq = strSeq & kj_HFVariable_v08.kj_strKeyHokensyaNo
						strWokName = Microsoft.VisualBasic.Left(kj_HFVariable_v08.kj_strKeyHokensyaName, 15)
						kj_HFVariable_v08.gl_Com.FillStringVB6(strWokName, " ", 30, "2")
						strSeq = strSeq & strWokName
					End If
					
					' PrintLine writes the assembled string followed by a line break.
					PrintLine(SeqNo, strSeq)
					
				End With
				
			Next 
			
			' The file is closed before kj_ChkLstFile examines it; report 7 is printed for code
			' "2" and report 8 for code "3", passing this form's window handle. Whatever
			' kj_PrintReport returns, control reaches ExitHandle.
			If FileCloseVB6(SeqNo) = True Then
				If kj_HFCommon_v08.kj_ChkLstFile("調査票登録一覧リスト", strEntry) = True Then
					Select Case kj_HFVariable_v08.kj_strCyousa_Cd
						Case "2"
                            If kj_HFCommon_v08.kj_PrintReport(7, Me.Handle.ToInt32) = True Then GoTo ExitHandle
						Case "3"
                            If kj_HFCommon_v08.kj_PrintReport(8, Me.Handle.ToInt32) = True Then GoTo ExitHandle
					End Select
				End If
			End If
			
			
		End If
		
' Every path without a runtime error ends here, which restores the buttons and cursor.
ExitHandle: 
		blnPrint = False
        Me.BtnCtrl()
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Exit Sub
		
' Runtime errors are logged to the system log with this routine's name, then the print state is
' undone the same way as in ExitHandle.
ErrHandle: 
        kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmList.cmdPrint_Click", "調査票登録一覧リスト", "cmdPrint_Click", Err.Number, Err.Description)
        blnPrint = False
        Me.BtnCtrl()
        
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
	
	''' <summary>
	''' The picture acts as a second print button: focus moves to cmdPrint and the same handler
	''' runs.
	''' </summary>
	Private Sub picPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPrint.Click
		cmdPrint.Focus()
		Call cmdPrint_Click(cmdPrint, New System.EventArgs())
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
	
	''' <summary>
	''' Sorting is cancelled for any column whose header label is blank, so such a column can never
	''' be sorted; otherwise the grid scrolls to the first row before the sort is applied.
	''' </summary>
	Private Sub ssList_BeforeUserSort(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles ssList.AutoSortingColumn
		Dim vCol As Object
		
		If e.Column > -1 Then
			
			vCol = ssList.ActiveSheet.ColumnHeader.Columns(e.Column).Label
			If Trim(CStr(vCol)) = "" Then
				e.Cancel = True
				Exit Sub
			End If
			
			ssList.SetViewportTopRow(0, 0)
			
		End If
		
	End Sub
	
	''' <summary>
	''' A tip is shown only over a column header cell in header row 0 that has text; the tip is that
	''' text followed by "にてソート". WrapText is set in every case.
	''' </summary>
	Private Sub ssList_TextTipFetch(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssList.TextTipFetch
		
		Dim vText As Object
		
		If e.RowHeader = False And e.ColumnHeader = True And e.Row = 0 And e.Column > -1 Then
			
			vText = ssList.ActiveSheet.ColumnHeader.Cells(e.Row, e.Column).Text
			
			If Trim(vText) <> "" Then
				e.TipText = CStr(vText & "にてソート")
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
	
	''' <summary>
	''' Returns True only when DispData succeeds; any runtime error is logged and leaves the result
	''' False.
	''' </summary>
	Private Function InitDisp() As Boolean
		
		'【画面初期化処理】
		
		On Error GoTo ErrHandle
		
		InitDisp = False
		
		Me.Text = kj_HFVariable_v08.kj_strIniPgName & " (Ver." & kj_HFVariable_v08.kj_strIniVerExeMenu & ")"
		
		If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
			lblItem.Text = Trim(kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName & "　" & kj_HFVariable_v08.kj_strIniValHokensyaName)
		Else
			lblItem.Text = Trim(kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName & "　" & kj_HFVariable_v08.kj_strKeyHokensyaName)
		End If
		
		lblListName.Text = kj_HFVariable_v08.kj_strTargetListName
		
		With ssList
			' Codes "1" and "3" relabel column 1 and make it centered text cells over the rows
			' present at this point; code "2" keeps the designer's settings for that column.
			Select Case kj_HFVariable_v08.kj_strCyousa_Cd
				Case "1", "3"
					
					.ActiveSheet.ColumnHeader.Columns(1).Label = "抽出番号"
					.ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
					.ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).HorizontalAlignment = CellHorizontalAlignment.Center
					
				Case "2" '過年度データの場合
					
			End Select
		End With
		
		' Clears cell contents only, so formatting stays until DispData resets the colors.
		ssList.ActiveSheet.ClearRange(0, 0, ssList.ActiveSheet.RowCount, ssList.ActiveSheet.ColumnCount, True)
		
		lblCnt.Text = ""
		lblWarning.Visible = False
		
		If DispData() = False Then
			Exit Function
		End If
		
		InitDisp = True
		
		Exit Function
		
ErrHandle: 
		If Err.Number <> 0 Then
            kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmList.InitDisp", "初期表示_調査票登録一覧画面", "初期表示時失敗", Err.Number, Err.Description)
		End If
		
	End Function
	
	''' <summary>
	''' Resets the grid, runs the search and fills one row per record with highlight colors, then
	''' sorts and shows the count. Returns True only when the search succeeds and every row is
	''' filled; on search failure a message is prepared and shown by the ErrHandle block.
	''' </summary>
	Function DispData() As Boolean
		
		Dim i As Integer
		Dim cnt As Integer
		
		Dim wkNo As String
		
		Dim strName As String
		Dim strWork1 As String
		
		Dim blnAlert As Boolean
		Dim blnCmpFlg As Boolean
		
		Dim strErrKbn As String
		
		On Error GoTo ErrHandle
		
		DispData = False
		
		' Clearing the message fields lets ErrHandle show only a message set by this call.
		kj_HFVariable_v08.kj_strMsgCd = ""
		kj_HFVariable_v08.kj_strMsgX = ""
		kj_HFVariable_v08.kj_strMsgY = ""
		kj_HFVariable_v08.kj_strMsgZ = ""
		lblCnt.Text = ""
		
		'データ無の時、セル色設定のまま表示される為
		blnAlert = False
		blnCmpFlg = False
		
		With ssList
			
			.SuspendLayout()
			
			' The grid is cut back to ERR_LIST_ROW_CNT rows with contents cleared and every cell
			' set to black on white, so highlights from an earlier load cannot remain.
			.ActiveSheet.RowCount = ERR_LIST_ROW_CNT
			.ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
			.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
			.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = System.Drawing.Color.Black
			
			.ResumeLayout()
		End With
		
		' wkNo is the insurer key passed to the search, chosen by user kind as elsewhere in the
		' form.
		If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
			wkNo = kj_HFVariable_v08.kj_strIniValHokensyaNo
		Else
			wkNo = kj_HFVariable_v08.kj_strKeyHokensyaNo
		End If
		
		lblWarning.Text = "※青文字 = 都道府県又は保険者又は群別が基本情報と一致していません"
		
		'エラー区分はひとまず全てとする
		Select Case kj_HFVariable_v08.kj_strCyousa_Cd
			Case "1" '紙調査
				strErrKbn = "1"
			Case "2" '過年度データ
				strErrKbn = "2"
			Case "3" '基本情報
				strErrKbn = "3"
		End Select
		
		' On search failure a return code of 0 or -1 counts as no data (count "0", message B0030);
		' any other code gives message B0010 with the code. Either way control falls past this If
		' into ErrHandle, where Err.Number is 0, so the message box is shown and the function
		' returns False.
		If kj_HFCommon_v08.kj_KJLH_CyosaDatSearch(False, wkNo, strErrKbn, " ", kj_HFVariable_v08.kj_strIniDatDir & "\" & kj_HFVariable_v08.kj_strTargetCyosaDat, kj_HFVariable_v08.kj_lngDllRtn) = False Then
			If kj_HFVariable_v08.kj_lngDllRtn = 0 Or kj_HFVariable_v08.kj_lngDllRtn = -1 Then
				lblCnt.Text = "0"
                kj_HFVariable_v08.kj_strMsgCd = "B0030"
                kj_HFVariable_v08.kj_strMsgX = "調査票"
                kj_HFVariable_v08.kj_strMsgY = ""
                kj_HFVariable_v08.kj_strMsgZ = ""
			Else
                kj_HFVariable_v08.kj_strMsgCd = "B0010"
                kj_HFVariable_v08.kj_strMsgX = "調査票登録一覧"
                kj_HFVariable_v08.kj_strMsgY = "kjLH_CyosaDataSearch"
                kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)
			End If
		Else
			
			ssList.SuspendLayout()
			
			' record_rec is the number of records the search found; the grid fits it but never
			' drops below ERR_LIST_ROW_CNT rows, so 50 records give 50 rows and 10 records give 35
			' rows with 25 left blank.
			If kj_HFVariable_v08.kj_search_key_tbl_rec.record_rec > ERR_LIST_ROW_CNT Then
				ssList.ActiveSheet.RowCount = kj_HFVariable_v08.kj_search_key_tbl_rec.record_rec
			Else
				ssList.ActiveSheet.RowCount = ERR_LIST_ROW_CNT
			End If
			
			' i is the one-based row number, and every write uses i - 1 as the zero-based grid
			' row.
			For cnt = 0 To kj_HFVariable_v08.kj_search_key_tbl_rec.record_rec - 1
				
				With kj_HFVariable_v08.kj_list_rec(cnt)
					
					i = cnt + 1
					
					strWork1 = Trim(Microsoft.VisualBasic.Left(.rec_no, InStr(.rec_no, vbNullChar) - 1))
					ssList.ActiveSheet.SetText(i - 1, 0, strWork1)
					
					Select Case kj_HFVariable_v08.kj_strCyousa_Cd
						Case "1"
						' A cyu_no that is blank, all zeros ("000000" here, "00000" for code "3")
						' or not numeric sets blnAlert, which turns the row magenta further down.
						Case "2"
							
							'対象者の抽出番号にて画面表示するケース
							strWork1 = Trim(Microsoft.VisualBasic.Left(.cyu_no, InStr(.cyu_no, vbNullChar) - 1))
                            strName = kj_HFCommon_v08.kj_GetNoKanma(strWork1, 6)
							
							ssList.ActiveSheet.SetText(i - 1, 1, strName)
							
							If Trim(strName) = "" Or Trim(strName) = "000000" Then
								blnAlert = True
							Else
								'数字出ない場合に
								If IsNumeric(Trim(strName)) = False Then
									blnAlert = True
								End If
							End If
						Case "3"
							
							strWork1 = Trim(Microsoft.VisualBasic.Left(.cyu_no, InStr(.cyu_no, vbNullChar) - 1))
                            strName = kj_HFCommon_v08.kj_GetNoKanma(strWork1, 5)
							
							ssList.ActiveSheet.SetText(i - 1, 1, strName)
							
							If Trim(strName) = "" Or Trim(strName) = "00000" Then
								blnAlert = True
							Else
								'数字出ない場合に
								If IsNumeric(Trim(strName)) = False Then
									blnAlert = True
								End If
							End If
							
					End Select
					
					' The error code is looked up in the code table and its name shown; if the
					' lookup fails the raw code is shown instead. The color is chosen from the raw
					' code: "1" red, "2" a fixed OLE color, anything else black.
					strName = Trim(Microsoft.VisualBasic.Left(.err_kbn, InStr(.err_kbn, vbNullChar) - 1))
					If kj_HFCommon_v08.kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", strName, 1, strWork1, "", kj_HFVariable_v08.kj_lngDllRtn) = False Then
						ssList.ActiveSheet.SetText(i - 1, 2, strName)
					Else
						ssList.ActiveSheet.SetText(i - 1, 2, strWork1)
					End If
					
					If strName = "1" Then
						'赤
						ssList.ActiveSheet.Cells(i - 1, 2).ForeColor = System.Drawing.Color.Red
					ElseIf strName = "2" Then 
						ssList.ActiveSheet.Cells(i - 1, 2).ForeColor = System.Drawing.ColorTranslator.FromOle(CInt(&H80FF))
					Else
						ssList.ActiveSheet.Cells(i - 1, 2).ForeColor = System.Drawing.Color.Black
					End If
					
					strName = Trim(Microsoft.VisualBasic.Left(.date_time, InStr(.date_time, vbNullChar) - 1))
					ssList.ActiveSheet.SetText(i - 1, 3, strName)
					
					' Stores the kj_list_rec index that cmdPrint_Click uses to find the record
					' after sorting.
					ssList.ActiveSheet.SetText(i - 1, 4, CStr(cnt))
					
					' cmp_flg = 1 takes precedence: the whole row turns blue, the warning label
					' turns blue and shows, and blnAlert is cleared so an invalid number does not
					' also color the row. Otherwise an alert row turns magenta; in both branches
					' blnAlert is reset so it never carries over to the next record.
					If .cmp_flg = 1 Then
						
						ssList.ActiveSheet.Cells(i - 1, 0, i - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = System.Drawing.Color.Blue
						
						lblWarning.ForeColor = System.Drawing.Color.Blue
						lblWarning.Visible = True
						
						blnCmpFlg = True
						
						blnAlert = False
					Else
						If blnAlert = True Then
							ssList.ActiveSheet.Cells(i - 1, 0, i - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = System.Drawing.Color.Magenta
							lblWarning.Visible = True
							blnAlert = False
						End If
					End If
					
                    ' Pending window messages are processed after each row so the form keeps
                    ' repainting during a long load.
                    System.Windows.Forms.Application.DoEvents()
					
				End With
				
			Next cnt
			
			' Applies only when rows were magenta and none blue; the label then switches to the
			' magenta invalid-number text, while any blue row keeps the blue text set earlier.
			If blnCmpFlg = False And lblWarning.Visible = True Then
				lblWarning.ForeColor = System.Drawing.Color.Magenta
				lblWarning.Text = "※必須項目 = " & "抽出番号の不正です"
			End If
			
			With ssList
				' Only the non-empty rows are sorted, ascending on columns 0 to 4 in turn, so
				' blank padding rows stay at the bottom.
				.ActiveSheet.SortRange(0, 0, .ActiveSheet.NonEmptyRowCount, .ActiveSheet.ColumnCount, True, New SortInfo() {New SortInfo(0, True, System.Collections.Comparer.Default), New SortInfo(1, True, System.Collections.Comparer.Default), New SortInfo(2, True, System.Collections.Comparer.Default), New SortInfo(3, True, System.Collections.Comparer.Default), New SortInfo(4, True, System.Collections.Comparer.Default)})
				.ActiveSheet.SetActiveCell(0, 0)
				
                .ShowCell(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, VerticalPosition.Top, HorizontalPosition.Left)
			End With
			
            ssList.ResumeLayout()
			
			' The count is shown with thousands separators, so 1234 rows display as "1,234".
			lblCnt.Text = VB6.Format(ssList.ActiveSheet.NonEmptyRowCount, "#,###")
			
			' The scroll bar is forced on only when the rows exceed the ERR_LIST_ROW_CNT minimum.
			If ssList.ActiveSheet.NonEmptyRowCount > ERR_LIST_ROW_CNT Then
				ssList.VerticalScrollBarPolicy = ScrollBarPolicy.Always
			End If
			
			DispData = True
			
			Exit Function
			
		End If
		
ErrHandle: 
		If Err.Number <> 0 Then
            kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmList.DispData", "データ表示", "ﾃﾞｰﾀ表示中失敗", Err.Number, Err.Description)
		Else
            If kj_HFVariable_v08.kj_strMsgCd <> "" Then kj_HFCommon_v08.kj_DispMsgBox()
		End If
		
	End Function
	
	''' <summary>
	''' An empty grid disables only the print controls and leaves Cancel as it is; otherwise
	''' blnPrint switches all four controls together.
	''' </summary>
	Public Sub BtnCtrl()
		
		'【ボタン制御処理】
		
		If ssList.ActiveSheet.NonEmptyRowCount = 0 Then
			cmdPrint.Enabled = False
			picPrint.Enabled = False
		Else
			If blnPrint = True Then
				cmdCancel.Enabled = False
				cmdPrint.Enabled = False
				picPrint.Enabled = False
				fraList.Enabled = False
			Else
				cmdCancel.Enabled = True
				cmdPrint.Enabled = True
				picPrint.Enabled = True
				fraList.Enabled = True
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Clears a read-only print log file if it can, writes a start entry and a second entry to the
	''' system log, then returns the result of kj_ChkLogFile for the print log. Returns False when
	''' the log cannot be deleted, the check fails or an error occurs.
	''' </summary>
	Private Function OutList(ByRef i_strChousaKnd As String) As Boolean
		
		'【一覧出力処理】
		
		Dim Seq As Integer
		
		Dim strPgID As String
		Dim strName As String
		
		Dim strFilePath As String
		Dim strOutMsg As String
		
		On Error GoTo ErrHandle
		
		OutList = False
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'■ログチェック・ログファイル存在チェック
        If kj_HFVariable_v08.gl_Com.ChkExistFileVB6(kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniLstPrintLog, strFilePath) = True Then
			
			' ChkExistFileVB6 reports through strFilePath; when the file is read-only and cannot
			' be deleted, message B0900 names the path and the routine ends with False.
			If strFilePath = "1" Then '読み取り専用の場合
				
                If kj_HFCommon_v08.kj_DeleteFile(kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniLstPrintLog) = False Then
                    kj_HFVariable_v08.kj_strMsgCd = "B0900"
                    kj_HFVariable_v08.kj_strMsgX = "ログファイルが読み取り専用になってます。" & vbCr & "読み取り専用のチェックをはずして下さい。" & vbCr & "（" & kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniLstPrintLog & "）"
                    kj_HFCommon_v08.kj_DispMsgBox()
					GoTo ExitHandle
				End If
				
			End If
			
		End If
		
        ' Message code B0050 is set once and is still in place for the second kj_SystemLog call,
        ' which only refreshes the X, Y and Z fields.
        kj_HFVariable_v08.kj_strMsgCd = "B0050"
        kj_HFVariable_v08.kj_strMsgX = strName & "出力処理"
        kj_HFVariable_v08.kj_strMsgY = strPgID & " " & strOutMsg
        kj_HFVariable_v08.kj_strMsgZ = ""
        kj_HFCommon_v08.kj_SystemLog(gl_LOG_START)
		
        kj_HFVariable_v08.kj_strMsgX = strName & "出力処理"
        kj_HFVariable_v08.kj_strMsgY = strPgID & " " & strOutMsg
        kj_HFVariable_v08.kj_strMsgZ = ""
        kj_HFCommon_v08.kj_SystemLog(Seq)
		
        ' The return value rests only on kj_ChkLogFile; both outcomes pass through ExitHandle to
        ' restore the cursor.
        If kj_HFCommon_v08.kj_ChkLogFile(kj_HFVariable_v08.kj_strIniLstPrintLog, strName & "出力") = True Then
			OutList = True
		Else
			GoTo ExitHandle
		End If
		
ExitHandle: 
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
		Exit Function
		
' The error is written to the system log file, then logged again through kj_SystemLog as B0080
' with gl_LOG_ERROR, leaving the result False.
ErrHandle: 
        kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmList.OutList", strName & "印刷", "ﾘｽﾄ印刷中にｴﾗｰ", Err.Number, Err.Description)
        kj_HFVariable_v08.kj_strMsgCd = "B0080"
        kj_HFVariable_v08.kj_strMsgX = strName & "出力処理"
        kj_HFVariable_v08.kj_strMsgY = strPgID & " " & strOutMsg
        kj_HFVariable_v08.kj_strMsgZ = ""
        kj_HFCommon_v08.kj_SystemLog(gl_LOG_ERROR)
		
		Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Function
	
	''' <summary>
	''' A click on a column header cancels the default range selection, installs a freshly built
	''' header renderer and sorts by the clicked column; the renderer is rebuilt on every header
	''' click.
	''' </summary>
	Private Sub ssList_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssList.CellClick
		Dim ColHeadRenderer As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
		Dim sp As FarPoint.Win.Spread.SheetView
		
		'クリックされた位置はカラムヘッダーかどうか調べます
		If e.ColumnHeader And Not e.RowHeader Then
			'アクティブシートを取得します
			sp = CType(sender, FarPoint.Win.Spread.FpSpread).ActiveSheet
			
			'セル範囲選択機能を無効にします
			e.Cancel = True
			
			'カラムヘッダーセル用のレンダラを作成します
			ColHeadRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
			
			'文字列の折り返しを行わない場合に設定します
            DirectCast(ColHeadRenderer, FarPoint.Win.FpButton).WordWrap = False
			
			'文字列がセルの幅に収まらない場合は縮小して表示するように設定します
			ColHeadRenderer.ShrinkToFit = True
			
			'背景色をボタンUIにあわせます
			ColHeadRenderer.ActiveBackgroundColor = System.Drawing.SystemColors.Control
			' Every selected and active color is set to the control color so the header keeps the
			' same look when it is selected.
			ColHeadRenderer.SelectedActiveBackgroundColor = System.Drawing.SystemColors.Control
			ColHeadRenderer.SelectedBackgroundColor = System.Drawing.SystemColors.Control
			ColHeadRenderer.SelectedGridLineColor = System.Drawing.SystemColors.Control
			
			'既定のカラムヘッダーセルレンダラを上で作成したものに変更します
			sp.ColumnHeader.DefaultStyle.Renderer = ColHeadRenderer
			' The header background is matched to the renderer's colors so the whole header row
			' looks uniform.
			sp.ColumnHeader.DefaultStyle.BackColor = System.Drawing.SystemColors.Control
			
			'クリックされたカラムでソートします
			sp.AutoSortColumn(e.Column)
		End If
	End Sub
End Class
