' Sets the enabled and visible state of the form's buttons, page controls and error-list controls
' from shared state: a print-in-progress flag, the work mode in kj_lngSagyouKbn, the highest
' sequence kj_lngMaxSeq, a history ring in kj_se_history_rec and the current row position. BtnCtrl
' is a single pass with no state of its own, so it can be called again after any of that state
' changes. It returns True once the states are applied, and False after a runtime error has been
' logged.
Partial Class frmSetai
    Inherits System.Windows.Forms.Form

    ''' ************************************************************************************************
    '''*　機能： 各種ボタン制御関数 
    '''* 
    '''*    機能：各種ボタンの制御を行う
    '''*   備考：
    '''* 
    '''* 
    ''' ************************************************************************************************
    Function BtnCtrl() As Boolean

        ' Any runtime error jumps to ExceptHandler, which logs it; the function then returns the
        ' False set on the next line.
        On Error GoTo ExceptHandler
        BtnCtrl = False

        Dim iBeforeSeq As Integer

        Dim iDispSeq As Integer
        Dim iDispIdx As Integer

        ' While printing, every control is locked and the function returns True at once, so none
        ' of the mode logic below runs.
        If blnPrint = True Then 'すとるぷ中だったら・・・

            'ボタンすべて無効
            Call kj_CtlRock(False, Me)
            cmdPrint.Enabled = False
            cmdHistory(0).Enabled = False
            cmdHistory(1).Enabled = False
            cmdList.Enabled = False
            cmdChk.Enabled = False
            cmdSave.Enabled = False
            cmdDel.Enabled = False
            cmdCancel.Enabled = False

            BtnCtrl = True

            'ﾍﾟｰｼﾞｷｬﾝｾﾙ追加分
            cmdPage(0).Enabled = False
            lblBefore.Enabled = False
            cmdPage(1).Enabled = False
            lblNext.Enabled = False
            'ｴﾗｰﾘｽﾄｷｬﾝｾﾙ追加分
            cmdCal.Enabled = False
            cmdErrList.Enabled = False
            hsbCyosa.Enabled = False
            cmdErrALL.Enabled = False
            ssErrLst.Enabled = False
            vsbErrMsg.Enabled = False

            Exit Function
        End If

        '今回追加は常に活性
        cmdCancel.Enabled = True
        cmdPrint.Enabled = True
        'ERRﾘｽﾄ活性追加
        cmdErrList.Enabled = True
        'ｴﾗｰ一覧作成関連
        If fraErr.Visible = True Then
            hsbCyosa.Enabled = True
            ssErrLst.Enabled = True
            vsbErrMsg.Enabled = True
            If ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
                cmdErrALL.Enabled = True
            Else
                cmdErrALL.Enabled = False
            End If
        End If

        ' Mode values up to 2 unlock editing, and values from 3 up lock it. Mode 1 always hides
        ' cmdCal, and mode 2 shows and enables it unless the 99 limit below applies.
        If kj_lngSagyouKbn <= 2 Then
            'ﾎﾞﾀﾝ制御
            Call kj_CtlRock(True, Me)

            'ﾘｽﾄ
            If kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then
                'ﾘｽﾄは場合によって押せないときがあるね
                cmdList.Enabled = False
            Else
                ' dat(0) is read only after hoken_num has been checked to be non-zero.
                If kj_hokensya_kanri_tbl_rec.dat(0).se_cnt > 0 Then
                    cmdList.Enabled = True
                Else
                    cmdList.Enabled = False
                End If
            End If
            'ﾁｪｯｸ
            cmdChk.Enabled = True
            '削除
            cmdDel.Enabled = False

            ' In mode 1 with the sequence already at 99, no more entries can be added, so saving
            ' and history paging are disabled.
            If kj_lngSagyouKbn = 1 And kj_lngMaxSeq = 99 Then
                'ではでは追加なのですが最大まで行ってます。何もできないいいんか〜
                cmdSave.Enabled = False
                cmdHistory(0).Enabled = False
                cmdHistory(1).Enabled = False
                cmdCal.Visible = False
            Else
                '計算クリックのときは計算ボタンはLockだぁ
                If kj_lngSagyouKbn = 1 Then
                    cmdCal.Visible = False
                Else
                    cmdCal.Visible = True
                    cmdCal.Enabled = True       '2017.06.21
                End If
                '訂正で、まだデータがないときは保存Lock
                If kj_lngSagyouKbn = 2 And kj_lngMaxSeq = 0 Then
                    cmdSave.Enabled = False
                Else
                    cmdSave.Enabled = True
                End If
                'Historyのデータにより、ボタンの設定
                iDispSeq = kj_se_history_rec(kj_lngNowIdx).SEQ
                If kj_lngMaxSeq = 0 Then
                    'まだ一コもデータ無い
                    cmdHistory(0).Enabled = False
                    cmdHistory(1).Enabled = False
                Else
                    ' SEQ 0 is treated as the oldest entry, so only cmdHistory(1) is enabled; SEQ
                    ' equal to kj_lngMaxSeq enables only cmdHistory(0).
                    If iDispSeq = 0 Then
                        'すでに１コしかないとき
                        cmdHistory(0).Enabled = False
                        cmdHistory(1).Enabled = True
                    Else
                        If iDispSeq = kj_lngMaxSeq Then
                            '一番上の最後のはずです！
                            cmdHistory(0).Enabled = True
                            cmdHistory(1).Enabled = False
                        Else
                            '途中？
                            If kj_lngNowIdx > 0 Then
                                ' The previous slot wraps from 0 to 9, so the ring is taken to
                                ' hold slots 0 to 9; with kj_lngNowIdx 0, slot 9 is compared.
                                iDispIdx = kj_lngNowIdx - 1
                            Else
                                iDispIdx = 9
                            End If
                            iBeforeSeq = kj_se_history_rec(iDispIdx).SEQ
                            ' Example: shown SEQ 3 and previous slot SEQ 7 gives only
                            ' cmdHistory(1); shown 5 and previous 4 enables both buttons.
                            If iDispSeq < iBeforeSeq Then
                                cmdHistory(0).Enabled = False
                                cmdHistory(1).Enabled = True
                            Else
                                '前にもあるよう
                                cmdHistory(0).Enabled = True
                                cmdHistory(1).Enabled = True
                            End If
                        End If
                    End If
                End If
            End If

        ElseIf kj_lngSagyouKbn >= 3 Then

            '編集関連ボタン
            Call kj_CtlRock(False, Me)
            ' fraSetai is re-enabled after the general lock.
            fraSetai.Enabled = True

            'ﾎﾞﾀﾝ制御
            cmdCal.Visible = False
            cmdHistory(0).Enabled = False
            cmdHistory(1).Enabled = False
            cmdChk.Enabled = False
            cmdSave.Enabled = False
            cmdDel.Enabled = True
            cmdList.Enabled = True
        End If

        'ﾍﾟｰｼﾞｷｬﾝｾﾙ追加分
        If kj_lngRow > 0 Then
            If kj_lngSagyouKbn = 3 Then
                cmdPage(0).Enabled = False
                lblBefore.Enabled = False
            Else
                cmdPage(0).Enabled = True
                lblBefore.Enabled = True
            End If
        Else
            cmdPage(0).Enabled = False
            lblBefore.Enabled = False
        End If
        If kj_lngRow = (kj_lngRow_All - 1) Then
            cmdPage(1).Enabled = False
            lblNext.Enabled = False
        Else
            cmdPage(1).Enabled = True
            lblNext.Enabled = True
        End If

        BtnCtrl = True

        Exit Function

ExceptHandler:
        ' The log path is built as the log directory, a backslash and the system log file name.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.BtnCtrl", "ﾎﾞﾀﾝ制御", "各種ﾎﾞﾀﾝの制御を行う", Err.Number, Err.Description)
    End Function

End Class
