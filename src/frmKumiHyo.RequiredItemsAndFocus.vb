' Checks the form's required inputs and returns focus to the first grid cell that fails. It also
' sets grid focus on request, handles error-list scrolling and updates a status-bar clock.
' ChkHissuItem checks the extraction number in ssKumi_0 cell (0,3), then the relationship in
' ssKumi_5 cell (0,2). On the first failure it sets the shared kj_strMsgCd/X/Y fields, shows them
' with kj_DispMsgBox, records the grid in kj_lngTargetSs, runs ssKumi_LeaveCell and focuses that
' grid. The message fields are cleared on success and on a runtime error. SSSetFocus acts only
' when blnIniOK is True and kj_lngSagyouKbn is 1 or 2.
Partial Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------
    '　機能：必須項目入力チェック
    '　引数：なし
    '  戻値：False:NG True:OK
    '------------------------------------------------------------------------------
    Private Function ChkHissuItem() As Boolean
        Dim strWork As Object '汎用ワーク

        On Error GoTo ChkHissuItem_Err

        '初期処理
        ChkHissuItem = False

        ' Default code and Y text, which the relationship check uses as they are; the
        ' extraction-number branches override them.
        kj_strMsgCd = "B0120"   '---必須チェックエラー
        kj_strMsgY = "選択" 　　'---必須チェックエラー

        '各項目の状態をチェックする
        '対象：抽出番号
        strWork = ssKumi_0.ActiveSheet.GetText(0, 3)
        ' "00000" counts as missing, so it is rejected here rather than by the numeric test; " 12
        ' " passes after Trim.
        If Trim(CStr(strWork)) = "" Or Trim(CStr(strWork)) = "00000" Then
            kj_strMsgX = "抽出番号"
            kj_strMsgY = "入力"
            kj_DispMsgBox()
            kj_lngTargetSs = 1
            With ssKumi_0
                .ActiveSheet.SetActiveCell(0, 3)
                ' Calls the leave-cell handler directly with a built event (old position -1,-1,
                ' new 1,4), so its side effects run before focus returns to the grid.
                Call ssKumi_LeaveCell(ssKumi_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_0), -1, -1, 1, 4))
                .Focus()
            End With
            Exit Function
        ElseIf IsNumeric(Trim(CStr(strWork))) = False Then
            kj_strMsgCd = "B0100"   '---必須チェックエラー
            kj_strMsgX = "抽出番号"
            kj_strMsgY = ""
            kj_DispMsgBox()
            kj_lngTargetSs = 1
            With ssKumi_0
                .ActiveSheet.SetActiveCell(0, 3)
                Call ssKumi_LeaveCell(ssKumi_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_0), -1, -1, 1, 4))
                .Focus()
            End With
            Exit Function
        End If

        'ssKumi_5

        '各項目の状態をチェックする
        '対象：被扶養者.続柄
        strWork = ssKumi_5.ActiveSheet.GetText(0, 2)
        If Trim(CStr(strWork)) = "" Then
            kj_strMsgX = "組合員との続柄"
            kj_DispMsgBox()
            ' blnChkForcus is cleared only on this failure path.
            blnChkForcus = False
            kj_lngTargetSs = 5
            With ssKumi_5
                .ActiveSheet.SetActiveCell(0, 2)
                Call ssKumi_LeaveCell(ssKumi_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_5), -1, -1, 1, 3))
                .Focus()
            End With
            Exit Function
        End If

        '全てのチェックをパスし、エラーも発生しない場合の処理
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        ChkHissuItem = True
        Exit Function

        '---------------------------------------
        '   エラーの場合の処理
        '---------------------------------------
ChkHissuItem_Err:
        ' Logs the error with the program name and a log path built from the ini log directory and
        ' file name; the function then returns False.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.ChkHissuItem", "必須項目入力チェック", "ChkHissuItem", Err.Number, Err.Description)
        End If
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        ChkHissuItem = False
        Exit Function
    End Function

    '------------------------------------------------------------------------------
    '　機能   TAB押下時、保険者共通項目へのフォーカスを設定する
    '  引数   なし
    '  戻値   なし
    '------------------------------------------------------------------------------
    Public Sub SSSetFocus()
        If blnIniOK = True Then
            If kj_lngSagyouKbn = 2 Or kj_lngSagyouKbn = 1 Then   '登録、更新時処理
                ssKumi_0.ActiveSheet.SetActiveCell(0, 3)
                Me.ssKumi_0.Focus()
            End If
        End If
    End Sub

    Private Sub vsbErrMsg_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles vsbErrMsg.Scroll
        ' Only EndScroll forwards NewValue, so intermediate thumb movement does not call
        ' vsbErrMsg_Change.
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                vsbErrMsg_Change(eventArgs.NewValue)
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Shows today's date in the current culture's short format and the time as 24-hour HH:mm.
        Me._StatusBar1_Panel2.Text = CStr(Today)

        Me._StatusBar1_Panel3.Text = Format(Now, "HH:mm")
    End Sub

End Class
