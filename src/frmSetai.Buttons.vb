' Handles the entry form's buttons: showing or hiding the error list, printing, moving to the
' previous or next record, saving, deleting, cancelling and running the data check. Saving,
' deleting, cancelling and paging follow one pattern: ask through kj_DispMsgBox, call
' kj_KJLH_CyosaDataRenewal, and on success delete the delivery-date file and write "―" back to the
' INI file. cmdChk_Click validates through SetData and kj_DataCheck, shows errors with
' DispErrList, then stores a snapshot in a ring of history records. Other handlers call
' cmdChk_Click directly, with blnErrAll set to skip its follow-up error-list run. lngChkForcus is
' cleared by the Leave handlers and toggled by cmdChk_Leave.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports gl_Common32.GL_Common
Imports gl_Common32.GL_CommonVB6
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Friend Class frmSetai
	Inherits System.Windows.Forms.Form

	'印刷管理

    Private Sub cmdErrList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErrList.Click

        ' Each label's pixel position is converted to twips, shifted by 4050 and converted back.
        ' Opening moves the labels left and closing moves them right by the same amount, so each
        ' open-close pair returns them to their starting positions.
        If fraErr.Visible = False Then
            fraErr.Visible = True
            hsbCyosa.Visible = True
            cmdErrList.Text = "エラーリスト非表示"
            lblErrKbn.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblErrKbn.Left)) - 4050)
            lblUpdateTitle.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblUpdateTitle.Left)) - 4050)
            lblUpdate.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblUpdate.Left)) - 4050)
            lblBangoTitle.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblBangoTitle.Left)) - 4050)
            lblBango.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblBango.Left)) - 4050)

            ' The select-all button is enabled only when the error sheet has at least one
            ' non-empty row, and that is evaluated only when the panel opens.
            If ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
                cmdErrALL.Enabled = True
            Else
                cmdErrALL.Enabled = False
            End If

        Else
            fraErr.Visible = False
            ' The scroll bar is zeroed before it is hidden, and fraSetai is set back to Left 0 at
            ' the end of this branch, so the closed state keeps no scrolled offset.
            hsbCyosa.Value = 0
            hsbCyosa.Visible = False
            cmdErrList.Text = "エラーリスト表示"
            lblErrKbn.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblErrKbn.Left)) + 4050)
            lblUpdateTitle.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblUpdateTitle.Left)) + 4050)
            lblUpdate.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblUpdate.Left)) + 4050)
            lblBangoTitle.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblBangoTitle.Left)) + 4050)
            lblBango.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((lblBango.Left)) + 4050)

            fraSetai.Left = 0

        End If

    End Sub
	
	Private Sub cmdList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdList.Click
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' blnPrint is raised around the modal list dialog so that BtnCtrl can set the buttons for
		' printing. ShowDialog blocks until the dialog closes, after which the flag is cleared and
		' BtnCtrl runs again.
		blnPrint = True
		
		BtnCtrl()
		
		frmList.ShowDialog()
		
		blnPrint = False
		
		BtnCtrl()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub

    Private Sub cmdPage_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPage.Leave

        Dim Index As Short = cmdPage.GetIndex(eventSender)
        ' Clearing lngChkForcus when focus leaves this button resets the state that cmdChk_Leave
        ' toggles.
        lngChkForcus = 0

    End Sub

    Private Sub cmdPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPage.Click

        ' Index 0 moves to the previous record and any other index to the next one.
        Dim Index As Short = cmdPage.GetIndex(eventSender)
        Dim i As Integer
        Dim lngtmpCount As Integer
        Dim tmpRecno As String

        tmpRecno = ""

        'ｶｰｿﾙ待機(砂時計)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' When kj_lngSagyouKbn is 1 or 2 the check runs first with blnErrAll set, so cmdChk_Click
        ' skips its own error-list run and leaves lngChkForcus at 0. The form is repainted before
        ' the flag is cleared.
        If kj_lngSagyouKbn = 1 Or kj_lngSagyouKbn = 2 Then

            blnErrAll = True
            cmdChk_Click(cmdChk, New System.EventArgs())
            Me.Refresh()
            blnErrAll = False

        End If

        'データ変更チェック関数
        If Not ChangeChk() Then

            'データチェック
            cmdErrALL_Click(cmdErrALL, New System.EventArgs())

            ' With blnNoFurikae set, the prompt reports reassigned numbers and the required-item
            ' check below is skipped.
            If blnNoFurikae = True Then
                kj_strMsgCd = "B0130"
                kj_strMsgX = "内部の世帯員番号"
                kj_strMsgY = "不正の為、自動番号振替を行ってます"
                kj_strMsgZ = "｢登録｣処理を実行"
            Else
                kj_strMsgCd = "B0110"
                kj_strMsgX = "変更箇所"
                kj_strMsgY = "｢登録｣処理"
            End If

            'データチェックフラグ
            kj_DispMsgBox()
            ' Only a Yes or OK answer saves before paging; any other answer pages on without
            ' saving.
            If kj_intMsgRtn = vbYes Or kj_intMsgRtn = vbOK Then

                If blnNoFurikae = False Then

                    If ChkHissuItem() = False Then
                        Exit Sub
                    End If

                End If

                ' A false result with kj_lngDllRtn 0 is not reported and paging continues; a
                ' nonzero code is shown and paging stops.
                If Not kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRtn) Then

                    If Not kj_lngDllRtn = 0 Then
                        kj_strMsgCd = "B0010"
                        kj_strMsgX = "登録"
                        kj_strMsgY = "KJLH_CyosaDataRenewal"
                        kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                        kj_DispMsgBox()
                        'ｶｰｿﾙ元に戻す
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If

                Else

                    '納品日チェック
                    If kj_strTargetNohinDate <> "―" Then
                        ' Both date variables are reset to "―" and written to the VAL section of
                        ' the INI file only if the file deletion succeeds, so later saves skip
                        ' this block.
                        If kj_DeleteFile(kj_strTargetNohinFile) Then
                            kj_strTargetNohinDate = "―"
                            kj_strIniValNohinDatSE = "―"
                            gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE)
                        End If
                    End If

                    ' If ClearType fails, the page move is abandoned at the shared exit, which
                    ' restores the row and record number.
                    If ClearType() = False Then GoTo EventExitSub

                End If

            End If

        End If

        '再度クッリクした場合、現在の頁ではなく１つ前又は後の頁にのために一時的に計算したデータのバックアップ
        lngtmpCount = kj_lngRow
        ' kj_lngRow and kj_strRec_No are backed up so the shared exit can put them back when the
        ' target record cannot be loaded. A successful load leaves earlier by Exit Sub and keeps
        ' the new values.
        tmpRecno = kj_strRec_No

        ' For example, with kj_lngRow at 5, Index 0 loads row 4 and Index 1 loads row 6.
        If Index = 0 Then
            kj_lngRow = kj_lngRow - 1
        Else
            kj_lngRow = kj_lngRow + 1
        End If

        '調査票ファイルの現在の頁(調査票No)の情報を取得
        With kj_print_rec(kj_lngRow)
            ' rec_no is NUL-terminated, so only the text before the first Chr(0) is kept and
            ' trimmed. For "123" followed by Chr(0), InStr gives 4 and Left takes 3 characters.
            kj_strRec_No = Trim(Microsoft.VisualBasic.Left(.rec_no, InStr(.rec_no, Chr(0)) - 1))
        End With

        If Not kj_KJLH_CyosaDataGet(kj_strCyousa_Cd, kj_strTargetCyosaDat, kj_strRec_No, kj_lngDllRtn) Then

            ' Code -1 means no data and selects message B0030; any other failure selects B0010
            ' with the code appended. Both are shown at the exit label.
            If kj_lngDllRtn = -1 Then
                'データがなかった場合

                kj_strMsgCd = "B0030"
                kj_strMsgX = "データ"
                kj_strMsgY = ""
                kj_strMsgZ = ""
            Else
                kj_strMsgCd = "B0010"
                kj_strMsgX = "登録"
                kj_strMsgY = "KJLH_CyosaDataGet"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
            End If

        Else

            ' For a record flagged deleted, the current records are copied into the ini records
            ' and the form closes by Exit Sub, so the row backup below is not restored.
            If kj_header_rec.H_Del_flg = "1" Then

                '削除時（調査票に削除Flgが１になっていなくても画面上で直されている場合があるので）
                kj_strMsgCd = "B0900"
                kj_strMsgX = "ナンバリング番号 = " & kj_strRec_No & " は削除済みの為、データが存在しません。" & vbCr & "再検索して下さい。"
                kj_strMsgY = ""
                kj_strMsgZ = ""
                kj_DispMsgBox()

                kj_header_ini_rec = kj_header_rec
                kj_se_details_ini_rec = kj_se_details_rec
                ' ReDim to 12 gives indices 0 to 12, so the copy loop needs kj_se_private_rec's
                ' bounds to lie within that range.
                ReDim kj_se_private_ini_rec(12)
                ReDim kj_se_Age_ini(12)
                For i = LBound(kj_se_private_rec) To UBound(kj_se_private_rec)
                    kj_se_private_ini_rec(i) = kj_se_private_rec(i)
                    kj_se_Age_ini(i) = kj_se_Age(i)
                Next i

                Me.Close()
                Me.Dispose()

                Exit Sub

            Else

                ' Setting kj_lngMaxSeq to 99 makes the next cmdChk_Click restart the history, and
                ' rerunning the load handler shows the newly loaded record.
                kj_lngNowIdx = 0
                kj_lngMaxSeq = 99

                Call frmSetai_Load(Me, New System.EventArgs())

                kj_strMsgCd = ""
                kj_strMsgX = ""
                kj_strMsgY = ""
                kj_strMsgZ = ""

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

                Exit Sub

            End If

        End If

