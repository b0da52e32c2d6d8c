' Lists the records of the shared kj_hoken_tbl_rec table whose code starts with the two-character
' prefix taken from frmConfig's prefecture combo, and writes the picked insurer back to frmConfig.
' Load places the form, resets the grid and calls DispData to fill it. CellClick records the
' clicked row and the table index kept in hidden column 5. cmdOk_Click then uses those two fields
' to set frmConfig's number, name, group combo and target labels.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmSelectHokensya
	Private blnIniOK As Boolean		'初期処理ok?
	Private strKen As String			'保険者検索用キー

	Private lngKeyRow As Integer	'選択中の行番号
	''' <summary>
	''' Despite its comment, this holds an index into kj_hoken_tbl_rec.dat, read from column 5 of
	''' the clicked row.
	''' </summary>
	Private lngKey As Integer		'選択中のテーブル登録件数

	'表示行数
	Private Const SSLIST_ROW_CNT As Integer = 15

	Private Sub frmSelectHokensya_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Top As Integer
		Dim Left As Integer

		blnIniOK = False	'初期処理ok?
		lngKeyRow = 0		'選択中の行番号
		lngKey = 0			'選択中のテーブル登録件数

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		'カレントフォームのサイズをメニューのサイズに合わせる
		Top = VB6.PixelsToTwipsY(frmConfig.Top)
		Left = VB6.PixelsToTwipsX(frmConfig.Left)

		' The offsets are in twips, so frmConfig's pixel position is converted to twips, shifted
		' down by 2160 and right by 2970, then converted back to pixels.
		Top = Top + 2160
		Left = Left + 2970

		Me.Top = VB6.TwipsToPixelsY(Top)
		Me.Left = VB6.TwipsToPixelsX(Left)

		'都道府県コード取得
		strKen = Trim(VB.Left(frmConfig.cmbTodoufuken.Text, 2))

		'選択種類
		With ssList
			.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None

			'件数クリア
			.ActiveSheet.RowCount = SSLIST_ROW_CNT
			.ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)

			.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
			.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = System.Drawing.Color.Black
			'画面を再描画する
			.ResumeLayout()
		End With

		If DispData(strKen) = False Then
			'初期表示-都道府県設定
			kj_strMsgX = "初期表示-都道府県設定"
			kj_strMsgZ = "RTN = " & kj_lngDllRtn
			GoTo T_KIAN
		End If

		' OK stays disabled until CellClick selects a filled row, so cmdOk_Click reads lngKeyRow
		' and lngKey only after a real selection.
		cmdOk.Enabled = False

		'マウスポインタを元に戻す
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

		'初期処理ok?
		blnIniOK = True

		ssList.ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
		ssList.ActiveSheet.ClearSelection()
		SetSpreadCellType(Me)
		Exit Sub

