' Main menu form for three survey categories (hoken, setai, kumiai). InitDisp fills the count and
' date labels from the management table, and the option buttons store the chosen category in
' shared kj_ globals, including its data, date, log and delivery file names. BtnCtrl then works
' out which of the five menu buttons are usable from the frame state, the record counts and the
' selected code. A menu button opens a modal dialog and then calls InitDisp again to refresh the
' labels and buttons. Closing the form clears the shared error stores.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports kj_HFVariable_v08.CHK_ERR_ITEM
Imports kj_HFVariable_v08.CHK_ERR_INFO_STR
Friend Class frmMenu

    ''' <summary>
    ''' Stays False until the first InitDisp succeeds. While it is False, InitDisp runs its one-time
    ''' header and label setup and leaves every cmdMenu disabled.
    ''' </summary>
    Private blnIniOK As Boolean		        '初期処理済フラグ

	Private Sub frmMenu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		AddHandler optList.CheckedChanged, AddressOf optList_CheckedChanged
		' blnIniOK is still False here, so InitDisp takes its one-time setup branch.
		If Not InitDisp() Then
			blnIniOK = False
		Else
			blnIniOK = True
		End If
	End Sub

	'UPGRADE_WARNING: イベント frmMenu.Activate は、フォームがアクティブになったときに発生します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'をクリックしてください。
	Private Sub frmMenu_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' A failed initial display closes the form the first time it becomes active.
        If Not blnIniOK Then
            Me.Close()
        End If

        ' Detaching the handler means later activations, such as returning from a dialog, skip
        ' this check.
        RemoveHandler Activated, AddressOf frmMenu_Activated
	End Sub
	
	'UPGRADE_WARNING: イベント frmMenu.FormClosing は Closing としてアップグレードされました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'をクリックしてください。
	Private Sub frmMenu_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		
		'エラー格納構造体を初期化する
		ReDim kj_errmsg_info_hs.Err_Renamed(0)
		ReDim kj_errmsg_item_info_hs.Item(0, 0)
		ReDim kj_errmsg_info_se.Err_Renamed(0)
		ReDim kj_errmsg_item_info_se.Item(0, 0)
		ReDim kj_errmsg_info_ki.Err_Renamed(0)
		ReDim kj_errmsg_item_info_ki.Item(0, 0)
		
		'UPGRADE_NOTE: オブジェクト frmMenu をクリーンアップ中に frmMenu は削除されます。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'をクリックしてください。
		Me.Dispose()
	End Sub
	
	'処理選択ボタン押下時の処理
	Private Sub cmdMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMenu_3.Click, _cmdMenu_0.Click, _cmdMenu_4.Click, _cmdMenu_1.Click, _cmdMenu_2.Click
        ' Position in the cmdMenu control array, 0 to 4, which selects the dialog below.
        Dim intIndex As Short = cmdMenu.GetIndex(eventSender)
		Dim i As Integer
		
		'終了ボタン押下不可にする
		cmdEnd.Enabled = False
		cmdCancel.Enabled = False
		'作業区分指定抑止
		For i = optList.LBound To optList.UBound
			' Unchecked options are disabled so the category can't change while a dialog runs. The
			' checked one stays enabled.
			If optList(i).Checked = False Then
				optList(i).Enabled = False
			End If
		Next 
		'選択ボタン押下不可にする
		For i = cmdMenu.LBound To cmdMenu.UBound
			cmdMenu(i).Enabled = False
		Next 
		' The menu form stays disabled until the modal dialog returns.
		Me.Enabled = False
		Select Case intIndex
			Case 0 '調査票登録
				'UPGRADE_WARNING: Load が新しい既定のインスタンスを作成します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="06158D4E-EC20-476C-A0DF-868D6BBD7D0E"'をクリックしてください。
                frmSagyoKbn.ShowDialog()
                ' Disposing the default instance makes the next click create a new form.
                frmSagyoKbn.Dispose()


            Case 1
                frmNohinList.ShowDialog()
                frmNohinList.Dispose()
            Case 2
                ' BtnCtrl enables this button only for codes "2" and "3", so option 1 or 2 is
                ' expected to be checked. With neither, the code keeps its earlier value.
                If optList(1).Checked = True Then
                    kj_strCyousa_Cd = "2" '世帯票
                ElseIf optList(2).Checked = True Then 
					kj_strCyousa_Cd = "3" '組合員票
				End If
				'UPGRADE_WARNING: Load が新しい既定のインスタンスを作成します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="06158D4E-EC20-476C-A0DF-868D6BBD7D0E"'をクリックしてください。
                frmAppendSe.ShowDialog()
                frmAppendSe.Dispose()
            Case 3 'データ受付
				'UPGRADE_WARNING: Load が新しい既定のインスタンスを作成します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="06158D4E-EC20-476C-A0DF-868D6BBD7D0E"'をクリックしてください。
                frmDataAccept.ShowDialog()
                frmDataAccept.Dispose()
			Case 4 '調査票登録一覧
                ' A new frmList instance is created on each click, not the default instance.
                Dim dlg As New frmList
                dlg.ShowDialog()
                dlg.Dispose()
		End Select 
		Me.Enabled = True
		' With blnIniOK now True, InitDisp only reloads counts and reruns BtnCtrl. If it fails,
		' the menu closes.
		If Not InitDisp() Then
			Me.Close()
		End If
	End Sub
	
	'終了ボタン押下時の処理
	Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click

		' Sets message code B0040 with the program name and writes it through kj_SystemLog before
		' End terminates the application.
		kj_strMsgCd = "B0040"
		kj_strMsgX = kj_strPgName
		kj_strMsgY = ""
		kj_strMsgZ = ""
		Call kj_SystemLog(5)
		End
	End Sub
	
	'戻るボタン押下時の処理
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Close runs FormClosing, which clears the error stores and disposes the form.
		Me.Close()
	End Sub
	
	'オプション選択時の処理
	Private Sub optList_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optList_1.CheckedChanged, _optList_0.CheckedChanged, _optList_2.CheckedChanged
		
		' Both the newly checked and the newly unchecked radio button raise this event. Only the
		' checked one continues.
		If eventSender.Checked Then
            Dim Index As Short = optList.GetIndex(eventSender)
			Dim i As Integer
			
			' Any runtime error below jumps to L1, which disables the processing frame.
			On Error GoTo L1
			
            For i = optList.LBound To optList.UBound
                If optList(i).Checked Then
                    ' Highlights only the checked option and resets the others to the system
                    ' control colour.
                    optList(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                Else
                    optList(i).BackColor = System.Drawing.SystemColors.Control
                End If
            Next i

			'納品データファイル名の編集
			kj_strTargetNohinFile = kj_strIniOutDatDir & "\" & kj_strIniSysName & "_" & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & kj_strIniValHokensyaNo
			'エラー格納構造体を初期化する
			ReDim kj_errmsg_info_hs.Err_Renamed(0)
			ReDim kj_errmsg_item_info_hs.Item(0, 0)
			ReDim kj_errmsg_info_se.Err_Renamed(0)
			ReDim kj_errmsg_item_info_se.Item(0, 0)
			ReDim kj_errmsg_info_ki.Err_Renamed(0)
			ReDim kj_errmsg_item_info_ki.Item(0, 0)
			
			' Each case adds a suffix to the base name built above, so a base B becomes B_HS.txt,
			' B_SE.txt or B_KI.txt.
			Select Case Index
				Case 0 '保険台帳
					fraSyori.Text = "保険者票登録作業"
					kj_strCyousa_Cd = "1"
					kj_strTargetCyosaDat = kj_strIniCyosaDatHS
					kj_strTargetNohinDate = kj_strIniValNohinDatHS
					kj_strTargetDatReadLog = kj_strIniDatReadHSLog
					kj_strTargetNohinFile = kj_strTargetNohinFile & "_HS.txt"
					' If kj_GetChkErrTxt returns False, control goes to L1, leaving the frame and
					' menu buttons disabled. The globals already set in this case keep their new
					' values.
					If kj_GetChkErrTxt(6) = False Then
						GoTo L1
					End If
				Case 1 '取得台帳
					fraSyori.Text = "世帯票登録作業"
					kj_strCyousa_Cd = "2"
					kj_strTargetCyosaDat = kj_strIniCyosaDatSE
					kj_strTargetNohinDate = kj_strIniValNohinDatSE
					kj_strTargetDatReadLog = kj_strIniDatReadSELog
					kj_strTargetNohinFile = kj_strTargetNohinFile & "_SE.txt"
					If kj_GetChkErrTxt(7) = False Then
						GoTo L1
					End If
				Case 2 '給付台帳
					fraSyori.Text = "組合員票登録作業"
					kj_strCyousa_Cd = "3"
					kj_strTargetCyosaDat = kj_strIniCyosaDatKI
					kj_strTargetNohinDate = kj_strIniValNohinDatKI
					kj_strTargetDatReadLog = kj_strIniDatReadKILog
					kj_strTargetNohinFile = kj_strTargetNohinFile & "_KI.txt"
					If kj_GetChkErrTxt(8) = False Then
						GoTo L1
					End If
			End Select 
			
			' The caption of the checked option becomes the target list name.
			kj_strTargetListName = optList(Index).Text
			' The frame must be enabled before BtnCtrl, because BtnCtrl turns off every menu
			' button while the frame is disabled.
			fraSyori.Enabled = True
			Call BtnCtrl()
			Exit Sub
			
L1: 
			' Error or failed check path: the frame is disabled, so BtnCtrl leaves only the option
			' states and disables every menu button.
			fraSyori.Enabled = False
			Call BtnCtrl()
		End If
	End Sub
	
	'初期表示処理
	Private Function InitDisp() As Boolean
		
		Dim i As Integer
		
		On Error GoTo L1
		
		' Stays False unless every step below completes. Both L1 paths return False.
		InitDisp = False
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		kj_strMsgCd = ""
		kj_strMsgX = ""
		kj_strMsgY = ""
		kj_strMsgZ = ""
		
		' Counts are reset to 0 on every call, so stale numbers never remain if the table has no
		' data.
		For i = lblCnt.LBound To lblCnt.UBound
			lblCnt(i).Text = CStr(0)
		Next 
		
		' Title, header and label enabling run only on the first call.
		If blnIniOK = False Then
			Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"
			lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName)
			'作業区分判定項目指定
			kj_strCyousa_Cd = ""
			'保険者票件数ラベル制御
			If kj_strIniValHokenTaisyo = "2" Then
				' Category n with setting "2" enables lblWaku n and n+4, lblCnt 2n and 2n+1, and
				' lblMakeDate n. For example, setai (n=1) uses lblWaku 1 and 5, lblCnt 2 and 3,
				' and lblMakeDate 1.
				lblWaku(0).Enabled = True
				lblWaku(4).Enabled = True
				lblCnt(0).Enabled = True
				lblCnt(1).Enabled = True
				lblMakeDate(0).Enabled = True
			Else
				lblWaku(0).Enabled = False
				lblWaku(4).Enabled = False
				lblCnt(0).Enabled = False
				lblCnt(1).Enabled = False
				lblMakeDate(0).Enabled = False
			End If
			'世帯票件数ラベル制御
			If kj_strIniValSetaiTaisyo = "2" Then
				lblWaku(1).Enabled = True
				lblWaku(5).Enabled = True
				lblCnt(2).Enabled = True
				lblCnt(3).Enabled = True
				lblMakeDate(1).Enabled = True
			Else
				lblWaku(1).Enabled = False
				lblWaku(5).Enabled = False
				lblCnt(2).Enabled = False
				lblCnt(3).Enabled = False
				lblMakeDate(1).Enabled = False
			End If
			'組合員票件数ラベル制御
			If kj_strIniValKumiaTaisyo = "2" Then
				lblWaku(2).Enabled = True
				lblWaku(6).Enabled = True
				lblCnt(4).Enabled = True
				lblCnt(5).Enabled = True
				lblMakeDate(2).Enabled = True
			Else
				lblWaku(2).Enabled = False
				lblWaku(6).Enabled = False
				lblCnt(4).Enabled = False
				lblCnt(5).Enabled = False
				lblMakeDate(2).Enabled = False
			End If
		End If
		
		'標準構造体に該当データがあるか検索
		If Not kj_KJLH_KnrTblGet(kj_lngDllRtn) Then
			' A False result with return code 0 counts as no data: the zeroed labels stay and the
			' display continues. A nonzero code sets message B0010 and goes to L1 to show it.
			If kj_lngDllRtn <> 0 Then
				kj_strMsgCd = "B0010"
				kj_strMsgX = "管理情報"
				kj_strMsgY = "kjLH_KnrTblGet"
				kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
				GoTo L1
			End If
		Else
			'保険者台帳件数の表示
			With kj_hokensya_kanri_tbl_rec.dat(0)
				If kj_strIniValHokenTaisyo = "2" Then
					' "##,##0" adds thousands separators, so 12345 shows as "12,345" and 0 shows
					' as "0".
					lblCnt(0).Text = VB6.Format(.hs_cnt_on, "##,##0")
					lblCnt(1).Text = VB6.Format(.hs_cnt_off, "##,##0")
                    lblMakeDate(0).Text = kj_strIniValNohinDatHS
				Else
					lblCnt(0).Text = CStr(0)
					lblCnt(1).Text = CStr(0)
                    ' The dash marks a category that is not in scope. BtnCtrl compares delivery
                    ' dates with the same dash.
                    lblMakeDate(0).Text = "―"
				End If
				'世帯票件数の表示
				If kj_strIniValSetaiTaisyo = "2" Then
					lblCnt(2).Text = VB6.Format(.se_cnt_on, "##,##0")
					lblCnt(3).Text = VB6.Format(.se_cnt_off, "##,##0")
                    lblMakeDate(1).Text = kj_strIniValNohinDatSE
				Else
					lblCnt(2).Text = CStr(0)
					lblCnt(3).Text = CStr(0)
                    lblMakeDate(1).Text = "―"
				End If
				'組合員票件数の表示
				If kj_strIniValKumiaTaisyo = "2" Then
					lblCnt(4).Text = VB6.Format(.ki_cnt_on, "##,##0")
					lblCnt(5).Text = VB6.Format(.ki_cnt_off, "##,##0")
                    lblMakeDate(2).Text = kj_strIniValNohinDatKI
                Else
					lblCnt(4).Text = CStr(0)
					lblCnt(5).Text = CStr(0)
                    lblMakeDate(2).Text = "―"
				End If
			End With 
		End If
		' Button states are recalculated after every refresh.
		Call BtnCtrl()
		
		' On the first display every menu button is disabled, overriding BtnCtrl, until a category
		' option is chosen.
		If blnIniOK = False Then
			'処理メニュー選択不可
			For i = cmdMenu.LBound To cmdMenu.UBound
				cmdMenu(i).Enabled = False
			Next 
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		InitDisp = True
		Exit Function
		
