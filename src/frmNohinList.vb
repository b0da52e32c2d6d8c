' Shows one or more survey data files and their records in two grids: ssFile has one row per file,
' and ssList has one row per record, tagged with its file number. On request, it merges the files
' through an external routine into a submission file. Loading runs InitDisp, which lists the base
' data file as file 1; add and delete keep both grids, lngMaxFileNo and blnErr in step. DispData
' and cmdDel recompute the warning label from blnErr, and BtnCtrl then enables or blocks creation.
' Dialog results and message texts pass through shared kj_-prefixed variables that are set before
' each kj_DispMsgBox call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Friend Class frmNohinList
	Inherits System.Windows.Forms.Form

	'================================================================================
	'   機能      : 提出用調査票ファイル作成処理メイン画面
	'
	'   備考      :
	'================================================================================
	'
	'--------------------------------------------------------------------------------
	'   変数定義
	'--------------------------------------------------------------------------------
	Private blnIniOK As Boolean     '初期処理の正常終了フラグ
	''' <summary>
	''' Error flag per file, indexed by the file number stored in ssFile column 2 and ssList column
	''' 4; index 0 is never read, because every scan starts at 1.
	''' </summary>
	Private blnErr() As Boolean     'データエラーフラグ

	''' <summary>
	''' Highest file number handed out so far; a new file gets this plus one, so numbers never
	''' collide among listed files.
	''' </summary>
	Private lngMaxFileNo As Integer             '最高FileNo
	'
	Const SSLIST_ROW_CNT = 25           '対象一覧スプレッドの行数
	'
	Private Sub frmNohinList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'********************************************************************************
		'   処理説明  ：初期処理
		'   戻り値    ：なし
		'********************************************************************************
		Dim w_Frm As Form

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor '砂時計
		'環境情報取得
		If InitDisp = False Then
			' The form is not closed here; the flag is read by the Activated handler, which closes
			' the form on its first activation.
			blnIniOK = False
		Else
			blnIniOK = True
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' セルタイプを設定
		w_Frm = Me '相手先
		' Runs even when InitDisp failed.
		Call SetSpreadCellType(w_Frm)
	End Sub

	Private Sub frmNohinList_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		'************************************************************
		'   処理説明  : Formのアクティブ時に処理を行う
		'   注意事項  : なし
		'   戻り値    : なし
		'************************************************************
		If blnIniOK = False Then
			' Failed initialisation ends the form here; the handler then removes itself, so this
			' check runs for the first activation only.
			Me.Close()
		End If
		'Activated イベントは 1 回のみに制限する
		RemoveHandler Me.Activated, AddressOf Me.frmNohinList_Activated
	End Sub

	Private Sub frmNohinList_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' Shrinks the shared record array that DispData reads search results from, dropping the
		' records loaded while this form was open.
		ReDim kj_data_result_rec(0)
		MyBase.Dispose() 'コントロールが保持しているリソースをすべて解放
	End Sub

	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		'********************************************************************************
		'   処理説明  ：ファイル削除ボタン
		'   戻り値    ：なし
		'********************************************************************************
		Dim w_i As Integer
		Dim w_FileNo As Integer
		Dim w_vntFileNo As Object
		Dim w_blnDelFlg As Boolean
		Dim w_lngTopRowNo As Integer
		Dim w_lngEndRowNo As Integer


		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor '砂時計
		'FileNoの取得
		w_vntFileNo = ssFile.ActiveSheet.GetText(ssFile.ActiveSheet.ActiveRowIndex, 2)
		' cmdDel is enabled only by ssFile_ClickEvent after a click on a filled row other than row
		' 0, so the base file in row 0 cannot be deleted this way.
		w_FileNo = CInt(w_vntFileNo)

		'基本ファイルの削除
		If w_FileNo = lngMaxFileNo Then
			' Lowering the counter only when the highest number is removed lets the next added
			' file reuse it; deleting 2 of files 1,2,3 leaves the counter at 3, and the next file
			' gets 4.
			lngMaxFileNo = lngMaxFileNo - 1
		End If

		ssFile.ActiveSheet.RemoveRows(ssFile.ActiveSheet.ActiveRowIndex, 1)

		'見栄えを調節(4行未満は3行の表示)
		If ssFile.ActiveSheet.NonEmptyRowCount < 4 Then
			' The file grid always shows at least 3 rows, even when fewer files remain.
			ssFile.ActiveSheet.RowCount = 3
		Else
			ssFile.ActiveSheet.RowCount = ssFile.ActiveSheet.NonEmptyRowCount
		End If

		'対象一覧ファイル
		With ssList
			.SuspendLayout()
			'Fileの降順に並び替える
			Dim w As FarPoint.Win.Spread.SortInfo() = New FarPoint.Win.Spread.SortInfo(0) {}
			' Sorting descending on the file-number column puts all rows of one file next to each
			' other, so one contiguous block can be removed.
			w(0) = New FarPoint.Win.Spread.SortInfo(4, False)
			.ActiveSheet.SortRange(0, 0, .ActiveSheet.NonEmptyRowCount, .ActiveSheet.ColumnCount, True, w)
			w_blnDelFlg = False
			' Finds the 1-based first matching row and the first non-matching row after it; for
			' file numbers 3,3,2,2,2,1 and file 2, top = 3 and end = 6, so three rows starting at
			' index 2 are removed.
			For w_i = 1 To ssList.ActiveSheet.NonEmptyRowCount
				'抽出
				w_vntFileNo = .ActiveSheet.GetText(w_i - 1, 4)
				If CInt(w_vntFileNo) = w_FileNo Then
					If w_blnDelFlg = False Then
						w_blnDelFlg = True
						w_lngTopRowNo = w_i
					End If
				Else
					If w_blnDelFlg = True Then
						w_lngEndRowNo = w_i
						Exit For
					End If
				End If
			Next

			'削除
			.ActiveSheet.RemoveRows(w_lngTopRowNo - 1, w_lngEndRowNo - w_lngTopRowNo)

			'見栄えを調節(最低行の設定)
			If .ActiveSheet.NonEmptyRowCount > SSLIST_ROW_CNT Then
				' The record grid keeps at least SSLIST_ROW_CNT rows and grows beyond that only to
				' fit its records.
				.ActiveSheet.RowCount = .ActiveSheet.NonEmptyRowCount
			Else
				.ActiveSheet.RowCount = SSLIST_ROW_CNT
			End If

			'各列の昇順に並び替える
			Dim w2 As FarPoint.Win.Spread.SortInfo() = New FarPoint.Win.Spread.SortInfo(5) {}
			' Restores the same six-column ascending order that DispData uses after loading.
			w2(0) = New FarPoint.Win.Spread.SortInfo(0, True)
			w2(1) = New FarPoint.Win.Spread.SortInfo(1, True)
			w2(2) = New FarPoint.Win.Spread.SortInfo(2, True)
			w2(3) = New FarPoint.Win.Spread.SortInfo(3, True)
			w2(4) = New FarPoint.Win.Spread.SortInfo(4, True)
			w2(5) = New FarPoint.Win.Spread.SortInfo(5, True)
			.ActiveSheet.SortRange(0, 0, .ActiveSheet.NonEmptyRowCount, .ActiveSheet.ColumnCount, True, w2)
			.ActiveSheet.SetActiveCell(0, 0)
			.ShowCell(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
			.ResumeLayout()
			' The count label shows remaining records, with a thousands separator.
			lblCnt.Text = VB6.Format(.ActiveSheet.NonEmptyRowCount, "#,###")
		End With

		'エラーセットの更新
		If blnErr(w_FileNo) = True Then
			' The deleted file's number no longer contributes to the warning.
			blnErr(w_FileNo) = False
		End If
		' The loop leaves the warning visible if any remaining file still has its flag set;
		' otherwise the last pass hides it.
		For w_i = 1 To UBound(blnErr)
			If blnErr(w_i) = True Then
				lblWarning.Visible = True
				Exit For
			Else
				lblWarning.Visible = False
			End If
		Next
		'ボタンの状態が変わる場合、コントロール
		Call BtnCtrl()
		'削除ボタン使用不可
		Me.cmdDel.Enabled = False
		' Focus moves to the folder button only when BtnCtrl left it enabled, that is, when no
		' warning remains.
		If Me.cmdFileSelect.Enabled = True Then
			Me.cmdFileSelect.Focus()
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub cmdInsert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInsert.Click
		'********************************************************************************
		'   処理説明  ：ファイル追加ボタン
		'   戻り値    ：なし
		'********************************************************************************
		Dim w_i As Integer
		Dim w_FileNo As Object

		'ダイアログ表示
		kj_lngFileKnd = 0
		' A file-kind value of 0 asks the dialog for an input file; the chosen path comes back in
		' kj_strFile, and an empty value means nothing was chosen.
		frmFileSelect.ShowDialog()
		frmFileSelect.Dispose()
		Call Me.Refresh()

		If kj_strFile <> "" Then
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor '砂時計

			'既に選択しているファイルでないかのチェック(大文字に統一してチェック)
			For w_i = 1 To ssFile.ActiveSheet.NonEmptyRowCount
				w_FileNo = ssFile.ActiveSheet.GetText(w_i - 1, 0)
				' Paths are compared in upper case, so the same file picked with a different
				' letter case is rejected as a duplicate.
				If UCase(kj_strFile) = UCase(w_FileNo) Then
					kj_strMsgCd = "B0900"
					kj_strMsgX = "ファイルは既に選択済みです。"
					kj_strMsgY = ""
					kj_strMsgZ = ""
					'メッセージの表示
					Call kj_DispMsgBox()
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
					' Clears the shared path so that a later dialog result is not mistaken for
					' this one.
					kj_strFile = ""
					Exit Sub
				End If
			Next

			' w_i is reused to receive the record count that DispData writes back through its
			' ByRef argument.
			w_i = 0
			'spreadに追加
			If DispData(kj_strFile, CStr(lngMaxFileNo + 1), w_i) Then '追加成功の場合
				' Makes room for one more file row, with the usual minimum of 3 rows.
				If ssFile.ActiveSheet.NonEmptyRowCount + 1 > 3 Then
					ssFile.ActiveSheet.RowCount = ssFile.ActiveSheet.NonEmptyRowCount + 1
				Else
					ssFile.ActiveSheet.RowCount = 3 '行数最低数3行
				End If
				lngMaxFileNo = lngMaxFileNo + 1
				' Column 0 is written first at the first empty row; once that row is filled,
				' NonEmptyRowCount - 1 points back to it for columns 1 and 2.
				ssFile.ActiveSheet.SetText(ssFile.ActiveSheet.NonEmptyRowCount, 0, kj_strFile)
				ssFile.ActiveSheet.SetText(ssFile.ActiveSheet.NonEmptyRowCount - 1, 1, VB6.Format(w_i, "##,###"))
				ssFile.ActiveSheet.SetText(ssFile.ActiveSheet.NonEmptyRowCount - 1, 2, lngMaxFileNo)
			End If
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
		kj_strFile = ""
	End Sub

	Private Sub cmdFileSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileSelect.Click
		'********************************************************************************
		'   処理説明  ：提出ファイル出力先指定
		'   戻り値    ：なし
		'********************************************************************************

		'ダイアログ表示
		kj_lngFileKnd = 1
		' A file-kind value of 1 asks the dialog for an output folder, returned in kj_strFile.
		frmFileSelect.ShowDialog()
		frmFileSelect.Dispose()

		If Trim(kj_strFile) <> "" Then
			' Adds a path separator only when the folder does not already end in one.
			If VB.Right(kj_strFile, 1) <> "\" Then
				'ファイル名の設定
				lblFileName.Text = kj_strFile & "\"
			Else
				lblFileName.Text = kj_strFile
			End If
			' The file name is built from system name, era and fiscal year, prefecture and insurer
			' numbers, separated by underscores, and then a survey-kind suffix.
			lblFileName.Text = lblFileName.Text & kj_strIniSysName & "_" & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & kj_strIniValHokensyaNo & "_"
            ' Survey kinds 1, 2 and 3 get HS, SE and KI suffixes; any other kind leaves the name
            ' without suffix or extension.
            Select Case kj_strCyousa_Cd
                Case "1"
                    lblFileName.Text = lblFileName.Text & "HS.txt"
                Case "2"
                    lblFileName.Text = lblFileName.Text & "SE.txt"
                Case "3"
                    lblFileName.Text = lblFileName.Text & "KI.txt"
            End Select
        Else
			' An empty label is what cmdNohin_Click checks to refuse creation without a
			' destination.
			lblFileName.Text = ""
		End If

		'ボタンの表示と使用可/不可を制御
		Call BtnCtrl()
		kj_strFile = ""
	End Sub


	Private Sub cmdNohin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNohin.Click
		'********************************************************************************
		'   処理説明  ：提出用調査票ﾌｧｲﾙ作成ボタンクリック
		'   戻り値    ：なし
		'********************************************************************************

		'保存場所の選択チェック
		If Trim(lblFileName.Text) = "" Then
			'未入力エラーメッセージ
			kj_strMsgCd = "B0120"
			' The frame caption names the missing item in the "not selected" message.
			kj_strMsgX = Trim(fraFileOut.Text)
			kj_strMsgY = "選択"
			'メッセージの表示
			Call kj_DispMsgBox()
			cmdFileSelect.Focus()
			Exit Sub
		End If

		' The confirmation shows the record count from lblCnt so the user can check it before
		' starting.
		kj_strMsgCd = "B0091"
		kj_strMsgX = Trim(cmdNohin.Text) & "を開始し"
		kj_strMsgY = "よろしいですか"
		kj_strMsgZ = "保存調査票枚数 = " & lblCnt.Text & "枚"
		'メッセージの表示
		Call kj_DispMsgBox()

		' 6 is the standard Yes result of a message box; any other answer stops here.
		If kj_intMsgRtn <> 6 Then Exit Sub '「はい」以外

		Call Me.Refresh()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor '砂時計

		'上段のスプレッドのフォーカスを先頭に移す
		Call ssFile_ClickEvent(ssFile, New FarPoint.Win.Spread.CellClickEventArgs((New FarPoint.Win.Spread.SpreadView(ssFile)), 1, 1, ssFile.GetCellRectangle(0, 0, ssFile.ActiveSheet.ActiveRowIndex, ssFile.ActiveSheet.ActiveColumnIndex).X, ssFile.GetCellRectangle(0, 0, ssList.ActiveSheet.ActiveRowIndex, ssFile.ActiveSheet.ActiveColumnIndex).Y, System.Windows.Forms.MouseButtons.Left, False, False))

		'ボタン使用不可
		Me.cmdInsert.Enabled = False '追加ボタン
		' Disabled after the simulated click above, which can enable it again when it highlights a
		' filled row.
		Me.cmdDel.Enabled = False 'ファイル削除ボタン
		Me.cmdFileSelect.Enabled = False 'ファイル選択ボタン
		Me.cmdCancel.Enabled = False '戻るボタン
		Me.cmdNohin.Enabled = False
		Me.picPrint.Enabled = False
		Me.fraList.Enabled = False
		' The whole form stays disabled while the external routine writes the file, so no grid or
		' button can change its input.
		Me.Enabled = False

		'提出用調査票ファイルの作成
		If MakeNohinFile() Then '作成正常
			'作成ファイル -> 調査票ファイルへコピー
			If kj_CopyFile(kj_strTargetNohinFile, Trim(lblFileName.Text), "提出用調査票ファイル作成") Then
				'提出用調査票ﾌｧｲﾙは、上書きコピーしても警告はしない。
				If kj_CopyFile(kj_strTargetNohinFile, kj_strIniDatDir & "\" & kj_strTargetCyosaDat, "提出用ﾌｧｲﾙ→調査票ﾌｧｲﾙ") Then
					'正常終了
					kj_strMsgCd = "B0061"
					' Reached only when MakeNohinFile succeeded and both copies worked: the
					' temporary submission file goes first to the chosen path, then over the
					' survey data file in the data directory.
					kj_strMsgX = "提出用調査票ファイル作成"
					kj_strMsgZ = "保存調査票枚数 = " & lblCnt.Text & "枚"
					'メッセージの表示
					Call kj_DispMsgBox()
					Me.Enabled = True : Me.Close() ' Mono does not close a disabled form
					Exit Sub
				End If
			ElseIf kj_strMsgCd = "" Then
				'作成失敗
				kj_strMsgCd = "B0080"
				' The first copy failed without leaving a message code, so a general failure
				' message is shown instead.
				kj_strMsgX = "提出用調査票ファイル作成"
				Call kj_DispMsgBox()
			Else
				' The first copy failed and left its own message code, which is shown as set.
				Call kj_DispMsgBox()
			End If
        End If
        ' Restores the buttons as InitDisp set them: the add button stays off for survey kind 1,
        ' and the delete button stays off until a file row is clicked.
        If kj_strCyousa_Cd = "1" Then
            cmdInsert.Enabled = False '追加ボタン
        Else
            cmdInsert.Enabled = True '追加ボタン
        End If
		cmdFileSelect.Enabled = True 'ファイル選択ボタン
		cmdCancel.Enabled = True '戻るボタン
		cmdNohin.Enabled = True
		picPrint.Enabled = True
		fraList.Enabled = True
		Me.Enabled = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		'********************************************************************************
		'   処理説明  ：戻るボタンイベント
		'   戻り値    ：なし
		'********************************************************************************

		Close()
	End Sub

	Private Sub picPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPrint.Click
		'********************************************************************************
		'   処理説明  ：印刷ボタンイベント
		'   戻り値    ：なし
		'********************************************************************************

		cmdNohin.Focus()
		' The print icon runs exactly the same creation process as the create button.
		Call cmdNohin_Click(cmdNohin, New System.EventArgs())
	End Sub

	Private Sub ssFile_ClickEvent(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssFile.CellClick
		'********************************************************************************
		'   処理説明  ：ファイルスプレッドクリックイベント
		'   戻り値    ：なし
		'********************************************************************************
		Dim spd As FarPoint.Win.Spread.FpSpread

		' Only rows 1 and above that hold data can be selected, so row 0 (the base file) and empty
		' rows clear the highlight and disable deletion.
		spd = ssFile '相手先

		'ファイルのクリック
		If e.Row > 0 And spd.ActiveSheet.NonEmptyRowCount - 1 >= e.Row Then
			With spd.ActiveSheet.Cells(0, 0, spd.ActiveSheet.RowCount - 1, spd.ActiveSheet.ColumnCount - 1)
				.BackColor = System.Drawing.Color.White
			End With
			With spd.ActiveSheet.Cells(e.Row, 0, e.Row, spd.ActiveSheet.ColumnCount - 1)
				.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
			End With
			' Deletion becomes possible only after a filled file row has been highlighted.
			cmdDel.Enabled = True
		Else
			'該当データ無し
			With spd.ActiveSheet.Cells(0, 0, spd.ActiveSheet.RowCount - 1, spd.ActiveSheet.ColumnCount - 1)
				.BackColor = System.Drawing.Color.White
			End With
			cmdDel.Enabled = False
		End If

		spd = Nothing
	End Sub

	Private Sub ssList_BeforeUserSort(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles ssList.AutoSortingColumn
		'********************************************************************************
		'   処理説明  ：ソートが行われる直前に発生するイベントで、ソートを中止する場合は
		'               eventArgsのCancelプロパティをTrueに設定します。
		'   戻り値    ：なし
		'********************************************************************************
		Dim w_strLabel As Object

		'ヘッダー0行で始まる
		If e.Column > -1 Then
			' A blank header label cancels the automatic sort; for survey kind 1, InitDisp sets
			' column 1's label to a space, so that column cannot be sorted.
			w_strLabel = ssList.ActiveSheet.ColumnHeader.Columns(e.Column).Label
			If Trim(CStr(w_strLabel)) = "" Then
				e.Cancel = True
			Else
				' Scrolls back to the first row before the sort runs.
				ssList.SetViewportTopRow(0, 0)
			End If
		End If
	End Sub

	Private Sub ssList_TextTipFetch(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssList.TextTipFetch
		'********************************************************************************
		'   処理説明  ：チップ文字表示
		'   　　　　    チップ文字を表示させるには、プロパティペインまたはコードより表
		'               示のタイミング(TextTipPolicy)を設定します。(Ex. FpSpread1.TextTip
		'               Policy = TextTipPolicy.Fixed)
		'   戻り値    ：なし
		'********************************************************************************
		Dim w_vntLabel As Object

		'ColumnHeader 範囲内
		If e.Row = 0 And e.Column > -1 And e.ColumnHeader = True And e.RowHeader = False Then
			'ColumnHeader（１行目）のtextを取得
			w_vntLabel = ssList.ActiveSheet.ColumnHeader.Cells(0, e.Column).Text
			'tipテキスト設定
			If Trim(CStr(w_vntLabel)) <> "" Then
				' Header cells with a label explain that clicking sorts by that column.
				e.TipText = w_vntLabel & "にてソート"
				'チップテキスト表示
				e.ShowTip = True
			Else
				e.TipText = ""   '消す
				e.ShowTip = False   'ColumnHeader以外は非表示
			End If
		Else
			' Any cell outside the column header shows a fixed description of the list.
			e.TipText = "上記の調査票ﾌｧｲﾙの登録内容です"
			e.ShowTip = True   'ColumnHeader以外表示
		End If
		e.WrapText = True   '複数行表示
	End Sub

	Private Function InitDisp() As Boolean
		'********************************************************************************
		'   処理説明  ：初期処理(ステータスデータの状態によってメニューの各種使用可/
		'                       不可を設定、取込ファイル選択ボタンを使用可にする)
		'   戻り値    ：True  = 正常
		'               False = 失敗
		'********************************************************************************
		Dim w_lngRtn As Integer

		'エラー処理開始
		On Error GoTo InitDisp_Error

		' Stays False when DispData reports failure; execution then falls through to the error
		' label without a runtime error, so nothing is logged.
		InitDisp = False

		'画面タイトル設定
		Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"
		'項目名
		lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName)

		'一覧名称変更
		lblListName.Text = kj_strTargetListName


		With ssList
            ' Survey kinds 2 and 3 show the extraction number in column 1 as read-only,
            ' right-aligned text.
            If kj_strCyousa_Cd = "2" Or kj_strCyousa_Cd = "3" Then
                .ActiveSheet.ColumnHeader.Columns(1).Label = "抽出番号"
                Dim CellType1 As New FarPoint.Win.Spread.CellType.TextCellType
                CellType1.Static = True '編集不能に設定
                '列のセルタイプをテキストタイプに変更
                .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).CellType = CellType1
                '列指定のセルを右寄せ
                .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            ElseIf kj_strCyousa_Cd = "1" Then '基本ファイル
                ' Survey kind 1 has no extraction number and allows only the base file, so the add
                ' button is turned off.
                .ActiveSheet.ColumnHeader.Columns(1).Label = " "
                cmdInsert.Enabled = False '追加ボタン
            End If
        End With

        'クリア
		ssFile.ActiveSheet.ClearRange(0, 0, ssFile.ActiveSheet.RowCount, ssFile.ActiveSheet.ColumnCount, True)
		' Both grids are cleared of data and formatting before the base file is loaded.
		ssList.ActiveSheet.ClearRange(0, 0, ssList.ActiveSheet.RowCount, ssList.ActiveSheet.ColumnCount, True)
		lblCnt.Text = ""
		cmdDel.Enabled = False '削除ボタン
		'Fileの最高番号を初期化
		lngMaxFileNo = 1
		'ワーニング非表示
		lblWarning.Visible = False
		'手入力されたファイルの表示
		ssFile.ActiveSheet.SetText(0, 0, kj_strIniDatDir & "\" & kj_strTargetCyosaDat)
		' The base data file is always listed in row 0 of the file grid as file number 1, matching
		' lngMaxFileNo.
		If DispData(kj_strIniDatDir & "\" & kj_strTargetCyosaDat, "1", w_lngRtn) = False Then
			'登録対象無し
		Else
			' Record count and file number are filled in only after a successful load.
			ssFile.ActiveSheet.SetText(0, 1, VB6.Format(w_lngRtn, "#,###"))
			ssFile.ActiveSheet.SetText(0, 2, lngMaxFileNo)

			' The only path that returns True.
			InitDisp = True
			Exit Function
		End If

' Reached both by runtime errors and by a failed DispData; only runtime errors are logged here.
InitDisp_Error:
		'エラーが発生した場合の処理
		If Err.Number <> 0 Then
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmNohinList.InitDisp", "初期表示_調査票登録一覧画面", "初期表示時失敗", Err.Number, Err.Description)
		End If
	End Function


	''' <summary>
	''' Loads the records of one file through the search routine, appends them to ssList tagged with
	''' i_strFileNo, and sets that file's blnErr entry. The whole warning and button state is then
	''' recomputed. It returns the record count in o_lngCnt, which is 0 on failure. Message
	''' variables are reset first, so a message shown on failure is always one this call set.
	''' </summary>
	Function DispData(ByRef i_strFile As String, ByRef i_strFileNo As String, ByRef o_lngCnt As Integer) As Boolean
		'********************************************************************************
		'   処理説明  ：引数の条件に合わせたデータの一覧をSpreadに表示
		'               (他のFormでも使用)
		'   戻り値    ：True  = 表示正常
		'               False = 表示失敗
		'********************************************************************************
		Dim w_strTmp As String            'テンポラリ変数
		Dim w_lngRowCnt As Integer    '行カウンタ
		Dim w_lngInsertRecCnt As Integer  '追加行カウンタ
		Dim w_strCodeVal As String = ""       'コードの区分値
		Dim w_strCodeNm As String = ""        'コードの名称

		Dim w_hokensya_cd As String = ""
		Dim w_cyosya_kbn As String = ""

		Dim w_strCd As String = ""

		'エラー処理開始
		On Error GoTo DispData_Error

		DispData = False
		kj_strMsgCd = ""
		kj_strMsgX = ""
		kj_strMsgY = ""
		kj_strMsgZ = ""

		o_lngCnt = 0
		lblCnt.Text = ""
		' Hiding the warning first means that its visibility after the record loop reflects only
		' this file's rows.
		lblWarning.Visible = False
		Dim w_blnErrNumberFlg As Boolean
		Dim w_blnCmpFlg As Boolean
		w_blnErrNumberFlg = False
		w_blnCmpFlg = False
		' User kind "1" searches with the insurer number from the settings; other users search
		' with the key insurer number.
		If kj_strIniValUserKbn = "1" Then
			w_hokensya_cd = kj_strIniValHokensyaNo
		Else
			w_hokensya_cd = kj_strKeyHokensyaNo
		End If

		'ユーザの都道府県は他県と一致するか
		'一覧に一致しない場合は警告を表示
		lblWarning.Text = "※青文字 = 都道府県又は保険者が基本情報と一致していません"
		' Blue mismatch text is the default; survey kinds 2 and 3 also mention the group
		' classification.
		lblWarning.ForeColor = Color.Blue
        Select Case kj_strCyousa_Cd
            Case "1" 'HS
                w_cyosya_kbn = "1"
            Case "2" 'SE
                w_cyosya_kbn = "2"
                lblWarning.Text = "※青文字 = 都道府県又は保険者又は群別が基本情報と一致していません"
            Case "3" 'KI
                w_cyosya_kbn = "3"
                lblWarning.Text = "※青文字 = 都道府県又は保険者又は群別が基本情報と一致していません"
        End Select
        ' On success, the search leaves the record count in kj_search_key_tbl_rec and the records
        ' in kj_data_result_rec, which the loop below reads.
        If kj_KJLH_CyosaDatSearch(True, w_hokensya_cd, w_cyosya_kbn, " ", i_strFile, kj_lngDllRtn) = False Then  '一覧参照
			' Return codes 0 and -1 mean no data, -3 means the file is probably not of this list's
			' type, and -7 means it holds another fiscal year; any other code is reported as a
			' search failure.
			If kj_lngDllRtn = 0 Or kj_lngDllRtn = -1 Then
				'該当データなし
				kj_strMsgCd = "B0030"
				kj_strMsgX = "調査票"
				kj_strMsgY = ""
				kj_strMsgZ = ""
            ElseIf kj_lngDllRtn = -3 Then
                kj_strMsgCd = "B0140"
                kj_strMsgX = "追加しようとしたファイル"
                kj_strMsgY = kj_strTargetListName & "ファイルでない可能性があります"
                kj_strMsgZ = "確認"
            ElseIf kj_lngDllRtn = -7 Then
                kj_strMsgCd = "B0140"
                kj_strMsgX = "追加しようとしたファイルに" & kj_strIniValNengoKanji & kj_strIniValNendoW & "年度以外の" & kj_strTargetListName
                kj_strMsgY = "含まれています"
                kj_strMsgZ = "確認"
            Else
                'SELECT失敗
                kj_strMsgCd = "B0080"
                kj_strMsgX = "調査票データ取込み処理"
                kj_strMsgY = "kjLH_CyosaDataSearch"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
            End If
            ' Even on failure, the count and warning are refreshed from what the grid already
            ' holds.
            lblCnt.Text = VB6.Format(ssList.ActiveSheet.NonEmptyRowCount, "#,###")
            ' blnErr is still unallocated if no load has yet succeeded.
            If Not blnErr Is Nothing Then
                For w_lngRowCnt = 1 To UBound(blnErr)
                    If blnErr(w_lngRowCnt) = True Then
                        lblWarning.Visible = True
                        Exit For
                    End If
                Next
            End If
            ' Jumps to the error label with no runtime error pending, so the label shows the
            ' prepared message instead of logging.
            GoTo DispData_Error
        End If

        '格納件数
        o_lngCnt = kj_search_key_tbl_rec.record_rec

        ' Layout is suspended while the rows are appended and sorted.
        With ssList
            .SuspendLayout()

            ' Example: 20 rows already shown plus 10 new records gives 30 rows; 5 plus 10 stays at
            ' SSLIST_ROW_CNT.
            If ssList.ActiveSheet.NonEmptyRowCount + kj_search_key_tbl_rec.record_rec > SSLIST_ROW_CNT Then
                ssList.ActiveSheet.RowCount = ssList.ActiveSheet.NonEmptyRowCount + kj_search_key_tbl_rec.record_rec

            Else
                ssList.ActiveSheet.RowCount = SSLIST_ROW_CNT

            End If

            ' Each record is appended at the first empty row; w_lngInsertRecCnt is 1-based, hence
            ' the -1 on every write.
            For w_lngRowCnt = 0 To kj_search_key_tbl_rec.record_rec - 1
                With kj_data_result_rec(w_lngRowCnt)
                    '挿入行の設定
                    w_lngInsertRecCnt = ssList.ActiveSheet.NonEmptyRowCount + 1
                    'ナンバリング番号
                    w_strCodeVal = Trim(VB.Left(.rec_no, InStr(.rec_no, Chr(0)) - 1))
                    ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 0, w_strCodeVal)
                    '抽出番号
                    Select Case kj_strCyousa_Cd
                        Case "2" 'SE
                            ' Survey kind 2 extraction numbers are normalised to 6 characters by
                            ' kj_GetNoKanma, and kind 3 numbers to 5.
                            w_strTmp = Trim(VB.Left(.cyu_no, InStr(.cyu_no, Chr(0)) - 1))
                            'カンマを取り除く
                            w_strCodeVal = kj_GetNoKanma(w_strTmp, 6)
                            ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 1, w_strCodeVal)
                            'エラーチェック
                            If Trim(w_strCodeVal) = "" Or Trim(w_strCodeVal) = "000000" Then
                                w_blnErrNumberFlg = True
                            ElseIf IsNumeric(Trim(w_strCodeVal)) = False Then
                                w_blnErrNumberFlg = True
                            End If
                        Case "3" 'KI
                            w_strTmp = Trim(VB.Left(.cyu_no, InStr(.cyu_no, Chr(0)) - 1))
                            'カンマを取り除く
                            w_strCodeVal = kj_GetNoKanma(w_strTmp, 5)
                            ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 1, w_strCodeVal)
                            'エラーチェック
                            If Trim(w_strCodeVal) = "" Or Trim(w_strCodeVal) = "00000" Then
                                w_blnErrNumberFlg = True
                            ElseIf IsNumeric(Trim(w_strCodeVal)) = False Then
                                w_blnErrNumberFlg = True
                            End If
                        Case "1" 'HS
                    End Select

                    'エラー区分
                    w_strCodeVal = Trim(VB.Left(.err_kbn, InStr(.err_kbn, Chr(0)) - 1))
                    ' Shows the error-class name from the code table; if the lookup fails, the raw
                    ' code is shown instead.
                    If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", w_strCodeVal, 1, _
                        w_strCodeNm, w_strCd, kj_lngDllRtn) = False Then
                        ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 2, w_strCodeVal)
                    Else
                        ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 2, w_strCodeNm)
                    End If
                    ' Error class 1 is shown in red and class 2 in a second warning colour; all
                    ' other classes are black.
                    If w_strCodeVal = "1" Then
                        ssList.ActiveSheet.Cells(w_lngInsertRecCnt - 1, 2).ForeColor = Color.Red
                    ElseIf w_strCodeVal = "2" Then
                        ssList.ActiveSheet.Cells(w_lngInsertRecCnt - 1, 2).ForeColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
                    Else
                        ssList.ActiveSheet.Cells(w_lngInsertRecCnt - 1, 2).ForeColor = Color.Black
                    End If
                    '更新日時
                    w_strCodeVal = Trim(VB.Left(.date_time, InStr(.date_time, Chr(0)) - 1))
                    ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 3, w_strCodeVal)
                    'Fileno
                    w_strCodeVal = i_strFileNo
                    ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 4, w_strCodeVal)
                    'Seq
                    ssList.ActiveSheet.SetText(w_lngInsertRecCnt - 1, 5, CStr(w_lngRowCnt))
                    ' A settings mismatch colours the whole row blue and takes precedence over an
                    ' invalid extraction number on the same row, whose flag is then discarded.
                    If .cmp_flg = 1 Then
                        '都道村が一致していない
                        ssList.ActiveSheet.Cells(w_lngInsertRecCnt - 1, 0, w_lngInsertRecCnt - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = Color.Blue
                        '警告表示
                        lblWarning.Visible = True
                        w_blnCmpFlg = True   '取り込み時に表示した警告を出さないため
                        w_blnErrNumberFlg = False
                    Else
                        ' The number-error flag is cleared after each row, so it marks only the
                        ' row that raised it.
                        If w_blnErrNumberFlg = True Then
                            ssList.ActiveSheet.Cells(w_lngInsertRecCnt - 1, 0, w_lngInsertRecCnt - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = Color.Magenta
                            lblWarning.Visible = True
                            w_blnErrNumberFlg = False
                        End If
                    End If
                End With
            Next

            '都道村又は保険者を確認する警告が表示されてない場合、抽出番号を確認する警告を表示
            If w_blnCmpFlg = False And lblWarning.Visible = True Then
                ' The text switches to the extraction-number warning only when this file had no
                ' mismatch rows.
                lblWarning.ForeColor = Color.Magenta
                lblWarning.Text = "※必須項目 = 抽出番号の不正です"
            End If

            'エラーセットの作成
            ReDim Preserve blnErr(i_strFileNo)
            ' In the calls made here the file number is the highest in use, so resizing to it
            ' keeps every existing flag.
            If lblWarning.Visible = True Then
                blnErr(i_strFileNo) = True
            Else
                blnErr(i_strFileNo) = False
            End If

            '複数項目で、ソートを実行
            .ActiveSheet.SortRange(0, 0, .ActiveSheet.NonEmptyRowCount, .ActiveSheet.ColumnCount, True, New FarPoint.Win.Spread.SortInfo() {New FarPoint.Win.Spread.SortInfo(0, True), New FarPoint.Win.Spread.SortInfo(1, True), New FarPoint.Win.Spread.SortInfo(2, True), New FarPoint.Win.Spread.SortInfo(3, True), New FarPoint.Win.Spread.SortInfo(4, True), New FarPoint.Win.Spread.SortInfo(5, True)})

            ' After the sort, the selection and view return to the top-left cell.
            .ActiveSheet.SetActiveCell(0, 0)
            .ShowCell(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

            .ResumeLayout()

            lblCnt.Text = VB6.Format(ssList.ActiveSheet.NonEmptyRowCount, "#,###")
            'エラーセットの確認
            For w_lngRowCnt = 1 To UBound(blnErr)
                If blnErr(w_lngRowCnt) = True Then
                    lblWarning.Visible = True
                    Exit For
                Else
                    lblWarning.Visible = False
                End If
            Next
            'ボタンの状態が変わる場合、コントロール
            Call BtnCtrl()
        End With

        ' The only path that returns True.
        DispData = True
        Exit Function

' Runtime errors are logged; otherwise any prepared message is shown. Either way, the caller gets
' a count of 0.
DispData_Error:
        'エラーが発生した場合の処理
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmNohinList.DispData", "データ表示", "DispData", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                Call kj_DispMsgBox()
            End If
        End If
        o_lngCnt = 0
    End Function

    ''' <summary>
    ''' Asks before overwriting an existing output file and refuses a read-only one. It then feeds
    ''' each file in the grid, in row order, to the external routine with a first/middle/last
    ''' marker, and records the result as the submission date in the settings file. Any failure
    ''' resets that date to a dash.
    ''' </summary>
    Private Function MakeNohinFile() As Boolean
        '********************************************************************************
        '   処理説明  ：提出用ファイルを作成する
        '               1.提出用ファイルの存在チェック(KJLH_NohinFilMakeの中でもチェック
        '                   されるが、関数をコールする前にチェックする。)
        '               2.提出用調査票ﾌｧｲﾙ作成関数コール
        '   戻り値    ：True  = 作成正常
        '               False = 作成失敗
        '********************************************************************************
        Dim w_intFirstSct As Integer       '初回(1)/追加書込(2)/最終(3)/初回かつ最終(0)区分
        Dim w_blnChk As String = ""        'ファイルの存在チェック結果
        Dim w_strFileName As String = ""   '入力ファイル名
        Dim w_intLoopCnt As Integer        'ループカウンタ

        'エラー処理開始
        On Error GoTo MakeNohinFile_Error

        ' Every early exit before the end returns False.
        MakeNohinFile = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor '砂時計

        '提出用ファイルの存在チェック(KJLH_NohinFilMakeの中でもチェックされるが、関数をコールする前にチェックする。)
        If gl_Com.ChkExistFileVB6(Trim(lblFileName.Text), w_blnChk) Then '正常
            ' A flag of "1" from the existence check means that the output file already exists.
            If w_blnChk = "1" Then             '「1：存在」の場合
                'メッセージの表示
                kj_strMsgCd = "B0091"
                kj_strMsgX = "存在している提出用調査票ファイルに上書きし"
                kj_strMsgY = "よろしいですか"
                kj_strMsgZ = Trim((lblFileName.Text))
                Call kj_DispMsgBox()

                ' 7 is the standard No result; declining the overwrite returns False without any
                ' message.
                If kj_intMsgRtn = 7 Then '「いいえ」
                    cmdCancel.Enabled = True '戻るボタン
                    cmdNohin.Enabled = True
                    picPrint.Enabled = True
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Function
                End If

                '書き込み属性のチェック
                If (GetAttr((Trim(lblFileName.Text))) And vbReadOnly) = vbReadOnly Then
                    ' An existing read-only output file is refused before the external routine
                    ' runs.
                    kj_strMsgCd = "B0140"
                    kj_strMsgX = "存在している提出用調査票ファイル"
                    kj_strMsgY = "読み取り専用になっています"
                    kj_strMsgZ = "ファイルの属性を変更するか、削除"
                    Call kj_DispMsgBox()

                    cmdCancel.Enabled = True '戻るボタン
                    cmdNohin.Enabled = True
                    picPrint.Enabled = True
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Function
                End If
            End If
        End If

        ' Files are processed in grid order, with the base file first.
        For w_intLoopCnt = 0 To ssFile.ActiveSheet.NonEmptyRowCount - 1

            '入力ファイルのフルパス名取得
            w_strFileName = ssFile.ActiveSheet.GetText(w_intLoopCnt, 0)

            'ファイルの存在チェック
            If gl_Com.ChkExistFileVB6(w_strFileName, w_blnChk) Then                 'ファイルが存在するか?
                '　 　　'「0：存在しない」の場合
                If w_blnChk = "0" Then
                    ' The error is logged first; the message variables are then set again for the
                    ' box shown at the error label.
                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "調査票ファイル"
                    kj_strMsgY = ""
                    kj_strMsgZ = w_strFileName
                    Call kj_SystemLog(gl_LOG_ERROR)

                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "調査票ファイル"
                    kj_strMsgZ = w_strFileName
                    GoTo MakeNohinFile_Error                                         'ファイルの存在チェック時に１つでも「0：存在しない」あれば、中止
                End If
            Else
                kj_strMsgCd = "B0030"
                kj_strMsgX = "調査票ファイル"
                kj_strMsgY = ""
                kj_strMsgZ = w_strFileName
                Call kj_SystemLog(gl_LOG_ERROR)
                kj_strMsgCd = "B0030"
                kj_strMsgX = "調査票ファイル"
                kj_strMsgZ = w_strFileName
                GoTo MakeNohinFile_Error                                             '存在チェックに失敗した場合、処理終了
            End If

            '初期区分
            If w_intLoopCnt = 0 Then
                ' With three files, the markers are 1, 2 and 3; with a single file, the marker is
                ' 0.
                If w_intLoopCnt = ssFile.ActiveSheet.NonEmptyRowCount - 1 Then
                    w_intFirstSct = 0  '初回かつ最終
                Else
                    w_intFirstSct = 1  '初回
                End If
            Else
                If w_intLoopCnt = ssFile.ActiveSheet.NonEmptyRowCount - 1 Then
                    w_intFirstSct = 3  '最終
                Else
                    w_intFirstSct = 2  '追加
                End If
            End If

            'kenshin時にossdlock()によりosslogfile出力
            'osslogfile出力has not been checked out. となるため、確保を追加
            kj_strMsgCd = "B0050"
            ' The start of each call is written to the system log with the survey kind and file
            ' path.
            kj_strMsgX = "提出用調査票ファイル作成"
            kj_strMsgY = "KJLH_NohinFilMake"
            kj_strMsgZ = "KBN = " & kj_strCyousa_Cd & " FILE = " & w_strFileName
            Call kj_SystemLog(gl_LOG_START)

            '提出用ファイルの作成
            If kj_KJLH_NohinFilMake(CInt(kj_strCyousa_Cd), w_intFirstSct, w_strFileName, kj_lngDllRtn) Then '戻り(True:正常 False:失敗)
                ' Each successful call is logged with its return code.
                kj_strMsgCd = "B0060"
                kj_strMsgX = "提出用調査票ファイル作成"
                kj_strMsgY = "KJLH_NohinFilMake"
                kj_strMsgZ = "RTN = " & kj_lngDllRtn
                Call kj_SystemLog(gl_LOG_NORMAL)
            Else
                ' -3 means that a file holds a prefecture or insurer differing from the settings,
                ' and -1 means that no input files were found. A False result with code 0 is
                ' neither logged nor treated as failure, and the loop continues.
                If kj_lngDllRtn = -3 Then
                    kj_strMsgCd = "B0080"
                    kj_strMsgX = "基本設定と異なる都道府県･保険者が含まれる為、"
                    kj_strMsgX = kj_strMsgX & vbCr & "提出用調査票ﾌｧｲﾙの作成"
                    kj_strMsgY = "KJLH_NohinFilMake"
                    kj_strMsgZ = "RTN = " & kj_lngDllRtn
                    GoTo MakeNohinFile_Error
                ElseIf kj_lngDllRtn = -1 Then                                        '戻り値が-1の場合、すべての調査票ファイルが存在しないので処理終了
                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "調査票ファイル"
                    kj_strMsgY = ""
                    kj_strMsgZ = w_strFileName
                    Call kj_SystemLog(gl_LOG_ERROR)
                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "調査票ファイル"
                    kj_strMsgZ = w_strFileName
                    GoTo MakeNohinFile_Error
                ElseIf kj_lngDllRtn <> 0 Then
                    ' Any other non-zero code stops creation with a general error.
                    kj_strMsgCd = "B0010"
                    kj_strMsgX = "提出用調査票ファイル作成"
                    kj_strMsgY = "KJLH_NohinFilMake"
                    kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                    GoTo MakeNohinFile_Error
                End If
            End If
        Next

        '提出日は処理日（処理日付の編集）
        kj_strTargetNohinDate = VB6.Format(Today, "yyyy/mm/dd")
        '「INIファイル」構造体に情報を設定する(該当区分のみ)
        Select Case kj_strCyousa_Cd
            ' Only the survey kind being processed gets its submission date updated, both in
            ' memory and in the settings file.
            Case "1"   'HS
                kj_strIniValNohinDatHS = kj_strTargetNohinDate
                Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_strIniValNohinDatHS)
            Case "2"   'SE
                kj_strIniValNohinDatSE = kj_strTargetNohinDate
                Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE)
            Case "3"   'KI
                kj_strIniValNohinDatKI = kj_strTargetNohinDate
                Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI)
        End Select

        'カーソルをもとに戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Reached only after all files were processed.
        MakeNohinFile = True
        Exit Function

