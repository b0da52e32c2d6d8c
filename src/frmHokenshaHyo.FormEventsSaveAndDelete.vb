' Handles the survey form's lifecycle: loading, focus, closing, and the save, delete and cancel
' buttons. On load the grids are built, and the path depends on kj_lngSagyouKbn: work kind 1
' starts input on the first grid, and any other kind loads existing data and runs the error check.
' Save, delete and confirmed cancel each call kj_KJLH_CyosaDataRenewal with mode "1". When that
' call succeeds, each one clears the delivery file and its recorded date. Closing passes through
' FormClosing, which refuses the close until blnCancel is true. cmdCancel_Click is the usual route
' that sets blnCancel.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.PowerPacks

Partial Friend Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region

    ''' <summary>
    ''' Clears blnChkForcus as focus leaves the cancel button; the error-list and save buttons below
    ''' do the same.
    ''' </summary>
    Private Sub cmdCancel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Leave
        blnChkForcus = False
    End Sub

    Private Sub cmdErrALL_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErrALL.Leave
        blnChkForcus = False
    End Sub

    Private Sub cmdSave_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Leave
        blnChkForcus = False
    End Sub

    Private Sub frmHokenshaHyo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call SetSpreadCellType(Me)
        ' InitDisp runs only while blnIniOK is false, and blnIniOK becomes true only at the end of
        ' a successful load, so a failed load retries initialisation next time.
        If Not blnIniOK Then
            If Not InitDisp() Then
                GoTo NG_EVENT
            End If
        End If
        '作業区分1の場合
        If (kj_lngSagyouKbn = 1) Then
            ' CreateSpread receives True only on the first load of work kind 1; reloads and other
            ' work kinds pass False.
            If Not blnIniOK Then
                Call CreateSpread(True)
            Else
                Call CreateSpread(False)
            End If
            Call BtnCtrl()

            '20120223 合計項目追加によるTAB移動順序変更
            Call ssHokensha_1.Select()
            ' Starts input at row 0, column 1 of the first grid.
            Call ssHokensha_1.ActiveSheet.SetActiveCell(0, 1)
        Else
            Call CreateSpread(False)
            ' Any other work kind shows existing data and then runs the check as if cmdChk were
            ' clicked, so the error list is filled on opening.
            If Not DispData() Then
                GoTo NG_EVENT
            End If

            Call cmdChk_Click(cmdChk, New System.EventArgs())

        End If

        Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Reached only on success; the load timer starts only here.
        blnIniOK = True
        ssErrLst.ActiveSheet.ClearSelection()
        ssErrLst.SelectionBlockOptions = 0
        Timer1.Start()
        Exit Sub
' Failure of InitDisp or DispData lands here: message B0080 names the form and step, then the form
' closes and is disposed.
NG_EVENT:
        Cursor.Current = System.Windows.Forms.Cursors.Default
        kj_strMsgCd = "B0080"
        kj_strMsgX = "調査票画面表示"
        kj_strMsgY = "frmHokenshaHyo.form_Load"
        kj_strMsgZ = "フォーム初期処理"
        Call kj_DispMsgBox()
        Call Me.Close()
        Call Me.Dispose()

    End Sub

    Private Sub frmHokenshaHyo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Call SSSetFocus()
        ' The handler detaches itself, so SSSetFocus runs on the first activation only.
        RemoveHandler Me.Activated, AddressOf frmHokenshaHyo_Activated
    End Sub

    Private Sub frmHokenshaHyo_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' While blnPrint is true, every close attempt is refused.
        If blnPrint Then
            eventArgs.Cancel = True
            Exit Sub
        End If

        ' A close that did not come through cancel runs the cancel handler first. Edit mode on
        ' both grids is switched off and on again before that handler reads them.
        If blnCancel = False Then
            ssHokensha_1.EditMode = False
            ssHokensha_2.EditMode = False
            ssHokensha_1.EditMode = True
            ssHokensha_2.EditMode = True
            Call cmdCancel_Click(cmdCancel, New System.EventArgs())
        End If

        ' blnCancel is true only if cmdCancel_Click reached its end (or save of work kind 1 set
        ' it). If cancel stopped early, the close is refused and kj_hs_history_rec is kept;
        ' otherwise it shrinks to one element.
        If blnCancel Then
            ReDim kj_hs_history_rec(0)
        Else
            eventArgs.Cancel = True
        End If
    End Sub

#Region "一覧表示"
    Private Sub cmdList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdList.Click
    End Sub
#End Region

#Region "登録処理"
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim strMode As String = ""

        kj_strMsgCd = "B0090"
        kj_strMsgX = "登録"
        kj_strMsgY = ""
        kj_strMsgZ = ""
        Call kj_DispMsgBox()
        ' 7 is the value of MsgBoxResult.No, so declining the confirmation leaves everything
        ' untouched.
        If kj_intMsgRtn = 7 Then
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '一時保存(ｴﾗｰﾁｪｯｸ)
        Call cmdChk_Click(cmdChk, New System.EventArgs())

        '登録(全件洗替)
        strMode = "1"
        ' If renewal returns False with kj_lngDllRtn 0, no message appears and the form stays
        ' open; a nonzero code is shown after "RTN =".
        If kj_KJLH_CyosaDataRenewal(strMode, kj_lngDllRtn) = False Then
            If kj_lngDllRtn <> 0 Then
                kj_strMsgCd = "B0010"
                kj_strMsgX = "登録"
                kj_strMsgY = "KJLH_CyosaDataRenewal"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                Call kj_DispMsgBox()
            End If
        Else
            'ﾀｰｹﾞｯﾄ納品ﾌｧｲﾙ作成日時が入っていれば初期化
            If kj_HFVariable_v08.kj_strTargetNohinDate <> "―" Then
                '納品データ削除
                If kj_DeleteFile(kj_HFVariable_v08.kj_strTargetNohinFile) = True Then
                    ' Example: a stored date plus a successful delete sets both values to "―" and
                    ' writes "―" to key VAL_NOHIN_DATE_INSUR in section VAL. If the delete fails,
                    ' nothing changes.
                    kj_HFVariable_v08.kj_strTargetNohinDate = "―"
                    kj_HFVariable_v08.kj_strIniValNohinDatHS = "―"
                    'iniﾌｧｲﾙ書込み(納品作成日)
                    Call kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_HFVariable_v08.kj_strIniValNohinDatHS)
                End If
            End If

            ' Work kind 1 sets blnCancel before closing, so FormClosing lets the close through
            ' directly.
            If kj_lngSagyouKbn = 1 Then
                blnCancel = True
                Call Me.Close()
                Call Me.Dispose()
            Else
                ' This path leaves blnCancel unset, so the close passes through FormClosing, which
                ' runs cmdCancel_Click.
                If ClearType() Then
                    Call Me.Close()
                    Call Me.Dispose()
                End If
            End If
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

