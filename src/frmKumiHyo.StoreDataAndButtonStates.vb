' Copies what the user entered in the ssKumi grids into shared record structures, and sets which
' buttons and panels can be used. SetData reads ssKumi_0 through ssKumi_4 into kj_ki_details_rec,
' the first ssKumi_5 row into kj_ki_private_rec, and each later non-blank ssKumi_5 row into
' kj_ki_private_rec2 and kj_ki_Age. When kj_lngSagyouKbn is 1, SetData also fills kj_header_rec.
' BtnCtrl enables or disables controls from the print flag, the work mode in kj_lngSagyouKbn, the
' history sequence values and the current row position. Each function returns True only when it
' reaches its end; a runtime error is logged through gl_Com.VbErrorVB6 and the function returns
' False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmKumiHyo
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで必要です。"
#End Region
	
	'************************************
	'*　機能：データセット
	'*
	'*　返り値:なし
	'*
	'*　機能：画面上のデータを構造体へ格納する
	'*
	'*　備考：
	'************************************
	Public Function SetData() As Boolean
		
		Dim intZaiseki As Integer
		Dim intLoop_Mei As Integer
		Dim intCol As Integer
		Dim varWork As Object
		Dim strWork1 As String = ""
		Dim intError As Integer
		Dim strWk_Kigo As String = ""
		
		On Error GoTo SetData_Err
		
        ' SetData starts as False, and the error path at SetData_Err logs without assigning it, so
        ' any runtime error in this function returns False.
        SetData = False

        With kj_ki_details_rec
            ' The header is built only for work mode 1. Other modes leave kj_header_rec as it
            ' already was.
            If kj_lngSagyouKbn = 1 Then

                With kj_header_rec
                    .H_Year = kj_strIniValNendoS
                    ' The record number is 1 when hoken_num is 0. Otherwise it is the value
                    ' RecordGet writes into intZaiseki plus one, so 5 gives "6". If RecordGet
                    ' fails, kj_lngDllRtn is reset to 0 and the number falls back to 1.
                    If kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then
                        '１保険者目
                        intZaiseki = 1
                    Else
                        If Not gl_SLT.RecordGet(kj_strIniDatDir & "\" & kj_strTargetCyosaDat, intZaiseki, kj_lngDllRtn) Then
                            kj_lngDllRtn = 0
                            intZaiseki = 1
                        Else
                            intZaiseki = intZaiseki + 1
                        End If
                    End If
                    .H_Record = kj_GetNoKanma(CStr(intZaiseki), 10)
                    ' The kind and make codes are fixed, and the reserved, date and time fields
                    ' are filled with Space(n) of their own lengths.
                    .H_Chosa_knd = "3"
                    .H_Make_kbn = "2"
                    .H_Make_date = Space(8)
                    .H_Err_Flg = "0"
                    .H_Ret_Flg = " "
                    .H_Punch_Flg = " "
                    .H_Reserved01 = Space(2)
                    .H_Reserved02 = Space(1)
                    .H_Del_flg = " "
                    .H_Make_time1 = Space(6)
                    .A_22 = Space(2)
                    .A_23 = Space(11)

                End With

            End If

            varWork = ssKumi_0.ActiveSheet.GetText(0, 0)
            strWork1 = Trim(varWork)
            ' Each cell is trimmed and passed with a fixed second argument for its field: 2, 3, 1
            ' and 5 for K_01 to K_04, then 12, 12 and 9 for the three cells of each of ssKumi_1 to
            ' ssKumi_4.
            .K_01 = kj_GetNoKanma(strWork1, 2)

            varWork = ssKumi_0.ActiveSheet.GetText(0, 1)
            strWork1 = Trim(varWork)
            .K_02 = kj_GetNoKanma(strWork1, 3)

            varWork = ssKumi_0.ActiveSheet.GetText(0, 2)
            ' Only the first character of the trimmed cell is kept for K_03.
            strWork1 = Trim(VB.Left(Trim(varWork), 1))
            .K_03 = kj_GetNoKanmaSpace(strWork1, 1)

            varWork = ssKumi_0.ActiveSheet.GetText(0, 3)
            strWork1 = Trim(varWork)
            .K_04 = kj_GetNoKanmaSpace(strWork1, 5)

            varWork = ssKumi_1.ActiveSheet.GetText(0, 0)
            strWork1 = Trim(varWork)
            .K_11 = kj_GetNoKanmaSpace(strWork1, 12)
            varWork = ssKumi_1.ActiveSheet.GetText(0, 1)
            strWork1 = Trim(varWork)
            .K_12 = kj_GetNoKanmaSpace(strWork1, 12)

            varWork = ssKumi_1.ActiveSheet.GetText(0, 2)
            strWork1 = Trim(varWork)
            .K_13 = kj_GetNoKanmaSpace(strWork1, 9)

            varWork = ssKumi_2.ActiveSheet.GetText(0, 0)
            strWork1 = Trim(varWork)
            .K_21 = kj_GetNoKanmaSpace(strWork1, 12)
            varWork = ssKumi_2.ActiveSheet.GetText(0, 1)
            strWork1 = Trim(varWork)
            .K_22 = kj_GetNoKanmaSpace(strWork1, 12)

            varWork = ssKumi_2.ActiveSheet.GetText(0, 2)
            strWork1 = Trim(varWork)
            .K_23 = kj_GetNoKanmaSpace(strWork1, 9)

            varWork = ssKumi_3.ActiveSheet.GetText(0, 0)
            strWork1 = Trim(varWork)
            .K_31 = kj_GetNoKanmaSpace(strWork1, 12)
            varWork = ssKumi_3.ActiveSheet.GetText(0, 1)
            strWork1 = Trim(varWork)
            .K_32 = kj_GetNoKanmaSpace(strWork1, 12)

            varWork = ssKumi_3.ActiveSheet.GetText(0, 2)
            strWork1 = Trim(varWork)
            .K_33 = kj_GetNoKanmaSpace(strWork1, 9)

            varWork = ssKumi_4.ActiveSheet.GetText(0, 0)
            strWork1 = Trim(varWork)
            .K_41 = kj_GetNoKanmaSpace(strWork1, 12)
            varWork = ssKumi_4.ActiveSheet.GetText(0, 1)
            strWork1 = Trim(varWork)
            .K_42 = kj_GetNoKanmaSpace(strWork1, 12)

            varWork = ssKumi_4.ActiveSheet.GetText(0, 2)
            strWork1 = Trim(varWork)
            .K_43 = kj_GetNoKanmaSpace(strWork1, 9)

        End With

        ' The head record is reset to blanks. K_53 is five spaces, matching the one character plus
        ' two plus two that are assembled into it below.
        With kj_ki_private_rec
            .K_51 = " "
            .K_52 = " "
            .K_53 = New String(" "c, 5)
            .K_54 = " "
        End With

        ' ReDim without Preserve throws away earlier detail rows and ages and leaves 12 slots (0
        ' to 11). A 13th non-blank detail row raises an index error, which ends in SetData_Err.
        ReDim kj_ki_private_rec2(11)
        ReDim kj_ki_Age(11)
        Dim intIdx As Integer
        For intIdx = 0 To UBound(kj_ki_private_rec2)
            kj_ki_Age(intIdx) = ""
            With kj_ki_private_rec2(intIdx)
                .K_51 = " "
                .K_52 = " "
                .K_53 = New String(" "c, 5)
            End With
        Next

        intIdx = 0
        With kj_ki_private_rec
            ' Row 0 of ssKumi_5, from column index 2 onward, goes to kj_ki_private_rec and its age
            ' to kj_ki_Age(0).
            varWork = ssKumi_5.ActiveSheet.GetText(0, 2)
            strWork1 = Trim(VB.Left(varWork, 1))
            .K_51 = kj_GetNoKanmaSpace(strWork1, 1)

            varWork = ssKumi_5.ActiveSheet.GetText(0, 3)
            strWork1 = Trim(VB.Left(varWork, 1))
            .K_52 = kj_GetNoKanmaSpace(strWork1, 1)

            varWork = ssKumi_5.ActiveSheet.GetText(0, 4)
            strWork1 = Trim(VB.Left(varWork, 1))
            ' K_53 is assembled from three cells: one character from column index 4, then columns
            ' 5 and 6, each added as two characters or as two spaces when the cell is blank.
            strWk_Kigo = kj_GetNoKanmaSpace(strWork1, 1)

            varWork = ssKumi_5.ActiveSheet.GetText(0, 5)
            strWork1 = Trim(varWork)
            If strWork1 = "" Then
                strWk_Kigo = strWk_Kigo & Space(2)
            Else
                strWk_Kigo = strWk_Kigo & kj_GetNoKanma(strWork1, 2)
            End If
            varWork = ssKumi_5.ActiveSheet.GetText(0, 6)
            strWork1 = Trim(varWork)
            If strWork1 = "" Then
                .K_53 = strWk_Kigo & Space(2)
            Else
                .K_53 = strWk_Kigo & kj_GetNoKanma(strWork1, 2)
            End If
            varWork = ssKumi_5.ActiveSheet.GetText(0, 7)
            kj_ki_Age(intIdx) = Trim(varWork)
            varWork = ssKumi_5.ActiveSheet.GetText(0, 8)
            strWork1 = Trim(VB.Left(varWork, 1))
            .K_54 = kj_GetNoKanmaSpace(strWork1, 1)

            ' The K_50 value from before this edit is saved before the loop overwrites it. When it
            ' holds Chr(0), only the trimmed text before the first null is kept, for the
            ' comparison at the end.
            If InStr(kj_ki_details_rec.K_50, Chr(0)) > 0 Then
                kj_strK50_Workdata = Trim(VB.Left(kj_ki_details_rec.K_50, InStr(kj_ki_details_rec.K_50, Chr(0)) - 1))
            Else
                kj_strK50_Workdata = kj_ki_details_rec.K_50
            End If

            intIdx = 0
            ' Loop counters are 1-based while GetText is 0-based, hence the "- 1". Detail rows
            ' start at the second grid row.
            For intLoop_Mei = 2 To ssKumi_5.ActiveSheet.RowCount
                intError = 0
                ' Blank cells are counted from column 3 to the last column. Column 2, the item
                ' number, is left out of the count.
                For intCol = 3 To ssKumi_5.ActiveSheet.ColumnCount
                    varWork = ssKumi_5.ActiveSheet.GetText(intLoop_Mei - 1, intCol - 1)
                    strWork1 = Trim(varWork)
                    If strWork1 = "" Then
                        intError = intError + 1
                    End If
                Next intCol

                For intCol = 2 To ssKumi_5.ActiveSheet.ColumnCount
                    ' When all ColumnCount-2 counted cells are blank, the -1 here cancels the +1
                    ' after the column loop, so a blank row takes no slot and later rows move up.
                    ' For example, with 9 columns, 7 blank cells skips the row.
                    If intError = ssKumi_5.ActiveSheet.ColumnCount - 2 Then
                        intIdx = intIdx - 1
                        Exit For
                    End If

                    With kj_ki_private_rec2(intIdx)

                        ' Varをワークへ
                        varWork = ssKumi_5.ActiveSheet.GetText(intLoop_Mei - 1, intCol - 1)
                        strWork1 = Trim(varWork)

                        ' 画面の項目の置き換え
                        Select Case intCol
                            Case 2      '項番
                                ' When the item number runs more than one ahead of the slot index,
                                ' K_50 becomes "00" for slot 0 or the previous K_50 plus one;
                                ' otherwise it takes the item number. CInt raises an error on a
                                ' blank or non-numeric number in a non-blank row.
                                If CInt(strWork1) - intIdx > 1 Then
                                    If intIdx = 0 Then
                                        kj_ki_details_rec.K_50 = "00"
                                    Else
                                        kj_ki_details_rec.K_50 = kj_GetNoKanma(CStr(CDbl(New String(kj_ki_details_rec.K_50)) + 1), 2)
                                    End If
                                Else
                                    kj_ki_details_rec.K_50 = kj_GetNoKanma(strWork1, 2)
                                End If
                            Case 3      '氏名（カナ）

                                strWork1 = Trim(VB.Left(strWork1, 1))
                                .K_51 = kj_GetNoKanmaSpace(strWork1, 1)

                            Case 4      'ID
                                strWork1 = Trim(VB.Left(strWork1, 1))
                                .K_52 = kj_GetNoKanmaSpace(strWork1, 1)

                            Case 5      '記号（左）
                                strWork1 = Trim(VB.Left(strWork1, 1))
                                strWk_Kigo = kj_GetNoKanmaSpace(strWork1, 1)
                            ' strWk_Kigo carries from column 5 through column 7 of the same row.
                            ' This works only because the columns are visited in ascending order.
                            Case 6      '記号
                                strWork1 = Trim(varWork)
                                If strWork1 = "" Then
                                    strWk_Kigo = strWk_Kigo & Space(2)
                                Else
                                    strWk_Kigo = strWk_Kigo & kj_GetNoKanma(strWork1, 2)
                                End If

                            Case 7      '記号（右）
                                strWork1 = Trim(varWork)
                                If strWork1 = "" Then
                                    .K_53 = strWk_Kigo & Space(2)
                                Else
                                    .K_53 = strWk_Kigo & kj_GetNoKanma(strWork1, 2)
                                End If

                            Case 8      '年齢
                                ' Ages are stored by slot index, parallel to kj_ki_private_rec2.
                                kj_ki_Age(intIdx) = Trim(varWork)
                        End Select

                    End With
                Next intCol
                intIdx = intIdx + 1
            Next intLoop_Mei

            ' The final count replaces whatever case 2 set: the head row plus each stored detail
            ' row. For example, 3 non-blank detail rows give intIdx 3 and a value built from 4.
            kj_ki_details_rec.K_50 = kj_GetNoKanma(CStr(intIdx + 1), 2)

            '修正時の被保険者数チェック
            kj_strK50_ErrCheck_Flg = ""
            ' The flag is set only when the new count differs from the value saved before the loop
            ' and that saved value is not empty. With an empty saved value, the flag never fires.
            If kj_ki_details_rec.K_50 <> kj_strK50_Workdata And kj_strK50_Workdata <> "" Then
                kj_strK50_ErrCheck_Flg = "2" & Chr(0)
            End If

        End With

        SetData = True

        Exit Function

SetData_Err:
        ' The error is logged with the form and method name, and the function returns False.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.SetData", "データ編集", "画面上のデータを構造体へ格納", Err.Number, Err.Description)
    End Function
	
	''' <summary>
	''' Returns True after the controls are set, and False when an error is logged. It reads module
	''' state only and changes nothing but the Enabled properties and the lock state set through
	''' kj_CtlRock.
	''' </summary>
	Public Function BtnCtrl() As Boolean
		
		On Error GoTo BtnCtrl_Err
		
        BtnCtrl = False

        Dim lngHistorySeq As Integer        'シーケンスNo
        Dim lngHistoryBeforeIdx As Integer  'テーブル添字
        Dim lngHistoryBeforeSeq As Integer  'シーケンスNo

        '印刷中の場合、おもに印刷ボタンを押した場合はこちらへ
        If blnPrint = True Then

            ' While printing, kj_CtlRock(False) locks the form, and every action, page and
            ' error-list control is disabled so that nothing else can start.
            Call kj_CtlRock(False, Me)              '初期設定時のコントロール制御

            cmdPrint.Enabled = False         '印刷ボタン
            cmdHistory(0).Enabled = False
            cmdHistory(1).Enabled = False
            cmdList.Enabled = False
            cmdChk.Enabled = False
            cmdSave.Enabled = False
            cmdDel.Enabled = False
            cmdCancel.Enabled = False
            BtnCtrl = True
            cmdPage(0).Enabled = False       '←ﾎﾞﾀﾝ
            lblBefore.Enabled = False
            cmdPage(1).Enabled = False       '→ﾎﾞﾀﾝ
            lblNext.Enabled = False
            cmdErrALL.Enabled = False                   'エラー一覧:一括チェック訂正
            ssErrLst.Enabled = False
            vsbErrMsg.Enabled = False                   'エラー一覧:縦スクロールバー
            fraErr.Enabled = False

        Else

            cmdCancel.Enabled = True         '中止ボタン
            cmdPrint.Enabled = True          '印刷ボタン

            'エラーリストタブ
            If fraErr.Visible = True Then
                fraErr.Enabled = True
                ssErrLst.Enabled = True
                vsbErrMsg.Enabled = True
                If ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
                    cmdErrALL.Enabled = True
                Else
                    cmdErrALL.Enabled = False
                End If
            End If

            '追加修正の場合
            If kj_lngSagyouKbn <= 2 Then

                ' Work modes 1 and 2 unlock the form through kj_CtlRock(True).
                Call kj_CtlRock(True, Me)

                '削除データ検索(被保険者番号検索ボタン)
                If kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then
                    cmdList.Enabled = False 'データ検索のみ 
                Else
                    If kj_hokensya_kanri_tbl_rec.dat(0).ki_cnt > 0 Then
                        cmdList.Enabled = True
                    Else
                        cmdList.Enabled = False
                    End If
                End If

                cmdChk.Enabled = True   'チェックボタン
                cmdDel.Enabled = False   '削除ボタン

                ' Mode 1 with kj_lngMaxSeq at 99 turns off save and both history buttons. Mode 2
                ' with kj_lngMaxSeq at 0 turns off save only.
                If kj_lngSagyouKbn = 1 And kj_lngMaxSeq = 99 Then
                    '履歴ボタン以外の処理ボタンを使用不可にする
                    cmdSave.Enabled = False
                    cmdHistory(0).Enabled = False
                    cmdHistory(1).Enabled = False
                Else
                    If kj_lngSagyouKbn = 2 And kj_lngMaxSeq = 0 Then
                        cmdSave.Enabled = False
                    Else
                        cmdSave.Enabled = True
                    End If

                    '履歴前後ボタン
                    lngHistorySeq = kj_ki_history_rec(kj_lngNowIdx).SEQ   'シーケンス
                    ' With no history, both buttons are off. At sequence 0 only forward is on, and
                    ' at the top sequence only back is on.
                    If kj_lngMaxSeq = 0 Then
                        cmdHistory(0).Enabled = False    '←ボタン
                        cmdHistory(1).Enabled = False    '→ボタン
                    Else
                        If lngHistorySeq = 0 Then
                            cmdHistory(0).Enabled = False    '←ボタン
                            cmdHistory(1).Enabled = True     '→ボタン
                        Else
                            If lngHistorySeq = kj_lngMaxSeq Then
                                cmdHistory(0).Enabled = True     '←ボタン
                                cmdHistory(1).Enabled = False     '→ボタン
                            Else
                                ' The slot before index 0 is 9, so kj_ki_history_rec is treated as
                                ' a ten-slot ring. If the current SEQ is below the previous
                                ' slot's, the current entry is the oldest, so back is off. For
                                ' example, slot 0 with SEQ 3 and slot 9 with SEQ 12 gives back off
                                ' and forward on.
                                If kj_lngNowIdx > 0 Then
                                    lngHistoryBeforeIdx = kj_lngNowIdx - 1
                                Else
                                    lngHistoryBeforeIdx = 9
                                End If
                                lngHistoryBeforeSeq = kj_ki_history_rec(lngHistoryBeforeIdx).SEQ
                                If lngHistorySeq < lngHistoryBeforeSeq Then
                                    cmdHistory(0).Enabled = False    '←ボタン
                                    cmdHistory(1).Enabled = True     '→ボタン
                                Else
                                    cmdHistory(0).Enabled = True     '←ボタン
                                    cmdHistory(1).Enabled = True     '→ボタン
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                '削除処理の場合

                If kj_lngSagyouKbn >= 3 Then

                    ' Modes 3 and above lock the form, then re-enable fraKUMI, delete and search,
                    ' and leave check, save and history off.
                    Call kj_CtlRock(False, Me)

                    fraKUMI.Enabled = True
                    cmdHistory(0).Enabled = False
                    cmdHistory(1).Enabled = False
                    cmdChk.Enabled = False
                    cmdSave.Enabled = False
                    cmdDel.Enabled = True                'ボタン「削除実行」表示
                    cmdList.Enabled = True

                End If

            End If

            '各種ﾎﾞﾀﾝの表示
            If kj_lngRow > 0 Then
                ' Page back needs a row above 0 and a mode other than 3. Page forward is off on
                ' the last row, kj_lngRow_All - 1.
                If kj_lngSagyouKbn = 3 Then
                    cmdPage(0).Enabled = False       '←ﾎﾞﾀﾝ
                    lblBefore.Enabled = False
                Else
                    cmdPage(0).Enabled = True       '←ﾎﾞﾀﾝ
                    lblBefore.Enabled = True
                End If
            Else
                cmdPage(0).Enabled = False       '←ﾎﾞﾀﾝ
                lblBefore.Enabled = False
            End If
            If kj_lngRow = kj_lngRow_All - 1 Then
                cmdPage(1).Enabled = False       '→ﾎﾞﾀﾝ
                lblNext.Enabled = False
            Else
                cmdPage(1).Enabled = True       '→ﾎﾞﾀﾝ
                lblNext.Enabled = True
            End If

        End If

        BtnCtrl = True

        Exit Function

BtnCtrl_Err:
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.BtnCtrl", "ﾎﾞﾀﾝ制御", "各種ﾎﾞﾀﾝの制御を行う", Err.Number, Err.Description)
    End Function
End Class
