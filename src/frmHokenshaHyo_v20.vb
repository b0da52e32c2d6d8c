' Sets the enabled and visible state of the form's buttons and error panel from shared state, and
' reports whether two copies of the insurer detail record still match. BtnCtrl reads the print
' flag blnPrint, the work mode kj_lngSagyouKbn, the highest history sequence kj_lngMaxSeq and the
' current slot kj_lngNowIdx in kj_hs_history_rec, so the buttons reflect these values only as of
' the last call. ChangeChk compares kj_hs_details_ini_rec with kj_hs_details_rec field by field
' and returns True only when every compared field matches. Both methods start with a False result
' and, on a runtime error, log it through gl_Com.VbErrorVB6 instead of raising it.
Partial Friend Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form
    '------------------------------------------------------------------------------------------------------------------
    '   部品化対応

#Region "Windows フォーム デザイナーで必要です。"

#End Region

    '============================================================================
    '   機能      : 各種ﾎﾞﾀﾝの制御
    '   返り値    : 
    '   機能説明  : 
    '   備考      : 
    '============================================================================
    Public Function BtnCtrl() As Boolean
        ' Any runtime error jumps to BtnCtrl_ERR, which logs it; the caller then sees the return
        ' value as it stood at that point instead of an exception.
        On Error GoTo BtnCtrl_ERR

        ' False is the result left in place if a runtime error interrupts the method; True is
        ' assigned just before the exit paths.
        BtnCtrl = False

        ' i is the history slot before the current one; now_seq and chk_seq are the SEQ values of
        ' the current slot and of that previous slot, compared below to choose the history
        ' buttons.
        Dim i As Integer            '履歴Index
        Dim now_seq As Integer      'SEQ
        Dim chk_seq As Integer      'SEQチェック

        '----- 2024.02.22 オンライン資格確認等対応 -----
        If blnPrint Then
            '印刷中、ボタンの制御はしない
            kj_CtlRock(False, Me)
            ' While blnPrint is set, every action button, the calculation button and the error
            ' area are disabled whatever the work mode, and the method leaves before the mode
            ' logic below.
            cmdPrint.Enabled = False
            cmdHistory(0).Enabled = False
            cmdHistory(1).Enabled = False
            cmdList.Enabled = False
            cmdChk.Enabled = False
            cmdSave.Enabled = False
            cmdDel.Enabled = False

            cmdCancel.Enabled = False

            ' Success is reported here, and the remaining error-area controls are disabled before
            ' the early exit.
            BtnCtrl = True

            cmdCal.Enabled = False
            cmdErrALL.Enabled = False
            ssErrLst.Enabled = False
            vsbErrMsg.Enabled = False
            fraErr.Enabled = False
            Exit Function
        Else
        End If
        '----- ----- ----- -----

        cmdCancel.Enabled = True    'Caption用に追加（Falseはあらかじめセットしておく必要有）

        ' Outside printing, print and cancel are enabled in every mode, so a form last set up
        ' during printing gets them back.
        cmdPrint.Enabled = True      '2014.01 追加
        '---エラー表示エリアについて
        If fraErr.Visible = True Then
            ' The error frame, list and scroll bar are enabled only while the frame is visible;
            ' when it is hidden they keep whatever state they already had.
            fraErr.Enabled = True
            ssErrLst.Enabled = True
            vsbErrMsg.Enabled = True
            'スクロール対応
            If ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
                cmdErrALL.Enabled = True
            Else
                cmdErrALL.Enabled = False
            End If
        Else
        End If


        ' Work modes 2 and below take this branch; the button settings made after the kj_CtlRock
        ' call are the ones that remain.
        If kj_lngSagyouKbn <= 2 Then
            kj_CtlRock(True, Me)
            cmdList.Enabled = False 'リストは手入力禁止
            cmdChk.Enabled = True   '2011.06.23 有効に変更
            cmdDel.Enabled = False  '2014.01 

            ' Mode 1 with the sequence already at 99 shuts off saving and both history directions
            ' and hides the calculation button; every other combination goes to the Else branch.
            If kj_lngSagyouKbn = 1 And kj_lngMaxSeq = 99 Then
                cmdSave.Enabled = False   '新規で履歴が99の場合、登録はしない
                cmdHistory(0).Enabled = False   '古い履歴は出さない
                cmdHistory(1).Enabled = False   '新しい履歴も出さない
                cmdCal.Visible = False   '2014.09.25
            Else
                '2012.03 修正
                If kj_lngSagyouKbn = 1 Then
                    cmdCal.Visible = False    '2014.09.25
                Else
                    cmdCal.Visible = True       '2014.09.25
                    cmdCal.Enabled = True       '2014.09.25
                End If

                ' Only mode 2 with kj_lngMaxSeq 0 blocks saving here; mode 1 with a maximum of 0
                ' can still save.
                If kj_lngSagyouKbn = 2 And kj_lngMaxSeq = 0 Then
                    cmdSave.Enabled = False     'まだ入力されていない場合は登録はしない
                Else
                    cmdSave.Enabled = True
                End If

                ' kj_lngNowIdx must be a valid index into kj_hs_history_rec; an out-of-range index
                ' raises an error that goes to the handler.
                now_seq = kj_hs_history_rec(kj_lngNowIdx).SEQ

                '2020.04.16 ソースレビュー修正(Start)
                If kj_lngMaxSeq = 0 Then    '----- 0件 -----
                    ' Cases are tested in order: no history at all, current SEQ 0, current SEQ
                    ' equal to the maximum, and otherwise a comparison with the previous slot.
                    cmdHistory(0).Enabled = False
                    cmdHistory(1).Enabled = False
                ElseIf now_seq = 0 Then     '2012.02
                    cmdHistory(0).Enabled = False   '古い履歴は出さない
                    cmdHistory(1).Enabled = True    '新しい履歴は出す
                ElseIf now_seq = kj_lngMaxSeq Then      '最終SEQなら新しい履歴は出さない
                    cmdHistory(0).Enabled = True
                    cmdHistory(1).Enabled = False
                Else
                    ' The previous slot wraps from 0 to 9, so slot 9 counts as the predecessor of
                    ' slot 0; e.g. kj_lngNowIdx 0 reads slot 9 and kj_lngNowIdx 4 reads slot 3.
                    If kj_lngNowIdx > 0 Then
                        i = kj_lngNowIdx - 1
                    Else
                        i = 9
                    End If

                    chk_seq = kj_hs_history_rec(i).SEQ

                    ' An empty previous slot leaves both directions open; if the previous slot
                    ' holds a larger SEQ, e.g. current 5 and previous 7, only the newer button
                    ' stays enabled; otherwise, e.g. current 5 and previous 4, both are enabled.
                    If chk_seq = 0 Then
                        cmdHistory(0).Enabled = True
                        cmdHistory(1).Enabled = True
                    ElseIf now_seq < chk_seq Then
                        cmdHistory(0).Enabled = False
                        cmdHistory(1).Enabled = True
                    Else
                        cmdHistory(0).Enabled = True
                        cmdHistory(1).Enabled = True
                    End If
                End If
                '2020.04.16 ソースレビュー修正(End)
            End If
        ElseIf kj_lngSagyouKbn >= 3 Then
            ' Modes 3 and above call kj_CtlRock with False and then re-enable only the insurer
            ' frame; of the buttons set here only delete is enabled, alongside print and cancel
            ' enabled above.
            kj_CtlRock(False, Me)
            fraHokensha.Enabled = True
            cmdHistory(0).Enabled = False   '古い履歴は出さない
            cmdHistory(1).Enabled = False   '新しい履歴は出さない
            cmdChk.Enabled = False
            cmdSave.Enabled = False
            cmdDel.Enabled = True           '2014.01
            cmdCal.Visible = False
            cmdList.Enabled = False      '2013.02
        End If


        ' The two mode tests (2 or below, 3 or above) cover every integer, so one branch has run
        ' before success is reported.
        BtnCtrl = True

        Exit Function