#Region "削除処理"
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim strMode As String = ""

        kj_strMsgCd = "B0090"
        kj_strMsgX = "削除"
        kj_strMsgY = ""
        kj_strMsgZ = ""
        Call kj_DispMsgBox()
        If kj_intMsgRtn = 7 Then
            Exit Sub
        End If
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '登録(全件洗替)
        strMode = "1"
        ' Same renewal call and mode as save, but no error check runs first.
        If kj_KJLH_CyosaDataRenewal(strMode, kj_lngDllRtn) = False Then
            If kj_lngDllRtn <> 0 Then
                kj_strMsgCd = "B0010"
                kj_strMsgX = "削除"
                kj_strMsgY = "KJLH_CyosaDataRenewal"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                Call kj_DispMsgBox()
            End If
        Else
            'ﾀｰｹﾞｯﾄ納品ﾌｧｲﾙ作成日時が入っていれば初期化
            If kj_HFVariable_v08.kj_strTargetNohinDate <> "―" Then
                '納品データ削除
                If kj_DeleteFile(kj_HFVariable_v08.kj_strTargetNohinFile) = True Then
                    kj_HFVariable_v08.kj_strTargetNohinDate = "―"
                    kj_HFVariable_v08.kj_strIniValNohinDatHS = "―"
                    'iniﾌｧｲﾙ書込み(納品作成日)
                    Call kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_HFVariable_v08.kj_strIniValNohinDatHS)
                End If
            End If
            ' The form closes only when ClearType returns True; otherwise it stays open after a
            ' successful delete.
            If ClearType() Then
                Call Me.Close()
                Call Me.Dispose()
            End If
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

#Region "キャンセル処理"
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Dim strMode As String = ""

        ' Work kind 2 checks before comparing for changes; blnErrAll is true only during that
        ' check call.
        If kj_lngSagyouKbn = 2 Then  '作業区分2の場合、エラーチェックを行う
            blnErrAll = True
            Call cmdChk_Click(cmdChk, New System.EventArgs())

            Call Me.Refresh()

            blnErrAll = False

        ElseIf kj_lngSagyouKbn = 1 Then '作業区分1の場合、データセットを行う
            ' For work kind 1, a False from SetData aborts the cancel, so a close that started it
            ' is refused.
            If SetData() = False Then
                Exit Sub
            End If
        End If

        ' Only when ChangeChk returns False is the user asked whether to save; otherwise the form
        ' closes without prompting.
        If ChangeChk() = False Then

            If kj_lngSagyouKbn = 1 Then  '作業区分１の場合、エラーチェックを行う
                blnErrAll = True
                Call cmdChk_Click(cmdChk, New System.EventArgs())

                Call Me.Refresh()
                blnErrAll = False

            End If
            '標準化-SF
            Call cmdErrALL_Click(cmdErrALL, New System.EventArgs())

            kj_strMsgCd = "B0110"
            kj_strMsgX = "変更箇所"
            kj_strMsgY = "｢登録｣処理"

            Call kj_DispMsgBox()
            ' Answering anything other than Yes skips saving and falls through to closing.
            If kj_intMsgRtn = MsgBoxResult.Yes Then
                '一時保存(ｴﾗｰﾁｪｯｸ)
                strMode = "1"
                If kj_KJLH_CyosaDataRenewal(strMode, kj_lngDllRtn) = False Then
                    If kj_lngDllRtn <> 0 Then
                        kj_strMsgCd = "B0010"
                        kj_strMsgX = "登録"
                        kj_strMsgY = "KJLH_CyosaDataRenewal"
                        kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                        Call kj_DispMsgBox()
                    End If
                    ' A failed save ends the handler before blnCancel is set, so the form stays
                    ' open.
                    Exit Sub
                Else
                    'ﾀｰｹﾞｯﾄ納品ﾌｧｲﾙ作成日時が入っていれば初期化
                    If kj_HFVariable_v08.kj_strTargetNohinDate <> "―" Then
                        '納品データ削除
                        If kj_DeleteFile(kj_HFVariable_v08.kj_strTargetNohinFile) = True Then
                            kj_HFVariable_v08.kj_strTargetNohinDate = "―"
                            kj_HFVariable_v08.kj_strIniValNohinDatHS = "―"
                            'iniﾌｧｲﾙ書込み(納品作成日)
                            Call kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_HFVariable_v08.kj_strIniValNohinDatHS)
                        End If
                    End If
                End If
            End If
        End If

        ' Set before Close so that FormClosing accepts this close.
        blnCancel = True
        Call Me.Close()
        Call Me.Dispose()

    End Sub
#End Region

End Class