L1: 
		' A runtime error is logged through gl_Com.VbErrorVB6 to the system log file. Otherwise a
		' pending message code set above is shown with kj_DispMsgBox.
		If Err.Number <> 0 Then
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmMenu.InitDisp", "初期表示", "InitDisp", Err.Number, Err.Description)
		Else
			If kj_strMsgCd <> "" Then
				Call kj_DispMsgBox()
			End If
		End If
		' The cursor is restored on the failure path too.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Function
	
	'************************************************************************************************
	'機能      : ボタン制御処理
	'
	'返り値    : なし
	'
	'機能説明  : なし
	'
	'備考      : なし
	'************************************************************************************************
	Private Sub BtnCtrl()

        '対象者種類判定処理
        If kj_strIniValHokenTaisyo = "2" Then
            ' Only the Enabled state follows the setting. Checked is left unchanged.
            optList(0).Enabled = True
        Else
            optList(0).Enabled = False
        End If
        If kj_strIniValSetaiTaisyo = "2" Then
            optList(1).Enabled = True
        Else
            optList(1).Enabled = False
        End If
        If kj_strIniValKumiaTaisyo = "2" Then
            optList(2).Enabled = True
        Else
            optList(2).Enabled = False
        End If

        'ボタン制御
        If fraSyori.Enabled = False Then
            '処理制御ボタンを使用不可
            Dim i As Integer
            ' With the frame disabled, cmdEnd and cmdCancel keep whatever state they had.
            For i = cmdMenu.LBound To cmdMenu.UBound
                cmdMenu(i).Enabled = False
            Next
            Exit Sub
        End If

        '終了ボタン使用可
        cmdEnd.Enabled = True
        cmdCancel.Enabled = True
        '処理制御ボタン制御
        cmdMenu(0).Enabled = True
        cmdMenu(3).Enabled = True
        ' With no hoken records, only buttons 0 and 3 stay enabled, whatever the selected code.
        If kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then         '保険者台帳未入力制御
            cmdMenu(1).Enabled = False
            cmdMenu(2).Enabled = False
            cmdMenu(4).Enabled = False
            Exit Sub
        End If
        ' If the code matches none of these cases, such as "", buttons 1, 2 and 4 keep their
        ' previous states.
        Select Case kj_strCyousa_Cd
            Case "1"        '保険者票登録作業
                cmdMenu(4).Enabled = False
                ' hs_cnt drives button 1 here. For example, hs_cnt 0 disables it, and buttons 2
                ' and 4 are always off for this code.
                If kj_hokensya_kanri_tbl_rec.dat(0).hs_cnt > 0 Then
                    cmdMenu(1).Enabled = True
                Else
                    cmdMenu(1).Enabled = False
                End If
                cmdMenu(2).Enabled = False
            Case "2"        '世帯票登録作業
                ' A zero se_cnt disables both button 1 and button 4.
                If kj_hokensya_kanri_tbl_rec.dat(0).se_cnt > 0 Then
                    cmdMenu(1).Enabled = True
                    cmdMenu(4).Enabled = True
                Else
                    cmdMenu(1).Enabled = False
                    cmdMenu(4).Enabled = False
                End If
                ' Button 2 is usable only when the setai delivery date setting is not the dash.
                If kj_strIniValNohinDatSE = "―" Then
                    cmdMenu(2).Enabled = False
                Else
                    cmdMenu(2).Enabled = True
                End If
            Case "3"        '組合員票登録作業
                If kj_hokensya_kanri_tbl_rec.dat(0).ki_cnt > 0 Then
                    cmdMenu(1).Enabled = True
                    cmdMenu(4).Enabled = True
                Else
                    cmdMenu(1).Enabled = False
                    cmdMenu(4).Enabled = False
                End If
                ' The kumiai delivery date setting works the same way as the setai one above.
                If kj_strIniValNohinDatKI = "―" Then
                    cmdMenu(2).Enabled = False
                Else
                    cmdMenu(2).Enabled = True
                End If
        End Select
     End Sub
End Class
