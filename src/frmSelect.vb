' Lists the survey-form records found for one insurer in the ssList sheet, lets the user open one
' record in a detail dialog, and offers printing and a bulk fix or delete of mismatched records.
' Load calls InitDisp to set the labels and combo boxes. cmdSearch_Click then builds the data-file
' path, calls kj_KJLH_CyosaDatSearch and hands the result array kj_data_result_rec to DispData,
' which fills the sheet. The form and the search, get and renewal routines exchange data only
' through kj_HFVariable_v08 fields, including the message fields kj_strMsgCd/X/Y/Z that
' kj_DispMsgBox and kj_SystemLog read. Each sheet row keeps its result-array index in column 4, so
' row clicks and printing still find the right record after a sort. The form flags coordinate the
' handlers: one forces a re-search after a dialog, one blocks closing while printing, and one
' suppresses the no-data message after a bulk delete.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices

''' <summary>
''' The form disposes itself in FormClosing once a close is not cancelled, so each display needs a
''' new instance.
''' </summary>
Friend Class frmSelect
	Inherits System.Windows.Forms.Form

	'==============================================================================
	'　機能：調査票登録データ検索処理
	'　入力：
	'　出力：
	'　備考：
	'==============================================================================

	Private blnIniOK As Boolean 	'初期表示完了フラグ
	''' <summary>
	''' True only while cmdPrint_Click runs; FormClosing cancels any close while it is set, and
	''' BtnCtrl uses it to disable the buttons.
	''' </summary>
	Private blnPrint As Boolean 	'印刷中フラグ
	''' <summary>
	''' Set True after a row's detail dialog returns; while it is set, cmdDel_Click (and
	''' cmdPrint_Click for user kind "1") re-run the search and exit instead of acting. Each search
	''' clears it.
	''' </summary>
	Private blnSearch As Boolean    '検索＋情報更新フラグ（T：情報が古い可能性あり、一覧の明細を選択時、調査票登録画面（保険者・施設・機関）へ遷移後の戻り）
	''' <summary>
	''' Set by cmbList_SelectedIndexChanged, which rebuilds the shared error-message tables;
	''' FormClosing then resets those six arrays as well.
	''' </summary>
	Private blnTodofuken As Boolean '都道府県番号・保険者番号・群別 一括削除フラグ
	''' <summary>
	''' Set only around the re-search that follows a bulk delete, so that cmdSearch_Click shows no
	''' no-data message when every mismatched row is gone; cmdSearch_Click clears it again.
	''' </summary>
	Private blnIkkatu As Boolean    '不一致分一括削除後の検索フラグ

    ''' <summary>
    ''' Minimum row count of the sheet; DispData raises the row count above this when there are more
    ''' records.
    ''' </summary>
    Private Const SSLIST_ROW_CNT As Integer = 30

    ''' <summary>
    ''' Combo events raised during InitDisp do not search, because blnIniOK is still False at that
    ''' point; the searches are started explicitly below.
    ''' </summary>
    Private Sub frmSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Cursor.Current = Cursors.WaitCursor
        ' blnIniOK records whether initial display succeeded; the deferred Activated call closes
        ' the form when it is False.
        If InitDisp() = False Then
            blnIniOK = False
        Else
            blnIniOK = True
        End If
        ' For user kind "1" with form kind "1", the list is searched once, and the search button
        ' and error-kind combo are then disabled, so the list cannot be refined.
        If kj_HFVariable_v08.kj_strIniValUserKbn = "1" And kj_HFVariable_v08.kj_strCyousa_Cd = "1" Then
            cmdSearch_Click(cmdSearch, New System.EventArgs())
            cmdSearch.Enabled = False
            cmbErrKbn.BackColor = System.Drawing.SystemColors.Control
            cmbErrKbn.Enabled = False
            ' For work kinds 2 and 3, when rows exist and no mismatch warning is shown, a
            ' synthetic left click on row 0, column 0 (not a header) opens the first record's
            ' modal dialog straight away.
            If kj_HFVariable_v08.kj_lngSagyouKbn = 2 Or kj_HFVariable_v08.kj_lngSagyouKbn = 3 Then
                If ssList.ActiveSheet.NonEmptyRowCount > 0 And lblWarning.Visible = False Then
                    ssList_CellClick(ssList, New CellClickEventArgs(New SpreadView(ssList), 0, _
                                                                              0, ssList.GetCellRectangle(0, 0, ssList.ActiveSheet.ActiveRowIndex, ssList.ActiveSheet.ActiveColumnIndex).X, ssList.GetCellRectangle(0, 0, ssList.ActiveSheet.ActiveRowIndex, ssList.ActiveSheet.ActiveColumnIndex).Y, MouseButtons.Left, False, False))
                    ' After that dialog returns, blnIniOK becomes False, so the queued Activated
                    ' call closes this form and control returns to the caller.
                    If kj_HFVariable_v08.kj_strCyousa_Cd = "1" Then
                        blnIniOK = False
                    End If
                End If
            End If

        Else
            ' In every other case the first search runs here. The combo SelectedIndex changes made
            ' in InitDisp did not search.
            cmdSearch_Click(cmdSearch, New System.EventArgs())
        End If
        Cursor.Current = Cursors.Default
        kj_HFCommon_v08.SetSpreadCellType(Me)
        ' The combo is visible only when the user is not kind "1", so focus goes to whichever
        ' selector is shown.
        If cmbList.Visible = True Then
            cmbList.Focus()
        Else
            cmbErrKbn.Focus()
        End If
        ' Mono raises Activated only when a window manager reports the activation, so the first one
        ' is also run from the dialog's message loop once the form is shown.
        BeginInvoke(New EventHandler(AddressOf frmSelect_Activated), Me, EventArgs.Empty)

    End Sub

    Private Sub frmSelect_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Only the first activation is checked; the handler then unhooks itself so later
        ' activations never close the form.
        If blnIniOK = False Then Me.Close()  '初期表示エラーならフォームを閉じる

        RemoveHandler Activated, AddressOf frmSelect_Activated
    End Sub

    '========================================================================================
    '機能　：閉じる
    '
    '
    '備考　：
    '
    '========================================================================================
    Private Sub frmSelect_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling while blnPrint is set keeps the form open until printing ends.
        If blnPrint = True Then
            eventArgs.Cancel = True
        Else
            ' The shared result and print arrays shrink to one element, so the calling form does
            ' not see this list's rows.
            ReDim kj_HFVariable_v08.kj_data_result_rec(0)
            ReDim kj_HFVariable_v08.kj_print_rec(0)
            ' The error tables are cleared only when this form rebuilt them through a form-kind
            ' change.
            If blnTodofuken = True Then
                ReDim kj_HFVariable_v08.kj_errmsg_info_hs.Err_Renamed(0)
                ReDim kj_HFVariable_v08.kj_errmsg_item_info_hs.Item(0, 0)
                ReDim kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(0)
                ReDim kj_HFVariable_v08.kj_errmsg_item_info_se.Item(0, 0)
                ReDim kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(0)
                ReDim kj_HFVariable_v08.kj_errmsg_item_info_ki.Item(0, 0)
            End If
        End If
        If eventArgs.Cancel = False Then MyBase.Dispose() '次のForm（親側）を起動させるため、インスタンス削除指示

    End Sub

    '========================================================================================
    '機能　：戻る
    '
    '
    '備考　：
    '
    '========================================================================================
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Closing goes through FormClosing, so a close requested during printing is cancelled
        ' there.
        Me.Close()

    End Sub

    '========================================================================================
    'イベント名　：ListMember変更
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub cmbList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbList.SelectedIndexChanged

        ' Marks that the error tables were rebuilt here, so FormClosing must clear them.
        blnTodofuken = True
        '一覧クリア
        With ssList
            ' Clears values and formatting of every row, then restores white background and black
            ' text that DispData's row colouring may have changed.
            .SuspendLayout()
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = Color.Black
            .ResumeLayout()
        End With

        ' Count, warning and print controls are reset until the automatic search below refills
        ' them.
        lblCnt.Text = ""
        lblWarning.Visible = False

        cmdPrint.Enabled = False
        picPrint.Enabled = False
        'エラー情報一覧
        ReDim kj_HFVariable_v08.kj_errmsg_info_hs.Err_Renamed(0)
        ReDim kj_HFVariable_v08.kj_errmsg_item_info_hs.Item(0, 0)
        ReDim kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(0)
        ReDim kj_HFVariable_v08.kj_errmsg_item_info_ki.Item(0, 0)
        ReDim kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(0)
        ReDim kj_HFVariable_v08.kj_errmsg_item_info_se.Item(0, 0)


        ' The first character of the combo text selects the kind. kj_GetChkErrTxt is called with a
        ' different argument for each kind. On failure the return code is shown, but the search
        ' still follows.
        Select Case Microsoft.VisualBasic.Left(cmbList.Text, 1)
            Case "1"  '"1 入院"
                'エラー
                ssList.ActiveSheet.ColumnHeader.Columns(1).Label = " "

                If kj_GetChkErrTxt(6) = False Then
                    kj_HFVariable_v08.kj_strMsgX = "チェックエラーメッセージの構造体作成"
                    kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)
                    kj_DispMsgBox()
                End If

                Exit Select
            Case "2"  '"2 入院外"
                'エラー
                ssList.ActiveSheet.ColumnHeader.Columns(1).Label = "抽出番号"
                ssList.ActiveSheet.ColumnHeader.Columns(2).Label = "エラー区分"

                If kj_GetChkErrTxt(7) = False Then
                    kj_HFVariable_v08.kj_strMsgX = "チェックエラーメッセージの構造体作成"
                    kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)
                    kj_DispMsgBox()
                End If
                Exit Select
            Case "3"  '"3 歯科"
                'エラー
                ssList.ActiveSheet.ColumnHeader.Columns(1).Label = "抽出番号"
                ssList.ActiveSheet.ColumnHeader.Columns(2).Label = "エラー区分"

                If kj_GetChkErrTxt(8) = False Then
                    kj_HFVariable_v08.kj_strMsgX = "チェックエラーメッセージの構造体作成"
                    kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)
                    kj_DispMsgBox()
                End If
                Exit Select
        End Select

        ssList.ResumeLayout()

        ' No search while InitDisp is running, because blnIniOK is still False then.
        If blnIniOK = True Then
            cmdSearch_Click(cmdSearch, New System.EventArgs())
        End If

        '検索ボタン押下の時に表示する

    End Sub

    '========================================================================================
    'イベント名　：エラー区分 変更
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub cmbErrKbn_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbErrKbn.SelectedIndexChanged
        ' Same guard as the list combo: changes made during InitDisp do not trigger a search.
        If blnIniOK = True Then
            cmdSearch_Click(cmdSearch, New System.EventArgs())
        End If

        '検索ボタン押下の時に表示する

    End Sub

    '========================================================================================
    'イベント名　：表示ボタン押下
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        Dim strHokensyaNo As String
        Dim strErrKbn As String
        Dim strCyousaDatFile As String

        strHokensyaNo = ""
        strErrKbn = ""
        strCyousaDatFile = ""

        ' A runtime error jumps to the common tail. There a non-zero Err.Number is logged through
        ' VbErrorVB6, and otherwise any pending message code is shown.
        On Error GoTo cmdSearch_Click_Error

        Cursor.Current = Cursors.WaitCursor

        ' The message fields are cleared first, so an empty kj_strMsgCd at the tail means there is
        ' nothing to show.
        kj_HFVariable_v08.kj_strMsgCd = ""
        kj_HFVariable_v08.kj_strMsgX = ""
        kj_HFVariable_v08.kj_strMsgY = ""
        kj_HFVariable_v08.kj_strMsgZ = ""

        lblCnt.Text = ""
        lblWarning.Visible = False

        ' For work kinds 2 and 3 the bulk button stays disabled until DispData finds a mismatched
        ' row. For work kind 5 printing stays disabled until BtnCtrl re-enables it.
        If kj_HFVariable_v08.kj_lngSagyouKbn = 3 Or kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then
            cmdDel.Enabled = False
        ElseIf kj_HFVariable_v08.kj_lngSagyouKbn = 5 Then
            cmdPrint.Enabled = False
            picPrint.Enabled = False
        End If

        '一覧クリア
        With ssList
            .SuspendLayout()

            ' The row count is reset to the minimum before clearing, so a previous larger result
            ' leaves no extra rows.
            .ActiveSheet.RowCount = SSLIST_ROW_CNT
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = Color.Black

            .ResumeLayout()
        End With
        ' Repaints the cleared sheet before the search starts.
        Refresh()

        ' User kind "1" takes the insurer number from the ini values. It reads
        ' kj_strTargetCyosaDat as already set and joins it to kj_strIniDatDir; this branch does
        ' not build the name.
        If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
            strHokensyaNo = kj_HFVariable_v08.kj_strIniValHokensyaNo
            strCyousaDatFile = kj_HFVariable_v08.kj_strIniDatDir & "\" & kj_HFVariable_v08.kj_strTargetCyosaDat
            Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                Case "2", "3"
                    lblWarning.Text = "※青文字 = 都道府県又は保険者又は群別が基本情報と一致していません"
                Case "1"
                    lblWarning.Text = "※青文字 = 都道府県又は保険者が基本情報と一致していません"
                Case Else
                    lblWarning.Text = ""
            End Select
        Else
            ' Other users build the file name from the ini values and the key insurer. For
            ' example, system name "S", nengo "N", year "01", prefecture "13", insurer "123456"
            ' and kind "1" give "S_N01_13123456_HS.txt".
            strHokensyaNo = kj_HFVariable_v08.kj_strKeyHokensyaNo
            kj_HFVariable_v08.kj_strCyousa_Cd = Microsoft.VisualBasic.Left(cmbList.Text, 1)
            kj_HFVariable_v08.kj_strTargetCyosaDat = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & strHokensyaNo


            Select Case kj_HFVariable_v08.kj_strCyousa_Cd

                Case "1"
                    kj_HFVariable_v08.kj_strTargetCyosaDat = kj_HFVariable_v08.kj_strTargetCyosaDat & "_HS.txt"
                    ' Each kind clears the delivery date, read-log and delivery-file names, so
                    ' cmdDel_Click sees an empty delivery date rather than "―".
                    kj_HFVariable_v08.kj_strTargetNohinDate = ""
                    kj_HFVariable_v08.kj_strTargetDatReadLog = ""
                    kj_HFVariable_v08.kj_strTargetNohinFile = ""
                Case "2"
                    kj_HFVariable_v08.kj_strTargetCyosaDat = kj_HFVariable_v08.kj_strTargetCyosaDat & "_SE.txt"
                    kj_HFVariable_v08.kj_strTargetNohinDate = ""
                    kj_HFVariable_v08.kj_strTargetDatReadLog = ""
                    kj_HFVariable_v08.kj_strTargetNohinFile = ""
                Case "3"
                    kj_HFVariable_v08.kj_strTargetCyosaDat = kj_HFVariable_v08.kj_strTargetCyosaDat & "_KI.txt"
                    kj_HFVariable_v08.kj_strTargetNohinDate = ""
                    kj_HFVariable_v08.kj_strTargetDatReadLog = ""
                    kj_HFVariable_v08.kj_strTargetNohinFile = ""
            End Select
            ' The list name is the combo text from the third character, trimmed; for example "2
            ' 入院外" gives "入院外".
            kj_HFVariable_v08.kj_strTargetListName = Trim(Microsoft.VisualBasic.Mid(cmbList.Text, 3))
            ' This path is joined to kj_strIniInDatDir, whereas user kind "1" uses
            ' kj_strIniDatDir.
            strCyousaDatFile = kj_HFVariable_v08.kj_strIniInDatDir & "\" & kj_HFVariable_v08.kj_strTargetCyosaDat
            If kj_HFVariable_v08.kj_strCyousa_Cd = "2" Or kj_HFVariable_v08.kj_strCyousa_Cd = "3" Then
                lblWarning.Text = "■選択した保険者以外又は群別不正又は報告ｼｽﾃﾑを利用してない調査票"
            Else
                lblWarning.Text = ""
            End If
        End If

        ' A non-numeric first character, such as the "指定なし" entry InitDisp inserts at index 0,
        ' sends a single space as the error kind.
        If IsNumeric(Microsoft.VisualBasic.Left(cmbErrKbn.Text, 1)) = False Then
            strErrKbn = " "
        Else
            strErrKbn = Microsoft.VisualBasic.Left(cmbErrKbn.Text, 1)
        End If

        '調査票登録データの検索
        If kj_KJLH_CyosaDatSearch(True, strHokensyaNo, kj_HFVariable_v08.kj_strCyousa_Cd, strErrKbn, strCyousaDatFile, kj_HFVariable_v08.kj_lngDllRtn) = False Then

            If kj_HFVariable_v08.kj_lngDllRtn = 0 Then

                lblCnt.Text = "0"
                ' After a bulk delete the no-data message is skipped and the flag is reset here.
                If blnIkkatu = False Then
                    kj_HFVariable_v08.kj_strMsgCd = "B0030" 	'該当データなし
                    kj_HFVariable_v08.kj_strMsgX = "データ"
                    kj_HFVariable_v08.kj_strMsgY = ""
                    kj_HFVariable_v08.kj_strMsgZ = ""
                Else
                    ' : 一括削除後の再検索の場合(このメッセージは表示しない)
                    blnIkkatu = False
                End If

            ElseIf kj_HFVariable_v08.kj_lngDllRtn = -1 Then ':　ファイルオープン失敗

                lblCnt.Text = "0"
                kj_HFVariable_v08.kj_strMsgCd = "B0030" 	'該当データなし
                kj_HFVariable_v08.kj_strMsgX = "調査票ファイル"
                kj_HFVariable_v08.kj_strMsgY = ""
                ' The message names the system, prefecture and insurer number of the file that
                ' could not be opened.
                kj_HFVariable_v08.kj_strMsgZ = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & strHokensyaNo

            ElseIf kj_HFVariable_v08.kj_lngDllRtn = -3 Then 'ﾌｧｲﾙｻｲｽﾞｴﾗｰ

                ' The B0010 values are logged first through kj_SystemLog, and then replaced by the
                ' B0140 text the user sees. The order matters because both the log and the message
                ' box read the same fields.
                kj_HFVariable_v08.kj_strMsgCd = "B0010"
                kj_HFVariable_v08.kj_strMsgX = "検索処理"
                kj_HFVariable_v08.kj_strMsgY = "kjLH_CyosaDataSearch"
                kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn) & " ﾌｧｲﾙｻｲｽﾞｴﾗｰ / FILE = " & kj_HFVariable_v08.kj_strTargetCyosaDat
                kj_SystemLog(gl_LOG_ERROR)

                lblCnt.Text = "0"
                kj_HFVariable_v08.kj_strMsgCd = "B0140"
                kj_HFVariable_v08.kj_strMsgX = "検索対象の調査票ファイル（" & kj_HFVariable_v08.kj_strTargetCyosaDat & "）のサイズ"
                kj_HFVariable_v08.kj_strMsgY = "間違ってます"
                kj_HFVariable_v08.kj_strMsgZ = "確認"

            Else        'それ以外


                ' Any other return code is shown with its number, through the tail's
                ' kj_DispMsgBox.
                lblCnt.Text = "0"
                kj_HFVariable_v08.kj_strMsgCd = "B0010"
                kj_HFVariable_v08.kj_strMsgX = "検索処理"
                kj_HFVariable_v08.kj_strMsgY = "kjLH_CyosaDataSearch"
                kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)


            End If

        Else
            '---------------------------------------------------------------------------
            '一覧データ表示()
            '---------------------------------------------------------------------------
            If DispData() = False Then
                ' A DispData failure goes to the common tail, which still updates the buttons and
                ' clears blnSearch.
                GoTo cmdSearch_Click_Error
            End If

            ' The list now matches the file, so print and delete may act without re-searching.
            blnSearch = False

            BtnCtrl()

            ' On success the message fields are cleared and the method returns early, skipping the
            ' tail's message box.
            kj_HFVariable_v08.kj_strMsgCd = ""
            kj_HFVariable_v08.kj_strMsgX = ""
            kj_HFVariable_v08.kj_strMsgY = ""
            kj_HFVariable_v08.kj_strMsgZ = ""
            Cursor.Current = Cursors.Default

            Exit Sub

        End If

' Reached by a runtime error, by an explicit GoTo, or by falling through from a failed search with
' a message code set.
cmdSearch_Click_Error:
        If Err.Number Then
            kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmSelect.cmdSearch_Click", "検索画面", "ﾃﾞｰﾀ抽出失敗", Err.Number, Err.Description)
        Else
            If kj_HFVariable_v08.kj_strMsgCd <> "" Then
                kj_DispMsgBox()
            End If
        End If

        ' BtnCtrl runs after a failure as well, so the print controls follow the now empty sheet.
        BtnCtrl()
        blnSearch = False


        Cursor.Current = Cursors.Default

    End Sub

    '========================================================================================
    'イベント名　：印刷設定ボタン押下
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim j As Integer
        Dim i As Integer
        Dim vntSeq As Object
        Dim PrintListName As String

        PrintListName = ""

        On Error GoTo cmdPrint_Click_Error

        ' Only user kind "1" is forced to re-search when a dialog may have changed the data.
        ' Printing is skipped, and the user must press the button again.
        If blnSearch = True And kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
            kj_HFVariable_v08.kj_strMsgCd = "B0900" 	'情報更新
            kj_HFVariable_v08.kj_strMsgX = "情報が古い可能性があります。" & Chr(13) & "再検索を行いますので、再度、""" & cmdPrint.Text & "ボタン""を押下して下さい。"
            kj_HFVariable_v08.kj_strMsgY = ""
            kj_HFVariable_v08.kj_strMsgZ = ""
            kj_DispMsgBox()

            cmdSearch_Click(cmdSearch, New System.EventArgs())
            blnSearch = False
            Exit Sub
        End If

        blnSearch = False

        Cursor.Current = Cursors.WaitCursor
        ' blnPrint is set before BtnCtrl, so the buttons and frame are disabled and closing is
        ' blocked while printing.
        blnPrint = True
        'ボタンコントール
        BtnCtrl()

        ' kj_print_rec gets the same size as the results and is filled in display order using each
        ' row's column-4 index. For example, if sorted row 0 holds index 3, then print_rec(0) =
        ' data_result_rec(3).
        ReDim kj_HFVariable_v08.kj_print_rec(UBound(kj_HFVariable_v08.kj_data_result_rec))
        For i = 1 To ssList.ActiveSheet.NonEmptyRowCount
            vntSeq = ssList.ActiveSheet.GetText(i - 1, 4)

            kj_HFVariable_v08.kj_print_rec(i - 1) = kj_HFVariable_v08.kj_data_result_rec(CInt(vntSeq))
        Next i

        'エラーを含む情報を印刷
        Select Case kj_HFVariable_v08.kj_strCyousa_Cd
            ' The kind chooses both the report number j passed to kj_PrintReport and the ini key,
            ' in section LIST, holding the list file name. A failed ini read ends printing.
            Case "2"
                j = 2
                If kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "LIST", "LST_CYOSAHYO_SE_HF", PrintListName) = False Then
                    GoTo cmdPrint_Click_Exit
                End If
            Case "3"
                j = 3
                If kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "LIST", "LST_CYOSAHYO_KI_HF", PrintListName) = False Then
                    GoTo cmdPrint_Click_Exit
                End If
            Case "1"
                j = 1
                If kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "LIST", "LST_CYOSAHYO_HS_HF", PrintListName) = False Then
                    GoTo cmdPrint_Click_Exit
                End If
        End Select
        ' kj_PrintErrLst is called with the kind; a False result ends printing.
        If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
            If kj_PrintErrLst(kj_HFVariable_v08.kj_strCyousa_Cd, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                GoTo cmdPrint_Click_Exit
            End If
        Else
            If kj_PrintErrLst(kj_HFVariable_v08.kj_strCyousa_Cd, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                GoTo cmdPrint_Click_Exit
            End If
        End If
        ' The report is printed only when kj_ChkLstFile accepts the list file in the output
        ' directory; every outcome then goes to the exit label.
        If kj_ChkLstFile("調査票リスト", kj_HFVariable_v08.kj_strIniOutDatDir & "\" & PrintListName) = True Then
            If kj_PrintReport(j, Me.Handle.ToInt32) Then
                GoTo cmdPrint_Click_Exit
            End If
        End If

        GoTo cmdPrint_Click_Exit

' After logging, control falls through to the exit label, so blnPrint is still reset after an
' error.
cmdPrint_Click_Error:
        kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmSelect.cmdPrint_Click", "調査票登録一覧", "cmdPrint_Click", Err.Number, Err.Description)

cmdPrint_Click_Exit:
        ' Resetting blnPrint and calling BtnCtrl re-enables the buttons and allows the form to
        ' close again.
        blnPrint = False
        BtnCtrl()

        Cursor.Current = Cursors.Default

    End Sub

    '========================================================================================
    'イベント名　：印刷設定PictureBoxクリック
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub picPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPrint.Click
        ' Focus moves to the print button first, and then the same print handler runs.
        cmdPrint.Focus()

        '印刷処理
        cmdPrint_Click(cmdPrint, New System.EventArgs())

    End Sub

    '========================================================================================
    'イベント名　：一括削除ボタン押下
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim strHokensyaNo As String
        Dim i As Integer

        strHokensyaNo = ""

        ' If a detail dialog ran since the last search, the list is refreshed and the user must
        ' press the button again.
        If blnSearch = True Then
            kj_HFVariable_v08.kj_strMsgCd = "B0900" 	'情報更新
            kj_HFVariable_v08.kj_strMsgX = "情報が古い可能性があります。" & Chr(13) & "再検索を行いますので、再度、""" & cmdDel.Text & "ボタン""を押下して下さい。"
            kj_HFVariable_v08.kj_strMsgY = ""
            kj_HFVariable_v08.kj_strMsgZ = ""
            kj_DispMsgBox()

            cmdSearch_Click(cmdSearch, New System.EventArgs())
            blnSearch = False
            Exit Sub
        End If


        ' Asks for confirmation; the wording mentions 群別 only for kinds "2" and "3", and a No
        ' answer leaves everything unchanged.
        kj_HFVariable_v08.kj_strMsgCd = "B0090"
        Select Case kj_HFVariable_v08.kj_strCyousa_Cd
            Case "2", "3"
                kj_HFVariable_v08.kj_strMsgX = "都道府県番号・保険者番号・群別の" & cmdDel.Text
            Case Else
                kj_HFVariable_v08.kj_strMsgX = "都道府県番号・保険者番号の" & cmdDel.Text
        End Select
        kj_HFVariable_v08.kj_strMsgY = ""
        kj_HFVariable_v08.kj_strMsgZ = ""
        kj_DispMsgBox()
        If kj_HFVariable_v08.kj_intMsgRtn = MsgBoxResult.No Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        kj_HFVariable_v08.kj_strMsgCd = "B0050"
        kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
        kj_HFVariable_v08.kj_strMsgY = "KJLH_CyosaDataRenewal"
        kj_HFVariable_v08.kj_strMsgZ = ""
        ' The start of the bulk run is logged with the button text and the renewal routine name.
        kj_SystemLog(gl_LOG_START)

        ' Walks every element of the result array, not just the visible rows, and acts only on
        ' records with cmp_flg = 1, the rows DispData paints blue.
        For i = LBound(kj_HFVariable_v08.kj_data_result_rec) To UBound(kj_HFVariable_v08.kj_data_result_rec)
            With kj_HFVariable_v08.kj_data_result_rec(i)
                If .cmp_flg = 1 Then

                    ' rec_no is a fixed buffer ended by Chr(0); the text before the first null is
                    ' trimmed. For example, "000123" followed by nulls gives "000123".
                    strHokensyaNo = Trim(Microsoft.VisualBasic.Left(.rec_no, InStr(.rec_no, Chr(0)) - 1))

                    ' The record is loaded into the shared header and detail records; the deleted
                    ' flag and the detail fields are checked and changed after this call.
                    If kj_KJLH_CyosaDataGet(kj_HFVariable_v08.kj_strCyousa_Cd, kj_HFVariable_v08.kj_strTargetCyosaDat, strHokensyaNo, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                        ' -1 shows only the no-data message. Any other failure is logged as B0060
                        ' and then shown as B0010, and the loop stops, keeping records already
                        ' processed.
                        If kj_HFVariable_v08.kj_lngDllRtn = -1 Then
                            kj_HFVariable_v08.kj_strMsgCd = "B0030" 	'該当データなし
                            kj_HFVariable_v08.kj_strMsgX = "データ"
                            kj_HFVariable_v08.kj_strMsgY = ""
                            kj_HFVariable_v08.kj_strMsgZ = ""
                        Else
                            kj_HFVariable_v08.kj_strMsgCd = "B0060"
                            kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
                            kj_HFVariable_v08.kj_strMsgY = "KJLH_CyosaDataGet"
                            kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn) & " CYOUSA_CD = " & kj_HFVariable_v08.kj_strCyousa_Cd & " REC_NO = " & strHokensyaNo
                            kj_SystemLog(gl_LOG_ERROR)

                            kj_HFVariable_v08.kj_strMsgCd = "B0010"
                            kj_HFVariable_v08.kj_strMsgX = "調査票検索"
                            kj_HFVariable_v08.kj_strMsgY = "kjLH_CyosaDataGet"
                            kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)
                        End If


                        GoTo cmdDel_Click_Error
                    End If

                    ' A record already marked deleted is logged through kj_SystemLog(5) and
                    ' reported. The loop stops there; earlier records stay renewed.
                    If kj_HFVariable_v08.kj_header_rec.H_Del_flg = "1" Then

                        kj_HFVariable_v08.kj_strMsgCd = "B0060"
                        kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
                        kj_HFVariable_v08.kj_strMsgY = "KJLH_CyosaDataRenewal"
                        kj_HFVariable_v08.kj_strMsgZ = "削除済み"
                        kj_SystemLog(5)

                        kj_HFVariable_v08.kj_strMsgCd = "B0030"
                        kj_HFVariable_v08.kj_strMsgX = "削除済みの為、データ"
                        kj_HFVariable_v08.kj_strMsgY = ""
                        kj_HFVariable_v08.kj_strMsgZ = ""

                        GoTo cmdDel_Click_Error
                    End If

                    'ヘッダーの更新情報
                    If kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then
                        Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                            Case "1"
                                kj_HFVariable_v08.kj_hs_details_rec.H_01 = CType(kj_HFVariable_v08.kj_strIniValTodoufukenNo, Global.System.Char())
                                kj_HFVariable_v08.kj_hs_details_rec.H_02 = CType(kj_HFVariable_v08.kj_strIniValHokensyaNo, Global.System.Char())
                                kj_HFVariable_v08.kj_hs_details_rec.H_03 = CType(kj_HFVariable_v08.kj_strIniValHokensyaKbn, Global.System.Char())
                            Case "2"
                                kj_HFVariable_v08.kj_se_details_rec.A_01 = CType(kj_HFVariable_v08.kj_strIniValTodoufukenNo, Global.System.Char())
                                kj_HFVariable_v08.kj_se_details_rec.A_02 = CType(kj_HFVariable_v08.kj_strIniValHokensyaNo, Global.System.Char())
                                kj_HFVariable_v08.kj_se_details_rec.A_04 = CType(kj_HFVariable_v08.kj_strIniValHihokensyaKibo, Global.System.Char())
                            Case "3"
                                kj_HFVariable_v08.kj_ki_details_rec.K_01 = CType(kj_HFVariable_v08.kj_strIniValTodoufukenNo, Global.System.Char())
                                kj_HFVariable_v08.kj_ki_details_rec.K_02 = CType(kj_HFVariable_v08.kj_strIniValHokensyaNo, Global.System.Char())
                                kj_HFVariable_v08.kj_ki_details_rec.K_03 = CType(kj_HFVariable_v08.kj_strIniValHihokensyaKibo, Global.System.Char())
                        End Select
                    End If

                    ' A failure with a non-zero code is logged and stops the loop. A False result
                    ' with code 0 skips the delivery-file step for that record and continues.
                    If kj_KJLH_CyosaDataRenewal(kj_HFVariable_v08.kj_strCyousa_Cd, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                        If kj_HFVariable_v08.kj_lngDllRtn <> 0 Then

                            kj_HFVariable_v08.kj_strMsgCd = "B0060"
                            kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
                            kj_HFVariable_v08.kj_strMsgY = "KJLH_CyosaDataRenewal"
                            kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn) & " CYOUSA_CD = " & kj_HFVariable_v08.kj_strCyousa_Cd & " REC_NO = " & strHokensyaNo
                            kj_SystemLog(gl_LOG_ERROR)

                            kj_HFVariable_v08.kj_strMsgCd = "B0010"
                            kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
                            kj_HFVariable_v08.kj_strMsgY = "KJLH_CyosaDataRenewal"
                            kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)

                            GoTo cmdDel_Click_Error
                        End If
                    Else
                        ' "―" marks that there is no delivery file. After the file is deleted the
                        ' marker is stored in the shared field and the kind-specific ini key, so
                        ' later records in the loop skip the deletion.
                        If kj_HFVariable_v08.kj_strTargetNohinDate <> "―" Then
                            If kj_DeleteFile(kj_HFVariable_v08.kj_strTargetNohinFile) = True Then
                                kj_HFVariable_v08.kj_strTargetNohinDate = "―"
                                Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                                    Case "1"
                                        kj_HFVariable_v08.kj_strIniValNohinDatHS = kj_HFVariable_v08.kj_strTargetNohinDate
                                        kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_HFVariable_v08.kj_strIniValNohinDatHS)
                                    Case "2"
                                        kj_HFVariable_v08.kj_strIniValNohinDatSE = kj_HFVariable_v08.kj_strTargetNohinDate
                                        kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_HFVariable_v08.kj_strIniValNohinDatSE)
                                    Case "3"
                                        kj_HFVariable_v08.kj_strIniValNohinDatKI = kj_HFVariable_v08.kj_strTargetNohinDate
                                        kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_HFVariable_v08.kj_strIniValNohinDatKI)
                                End Select
                            End If
                        End If
                    End If

                End If
            End With
        Next i


        ' The end of the run is logged with the last return code.
        kj_HFVariable_v08.kj_strMsgCd = "B0060"
        kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
        kj_HFVariable_v08.kj_strMsgY = "KJLH_CyosaDataRenewal"
        kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)
        kj_SystemLog(5)

        '一括削除後検索
        blnIkkatu = True
        cmdSearch_Click(cmdSearch, New System.EventArgs())
        blnIkkatu = False

        kj_HFVariable_v08.kj_strMsgCd = "B0060"
        kj_HFVariable_v08.kj_strMsgX = cmdDel.Text
        kj_DispMsgBox()

        kj_HFVariable_v08.kj_strMsgCd = ""
        kj_HFVariable_v08.kj_strMsgX = ""
        kj_HFVariable_v08.kj_strMsgY = ""
        kj_HFVariable_v08.kj_strMsgZ = ""

        Cursor.Current = Cursors.Default
        Exit Sub

' Reached by an explicit GoTo with a message set, or by a runtime error if one is trapped; the
' message or error log shown depends on Err.Number.
cmdDel_Click_Error:
        If Err.Number Then
            kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmSelect.cmdDel", "検索画面", cmdDel.Text & "失敗", Err.Number, Err.Description)
        Else
            If kj_HFVariable_v08.kj_strMsgCd <> "" Then
                kj_DispMsgBox()
            End If
        End If

        Cursor.Current = Cursors.Default


    End Sub

    '========================================================================================
    'イベント名　：クリック
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Private Sub ssList_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As CellClickEventArgs) Handles ssList.CellClick
        On Error GoTo ssList_Click_Error
        ' Work kind 5 never opens a record, but header sorting below still runs for it.
        If Not (kj_HFVariable_v08.kj_lngSagyouKbn = 5) Then
            kj_HFVariable_v08.kj_strMsgCd = ""
            kj_HFVariable_v08.kj_strMsgX = ""
            kj_HFVariable_v08.kj_strMsgY = ""
            kj_HFVariable_v08.kj_strMsgZ = ""
            Dim vntSeq As Object
            Dim i As Integer
            With ssList
                If eventArgs.ColumnHeader = False Then
                    ' Clicks below the filled rows are ignored; for example, with 12 filled rows a
                    ' click on row 15 does nothing.
                    If Not (.ActiveSheet.NonEmptyRowCount - 1 < eventArgs.Row) Then
                        ' Rebuilding kj_print_rec in display order lets kj_lngRow index the
                        ' clicked row directly, even after a header sort.
                        ReDim kj_HFVariable_v08.kj_print_rec(UBound(kj_HFVariable_v08.kj_data_result_rec))
                        For i = 1 To ssList.ActiveSheet.NonEmptyRowCount
                            vntSeq = ssList.ActiveSheet.GetText(i - 1, 4)

                            kj_HFVariable_v08.kj_print_rec(i - 1) = kj_HFVariable_v08.kj_data_result_rec(CInt(vntSeq))
                        Next i
                        '一覧行選択による非表示項目退避
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
                        ' The clicked row is highlighted with an OLE colour value after every row
                        ' is reset to white.
                        .ActiveSheet.Cells(eventArgs.Row, 0, eventArgs.Row, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)

                        ' The row and the count of filled rows are published in kj_HFVariable_v08
                        ' together with kj_print_rec.
                        kj_HFVariable_v08.kj_lngRow = eventArgs.Row
                        kj_HFVariable_v08.kj_lngRow_All = .ActiveSheet.NonEmptyRowCount
                        With kj_HFVariable_v08.kj_print_rec(kj_HFVariable_v08.kj_lngRow)
                            ' Takes the record number of the clicked row from its null-terminated
                            ' buffer, as cmdDel_Click does.
                            kj_HFVariable_v08.kj_strRec_No = Trim(Microsoft.VisualBasic.Left(.rec_no, InStr(.rec_no, Chr(0)) - 1))

                            ' On failure, -1 shows the no-data message and any other code shows
                            ' B0010; no dialog opens.
                            If kj_KJLH_CyosaDataGet(kj_HFVariable_v08.kj_strCyousa_Cd, kj_HFVariable_v08.kj_strTargetCyosaDat, kj_HFVariable_v08.kj_strRec_No, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                                If kj_HFVariable_v08.kj_lngDllRtn = -1 Then
                                    kj_HFVariable_v08.kj_strMsgCd = "B0030" 	'該当データなし
                                    kj_HFVariable_v08.kj_strMsgX = "データ"
                                    kj_HFVariable_v08.kj_strMsgY = ""
                                    kj_HFVariable_v08.kj_strMsgZ = ""
                                Else
                                    kj_HFVariable_v08.kj_strMsgCd = "B0010"
                                    kj_HFVariable_v08.kj_strMsgX = "調査票検索"
                                    kj_HFVariable_v08.kj_strMsgY = "kjLH_CyosaDataGet"
                                    kj_HFVariable_v08.kj_strMsgZ = "RTN = " & Str(kj_HFVariable_v08.kj_lngDllRtn)


                                End If
                                GoTo ssList_Click_Error
                            End If

                            ' A record marked deleted is not opened.
                            If kj_HFVariable_v08.kj_header_rec.H_Del_flg = "1" Then

                                kj_HFVariable_v08.kj_strMsgCd = "B0030"
                                kj_HFVariable_v08.kj_strMsgX = "削除済みの為、データ"
                                kj_HFVariable_v08.kj_strMsgY = ""
                                kj_HFVariable_v08.kj_strMsgZ = ""
                                GoTo ssList_Click_Error
                            End If

                            '初期値をセット
                            kj_HFVariable_v08.kj_lngNowIdx = 0
                            kj_HFVariable_v08.kj_lngMaxSeq = 99

                            ' Each kind opens its own modal dialog; afterwards focus returns to
                            ' the list combo when it is visible.
                            Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                                Case "1"
                                    frmHokenshaHyo.ShowDialog()

                                    If cmbList.Visible = True Then
                                        cmbList.Focus()
                                    Else
                                        cmdDel.Focus()
                                    End If
                                    ' Cancel is set after the dialog closes, so the sheet does no
                                    ' further click processing.
                                    eventArgs.Cancel = True
                                Case "2"
                                    frmSetai.ShowDialog()

                                    If cmbList.Visible = True Then
                                        cmbList.Focus()
                                    Else
                                        cmbErrKbn.Focus()
                                    End If
                                    eventArgs.Cancel = True
                                Case "3"
                                    frmKumiHyo.ShowDialog()

                                    If cmbList.Visible = True Then
                                        cmbList.Focus()
                                    Else
                                        cmbErrKbn.Focus()
                                    End If
                                    eventArgs.Cancel = True
                            End Select
                        End With

                        ' The highlight is redrawn from the shared kj_lngRow rather than the
                        ' clicked row, so it follows that field's value after the dialog.
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
                        .ActiveSheet.Cells(kj_HFVariable_v08.kj_lngRow, 0, kj_HFVariable_v08.kj_lngRow, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)

                        ' The dialog may have changed the record, so printing and bulk actions
                        ' will re-search first.
                        blnSearch = True

                    End If
                End If
            End With

            kj_HFVariable_v08.kj_strMsgCd = ""
            kj_HFVariable_v08.kj_strMsgX = ""
            kj_HFVariable_v08.kj_strMsgY = ""
            kj_HFVariable_v08.kj_strMsgZ = ""
            Cursor.Current = Cursors.Default
        End If

        '■■ソート機能(1)      - ヘッダーを押した時にｿｰﾄ -start-
        Dim selSheet As SheetView
        ' Header clicks sort the column. The renderer keeps header colours at the Control colour
        ' when selected, and a blank-labelled column is refused in ssList_BeforeUserSort.
        If eventArgs.RowHeader = False And eventArgs.ColumnHeader = True Then
            selSheet = CType(eventSender, FpSpread).ActiveSheet

            eventArgs.Cancel = True

            Dim renderer As New CellType.EnhancedColumnHeaderRenderer
            renderer.WordWrap = False
            renderer.ShrinkToFit = True
            renderer.ActiveBackgroundColor = SystemColors.Control
            renderer.SelectedActiveBackgroundColor = SystemColors.Control
            renderer.SelectedBackgroundColor = SystemColors.Control
            renderer.SelectedGridLineColor = SystemColors.Control
            selSheet.ColumnHeader.DefaultStyle.Renderer = renderer
            selSheet.ColumnHeader.DefaultStyle.BackColor = SystemColors.Control

            'ヘッダーのソート方向を付加
            selSheet.AutoSortColumn(eventArgs.Column)

            selSheet = Nothing
        End If
        '■■ソート機能(1)      - ヘッダーを押した時にｿｰﾄ ---end---

        Exit Sub

ssList_Click_Error:
        If Err.Number Then
            kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmSelect.ssList_Click", "検索画面", "ﾘｽﾄ選択", Err.Number, Err.Description)
        Else
            If kj_HFVariable_v08.kj_strMsgCd <> "" Then
                kj_DispMsgBox()
            End If
        End If

        Cursor.Current = Cursors.Default


    End Sub

    '========================================================================================
    'イベント名　：ソート
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    '■■ソート機能(2)   -   ヘッダー空白の場合ｿｰﾄ外す    -start-
    Private Sub ssList_BeforeUserSort(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles ssList.AutoSortingColumn

        Dim vheadText As Object


        ' Column -1 means no real column. A blank label, such as column 1 for kind "1", cancels
        ' the sort; otherwise the view scrolls to the top row.
        If eventArgs.Column > -1 Then
            vheadText = ssList.ActiveSheet.Columns(eventArgs.Column).Label


            If Trim(vheadText) = "" Then
                eventArgs.Cancel = True
            Else
                ssList.SetViewportTopRow(0, 0)
            End If
        End If

    End Sub
    '■■ソート機能(2)   -   ヘッダー空白の場合ｿｰﾄ外す   ---end---

    '========================================================================================
    'イベント名　：ツールチップ
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    '■■ソート機能(3)   -   ソートされた項目をツールチップで表示   -start-
    Private Sub ssList_TextTipFetch(ByVal eventSender As System.Object, ByVal eventArgs As TextTipFetchEventArgs) Handles ssList.TextTipFetch

        Dim vheadText As Object

        ' A tip is shown only for header row 0 of a real column with a non-blank label, reading
        ' "<label>にてソート".
        If eventArgs.ColumnHeader And eventArgs.Column > -1 And eventArgs.RowHeader = False And eventArgs.Row = 0 Then

            vheadText = ssList.ActiveSheet.ColumnHeader.Cells(eventArgs.Row, eventArgs.Column).Text


            If Trim(vheadText) <> "" Then

                eventArgs.TipText = vheadText & "にてソート"
                eventArgs.ShowTip = True
            Else
                eventArgs.TipText = ""
                eventArgs.ShowTip = False
            End If
        Else
            eventArgs.TipText = ""
            eventArgs.ShowTip = False
        End If

        eventArgs.WrapText = True

    End Sub
    '■■ソート機能(3)   -   ソートされた項目をツールチップで表示    ---end---

    '========================================================================================
    '機能　：初期表示
    '
    '
    '備考　：
    '
    '========================================================================================
    Private Function InitDisp() As Boolean
        Dim strTmp As String
        strTmp = ""

        ' The function returns True only at the end of the success path; every error path leaves
        ' it False.
        InitDisp = False        'デフォルトで処理失敗を代入しておく（vbFalseをセットしない）

        'タイトル表示
        Me.Text = kj_HFVariable_v08.kj_strIniPgName & " (Ver." & kj_HFVariable_v08.kj_strIniVerExeMenu & ")"

        ' User kind "1" shows the insurer name from the ini values and a fixed list-name label
        ' instead of the combo.
        If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
            Me.lblItem.Text = Trim(kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName & "　" & kj_HFVariable_v08.kj_strIniValHokensyaName)
            lblListName.Visible = True
            cmbList.Visible = False
            lblListName.Text = kj_HFVariable_v08.kj_strTargetListName

            Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                Case "2"
                Case "3"
                Case "1"
                    ssList.ActiveSheet.ColumnHeader.Columns(1).Label = " "
            End Select

        Else
            ' Other users see the key insurer's name, the kind combo and a cancel tooltip; column
            ' 1's header starts blank.
            Me.lblItem.Text = Trim(kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName & "　" & kj_HFVariable_v08.kj_strKeyHokensyaName)
            ToolTip1.SetToolTip(cmdCancel, "登録保険者一覧画面へ戻ります")
            lblListName.Visible = False
            cmbList.Visible = True
            ssList.ActiveSheet.ColumnHeader.Columns(1).Label = " "
        End If

        lblSagyouKbn.Text = kj_HFVariable_v08.kj_strSagyouName
        ' The work-kind label colour is an OLE colour value taken from a shared field.
        lblSagyouKbn.BackColor = System.Drawing.ColorTranslator.FromOle(kj_HFVariable_v08.kj_lngSagyouColor)

        lblCnt.Text = CStr(0)

        ssList.ActiveSheet.ClearRange(0, 0, ssList.ActiveSheet.RowCount, ssList.ActiveSheet.ColumnCount, True)
        ssList.SelectionBlockOptions = SelectionBlockOptions.None

        '指定されたエラー区分のみを設定(0__;)
        If kj_SetObject("s_gl_mas_code_info_tbl", "err_kbn", "0", 1, cmbErrKbn, strTmp, kj_HFVariable_v08.kj_lngDllRtn) = False Then
            kj_HFVariable_v08.kj_strMsgCd = "B0020" 	' 呼び出し異常（該当データなしは含まない）
            kj_HFVariable_v08.kj_strMsgX = "初期表示-エラー区分"
        Else
            ' "指定なし" at index 0 has a non-numeric first character, so cmdSearch_Click sends a
            ' space for it.
            cmbErrKbn.Items.Insert(0, "指定なし")
            '調査票区分
            If kj_HFVariable_v08.kj_strIniValUserKbn = "2" Then
                ' Only user kind "2" loads the form-kind combo from the code table; a failure
                ' jumps straight to the error label.
                If kj_SetObject("s_gl_mas_code_info_tbl", "chosahyo_kbn_v08", "1", 1, cmbList, strTmp, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                    kj_HFVariable_v08.kj_strMsgCd = "B0020" 	' 呼び出し異常（該当データなしは含まない）
                    kj_HFVariable_v08.kj_strMsgX = "初期表示-調査票設定"
                    GoTo InitDisp_Error
                Else
                    'データのない調査票を消す
                    Dim indexItem As Integer


                    ' Kinds with no records in the selected insurer's management entry are
                    ' removed. Each loop removes the first item whose first character matches,
                    ' then stops.
                    If kj_HFVariable_v08.kj_hokensya_kanri_tbl_rec.dat(kj_HFVariable_v08.kj_lngKeySeq).hs_cnt = 0 Then
                        For indexItem = 0 To cmbList.Items.Count
                            If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbList, indexItem), 1) = "1" Then
                                cmbList.Items.RemoveAt(indexItem)
                                Exit For
                            End If
                        Next indexItem

                    End If
                    If kj_HFVariable_v08.kj_hokensya_kanri_tbl_rec.dat(kj_HFVariable_v08.kj_lngKeySeq).se_cnt = 0 Then
                        For indexItem = 0 To cmbList.Items.Count
                            If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbList, indexItem), 1) = "2" Then
                                cmbList.Items.RemoveAt(indexItem)
                                Exit For
                            End If
                        Next indexItem


                    End If

                    If kj_HFVariable_v08.kj_hokensya_kanri_tbl_rec.dat(kj_HFVariable_v08.kj_lngKeySeq).ki_cnt = 0 Then

                        For indexItem = 0 To cmbList.Items.Count
                            If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbList, indexItem), 1) = "3" Then

                                cmbList.Items.RemoveAt(indexItem)
                                Exit For
                            End If
                        Next indexItem

                    End If

                    ' Selecting index 0 raises cmbList_SelectedIndexChanged, which rebuilds the
                    ' error tables but does not search, because blnIniOK is still False.
                    cmbList.SelectedIndex = 0
                End If
            End If
            ' The error-kind handler likewise does nothing yet; the first search is started from
            ' Load.
            cmbErrKbn.SelectedIndex = 0

            'ボタンコントール
            BtnCtrl()

            lblWarning.Visible = False

            ' Work kinds 3 and 2 show the bulk button with delete or fix wording, disabled until
            ' DispData finds a mismatched row; other work kinds hide it.
            If kj_HFVariable_v08.kj_lngSagyouKbn = 3 Then
                cmdDel.Text = "不一致分一括削除"
                cmdDel.Visible = True
                cmdDel.Enabled = False
            ElseIf kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then
                cmdDel.Text = "不一致分一括修正"
                cmdDel.Visible = True
                cmdDel.Enabled = False
            Else
                cmdDel.Visible = False
            End If


            kj_HFVariable_v08.kj_strMsgCd = ""
            kj_HFVariable_v08.kj_strMsgX = ""
            kj_HFVariable_v08.kj_strMsgY = ""
            kj_HFVariable_v08.kj_strMsgZ = ""

            ' The sheet is read-only, so clicks only select or sort.
            ssList.ActiveSheet.OperationMode = OperationMode.ReadOnly
            ssList.ActiveSheet.ClearSelection()

            InitDisp = True 	'処理成功をセット

            Exit Function   'エラートラップだといやなので抜けておく

        End If

' Reached by the GoTo above or by falling through after the error-kind load fails. A blank strTmp
' reports kj_SetObject with a no-data text; otherwise strTmp and the return code are shown.
InitDisp_Error:
        If Err.Number Then
            kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmSelect.InitDisp", "初期表示_調査票登録ﾃﾞｰﾀ検索画面", "初期表示時失敗", Err.Number, Err.Description)
        Else
            If kj_HFVariable_v08.kj_strMsgCd <> "" Then
                If Trim(strTmp) = "" Then
                    kj_HFVariable_v08.kj_strMsgY = "kj_SetObject"
                    kj_HFVariable_v08.kj_strMsgZ = "RTN = 該当データなし"
                Else
                    kj_HFVariable_v08.kj_strMsgY = strTmp
                    kj_HFVariable_v08.kj_strMsgZ = "RTN = " & kj_HFVariable_v08.kj_lngDllRtn
                End If
                kj_DispMsgBox()
            End If
        End If
    End Function

    '========================================================================================
    '機能　：一覧データ表示
    '
    '機能　：
    '
    '備考　：
    '
    '========================================================================================
    Function DispData() As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim vntRec_no As String
        Dim vntSyo_no As String
        Dim vntCyu_no As String
        Dim vntErrKbn As String
        Dim vntDateTime As String

        Dim strErrKbnTxt As String
        Dim strStaffTxt As String

        vntRec_no = ""
        vntSyo_no = ""
        vntCyu_no = ""
        vntErrKbn = ""
        vntDateTime = ""
        strErrKbnTxt = ""
        strStaffTxt = ""


        ' Any runtime error is logged at DispData_Error and the function returns False.
        On Error GoTo DispData_Error
        DispData = False

        Dim blnError1ShowFlg As Boolean 'エラー表示フラグ(1)の為
        Dim blnError2ShowFlg As Boolean 'エラー表示フラグ(2)の為
        blnError1ShowFlg = False
        blnError2ShowFlg = False

        ssList.SuspendLayout()


        ' The row count is the larger of the record count and the minimum; for example, 45 records
        ' give 45 rows, and 10 records give 30 rows with 20 blank.
        If kj_HFVariable_v08.kj_search_key_tbl_rec.record_rec > SSLIST_ROW_CNT Then
            ssList.ActiveSheet.RowCount = kj_HFVariable_v08.kj_search_key_tbl_rec.record_rec
        Else
            ssList.ActiveSheet.RowCount = SSLIST_ROW_CNT
        End If

        '0スタートのため
        For i = 0 To kj_HFVariable_v08.kj_search_key_tbl_rec.record_rec - 1
            With kj_HFVariable_v08.kj_data_result_rec(i)
                j = i + 1
                ' Column 0 gets the record number cut at its first Chr(0).
                vntRec_no = Trim(Microsoft.VisualBasic.Left(.rec_no, InStr(.rec_no, Chr(0)) - 1))
                'シートへ出力
                ssList.ActiveSheet.SetText(j - 1, 0, vntRec_no)
                Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                    ' Kind "2" formats the number with kj_GetNoKanma(…, 6). A blank value,
                    ' "000000" or a non-numeric value flags the row.
                    Case "2"
                        vntSyo_no = Trim(Microsoft.VisualBasic.Left(.cyu_no, InStr(.cyu_no, Chr(0)) - 1))

                        vntCyu_no = kj_GetNoKanma(vntSyo_no, 6)

                        '行にセット
                        ssList.ActiveSheet.SetText(j - 1, 1, vntCyu_no)

                        If Trim(vntCyu_no) = "" Or Trim(vntCyu_no) = "000000" Then
                            blnError1ShowFlg = True '必須でエラー
                        Else
                            If IsNumeric(Trim(vntCyu_no)) = False Then
                                blnError1ShowFlg = True '注意エラー（ﾏｾﾞﾝﾀ表示）
                            End If
                        End If

                    Case "3"
                        vntSyo_no = Trim(Microsoft.VisualBasic.Left(.cyu_no, InStr(.cyu_no, Chr(0)) - 1))

                        ' Kind "3" uses width 5 and treats "00000" as missing. Kind "1" leaves
                        ' column 1 empty under its blank header.
                        vntCyu_no = kj_GetNoKanma(vntSyo_no, 5)

                        '行にセット
                        ssList.ActiveSheet.SetText(j - 1, 1, vntCyu_no)

                        If Trim(vntCyu_no) = "" Or Trim(vntCyu_no) = "00000" Then
                            blnError1ShowFlg = True '必須でエラー
                        Else
                            If IsNumeric(Trim(vntCyu_no)) = False Then
                                blnError1ShowFlg = True '注意エラー（ﾏｾﾞﾝﾀ表示）
                            End If
                        End If
                    Case "1"
                End Select

                'エラー区分の名称取得
                vntErrKbn = Trim(Microsoft.VisualBasic.Left(.err_kbn, InStr(.err_kbn, Chr(0)) - 1))
                ' The error kind is shown by its code-table name; if the lookup fails, the raw
                ' code is shown instead.
                If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", vntErrKbn, 1, strErrKbnTxt, strStaffTxt, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                    ssList.ActiveSheet.SetText(j - 1, 2, vntErrKbn)
                Else
                    ssList.ActiveSheet.SetText(j - 1, 2, strErrKbnTxt)
                End If
                ' Code "1" is red, code "2" uses a separate OLE colour value, and any other code
                ' is black.
                Select Case vntErrKbn
                    Case "1"
                        ssList.ActiveSheet.Cells(j - 1, 2).ForeColor = Color.Red
                    Case "2"
                        ssList.ActiveSheet.Cells(j - 1, 2).ForeColor = System.Drawing.ColorTranslator.FromOle(&H80FF) 'RGBをセット
                    Case Else
                        ssList.ActiveSheet.Cells(j - 1, 2).ForeColor = Color.Black
                End Select
                vntDateTime = Trim(Microsoft.VisualBasic.Left(.date_time, InStr(.date_time, Chr(0)) - 1))
                ssList.ActiveSheet.SetText(j - 1, 3, vntDateTime)

                ' Column 4 holds the result-array index. Sorting moves it with the row, which row
                ' clicks and printing rely on.
                ssList.ActiveSheet.SetText(j - 1, 4, CStr(i))

                '一行色を変える（都道府県違い）
                If .cmp_flg = 1 Then
                    ssList.ActiveSheet.Cells(j - 1, 0, j - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = Color.Blue

                    lblWarning.ForeColor = System.Drawing.Color.Blue
                    lblWarning.Visible = True
                    If kj_HFVariable_v08.kj_lngSagyouKbn = 3 Or kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then
                        cmdDel.Enabled = True
                    End If
                    blnError2ShowFlg = True
                    blnError1ShowFlg = False
                Else
                    ' Otherwise a number error paints the row magenta and shows the warning; the
                    ' flag is reset so each row is judged on its own.
                    If blnError1ShowFlg = True Then
                        ssList.ActiveSheet.Cells(j - 1, 0, j - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = Color.Magenta

                        lblWarning.Visible = True
                        blnError1ShowFlg = False
                    End If

                End If

            End With
        Next i

        ' If no row mismatched but number errors showed the warning, its colour and text switch to
        ' the number-error message. Any blue row keeps the text set by cmdSearch_Click.
        If blnError2ShowFlg = False And lblWarning.Visible = True Then
            lblWarning.ForeColor = System.Drawing.Color.Magenta
            lblWarning.Text = "※必須項目 = 抽出番号の不正です"
        End If


        With ssList
            ' The filled rows are sorted ascending by columns 0 to 4, which also undoes any
            ' earlier header sort; then the view moves to the first cell.
            .ActiveSheet.SortRange(0, 0, .ActiveSheet.NonEmptyRowCount, .ActiveSheet.ColumnCount, True, New SortInfo() {New SortInfo(0, True), New SortInfo(1, True), New SortInfo(2, True), New SortInfo(3, True), New SortInfo(4, True)})
            .ActiveSheet.SetActiveCell(0, 0)
            .ShowCell(0, 0, ssList.ActiveSheet.ActiveRowIndex, ssList.ActiveSheet.ActiveColumnIndex, VerticalPosition.Top, HorizontalPosition.Left)
        End With

        ssList.ResumeLayout()

        ' The "#,###" format adds thousands separators, so 1234 becomes "1,234".
        lblCnt.Text = VB6.Format(ssList.ActiveSheet.NonEmptyRowCount, "#,###")

        DispData = True

        Exit Function   'エラートラップだといやなので抜けておく

DispData_Error:
        ' Logs the error through VbErrorVB6 and leaves the result False, so the caller goes to its
        ' own error tail.
        kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmSelect.DispData", "データ表示", "DispData", Err.Number, Err.Description)

        Exit Function

    End Function

    '========================================================================================
    '機能　：ボタンコントロール
    '
    '
    '備考　：
    '
    '========================================================================================
    Sub BtnCtrl()

        ' Only work kinds 4 and 5 show the print controls. When the sheet is empty only printing
        ' is disabled; otherwise blnPrint decides whether cancel, print, search and the frame are
        ' disabled or re-enabled together.
        If kj_HFVariable_v08.kj_lngSagyouKbn = 5 Or kj_HFVariable_v08.kj_lngSagyouKbn = 4 Then
            If ssList.ActiveSheet.NonEmptyRowCount = 0 Then
                cmdPrint.Enabled = False
                picPrint.Enabled = False
            Else
                If blnPrint = True Then
                    cmdCancel.Enabled = False
                    cmdPrint.Enabled = False
                    picPrint.Enabled = False
                    cmdSearch.Enabled = False
                    fraList.Enabled = False
                Else
                    cmdCancel.Enabled = True
                    cmdPrint.Enabled = True
                    picPrint.Enabled = True
                    cmdSearch.Enabled = True
                    fraList.Enabled = True
                End If
            End If
        Else
            ' For every other work kind the print controls are hidden, and no enabled state is
            ' changed.
            cmdPrint.Visible = False
            picPrint.Visible = False
        End If

    End Sub

End Class