' Runtime errors are logged; prepared messages are shown. Both cases then replace the submission
' date.
MakeNohinFile_Error:

        'エラーが発生した場合の処理
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmNohinList.MakeNohinFile", "提出用調査票ファイル作成", "提出用調査票ファイル作成", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                'メッセージの表示
                Call kj_DispMsgBox()
            End If
        End If

        ' A dash replaces the submission date after any failure, so a failed run clears the date
        ' from the previous success.
        kj_strTargetNohinDate = "―"

        '「INIファイル」構造体に情報を設定する(該当区分のみ)
        Select Case kj_strCyousa_Cd
            Case "1"   'HS
                kj_strIniValNohinDatHS = kj_strTargetNohinDate
                Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_strIniValNohinDatHS)
            Case "2"   'SE
                kj_strIniValNohinDatSE = kj_strTargetNohinDate
                Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE)
            Case "3"   'KI
                kj_strIniValNohinDatKI = kj_strTargetNohinDate
                Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI)
        End Select
        'カーソルをもとに戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Creation is allowed only while no loaded file has a warning. While one does, the output path
    ''' is cleared, so the user must pick a folder again after removing the offending file.
    ''' </summary>
    Private Sub BtnCtrl()
        '********************************************************************************
        '   処理説明  ：ボタンの使用可不可を制御
        '   戻り値    ：なし
        '********************************************************************************
        'エラーがなければ
        If lblWarning.Visible = False Then
            cmdNohin.Enabled = True '作成ボタン
            picPrint.Enabled = True
            cmdFileSelect.Enabled = True '保存場所ボタン
        Else
            cmdNohin.Enabled = False '作成ボタン
            picPrint.Enabled = False
            ' Clearing the path also makes cmdNohin_Click refuse to run if it is reached another
            ' way.
            lblFileName.Text = ""
            cmdFileSelect.Enabled = False '保存場所ボタン
        End If
    End Sub

    ''' <summary>
    ''' Clicks on column header cells replace the grid's own handling with an explicit sort on that
    ''' column.
    ''' </summary>
    Private Sub ssList_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssList.CellClick
        If Not e.RowHeader And e.ColumnHeader Then
            With CType(sender, FarPoint.Win.Spread.FpSpread).ActiveSheet
                '自前のソートは行わない
                e.Cancel = True

                '標準のソート動作と同じにする
                Dim renderer As New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
                renderer.WordWrap = False
                renderer.ShrinkToFit = True
                renderer.ActiveBackgroundColor = System.Drawing.SystemColors.Control
                renderer.SelectedActiveBackgroundColor = System.Drawing.SystemColors.Control
                renderer.SelectedBackgroundColor = System.Drawing.SystemColors.Control
                renderer.SelectedGridLineColor = System.Drawing.SystemColors.Control
                ' The header renderer uses the control colour for every selection state, so
                ' clicked headers are not shown highlighted.
                .ColumnHeader.DefaultStyle.Renderer = renderer
                .ColumnHeader.DefaultStyle.BackColor = System.Drawing.SystemColors.Control

                'Sortする
                .AutoSortColumn(e.Column)
            End With
        End If
    End Sub
End Class