EventExitSub:
        ' A recorded run-time error is logged with this handler's name; otherwise any message code
        ' set above is shown.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.cmdPage_Click", "調査票登録画面", "前・次頁ﾎﾞﾀﾝ", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then kj_DispMsgBox()
        End If

        '再度クッリクした場合、現在の頁ではなく１つ前又は後の頁にのために一時的に計算したデータの取り戻し
        kj_lngRow = lngtmpCount
        kj_strRec_No = tmpRecno

        'ｶｰｿﾙ元に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
	
	Private Sub cmdSave_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Leave
		
		lngChkForcus = 0
		
	End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        'メッセージ制御

        '必須項目チェック
        If ChkHissuItem() = False Then
            Exit Sub
        End If

        'データ登録確認メッセージ表示 (共通)
        kj_strMsgCd = "B0090"
        kj_strMsgX = "登録"
        kj_strMsgY = ""
        kj_strMsgZ = ""
        kj_DispMsgBox()

        'データ登録を行わない場合
        If kj_intMsgRtn = MsgBoxResult.No Then
            ' Only an explicit No cancels; any other return value proceeds.
            Exit Sub
        End If

        'ｶｰｿﾙ待機(砂時計)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Unless blnErrAll is already set, this call also stores a history entry, runs
        ' cmdErrALL_Click and sets lngChkForcus to 1.
        cmdChk_Click(cmdChk, New System.EventArgs())

        'データ登録
        If Not kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRtn) Then
            ' A false result with code 0 is silent and leaves the form as it is.
            If Not kj_lngDllRtn = 0 Then
                kj_strMsgCd = "B0010"
                kj_strMsgX = "登録"
                kj_strMsgY = "KJLH_CyosaDataRenewal"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                kj_DispMsgBox()
            End If
        Else

            If kj_strTargetNohinDate <> "―" Then
                If kj_DeleteFile(kj_strTargetNohinFile) Then
                    kj_strTargetNohinDate = "―"
                    kj_strIniValNohinDatSE = "―"
                    gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE)
                End If
            End If

            ' With kj_lngSagyouKbn at 1 the spread is rebuilt and the form stays open. Otherwise
            ' the entry is cleared, then the form moves to the next record while lblNext is
            ' enabled, or closes when it is not.
            If kj_lngSagyouKbn = 1 Then

                ' (登録番号一覧から明細入力されれば 各1件)
                CreateSpread(True)
                BtnCtrl()

            Else

                If ClearType() Then
                    If lblNext.Enabled = True Then
                        ' Passing cmdPage.Item(1) makes cmdPage_Click take its next-record branch.
                        cmdPage_Click(cmdPage.Item(1), New System.EventArgs())
                    Else
                        Me.Close()
                        Me.Dispose()
                    End If
                End If

            End If

        End If

        'ｶｰｿﾙ元に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click

        'データ削除確認メッセージ表示 (共通)
        kj_strMsgCd = "B0090"
        kj_strMsgX = "削除"
        kj_strMsgY = ""
        kj_strMsgZ = ""
        kj_DispMsgBox()

        'OKをおされた場合処理
        If kj_intMsgRtn = MsgBoxResult.No Then
            Exit Sub
        End If

        'ｶｰｿﾙ待機(砂時計)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '削除データ登録処理
        If Not kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRtn) Then

            ' This uses the same renewal call and error handling as saving; a false result with
            ' code 0 is not reported.
            If Not kj_lngDllRtn = 0 Then
                kj_strMsgCd = "B0010"
                kj_strMsgX = "削除"
                kj_strMsgY = "KJLH_CyosaDataRenewal"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                kj_DispMsgBox()
            End If

        Else

            If kj_strTargetNohinDate <> "―" Then
                If kj_DeleteFile(kj_strTargetNohinFile) Then
                    kj_strTargetNohinDate = "―"
                    kj_strIniValNohinDatSE = "―"
                    gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE)
                End If
            End If

            ' After a successful delete, the flow matches saving outside mode 1: clear, then page
            ' forward or close.
            If ClearType() Then

                If lblNext.Enabled = True Then
                    cmdPage_Click(cmdPage.Item(1), New System.EventArgs())
                Else

                    Me.Close()
                    Me.Dispose()

                End If

            End If

        End If

        'ｶｰｿﾙ元に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
	
	Private Sub cmdCancel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Leave
		
		lngChkForcus = 0
		
	End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        '内部の管理の世帯員コードと世帯員Noが正しくない場合とりあえず振り直しをしてます。
        If kj_lngSagyouKbn = 2 Then

            ' With kj_lngSagyouKbn at 2 the check runs before the change test. With 1, only
            ' SetData runs, and if it fails the form stays open.
            blnErrAll = True
            cmdChk_Click(cmdChk, New System.EventArgs())
            Me.Refresh()
            blnErrAll = False

        ElseIf kj_lngSagyouKbn = 1 Then

            'データ設定
            If SetData() = False Then Exit Sub

        End If

        If ChangeChk() Then
            '変更なしの時終了
            GoTo EventExitSub
        End If

        '調査対象者がいない場合自動番号更新しない（エラーが出る訳でもなく平気なのですが 既存稼動の関係上）
        If kj_lngSagyouKbn = 1 Then

            ' In mode 1 the check runs only after a change is found, so an unchanged form closes
            ' without it.
            blnErrAll = True
            cmdChk_Click(cmdChk, New System.EventArgs())
            Me.Refresh()
            blnErrAll = False

        End If

        cmdErrALL_Click(cmdErrALL, New System.EventArgs())

        If blnNoFurikae = True Then
            kj_strMsgCd = "B0130"
            kj_strMsgX = "内部の世帯員番号"
            kj_strMsgY = "不正の為、自動番号振替を行ってます"
            kj_strMsgZ = "｢登録｣処理を実行"
        Else
            kj_strMsgCd = "B0110"
            kj_strMsgX = "変更箇所"
            kj_strMsgY = "｢登録｣処理"
        End If

        'データチェックフラグ
        kj_DispMsgBox()
        ' Any answer other than Yes or OK skips saving, but the form still closes through the exit
        ' label.
        If kj_intMsgRtn = vbYes Or kj_intMsgRtn = vbOK Then

            If blnNoFurikae = False Then

                If ChkHissuItem() = False Then
                    Exit Sub
                End If

            End If

            ' A failed required-item check or a nonzero renewal code leaves the form open. A
            ' renewal failure with code 0 still closes it.
            If Not kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRtn) Then

                If Not kj_lngDllRtn = 0 Then

                    kj_strMsgCd = "B0010"
                    kj_strMsgX = "登録"
                    kj_strMsgY = "KJLH_CyosaDataRenewal"
                    kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                    kj_DispMsgBox()
                    Exit Sub

                End If

            Else

                '納品日チェック
                If kj_strTargetNohinDate <> "―" Then
                    If kj_DeleteFile(kj_strTargetNohinFile) Then
                        kj_strTargetNohinDate = "―"
                        kj_strIniValNohinDatSE = "―"
                        gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE)
                    End If
                End If

            End If

        End If

