' Lets the user pick an input file, confirm, and then run data acceptance. An external reader
' program is launched, and then every record of the target data file is checked, with each
' record's error flag written back. Load clears the path box and disables the accept button, and
' the TextChanged handler re-enables it once the path is non-blank. The accept click validates the
' path, confirms with the user, removes the previous data file, runs AcceptData and then clears
' the stored delivery date. AcceptData branches on kj_strCyousa_Cd "1", "2" or "3". The steps talk
' through shared kj_ globals: kj_strMsgCd and kj_strMsgX/Y/Z are set first and then read by
' kj_DispMsgBox or kj_SystemLog, so each message must be filled in before those calls.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmDataAccept
	Inherits System.Windows.Forms.Form
	'****************************************************************************************
	' 機能      : データ受付画面処理
	'****************************************************************************************

	Private Sub frmDataAccept_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' The handler is attached here rather than with Handles, so no TextChanged raised before
		' Load reaches it; from now on every change of txtIn toggles the accept button.
		AddHandler txtIn.TextChanged, AddressOf txtIn_TextChanged

		' ｶｰｿﾙを砂時計にする
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		' The window title is built from the program name and version held in the ini-derived
		' globals.
		Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

		'ﾃﾞｰﾀ受付ラベル
		lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName)

		'対象の調査票名
		lblListName.Text = kj_strTargetListName

		' Clearing the box may fire txtIn_TextChanged; the accept button is then disabled
		' explicitly so the form always opens with it off, whatever the box held.
		txtIn.Text = ""
		cmdDataAccept.Enabled = False

		' ｶｰｿﾙを元に戻す
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '==============================================================================
    '機能      :フォームクローズ処理
    '返り値    :なし
    '機能説明  :フォームを破棄する
    '==============================================================================
    Private Sub frmDataAccept_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by any route (the back button or the window's close box) disposes the form here.
        Dispose()
    End Sub


    '============================================================================================
    '機能      : 戻るボタン押下処理
    '返り値    :
    '機能説明  : データ受付画面を閉じ、処理メニュー画面へ戻る。
    '引数      : なし
    '備考      :
    '============================================================================================
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Close raises FormClosing, which disposes the form.
        Me.Close()
    End Sub


    '***************************************************************************
    '機能        ファイルSELECT画面を表示
    '返り値      なし
    '機能説明    なし
    '備考        なし
    '***************************************************************************
    Private Sub cmdFileSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileSelect.Click

        ' The shared file-kind value is reset to 0 before the selection dialog opens.
        kj_lngFileKnd = 0

        ' ShowDialog blocks until the user leaves the file selection form.
        frmFileSelect.ShowDialog()

        ' The chosen path comes back only through the shared kj_strFile; assigning it fires
        ' TextChanged, so a non-blank path enables the accept button.
        txtIn.Text = kj_strFile

        ' Clearing the shared value keeps a later dialog that is cancelled from returning this
        ' path again.
        kj_strFile = ""

        frmFileSelect.Dispose()

    End Sub
    '============================================================================================
    '機能      : データ受付ボタン押下処理
    '返り値    :
    '機能説明  : データ受付処理実行確認のメッセージの表示。
    '            データ受付処理を実行する。
    '引数      : なし
    '備考      :
    '============================================================================================
    Private Sub cmdDataAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDataAccept.Click
        Dim strMes As String

        strMes = ""

        ' The label below serves two purposes: runtime errors arrive with Err.Number set and are
        ' logged, while the deliberate GoTo jumps arrive with Err.Number 0 and only show the
        ' prepared message.
        On Error GoTo Err_cmdDataAccept_Click

        'ファイル指定の場合
        If kj_strIniValUserKbn = "1" Then
            '入力ファイルの存在チェック
            If gl_Com.ChkExistFileVB6(Trim(txtIn.Text), strMes) Then
                ' A True return with strMes "0" and a False return take the same route: message
                ' B0030 naming the typed path, the accept button disabled, and no processing.
                If strMes = "0" Then
                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "入力したファイル"
                    kj_strMsgZ = Trim(txtIn.Text)
                    cmdDataAccept.Enabled = False
                    ' Err.Number is 0 on this jump, so the handler displays B0030 instead of
                    ' writing an error log.
                    GoTo Err_cmdDataAccept_Click
                End If
            Else
                kj_strMsgCd = "B0030"
                kj_strMsgX = "入力したファイル"
                kj_strMsgZ = Trim(txtIn.Text)
                cmdDataAccept.Enabled = False
                GoTo Err_cmdDataAccept_Click
            End If
        End If

        ' B0090 asks the user to confirm the start. Answering No leaves before anything is
        ' disabled or deleted.
        kj_strMsgCd = "B0090"
        kj_strMsgX = "データ受付を開始"
        kj_DispMsgBox()
        If kj_intMsgRtn = vbNo Then
            Exit Sub
        End If

        ' The form stays disabled for the whole run and is re-enabled both after normal completion
        ' and in the handler.
        Me.Enabled = False

        '調査票ファイルの存在チェック
        If gl_Com.ChkExistFileVB6(kj_strIniDatDir & "\" & kj_strTargetCyosaDat, strMes) Then
            ' An existing data file (strMes "1") is deleted before acceptance; if deletion fails,
            ' a message is prepared but acceptance still proceeds.
            If strMes = "1" Then
                If kj_DeleteFile(kj_strIniDatDir & "\" & kj_strTargetCyosaDat) = False Then
                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "調査票ファイル"
                    kj_strMsgZ = kj_strIniDatDir & "\" & kj_strTargetCyosaDat
                    cmdDataAccept.Enabled = False
                    '調査票ファイル削除に失敗してもデータ受付は行う。
                End If
            End If
        End If

        'データ受付処理を実行
        If AcceptData() = True Then
            '納品データ検品処理に使用する調査票データ発生日時のセットとiniファイル更新
            If kj_strTargetNohinDate <> "―" Then
                ' The stored delivery date becomes "―" only when acceptance succeeded and the
                ' delivery file was actually deleted. The survey code picks the ini key, e.g. code
                ' "2" writes VAL_NOHIN_DATE_HOSHLD.
                If kj_DeleteFile(kj_strTargetNohinFile) Then
                    kj_strTargetNohinDate = "―"
                    Select Case kj_strCyousa_Cd
                        Case "1"
                            kj_strIniValNohinDatHS = kj_strTargetNohinDate
                            Call gl_Com.WriteIniVB6(KJ_strIniFile, _
                                                        "VAL", _
                                                        "VAL_NOHIN_DATE_INSUR", _
                                                        kj_strIniValNohinDatHS)
                        Case "2"
                            kj_strIniValNohinDatSE = kj_strTargetNohinDate
                            Call gl_Com.WriteIniVB6(KJ_strIniFile, _
                                                        "VAL", _
                                                        "VAL_NOHIN_DATE_HOSHLD", _
                                                        kj_strIniValNohinDatSE)
                        Case "3"
                            kj_strIniValNohinDatKI = kj_strTargetNohinDate
                            Call gl_Com.WriteIniVB6(KJ_strIniFile, _
                                                        "VAL", _
                                                        "VAL_NOHIN_DATE_ASSOC", _
                                                        kj_strIniValNohinDatKI)

                    End Select
                End If
            End If
        End If

        ' On the normal path the form closes whatever AcceptData returned; its own failures were
        ' already reported inside it.
        Me.Enabled = True

        Me.Close()

        Exit Sub

Err_cmdDataAccept_Click:
        ' Unexpected errors go to the system log file; otherwise any message code set before the
        ' jump is displayed.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, _
                                   kj_strIniLogDir & "\" & kj_strIniSysLog, _
                                   "frmDataAccept.cmdDataAccept_Click", _
                                   "データ受付", _
                                   "ﾃﾞｰﾀ受付及びﾃﾞｰﾀﾁｪｯｸ", _
                                   Err.Number, _
                                   Err.Description)
        Else
            '正常終了ならば、メッセージが設定されています。
            If kj_strMsgCd <> "" Then
                kj_DispMsgBox()
            End If
        End If

        '画面を使用可能に戻す
        Me.Enabled = True

    End Sub

    Private Sub txtIn_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The button depends only on the trimmed text being non-blank; whether the file exists is
        ' checked when the button is clicked.
        If Trim(txtIn.Text) <> "" Then
            cmdDataAccept.Enabled = True
        Else
            cmdDataAccept.Enabled = False
        End If
    End Sub

    '============================================================================================
    '機能      : データ受付処理
    '返り値    : データ受付処理の成否 ( 成功：True、失敗：False)
    '機能説明  : ログファイル削除処理、データ受付処理、データチェック処理
    '            を実行する｡
    '引数      : なし
    '備考      :
    '============================================================================================
    Private Function AcceptData() As Boolean
        ' The error and normal counters start at 0 (Short default) and are incremented per record
        ' according to the error kind.
        Dim shtErrStr As Short
        Dim shtNrmStr As Short
        Dim intDataChkRtn As Integer
        Dim strExePath As String = ""
        Dim strMes As String = ""
        Dim intKbnMsg As Integer
        Dim strSyubetu As String = "" '' 1, 2 , 3
        Dim strExePara As String = ""
        Dim sTorokuDate As String = "" '' 登録日
        Dim strErrKind As String
        Dim shoriNum As Short '' 処理件数
        Dim intSystemLogKbn As Integer

        On Error GoTo Err_AcceptData

        ' The function starts as False and only becomes True after every step, including the
        ' log-file check, has passed.
        AcceptData = False

        ''ﾌｫｰﾑのｶｰｿﾙを砂時計にする
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' All controls are disabled and the accept button repainted so the frozen state is visible
        ' before the long, blocking run starts.
        cmdFileSelect.Enabled = False
        cmdDataAccept.Enabled = False
        cmdCancel.Enabled = False
        fraMenu.Enabled = False
        Me.Enabled = False
        cmdDataAccept.Refresh()

        'ログディレクトリのログファイルをチェック
        '---ログファイルがあったら
        If gl_Com.ChkExistFileVB6(kj_strIniLogDir & "\" & kj_strTargetDatReadLog, strMes) Then
            ' A leftover read log (strMes "1") must be deleted. If it cannot be deleted, the user
            ' is told to clear the read-only flag and the run ends through End_AcceptData with
            ' False.
            If strMes = "1" Then
                '-----ﾃﾞｰﾀ読み取りログを削除できない場合
                If kj_DeleteFile(kj_strIniLogDir & "\" & kj_strTargetDatReadLog) = False Then
                    kj_strMsgCd = "B0900"
                    kj_strMsgX = "ログファイルが読み取り専用になってます。" & vbCr & _
                                "読み取り専用のチェックをはずして下さい。" & vbCr & _
                                "（" & kj_strIniLogDir & "\" & kj_strTargetDatReadLog & "）"
                    kj_DispMsgBox()
                    GoTo End_AcceptData
                End If
            End If
        End If


        '---システムログ---------------------------------------------------------
        kj_strMsgCd = "B0050"
        ' This start entry records the reader command line as message Y, for example the
        ' executable name followed by " 1 " and the data file path.
        kj_strMsgX = "データ受付処理"
        kj_strMsgY = kj_strIniDatReadHfExe & " 1 " & kj_strIniDatDir & "\" & kj_strTargetCyosaDat
        kj_strMsgZ = ""
        intSystemLogKbn = gl_LOG_START
        Call kj_SystemLog(intSystemLogKbn)

        '---要素設定 -------------------------------------------------------------
        ''＜データ受付実行ファイル＞
        strExePath = kj_strIniBinDir & "\" & kj_strIniDatReadHfExe

        ''＜処理区分＞
        Select Case kj_strCyousa_Cd
            ' The processing kind passed to the reader equals the survey code. Any other code
            ' leaves strSyubetu empty.
            Case "1"
                strSyubetu = "1"

            Case "2"
                strSyubetu = "2"

            Case "3"
                strSyubetu = "3"

        End Select

        ''＜パラメータ＞
        strExePara = "1" & " " & _
                     strSyubetu & " """ & _
                     Replace(Trim(txtIn.Text), """", "") & """"

        ' The working directory is switched to the bin folder before the reader is launched from
        ' there.
        ChDir(kj_strIniBinDir)
        'データ受け取りexeがない場合のエラーメッセージを設定
        If kj_StartExe(strExePath, strExePara, AppWinStyle.Hide) = False Then
            kj_strMsgCd = "B0080"
            intKbnMsg = gl_LOG_ERROR
        Else
            kj_strMsgCd = "B0060"
            intKbnMsg = 5
        End If
        '-----------------------------------------------------------------------
        strErrKind = ""

        ' Work kind 2 stays set while records are read and renewed, and is put back to 0 after the
        ' Select.
        kj_lngSagyouKbn = 2

        Select Case kj_strCyousa_Cd
            Case "1"
                ' Code "1" handles exactly one record, number "0000000001", so the log below
                ' reports a total of 1.
                kj_strRec_No = "0000000001"
                ''保険者票１件取得
                If kj_KJLH_CyosaDataGet(kj_strCyousa_Cd, _
                                          kj_strTargetCyosaDat, _
                                          kj_strRec_No, _
                                          kj_lngDllRtn) = True Then
                    ''保険者票のデータチェック
                    If HS_chkHokensyaCU() = True Then
                    End If

                    ' The error kind is stored in the header before renewal so it is written into
                    ' the data file. Kind "1" counts as an error and "2" as normal; any other
                    ' value is counted in neither.
                    strErrKind = HS_getHokensyaErrKind()

                    kj_header_rec.H_Err_Flg = strErrKind

                    ''チェック結果を調査票ファイルに反映する
                    If kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, _
                                                    kj_lngDllRtn) = True Then
                    End If

                    Select Case strErrKind
                        Case "1"
                            shtErrStr = shtErrStr + 1
                        Case "2"
                            shtNrmStr = shtNrmStr + 1
                    End Select

                    ''データ受付（読込）処理ログ出力
                    Call kj_OutputLogHSDataRead(Trim(txtIn.Text), _
                                                1, _
                                                shtErrStr, _
                                                shtNrmStr)
                End If

            ' The search fills kj_data_result_rec, and its upper bound drives the loop: UBound 4
            ' means five records, numbered 1 to 5.
            Case "2"
                ''世帯票の件数を取得
                If kj_KJLH_CyosaDatSearch(True, _
                                          kj_strIniValHokensyaNo, _
                                          strSyubetu, _
                                          " ", _
                                          kj_strIniDatDir & "\" & kj_strTargetCyosaDat, _
                                          kj_lngDllRtn) Then

                    '' 通番ループ
                    For shoriNum = 0 To UBound(kj_data_result_rec)

                        ''世帯票１件取得
                        kj_strRec_No = Strings.Right("000000000" & CStr(shoriNum + 1), 10)

                        ' Record numbers are the index plus one, zero-padded to ten digits, e.g.
                        ' index 11 gives "0000000012".
                        If kj_KJLH_CyosaDataGet(kj_strCyousa_Cd, _
                                               kj_strTargetCyosaDat, _
                                               kj_strRec_No, _
                                               kj_lngDllRtn) = False Then
                        End If

                        '' 世帯員番号を設定する
                        Set_D00_A17()

                        ''登録のデータを得る
                        Select Case Trim(New String(kj_se_details_rec.A_21))
                            ' A_21 picks which registered details to collect ("3,5" or "1"). Other
                            ' values reset the detail array to a single element, so the checks
                            ' never see the previous record's details.
                            Case "3", "5"
                                Call SE_All_Details_Get(New String(kj_header_rec.H_Record), "3,5")
                            Case "1"
                                Call SE_All_Details_Get(New String(kj_header_rec.H_Record), "1")
                            Case Else
                                '' データがない場合は空の配列を設定する
                                ReDim kj_se_details_All_rec(0)
                        End Select

                        ''基本データチェックを行う
                        If SE_chkSetaiCU() = True Then
                        End If

                        strErrKind = SE_getSetaiErrKind()

                        kj_header_rec.H_Err_Flg = strErrKind
                        ''チェック結果を調査票ファイルに反映する
                        If kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, _
                                                        kj_lngDllRtn) = True Then
                        End If

                        Select Case strErrKind
                            Case "1"
                                shtErrStr = shtErrStr + 1
                            Case "2"
                                shtNrmStr = shtNrmStr + 1
                        End Select

                        ' A 10 ms pause follows each record in this loop only.
                        Sleep(10)
                    Next

                    ''データ受付（読込）処理ログ出力
                    Call kj_OutputLogSEDataRead(Trim(txtIn.Text), _
                                                UBound(kj_data_result_rec) + 1, _
                                                shtErrStr, _
                                                shtNrmStr)
                End If

            Case "3"
                ' The registration date is the day before the date in kj_strIniValUsedYear (read
                ' as eight digits formatted "####/##/##"), as yyyymmdd. Only its month and day
                ' (from character 5) are used below.
                sTorokuDate = VB6.Format(DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, CDate(VB6.Format(kj_strIniValUsedYear, "####/##/##"))), "yyyymmdd")

                ''組合票の件数を取得
                If kj_KJLH_CyosaDatSearch(True, _
                                          kj_strIniValHokensyaNo, _
                                          strSyubetu, _
                                          " ", _
                                          kj_strIniDatDir & "\" & kj_strTargetCyosaDat, _
                                          kj_lngDllRtn) Then

                    '' 通番ループ
                    For shoriNum = 0 To UBound(kj_data_result_rec)

                        ' Numbering is the same as in the code "2" loop: index plus one, padded to
                        ' ten digits.
                        kj_strRec_No = Strings.Right("000000000" & CStr(shoriNum + 1), 10)

                        If kj_KJLH_CyosaDataGet(kj_strCyousa_Cd, _
                                                kj_strTargetCyosaDat, _
                                                kj_strRec_No, _
                                                kj_lngDllRtn) = False Then
                        End If

                        ''データチェック
                        If kj_DataCheck(kj_strCyousa_Cd, _
                                        1, _
                                        kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & Mid(sTorokuDate, 5), _
                                        True, _
                                        intDataChkRtn, _
                                        kj_lngDllRtn) = False Then
                        End If

                        ' The error kind is taken from the check state after kj_DataCheck, whose
                        ' return value is not acted on. The parameter passed to it is era code,
                        ' two-digit year and the mmdd above.
                        strErrKind = KI_getKumiaiErrKind()
                        kj_header_rec.H_Err_Flg = strErrKind

                        ''チェック結果を調査票ファイルに反映する
                        If kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, _
                                                   kj_lngDllRtn) = True Then
                        End If

                        Select Case strErrKind
                            Case "1"
                                shtErrStr = shtErrStr + 1
                            Case "2"
                                shtNrmStr = shtNrmStr + 1
                        End Select
                    Next

                    ''データ受付（読込）処理ログ出力
                    Call kj_OutputLogKIDataRead(Trim(txtIn.Text), _
                                                UBound(kj_data_result_rec) + 1, _
                                                shtErrStr, _
                                                shtNrmStr)
                End If
        End Select

        ' Work kind is reset only on this normal path.
        kj_lngSagyouKbn = 0

        ''---システムログ---------------------------------------------------------
        kj_strMsgX = "データ受付処理"
        kj_strMsgY = kj_strIniDatReadHfExe & " 1 " & kj_strIniDatDir & "\" & kj_strTargetCyosaDat
        kj_strMsgZ = ""
        ' kj_strMsgCd is not reassigned here, so the closing entry uses the B0060 or B0080 code
        ' and the kind chosen from the launch result.
        Call kj_SystemLog(intKbnMsg)

        ''ログファイルの存在チェック
        If kj_ChkLogFile(kj_strTargetDatReadLog, "データ受付・チェック処理") = False Then GoTo End_AcceptData

        AcceptData = True

        GoTo End_AcceptData

' Unexpected errors are logged with their number and description, then recorded as a B0080 error
' entry. Execution then falls into End_AcceptData, still returning False.
Err_AcceptData:
        ''エラー時、予期しないエラー処理．
        Call gl_Com.VbErrorVB6(kj_strIniPgName, _
                               kj_strIniLogDir & "\" & kj_strIniSysLog, _
                               "frmDataAccept.AcceptData", _
                               "受付開始", "ﾃﾞｰﾀ受付及びﾃﾞｰﾀﾁｪｯｸ", Err.Number, Err.Description)

        kj_strMsgCd = "B0080"
        kj_strMsgX = "データ受付処理"
        kj_strMsgY = kj_strIniDatReadHfExe & " 1 " & kj_strIniDatDir & "\" & kj_strTargetCyosaDat
        kj_strMsgZ = ""
        Call kj_SystemLog(gl_LOG_ERROR)

End_AcceptData:

        ' Every exit path passes here, so the controls, the frame and the form are all re-enabled
        ' and the cursor is restored.
        cmdFileSelect.Enabled = True
        cmdDataAccept.Enabled = True
        cmdCancel.Enabled = True
        fraMenu.Enabled = True
        Me.Enabled = True

        '' フォームのカーソルをデフォルトにする
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function

    '============================================================================================
    '機能      :世帯員番号設定処理
    '返り値    :なし
    '機能説明  :データのある最後の世帯員を探し、世帯票の世帯員番号を設定する｡
    '引数      :なし
    '============================================================================================
    Public Sub Set_D00_A17()

        ' Walking from the last member down means the highest-index member with data is the one
        ' that counts.
        Dim i As Integer

        ' A member counts as having data when any of the listed D columns is non-blank after
        ' trimming; D_09 to D_11 and D_14 are not examined.
        For i = UBound(kj_se_private_rec) To LBound(kj_se_private_rec) Step -1
            ''世帯員単位処理 
            With kj_se_private_rec(i)
                ''各カラムに何かデータがあった場合には個人単位はここまでとする
                If Trim(New String(.D_02)) <> "" Or _
                   Trim(New String(.D_03)) <> "" Or _
                   Trim(New String(.D_04)) <> "" Or _
                   Trim(New String(.D_05)) <> "" Or _
                   Trim(New String(.D_06)) <> "" Or _
                   Trim(New String(.D_07)) <> "" Or _
                   Trim(New String(.D_08)) <> "" Or _
                   Trim(New String(.D_12)) <> "" Or _
                   Trim(New String(.D_13)) <> "" Or _
                   Trim(New String(.D_15)) <> "" Or _
                   Trim(New String(.D_16)) <> "" Or _
                   Trim(New String(.D_17)) <> "" Then

                    ' With A_06 "1", A_17 is the index itself, otherwise index plus one; D_00 is
                    ' always index plus one. For example, index 3 with A_06 "1" gives A_17 "03"
                    ' and D_00 "04". When no member has data, neither field is changed.
                    If New String(kj_se_details_rec.A_06) = "1" Then
                        kj_se_details_rec.A_17 = VB6.Format(i, "00")
                    Else
                        kj_se_details_rec.A_17 = VB6.Format(i + 1, "00")
                    End If

                    kj_se_details_rec.D_00 = VB6.Format(i + 1, "00")
                    Exit For

                End If
            End With

        Next i

    End Sub

End Class