T_KIAN: 
		'エラーチェック
		If Err.Number <> 0 Then
			'エラートラップ
			gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSelectHokensya.InitDisp", "コンボボックス初期表示", "InitDisp", Err.Number, Err.Description)
		Else
			kj_strMsgCd = "B0080"
			'基本メッセージ表示
			kj_DispMsgBox()
		End If

	End Sub

	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim i As Integer
		Dim lngHnsyaKeyNo As Integer
		Dim varData As Object

		With frmConfig
			'保険者区分
			.cmbHokensyaKbn.SelectedIndex = -1

			'保険者情報
			varData = ssList.ActiveSheet.GetText(lngKeyRow, 0)
			.txtHokensyaNo.Text = varData

			varData = ssList.ActiveSheet.GetText(lngKeyRow, 1)
			.txtHokensyaName.Text = varData
			'郡番号
			i = kj_hoken_tbl_rec.dat(lngKey).gun_no
			.cmbGun.SelectedIndex = -1
			kj_strIniValMstGun = i
			For lngHnsyaKeyNo = 0 To .cmbGun.Items.Count - 1
				If i = VB.Left(VB6.GetItemString(.cmbGun, lngHnsyaKeyNo), 1) Then
					.cmbGun.SelectedIndex = lngHnsyaKeyNo
					Exit For
				End If
			Next
			'高齢者
			.lblHS.Text = kj_hoken_tbl_rec.dat(lngKey).hs_taisyo
			'一般
			.lblSE.Text = kj_hoken_tbl_rec.dat(lngKey).se_taisyo
			'被用者
			.lblKI.Text = kj_hoken_tbl_rec.dat(lngKey).ki_taisyo
		End With

		Me.Close()
	End Sub

	'UPGRADE_WARNING: イベント cmdCancel.Click はフォームが初期化されるときに発生するようになりました。クリックされたときの結果を確認してください。 をクリックしてください。
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub frmSelectHokensya_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Disposing on close means a closed instance cannot be shown again.
		Me.Dispose()
	End Sub

	Private Function DispData(ByRef i_strCd As String) As Boolean
		Dim k As Integer
		Dim j As Integer
		Dim strCd As String
		Dim varData As Object

		strCd = ""
		On Error GoTo DispDataERR
		'初期化
		DispData = False

		'データセット
		With ssList
			'データセット
			.SuspendLayout()
			'行数
			If kj_hoken_tbl_rec.hoken_num > SSLIST_ROW_CNT Then
				.ActiveSheet.RowCount = kj_hoken_tbl_rec.hoken_num
			Else
				.ActiveSheet.RowCount = SSLIST_ROW_CNT
			End If

			j = 0
			With kj_hoken_tbl_rec
				For k = 0 To .hoken_num - 1
					' hoken_cod is a Shift-JIS (code page 932) byte buffer. j counts matches, so
					' matching records fill rows 0, 1, 2 and on without gaps, whatever their table
					' position.
					If Trim(i_strCd) = VB.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(k).hoken_cod), 2) Then
						j = j + 1

						'保険者
						strCd = Mid(Trim(VB.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(k).hoken_cod), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(k).hoken_cod), vbNullChar) - 1)), 3)
						ssList.ActiveSheet.SetText(j - 1, 0, strCd)

						'保険者名【共同処理団体コード】
						strCd = Trim(VB.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(k).hoken_nam), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(k).hoken_nam), vbNullChar) - 1))
						ssList.ActiveSheet.SetText(j - 1, 1, strCd)

						'世帯
						ssList.ActiveSheet.SetText(j - 1, 3, "×")

						'高齢者
						If .dat(k).hs_taisyo = "2" Then
							ssList.ActiveSheet.SetText(j - 1, 2, "○")
						Else
							ssList.ActiveSheet.SetText(j - 1, 2, "×")
						End If
						'一般
						If .dat(k).se_taisyo = "2" Then
							ssList.ActiveSheet.SetText(j - 1, 3, "○")
						Else
							ssList.ActiveSheet.SetText(j - 1, 3, "×")
						End If
						'被用者
						If .dat(k).ki_taisyo = "2" Then
							ssList.ActiveSheet.SetText(j - 1, 4, "○")
						Else
							ssList.ActiveSheet.SetText(j - 1, 4, "×")
						End If
						'SEQ
						ssList.ActiveSheet.SetText(j - 1, 5, k)
					End If
				Next
			End With

			' After filtering, the grid keeps only the matched rows when there are more than 15,
			' with a permanent scrollbar. Otherwise it keeps 15 rows, padded with blanks.
			If .ActiveSheet.NonEmptyRowCount > SSLIST_ROW_CNT Then
				.ActiveSheet.RowCount = .ActiveSheet.NonEmptyRowCount

				.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
			Else
				.ActiveSheet.RowCount = SSLIST_ROW_CNT
			End If

			If Trim(frmConfig.txtHokensyaNo.Text) <> "" Then
				With .ActiveSheet
					For k = 1 To .NonEmptyRowCount
						varData = .GetText(k - 1, 0)
						If varData = Trim(frmConfig.txtHokensyaNo.Text) Then
							' The row matching frmConfig's current number is scrolled to the top.
							' Near the end, the top row is clamped so the last rows stay in view.
							' For example, with 20 filled rows and a match at k=10, 10+14 exceeds
							' 20, so row 7 becomes the top.
							If k + (SSLIST_ROW_CNT - 1) > .NonEmptyRowCount Then
								.SetActiveCell(System.Math.Max(0, .NonEmptyRowCount - (SSLIST_ROW_CNT - 2)), 0)
								ssList.ShowCell(0, 0, .ActiveRowIndex, .ActiveColumnIndex, FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
							Else
								.SetActiveCell(k - 1, 0)
								ssList.ShowCell(0, 0, .ActiveRowIndex, .ActiveColumnIndex, FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
							End If
							Exit For
						End If
					Next
				End With
			End If

			'画面を再描画する
			.ResumeLayout()
		End With

		'終了
		DispData = True
		Exit Function

DispDataERR: 
		'エラーチェック
		If Err.Number <> 0 Then
			'エラートラップ
			gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmList.DispData", "データ表示", "ﾃﾞｰﾀ表示中失敗", Err.Number, Err.Description)
		Else
			' When no runtime error is recorded, a pending message code is still shown.
			If kj_strMsgCd <> "" Then
				kj_DispMsgBox()
			End If
		End If
	End Function

	Private Sub ssList_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles ssList.CellClick
		If eventArgs.ColumnHeader = True Then
			'見出変更は行わない
			Exit Sub
		End If

		Dim varData As Object

		With ssList
			' A click on a blank padding row clears all highlighting and disables OK, because
			' column 5 there holds no table index.
			If .ActiveSheet.NonEmptyRowCount > eventArgs.Row Then
				'前選択解除
				.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
				'選択行
				.ActiveSheet.Cells(eventArgs.Row, 0, eventArgs.Row, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)

				cmdOk.Enabled = True

				lngKeyRow = eventArgs.Row	'選択中の行番号

				'SEQ番号
				varData = .ActiveSheet.GetText(eventArgs.Row, 5)
				' The text in column 5 is converted implicitly to an Integer for later indexing
				' into kj_hoken_tbl_rec.dat.
				lngKey = varData											'選択中のテーブル登録件数
			Else
				'選択行
				.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White

				cmdOk.Enabled = False
			End If
		End With
	End Sub
End Class