EventExitSub:

        ' blnCancel is set on every path that closes the form here.
        blnCancel = True

        Me.Close()
        Me.Dispose()

    End Sub
	
	Public Sub cmdChk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChk.Click
		
		Dim upd_idx As Integer
		
		Dim dtTargetDate As String = ""
		Dim i As Integer

        ' Any run-time error jumps to ErrorExit, which logs it with the program name and log path
        ' and restores the cursor.
        On Error GoTo ErrorExit

		'ｶｰｿﾙ待機(砂時計)
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'データ設定
		If SetData() = False Then
			
			' ｶｰｿﾙ元に戻す
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Sub
			
		End If
		
		' kj_strIniValUsedYear is read as eight digits through the ####/##/## mask and moved back
		' one day, so the first of a month becomes the last day of the previous month. Only its
		' month and day (Mid from 5) are appended after kj_strIniValNengo and the two-digit
		' kj_strIniValNendoW.
		dtTargetDate = VB6.Format(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, CDate(VB6.Format(kj_strIniValUsedYear, "####/##/##"))), "yyyymmdd")
		
		'データチェック
		If kj_DataCheck(kj_strCyousa_Cd, 1, kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & Mid(dtTargetDate, 5), True, lngErrCntDll, kj_lngDllRtn) = False Then GoTo AllExitSub
		
		'エラー一覧表示(共通)
		If DispErrList(True) = False Then
			
			GoTo AllExitSub
			
		Else
			
			' kj_lngMaxSeq at 99 means no history yet: both counters restart at 0, and the history
			' is cut to one slot with empty PRIVATES and AGE arrays, which slot 0 then fills.
			If kj_lngMaxSeq = 99 Then
				
				kj_lngMaxSeq = 0
				kj_lngNowIdx = 0
				
				' Outside mode 1 the current records are also copied into the ini records before
				' the history is reset.
				If kj_lngSagyouKbn <> 1 Then
					
					'前回データの設定（一件目）
					kj_header_ini_rec = kj_header_rec
					kj_se_details_ini_rec = kj_se_details_rec
					ReDim kj_se_private_ini_rec(12)
					ReDim kj_se_Age_ini(12)
					For i = LBound(kj_se_private_rec) To UBound(kj_se_private_rec)
						kj_se_private_ini_rec(i) = kj_se_private_rec(i)
						kj_se_Age_ini(i) = kj_se_Age(i)
					Next 
					
					' 履歴の初期化
					ReDim kj_se_history_rec(0)
					ReDim kj_se_history_rec(0).PRIVATES(0)
					ReDim kj_se_history_rec(0).AGE(0)
					
				Else
					
					'履歴の上限値を超えた時
					ReDim kj_se_history_rec(0)
					ReDim kj_se_history_rec(0).PRIVATES(0)
					ReDim kj_se_history_rec(0).AGE(0)
					
				End If
				
			Else
				'配列の上限値を超えたら１つ増やす
				upd_idx = UBound(kj_se_history_rec)
				' The history is a ring of at most ten slots (0 to 9). The array grows by one
				' until its upper bound is 9, and kj_lngNowIdx wraps from 9 to 0, so the snapshot
				' with SEQ 10 overwrites slot 0. kj_lngMaxSeq keeps counting and is the value
				' lblHistory shows.
				If upd_idx < 9 Then
					ReDim Preserve kj_se_history_rec(upd_idx + 1)
				End If
				
				If kj_lngNowIdx = 9 Then
					kj_lngNowIdx = 0
				Else
					kj_lngNowIdx = kj_lngNowIdx + 1
				End If
				
				kj_lngMaxSeq = kj_lngMaxSeq + 1
				
			End If
			
			' ｾｯﾄおよび画面表示
			With kj_se_history_rec(kj_lngNowIdx)
				
				' 履歴関連項目の保存
				.SEQ = kj_lngMaxSeq
				.HEADER = kj_header_rec
				.DETAILS = kj_se_details_rec
				
				' 個人情報は配列数分セット
				ReDim .PRIVATES(12)
				ReDim .AGE(12)
				' The copy uses kj_se_private_rec's own bounds, which must lie within the 0 to 12
				' just allocated.
				Dim lngDefMin As Integer = LBound(kj_se_private_rec)
				Dim lngDefMax As Integer = UBound(kj_se_private_rec)
				For i = lngDefMin To lngDefMax
					
					.PRIVATES(i) = kj_se_private_rec(i)
					.AGE(i) = kj_se_Age(i)
					
				Next 
				
				lblHistory.Text = .SEQ
				
			End With
			
			'ボタンコントロール
			If BtnCtrl() = False Then GoTo AllExitSub
			
			' On a direct click (blnErrAll false) the form is repainted, the full error-list
			' handler runs and lngChkForcus becomes 1. Callers that set blnErrAll skip both steps
			' and get lngChkForcus 0.
			If blnErrAll = False Then
				Me.Refresh()
				
				cmdErrALL_Click(cmdErrALL, New System.EventArgs())
				
				lngChkForcus = 1
			Else
				lngChkForcus = 0
			End If
			
		End If
		
AllExitSub: 
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
		Exit Sub
		
ErrorExit: 
		
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.cmdChk_Click", "エラーリスト表示・履歴格納", "cmdChk_Click", Err.Number, Err.Description)

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub cmdChk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChk.Leave
		
		' A leave sets lngChkForcus to 9 when it was 0 and to 0 otherwise, so after a direct check
		' sets it to 1, the first leave clears it.
		If lngChkForcus = 0 Then
			lngChkForcus = 9
		Else
			lngChkForcus = 0
		End If
		
	End Sub
End Class
