' Lets the user browse a drive, folder and file list for survey data files, collect their full
' paths in lstFile, and then check and copy each one into the input data folder. Drive and folder
' changes flow down to filSelect, whose pattern is built from shared settings in kj_HFVariable_v08
' and narrowed by cmbFileKnd. Clicking a file, or pressing Add, appends paths to lstFile and skips
' file names already listed. cmdFileRead walks lstFile, validates and copies each file, pads short
' household and member records, and writes rejected files to an error log. Messages are passed
' through kj_strMsgCd and kj_strMsgX/Y/Z to kj_DispMsgBox, and the answer is read back from
' kj_intMsgRtn; BtnCtrl runs after every change so the buttons match the two lists.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmFileRead
	Inherits System.Windows.Forms.Form
	'********************************************************************************
	'　処理概要　：　ファイル読込
	'********************************************************************************

	Public Sub frmFileRead_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim b_strFILTER As String = ""
		
		' These two handlers have no Handles clause, so they are attached here; without this,
		' clicks in lstFile and dirSelect would not update the buttons or the file list.
		AddHandler Me.lstFile.SelectedIndexChanged, AddressOf Me.lstFile_SelectedIndexChanged
		AddHandler Me.dirSelect.SelectedIndexChanged, AddressOf Me.dirSelect_SelectedIndexChanged

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Me.Text = kj_HFVariable_v08.kj_strIniPgName & " (Ver." & kj_HFVariable_v08.kj_strIniVerExeMenu & ")"

		lblItem.Text = VB.Trim(kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName)

		'* ドライブ設定
		dirSelect.Path = VB.Trim(VB.Left(drvSelect.Items.Item(drvSelect.SelectedIndex), 2)) & "\"
		'* タイトル設定
		Me.lblTitle.Text = "保険者提出ファイル読込"

		'* 読込ファイル一覧作成
		filSelect.Path = dirSelect.Path

		'*	調査票種類選択；
		b_strFILTER = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & "*_"
		' Items are inserted only once, and their indexes 0 to 3 must match the Select Case in
		' cmbFileKnd_SelectedIndexChanged (all, HS, SE, KI).
		If cmbFileKnd.Items.Count = 0 Then
			cmbFileKnd.Items.Insert(0, "全調査票 (" & b_strFILTER & "*.txt)")
			cmbFileKnd.Items.Insert(1, "保険者票 (" & b_strFILTER & "HS.txt)")
			cmbFileKnd.Items.Insert(2, "世帯票    (" & b_strFILTER & "SE.txt)")
			cmbFileKnd.Items.Insert(3, "組合員票 (" & b_strFILTER & "KI.txt)")
		End If
		' Selecting index 0 can raise cmbFileKnd_SelectedIndexChanged; the pattern is also set
		' directly below, so filSelect starts on the all-files filter either way.
		cmbFileKnd.SelectedIndex = 0

		'* 拡張子フィルター設定
		filSelect.Pattern = b_strFILTER & "*.txt"

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub frmFileRead_FormClosing(ByVal eventSender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The form is disposed on closing, so it cannot be shown again after Close.
		Dispose()
	End Sub

	'********************************************************************************
	'*	処理概要　：　戻るボタン
	'********************************************************************************
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	'********************************************************************************
	'*	処理概要　：　全部削除ボタン
	'********************************************************************************
	Private Sub cmdAllDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllDel.Click
		'* 中身を全部削除する
		Me.lstFile.Items.Clear()
		'* 件数表示
		lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")
		
		'* メニューボタン制御
		BtnCtrl(True)
	End Sub

	'********************************************************************************
	'*	処理概要　：　1行削除ボタン
	'********************************************************************************
	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		Dim i As Integer
		
		' The loop bound is fixed when the loop starts, so removals are handled by stepping i back
		' and by the explicit exit below.
		For i = 0 To lstFile.Items.Count - 1
			If lstFile.GetSelected(i) = True Then
				lstFile.Items.RemoveAt(i)
				
				' RemoveAt shifts the next item into index i; stepping back rechecks that index.
				' Example: A, B, C with B selected: i=1 removes B, i becomes 0, then i=1 checks C
				' and exits because 1 equals the new last index.
				i = i - 1
			End If
			If i = lstFile.Items.Count - 1 Then Exit For
		Next 
		
		'* 件数表示
		lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")
		
		'* メニューボタン制御
		BtnCtrl(True)
	End Sub

	'********************************************************************************
	'*	処理概要　：　ファイル読込ボタンクリック時処理
	'********************************************************************************
	Private Sub cmdFileRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileRead.Click
		
		Dim a_intFC, a_intFL As Integer
		Dim a_strdatfile, a_strdatsrc As String
		
		Dim a_intCNT, a_intErrCNT As Integer
		Dim a_strErr_File() As String
		Dim a_strErr_Detail() As String

		'* 初期値設定
		a_strdatfile = ""
		a_strdatsrc = ""

		'* メッセージ設定
		kj_HFVariable_v08.kj_strMsgCd = "B0091"
		kj_HFVariable_v08.kj_strMsgX = VB.Trim(cmdFileRead.Text) & "を開始し"
		kj_HFVariable_v08.kj_strMsgY = "よろしいですか"
		kj_HFVariable_v08.kj_strMsgZ = "読込対象 = " & lblCnt.Text & "ファイル"

		'* メッセージ表示
		kj_HFCommon_v08.kj_DispMsgBox()

		' Nothing is read unless the user answers Yes.
		If kj_HFVariable_v08.kj_intMsgRtn = vbYes Then
			'* 画面ロック
			Me.Refresh()
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

			'* メニューボタン制御
			BtnCtrl(False)

			'******************************
			'* 各データファイルをＣＳＶファイルに展開
			'******************************

			'* Ｆ−Ｗｏｒｋファイルオープン
			For a_intFC = 0 To lstFile.Items.Count - 1

				'* ファイル名取得
				a_strdatsrc = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(lstFile, a_intFC)
				' The destination starts as the input data folder; the loop below appends the
				' source's last "\" and file name. Example: "D:\w\A_HS.txt" adds "\A_HS.txt". With
				' no "\", the destination stays as the folder alone.
				a_strdatfile = kj_HFVariable_v08.kj_strIniInDatDir

				'* 選択ファイルの拡張子を取得する
				For a_intFL = Microsoft.VisualBasic.Len(a_strdatsrc) To 1 Step -1
					If Microsoft.VisualBasic.Mid(a_strdatsrc, a_intFL, 1) = "\" Then
						'* 読込ファイル名
						a_strdatfile = a_strdatfile & Microsoft.VisualBasic.Mid(a_strdatsrc, a_intFL)
						Exit For
					End If
				Next 

				'* 調査表データチェック
				If kj_HFCommon_v08.kj_KJLH_CyosaDataCheck(a_strdatsrc, kj_HFVariable_v08.kj_lngDllRtn) = False Then
					'* エラーリストを作成
					ReDim Preserve a_strErr_File(a_intErrCNT)
					' The two arrays grow together by one slot per rejected file, so index
					' a_intErrCNT holds the same file in both.
					ReDim Preserve a_strErr_Detail(a_intErrCNT)
					a_strErr_File(a_intErrCNT) = "      FILE = " & a_strdatsrc
					If kj_HFVariable_v08.kj_lngDllRtn = -1 Then
						a_strErr_Detail(a_intErrCNT) = "      ERR  = ファイル未存在 又は ファイル名称不正"
					ElseIf kj_HFVariable_v08.kj_lngDllRtn = -2 Then 
						a_strErr_Detail(a_intErrCNT) = "      ERR  = ファイルＩ／Ｏエラー"
					ElseIf kj_HFVariable_v08.kj_lngDllRtn = -3 Then 
						a_strErr_Detail(a_intErrCNT) = "      ERR  = ファイルサイズ 又は レコードサイズ不正"
					End If
					a_intErrCNT = a_intErrCNT + 1
				Else
					'* ファイルチェック
					If kj_HFCommon_v08.kj_ChkFile(a_strdatsrc, a_strdatfile, VB.Trim(cmdFileRead.Text)) = True Then

						'* ファイルコピー
						If kj_HFCommon_v08.kj_CopyFile(a_strdatsrc, a_strdatfile, VB.Trim(cmdFileRead.Text)) = False Then
							' If the copy left no message code, the generic B0080 is shown;
							' otherwise the message already set is shown.
							If kj_HFVariable_v08.kj_strMsgCd = "" Then
								kj_HFVariable_v08.kj_strMsgCd = "B0080"
								kj_HFVariable_v08.kj_strMsgX = VB.Trim(cmdFileRead.Text)
								'* メッセージ表示
								kj_HFCommon_v08.kj_DispMsgBox()
							Else
								'* メッセージ表示
								kj_HFCommon_v08.kj_DispMsgBox()
							End If
						Else
							'* 正常読込数
							a_intCNT = a_intCNT + 1

							'* tmpl フラグ
							Dim a_iSizeRec As Short
							' Declared with an initializer inside the loop, so the flag is reset
							' to 0 for each file.
							Dim a_intFLG As Short = 0

							'* 世帯票&組合員票固定項目対応
							If InStrRev(a_strdatfile, "_SE.txt") > 0 Or InStrRev(a_strdatfile, "_KI.txt") > 0 Then
								Dim a_intFC2 As Short
								Dim a_strData As Object
								Dim a_intinfc As Short

								a_intinfc = FreeFile()
								FileOpen(a_intinfc, a_strdatfile, OpenMode.Input)
								' FreeFile is called after the first file is open, so the two
								' handles get different numbers.
								a_intFC2 = FreeFile()
								FileOpen(a_intFC2, a_strdatfile & ".tmpl", OpenMode.Output)
								Do Until EOF(a_intinfc)
									' LineInput drops the line ending, so the length below counts
									' only the record's characters; PrintLine adds the ending
									' back.
									a_strData = LineInput(a_intinfc)
									'* レコードサイズ
									a_iSizeRec = VB.Len(a_strData)

									'* 世帯票
									If InStrRev(a_strdatfile, "_SE.txt") > 0 And a_iSizeRec = 1654 Then

										' A household record of exactly 1654 characters is old
										' format. Three blocks headed "10", "11" and "12" are
										' appended to bring it to the new length.
										a_strData = a_strData & "10                                                                 "
										a_strData = a_strData & "11                                                                 "
										a_strData = a_strData & "12                                                                 "

										' a_intFLG says a record was padded. A file with no
										' old-format records is left as copied.
										a_intFLG = 1

									End If

									'* 組合員票
									If InStrRev(a_strdatfile, "_KI.txt") > 0 And a_iSizeRec = 266 Then
										' A member record of exactly 266 characters is old format
										' and gets three 7-space blocks, so 266 + 21 = 287
										' characters.
										a_strData = a_strData & "       "
										a_strData = a_strData & "       "
										a_strData = a_strData & "       "

										a_intFLG = 1
									End If

									' Every record goes to the .tmpl file, padded or not.
									PrintLine(a_intFC2, a_strData)
								Loop 
								FileClose(a_intinfc)
								FileClose(a_intFC2)
								' The .tmpl copy replaces the destination only when some record
								' was padded; the .tmpl file is deleted in both cases.
								If a_intFLG = 1 Then
									'* コピー
									Call kj_HFCommon_v08.kj_CopyFile(a_strdatfile & ".tmpl", a_strdatfile, VB.Trim(cmdFileRead.Text))
								End If
								'* ファイル削除
								Call kj_HFCommon_v08.kj_DeleteFile(a_strdatfile & ".tmpl")
							End If
						End If
						
					Else
						'* メッセージ表示にて中止が選択されたかを判定
						If kj_HFVariable_v08.kj_intMsgRtn = vbCancel Then
							' A Cancel answer from kj_ChkFile's message stops all remaining files;
							' any other answer skips only this one.
							Exit For
						End If
					End If
				End If

			Next a_intFC
			
			'* エラーがあればファイル出力
			If a_intErrCNT > 0 Then
				'* ログファイルオープン
				FileOpen(1, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniFileReadErrLog, OpenMode.Output)
				' The log uses fixed file number 1 in Output mode, so each run replaces the
				' previous log.
				PrintLine(1, "   ================================================")
				PrintLine(1, "      " & kj_HFVariable_v08.kj_strIniPgName)
				PrintLine(1, "   ================================================")
				PrintLine(1, "")
				PrintLine(1, "   ◆◇◆ 保険者提出ファイル読込エラーログファイル ◆◇◆ (" & kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName & ")")
				PrintLine(1, "")
				PrintLine(1, "   ■ 実行日時　：　" & VB.Today & " " & VB.TimeOfDay)
				PrintLine(1, "   ■ エラー数　：　" & a_intErrCNT & " ファイル")
				PrintLine(1, "")
				
				' One block per rejected file, in the order the files were read.
				For a_intFC = 0 To a_intErrCNT - 1
					PrintLine(1, "   ■-------------------------------------------------------")
					PrintLine(1, a_strErr_File(a_intFC))
					PrintLine(1, a_strErr_Detail(a_intFC))
					PrintLine(1, "")
				Next a_intFC
				'* ログファイルクローズ
				FileClose((1))
			End If
			
			'* 作業終了メッセージ設定
			kj_HFVariable_v08.kj_strMsgCd = "B0061"
			kj_HFVariable_v08.kj_strMsgX = VB.Trim(cmdFileRead.Text)
			kj_HFVariable_v08.kj_strMsgZ = "○正常読込 = " & a_intCNT & "ファイル"
			'* エラー数の追加
			If a_intErrCNT > 0 Then
				' vbCr puts the rejected count on a second line of the summary.
				kj_HFVariable_v08.kj_strMsgZ = kj_HFVariable_v08.kj_strMsgZ & vbCr &  " ×読込不可 = " & a_intErrCNT & "ファイル"
			End If

			'* メッセージ表示
			kj_HFCommon_v08.kj_DispMsgBox()
			
			'* エラーがいる場合は、テキスト表示
			If a_intErrCNT > 0 Then
				'* ログ表示
				kj_HFCommon_v08.kj_ChkLogFile(kj_HFVariable_v08.kj_strIniFileReadErrLog, "調査票ファイルチェック結果")
			End If

			'* メニューボタン制御
			BtnCtrl(True)

			'* 画面ロック解除
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
	End Sub

	'********************************************************************************
	'*	処理概要　：　ドライブ選択変更時処理
	'********************************************************************************
	Private Sub drvSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles drvSelect.SelectedIndexChanged
		' Any error from an unusable drive jumps to the handler below, which falls back to the
		' current directory.
		On Error GoTo drvSelectErr
		dirSelect.Path = drvSelect.Drive
		' Called directly so that the file list and buttons follow the new drive.
		Call dirSelect_SelectedIndexChanged(dirSelect, New System.EventArgs())
        Exit Sub
drvSelectErr: 
		kj_HFVariable_v08.kj_strMsgCd = "B0900"
		' The error text is shown under code B0900 before the drive, folder and file lists are
		' reset to the current directory.
		kj_HFVariable_v08.kj_strMsgX = Err.Description
		kj_HFCommon_v08.kj_DispMsgBox()
		
		'* 例外エラーの場合　カレントドライブを格納
		drvSelect.Drive = CurDir()
		dirSelect.Path = drvSelect.Drive
		filSelect.Path = dirSelect.Path
	End Sub

	'********************************************************************************
	'*	処理概要　：　ディレクトリ選択変更時処理
	'********************************************************************************
	Private Sub dirSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' A folder that cannot be opened goes to the same fallback as a drive error.
		On Error GoTo dirSelectErr
		'* リストでクリックされたディレクトリをディレクトリパスに格納
		
		dirSelect.Path = dirSelect.DirList(dirSelect.DirListIndex)
		'* 読込ファイルパスに読込対象パスを格納
		filSelect.Path = dirSelect.Path
		
		' Refresh makes filSelect list the new folder under the current pattern before BtnCtrl
		' checks its item count.
		filSelect.Refresh()
		
		'* メニューボタン制御
		BtnCtrl(True)
        Exit Sub
dirSelectErr: 
		kj_HFVariable_v08.kj_strMsgCd = "B0900"
		kj_HFVariable_v08.kj_strMsgX = Err.Description
		kj_HFCommon_v08.kj_DispMsgBox()
		
		'* 例外エラーの場合　カレントドライブを格納
		drvSelect.Drive = CurDir()
		dirSelect.Path = drvSelect.Drive
		filSelect.Path = dirSelect.Path
	End Sub

	'********************************************************************************
	'*	処理概要　：　ファイル選択時処理
	'********************************************************************************
	Private Sub filSelect_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles filSelect.SelectedIndexChanged
		Dim a_lngFc As Integer
		Dim a_lngLoop As Integer
		Dim a_strField1 As String
		Dim a_strField2 As String
		Dim a_lngSTR As Integer
		Dim a_lngLTR As Integer
		Dim a_blnFlg As Boolean
		
		a_strField1 = ""
		a_strField2 = ""

		'* クリックされていない場合は抜ける
		If filSelect.SelectedIndex = -1 Then
			' Index -1 means nothing is selected, for example while the list is being reloaded.
			Exit Sub
		End If

		'* クリックかれたファイルパスを取得
		a_strField1 = filSelect.Items(filSelect.SelectedIndex)

		'* すでにリスト内にあるかどうか
		a_blnFlg = False
		For a_lngFc = 0 To lstFile.Items.Count - 1
			' For each listed path, the position of the last "\" is found; the text after it is
			' compared with the clicked file name.
			a_lngLTR = VB6.Support.GetItemString(lstFile, a_lngFc).Length()
			For a_lngLoop = a_lngLTR To 1 Step -1
				If Microsoft.VisualBasic.Mid(VB6.Support.GetItemString(lstFile, a_lngFc), a_lngLoop, 1) = "\" Then
					a_lngSTR = a_lngLoop
					Exit For
				End If
			Next 
			
			' After Exit For, a_lngLoop is the position of the last "\", so +1 starts at the file
			' name. Example: "D:\w\A.txt" has its last "\" at 5, giving "A.txt".
			a_strField2 = Microsoft.VisualBasic.Mid(VB6.Support.GetItemString(lstFile, a_lngFc), a_lngLoop + 1)

			' Only names are compared, so a file with the same name in another folder also counts
			' as already selected.
			If a_strField2 = a_strField1 Then
				a_blnFlg = True
				Exit For
			End If
		Next 

		'* リスト内に同じIDのがなかったら
		If a_blnFlg = False Then
			'* Ｆ−Ｗｏｒｋに選択されたファイル名を格納
			If VB.Right(filSelect.Path, 1) <> "\" Then
				a_strField1 = filSelect.Path & "\"
				a_strField1 = a_strField1 & filSelect.Items.Item(filSelect.SelectedIndex)
			Else
				a_strField1 = filSelect.Path
				a_strField1 = a_strField1 & filSelect.Items.Item(filSelect.SelectedIndex)
			End If
			'* リストに追加
			lstFile.Items.Add(a_strField1)
		Else
			kj_HFVariable_v08.kj_strMsgCd = "B0900"
			kj_HFVariable_v08.kj_strMsgX = "既に同じファイル名が選択されています。" & vbCr & "(" & a_strField2 & ")"
			kj_HFCommon_v08.kj_DispMsgBox()
		End If

		'* 件数表示
		lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")
		
		'* メニューボタン制御
		BtnCtrl(True)
	End Sub

	'********************************************************************************
	'*	処理概要　：　調査票種類選択変更時処理
	'********************************************************************************
	Private Sub cmbFileKnd_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFileKnd.SelectedIndexChanged
		Dim b_strFILTER As String = ""
		
		b_strFILTER = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & "*_"
		
		' Each index keeps the shared prefix and changes only the suffix, for example index 2
		' gives prefix followed by "SE.txt".
		Select Case cmbFileKnd.SelectedIndex
			Case 0
				filSelect.Pattern = b_strFILTER & "*.txt"
			Case 1
				filSelect.Pattern = b_strFILTER & "HS.txt"
			Case 2
				filSelect.Pattern = b_strFILTER & "SE.txt"
			Case 3
				filSelect.Pattern = b_strFILTER & "KI.txt"
		End Select
		
		'* メニューボタン制御
		BtnCtrl(True)
	End Sub

	'********************************************************************************
	'*	処理概要　：　全部追加
	'********************************************************************************
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		Dim a_lngFc As Integer
		Dim a_lngLoop As Integer
		Dim a_strField1 As String
		Dim a_strField2 As String
		Dim a_lngSTR, a_lngLTR As Integer
		Dim a_blnFlg As Boolean
		
		a_strField1 = ""
		a_strField2 = ""

		' Each file in the current filtered list goes through the same duplicate check as a single
		' click, and each duplicate shows its own message.
		For a_lngFc = 0 To filSelect.Items.Count - 1
			'* クリックかれたファイルパスを取得
			a_strField1 = filSelect.Items(a_lngFc)

			'* すでにリスト内にあるかどうか
			a_blnFlg = False
			For a_lngLoop = 0 To lstFile.Items.Count - 1
				a_lngLTR = VB6.Support.GetItemString(lstFile, a_lngLoop).Length()
				For a_lngSTR = a_lngLTR To 1 Step -1
					If Microsoft.VisualBasic.Mid(VB6.Support.GetItemString(lstFile, a_lngLoop), a_lngSTR, 1) = "\" Then
						a_lngSTR = a_lngSTR
						Exit For
					End If
				Next 
				
				' After Exit For, a_lngSTR holds the position of the last "\", so the name starts
				' one character later.
				a_strField2 = Microsoft.VisualBasic.Mid(VB6.Support.GetItemString(lstFile, a_lngLoop), a_lngSTR + 1)

				If a_strField2 = filSelect.Items.Item(a_lngFc) Then
					a_blnFlg = True
					Exit For
				End If
			Next 

			'* リスト内に同じIDのがなかったら
			If a_blnFlg = False Then
				'* Ｆ−Ｗｏｒｋに選択されたファイル名を格納
				If VB.Right(filSelect.Path, 1) <> "\" Then
					a_strField1 = filSelect.Path & "\"
					a_strField1 = a_strField1 & filSelect.Items.Item(a_lngFc)
				Else
					a_strField1 = filSelect.Path
					a_strField1 = a_strField1 & filSelect.Items.Item(a_lngFc)
				End If
				'* リストに追加
				lstFile.Items.Add(a_strField1)
			Else
				kj_HFVariable_v08.kj_strMsgCd = "B0900"
				kj_HFVariable_v08.kj_strMsgX = "既に同じファイル名が選択されています。" & vbCr & "(" & a_strField2 & ")"
				kj_HFCommon_v08.kj_DispMsgBox()
			End If
		Next 
		
		'* 件数表示
		lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")
		
		'* メニューボタン制御
		BtnCtrl(True)
	End Sub

	'********************************************************************************
	'*	処理概要　：　ファイル選択リストクリック時処理
	'********************************************************************************
	Private Sub lstFile_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		'* メニューボタン制御
		BtnCtrl(True)
	End Sub

	'********************************************************************************
	'*	処理概要　：　ボタン制御
	'********************************************************************************
	Private Sub BtnCtrl(ByRef i_blnOnOff As Boolean)
		'* Falseの場合は全て無効
		If i_blnOnOff = False Then
			' With False, everything is disabled, including the form itself, so no event can start
			' during a read.
			fraFileRead(0).Enabled = False
			fraFileRead(1).Enabled = False
			cmdAllDel.Enabled = False
			cmdDel.Enabled = False
			cmdCancel.Enabled = False
			cmdAdd.Enabled = False
			cmdFileRead.Enabled = False
			Me.Enabled = False
		Else
			Me.Enabled = True
			fraFileRead(0).Enabled = True
			fraFileRead(1).Enabled = True

			cmdCancel.Enabled = True
			' Add is useful only when the current folder and pattern match at least one file.
			If filSelect.Items.Count = 0 Then
				cmdAdd.Enabled = False
			Else
				cmdAdd.Enabled = True
			End If

			'* 選択リストが空かどうか
			If lstFile.Items.Count = 0 Then
				cmdFileRead.Enabled = False
				cmdAllDel.Enabled = False
				cmdDel.Enabled = False
			Else
				cmdFileRead.Enabled = True
				cmdAllDel.Enabled = True
				Dim i As Integer
				For i = 0 To lstFile.Items.Count - 1
					'* デリートボタンの制御:レコードが選択されているかつアイテムがない場合false
					If lstFile.GetSelected(i) = True Then
						cmdDel.Enabled = True
						Exit Sub
					End If
					If i = lstFile.Items.Count - 1 Then
						cmdDel.Enabled = False
					End If
				Next  'デリートボタン
			End If
		End If
	End Sub
End Class