BtnCtrl_ERR:
        ' Logs the program name, the log file path built from kj_strIniLogDir and kj_strIniSysLog,
        ' the method name and the error details; the function then ends with its current result.
        gl_Com.VbErrorVB6(kj_strIniPgName, (kj_strIniLogDir & "\" & kj_strIniSysLog), "frmHokenshaHyo.BtnCtrl", "ﾎﾞﾀﾝ制御", "各種ﾎﾞﾀﾝの制御を行う", Err.Number, Err.Description)

    End Function

    '--------------------------------------------------------------------------------
    '   機能：画面修正しているかﾁｪｯｸ
    '   引数：
    '   備考：
    '   
    '   
    '--------------------------------------------------------------------------------
    Public Function ChangeChk() As Boolean

        ' Field mismatches and runtime errors share the ChangeChk_ERR label; the handler tells
        ' them apart by Err.Number.
        On Error GoTo ChangeChk_ERR

        ' False therefore answers both "a field differs" and "the check failed".
        ChangeChk = False

        ' Each character field is wrapped in New String so the comparison is by text content; the
        ' first unequal field ends the scan.
        With kj_hs_details_ini_rec

            '記号
            If (New String(.H_01)) <> (New String(kj_hs_details_rec.H_01)) Then GoTo ChangeChk_ERR
            If (New String(.H_02)) <> (New String(kj_hs_details_rec.H_02)) Then GoTo ChangeChk_ERR
            If (New String(.H_03)) <> (New String(kj_hs_details_rec.H_03)) Then GoTo ChangeChk_ERR

            '券面記入内容
            '個人番号(被保険者番号)(2013.09.11)
            If (New String(.K_04)) <> (New String(kj_hs_details_rec.K_04)) Then GoTo ChangeChk_ERR
            '有効期限（2013.09.11）
            If (New String(.K_05)) <> (New String(kj_hs_details_rec.K_05)) Then GoTo ChangeChk_ERR
            '交付年月日（2013.09.11、名称記載省略）
            If (New String(.K_06)) <> (New String(kj_hs_details_rec.K_06)) Then GoTo ChangeChk_ERR
            '交付回数（2013.09.11、名称記載省略）
            If (New String(.K_07)) <> (New String(kj_hs_details_rec.K_07)) Then GoTo ChangeChk_ERR


            If (New String(.K_01)) <> (New String(kj_hs_details_rec.K_01)) Then GoTo ChangeChk_ERR
            If (New String(.K_02)) <> (New String(kj_hs_details_rec.K_02)) Then GoTo ChangeChk_ERR
            If (New String(.K_03)) <> (New String(kj_hs_details_rec.K_03)) Then GoTo ChangeChk_ERR
            '2020.04.08 追加(Start)
            '個人番号
            If (New String(.K_04)) <> (New String(kj_hs_details_rec.K_04)) Then GoTo ChangeChk_ERR
            '有効期限
            If (New String(.K_05)) <> (New String(kj_hs_details_rec.K_05)) Then GoTo ChangeChk_ERR
            '交付年月日
            If (New String(.K_06)) <> (New String(kj_hs_details_rec.K_06)) Then GoTo ChangeChk_ERR
            '交付回数
            If (New String(.K_07)) <> (New String(kj_hs_details_rec.K_07)) Then GoTo ChangeChk_ERR
            '2020.04.08 追加(End)
            '被保険者
            If (New String(.K_08)) <> (New String(kj_hs_details_rec.K_08)) Then GoTo ChangeChk_ERR
            If (New String(.K_09)) <> (New String(kj_hs_details_rec.K_09)) Then GoTo ChangeChk_ERR
            If (New String(.K_10)) <> (New String(kj_hs_details_rec.K_10)) Then GoTo ChangeChk_ERR
            If (New String(.K_11)) <> (New String(kj_hs_details_rec.K_11)) Then GoTo ChangeChk_ERR
            If (New String(.K_12)) <> (New String(kj_hs_details_rec.K_12)) Then GoTo ChangeChk_ERR
            If (New String(.K_13)) <> (New String(kj_hs_details_rec.K_13)) Then GoTo ChangeChk_ERR
            If (New String(.K_14)) <> (New String(kj_hs_details_rec.K_14)) Then GoTo ChangeChk_ERR
            If (New String(.K_15)) <> (New String(kj_hs_details_rec.K_15)) Then GoTo ChangeChk_ERR
            If (New String(.K_16)) <> (New String(kj_hs_details_rec.K_16)) Then GoTo ChangeChk_ERR
            If (New String(.K_17)) <> (New String(kj_hs_details_rec.K_17)) Then GoTo ChangeChk_ERR
            If (New String(.K_18)) <> (New String(kj_hs_details_rec.K_18)) Then GoTo ChangeChk_ERR
            If (New String(.K_19)) <> (New String(kj_hs_details_rec.K_19)) Then GoTo ChangeChk_ERR

            '記載内容チェック .I_01

            If (New String(.I_01)) <> (New String(kj_hs_details_rec.I_01)) Then GoTo ChangeChk_ERR
            If (New String(.I_02)) <> (New String(kj_hs_details_rec.I_02)) Then GoTo ChangeChk_ERR
            If (New String(.I_03)) <> (New String(kj_hs_details_rec.I_03)) Then GoTo ChangeChk_ERR
            If (New String(.I_04)) <> (New String(kj_hs_details_rec.I_04)) Then GoTo ChangeChk_ERR
            If (New String(.I_05)) <> (New String(kj_hs_details_rec.I_05)) Then GoTo ChangeChk_ERR
            If (New String(.I_06)) <> (New String(kj_hs_details_rec.I_06)) Then GoTo ChangeChk_ERR
            If (New String(.I_07)) <> (New String(kj_hs_details_rec.I_07)) Then GoTo ChangeChk_ERR
            If (New String(.I_08)) <> (New String(kj_hs_details_rec.I_08)) Then GoTo ChangeChk_ERR
            If (New String(.I_09)) <> (New String(kj_hs_details_rec.I_09)) Then GoTo ChangeChk_ERR
            If (New String(.I_10)) <> (New String(kj_hs_details_rec.I_10)) Then GoTo ChangeChk_ERR
            If (New String(.I_11)) <> (New String(kj_hs_details_rec.I_11)) Then GoTo ChangeChk_ERR
            If (New String(.I_12)) <> (New String(kj_hs_details_rec.I_12)) Then GoTo ChangeChk_ERR
            If (New String(.I_13)) <> (New String(kj_hs_details_rec.I_13)) Then GoTo ChangeChk_ERR
            If (New String(.I_14)) <> (New String(kj_hs_details_rec.I_14)) Then GoTo ChangeChk_ERR
            If (New String(.I_15)) <> (New String(kj_hs_details_rec.I_15)) Then GoTo ChangeChk_ERR
            If (New String(.I_16)) <> (New String(kj_hs_details_rec.I_16)) Then GoTo ChangeChk_ERR

            '記載内容チェック .T_01
            '機械化改良　T_15は不要
            If (New String(.T_01)) <> (New String(kj_hs_details_rec.T_01)) Then GoTo ChangeChk_ERR
            If (New String(.T_02)) <> (New String(kj_hs_details_rec.T_02)) Then GoTo ChangeChk_ERR
            If (New String(.T_03)) <> (New String(kj_hs_details_rec.T_03)) Then GoTo ChangeChk_ERR
            If (New String(.T_04)) <> (New String(kj_hs_details_rec.T_04)) Then GoTo ChangeChk_ERR
            If (New String(.T_05)) <> (New String(kj_hs_details_rec.T_05)) Then GoTo ChangeChk_ERR
            If (New String(.T_06)) <> (New String(kj_hs_details_rec.T_06)) Then GoTo ChangeChk_ERR
            If (New String(.T_07)) <> (New String(kj_hs_details_rec.T_07)) Then GoTo ChangeChk_ERR
            If (New String(.T_08)) <> (New String(kj_hs_details_rec.T_08)) Then GoTo ChangeChk_ERR
            If (New String(.T_09)) <> (New String(kj_hs_details_rec.T_09)) Then GoTo ChangeChk_ERR
            If (New String(.T_10)) <> (New String(kj_hs_details_rec.T_10)) Then GoTo ChangeChk_ERR
            If (New String(.T_11)) <> (New String(kj_hs_details_rec.T_11)) Then GoTo ChangeChk_ERR
            If (New String(.T_12)) <> (New String(kj_hs_details_rec.T_12)) Then GoTo ChangeChk_ERR
            If (New String(.T_13)) <> (New String(kj_hs_details_rec.T_13)) Then GoTo ChangeChk_ERR
            If (New String(.T_14)) <> (New String(kj_hs_details_rec.T_14)) Then GoTo ChangeChk_ERR
            If (New String(.T_16)) <> (New String(kj_hs_details_rec.T_16)) Then GoTo ChangeChk_ERR

            ' Reached only when every listed field matched, so True means no difference was found.
            ChangeChk = True

            Exit Function
        End With

ChangeChk_ERR:
        ' A mismatch jump raises no error, so Err.Number stays 0 and nothing is logged; either way
        ' the function returns False.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, (kj_strIniLogDir & "\" & kj_strIniSysLog), "frmHokenshaHyo.ChangeChk", "変更チェック", "画面修正しているかﾁｪｯｸを行う", Err.Number, Err.Description)
        Else
        End If

    End Function

End Class
