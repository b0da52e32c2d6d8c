' Lets the user pick an output folder, then writes a CSV list with one row per entry of
' kj_hokensya_kanri_tbl_rec and opens it in Notepad. cmdFileSelect_Click builds the target path
' into lblFileName from the folder that frmFileSelect leaves in the shared kj_strFile.
' cmdOutCsv_Click reads that path, joins each entry with the first kj_hoken_tbl_rec entry whose
' code and name both match, and writes the rows. BtnCtrl ties the output controls to the label, so
' a file must be chosen before output can start.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmMakeHokensyaList
    Inherits System.Windows.Forms.Form
    '
    '----------------------------------------------------------------------------------------
    '   フォームロード時
    '----------------------------------------------------------------------------------------
    Private Sub frmMakeHokensyaList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '　マウスポインタを砂時計にする
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '　タスクタイトル設定
        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

        '　タイトル部の設定
        lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName)

        '　ファイル名クリア
        lblFileName.Text = ""

        '　ﾎﾞﾀﾝの使用可/不可制御
        BtnCtrl(True)

        '　マウスポインタを元に戻す
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Both the cancel button's Close and the window's close box pass through here.
    ''' </summary>
    Private Sub frmMakeHokensyaList_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()    'フォームを閉じる
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
    End Sub

    '保険者一覧リスト保存先ファイルセレクト画面
    Private Sub cmdFileSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileSelect.Click

        ' Set before the dialog opens. The chosen folder comes back in kj_strFile.
        kj_lngFileKnd = 1

        frmFileSelect.ShowDialog()

        '　フォルダを選択したかのチェック
        If Trim(kj_strFile) <> "" Then
            '　保存するフォルダが選択された場合
            If VB.Right(kj_strFile, 1) <> "\" Then
                ' A backslash is added only when missing. For example, with kj_strFile "D:\work",
                ' kj_strIniValNengoName "X" and kj_strIniValNendoW "5", the label ends up as
                ' "D:\work\X5_HOKENSYA_LIST.csv".
                lblFileName.Text = kj_strFile & "\" & kj_strIniValNengoName & kj_strIniValNendoW
            Else
                lblFileName.Text = kj_strFile & kj_strIniValNengoName & kj_strIniValNendoW
            End If
            lblFileName.Text = lblFileName.Text & "_HOKENSYA_LIST.csv"
        Else
            ' A blank selection leaves the label blank, and BtnCtrl then keeps the output button
            ' and picture disabled.
            lblFileName.Text = kj_strFile
        End If

        ' Cleared after use, so a later dialog that sets nothing reads as no selection.
        kj_strFile = ""

        '　ボタンの使用可/不可制御
        BtnCtrl(True)

        frmFileSelect.Dispose()

    End Sub

    '****************************************************************************************
    '　機能：保険者一覧ファイルを作成する処理
    '　引数：なし
    '　戻値：なし
    '****************************************************************************************
    Private Sub cmdOutCsv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOutCsv.Click
        Dim i_strMsg As String = ""
        Dim i_lngMsgRtn As Integer
        Dim i As Integer
        Dim file_no As Short
        Dim i_strFileName As String = ""
        Dim i_blnHokenRecSet As Boolean
        Dim i_strData As String
        Dim o_strName As String = ""
        Dim o_strRyakusyou As String = ""
        Dim o_strFileName As String = ""

        ' Any runtime error in the loop or the lookups jumps to ErrorHandler, which logs it,
        ' closes the file and re-enables the form.
        On Error GoTo ErrorHandler

        '処理中はメインフォームを使用不可に
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The whole form stays disabled until ProcEndTrn or ErrorHandler calls BtnCtrl(True).
        BtnCtrl(False)

        '　ファイルオープン
        i_strFileName = lblFileName.Text

        ' If the open fails, the four message fields are filled for kj_DispMsgBox and writing is
        ' skipped. ProcEndTrn still restores the buttons.
        If FileOpenVB6(i_strFileName, file_no, GL_B_FileOpen_MODE_OUTPUT) = False Then
            kj_strMsgCd = "B0081"
            kj_strMsgX = "保険者一覧リスト作成"
            kj_strMsgY = "出力先に問題（書込み禁止、ﾌｧｲﾙOPEN中、容量不足、媒体未ｾｯﾄ等）が発生してます。"
            kj_strMsgZ = "問題を回避し、再度、保険者一覧リスト作成を行って下さい。"
            kj_DispMsgBox() 'キャンセルメッセージ表示
            GoTo ProcEndTrn
        End If

        '　見出し出力
        i_strMsg = "都道府県番号" & gl_kanma & "保険者番号" & gl_kanma & "保険者名" & gl_kanma & "群別" & gl_kanma
        ' The header has 15 columns. Every data row below is padded to the same 15 fields: 3 fixed
        ' fields, 4 from the match block and 8 from the count block.
        i_strMsg = i_strMsg & "保険者票対象　有無" & gl_kanma & "世帯票対象　有無" & gl_kanma & "組合員票対象　有無" & gl_kanma
        i_strMsg = i_strMsg & "保険者票受付枚数" & gl_kanma & "保険者票エラー枚数" & gl_kanma
        i_strMsg = i_strMsg & "世帯票受付枚数" & gl_kanma & "世帯票エラー枚数" & gl_kanma & "世帯票_群別" & gl_kanma
        i_strMsg = i_strMsg & "組合員票受付枚数" & gl_kanma & "組合員票エラー枚数" & gl_kanma & "組合員票_群別"
        PrintLine(file_no, i_strMsg)

        For i = 0 To kj_hokensya_kanri_tbl_rec.hoken_num - 1

            With kj_hokensya_kanri_tbl_rec.dat(i)
                i_strMsg = kj_strIniValTodoufukenNo

                ' The text is cut at the first null character, trimmed, and its first two
                ' characters are dropped. For example, "01123456" followed by nulls becomes
                ' "123456". With no null character, InStr returns 0, Left receives -1 and raises
                ' an error that goes to ErrorHandler.
                i_strMsg = i_strMsg & gl_kanma _
                            & Mid$(Trim(VB.Left(CStr(.hoken_cod), InStr(CStr(.hoken_cod), vbNullChar) - 1)), 3)

                i_strMsg = i_strMsg & gl_kanma _
                            & Trim(VB.Left(CStr(.hoken_nam), InStr(CStr(.hoken_nam), vbNullChar) - 1))

                i_blnHokenRecSet = False
                ' i_lngMsgRtn is reused as the loop index. The byte fields of kj_hoken_tbl_rec are
                ' decoded with code page 932 before comparing, and only the first entry matching
                ' both code and name is used.
                For i_lngMsgRtn = 0 To kj_hoken_tbl_rec.hoken_num - 1
                    If Trim(CStr(.hoken_cod)) = Trim(System.Text.Encoding.GetEncoding(932).GetString(kj_hoken_tbl_rec.dat(i_lngMsgRtn).hoken_cod)) Then
                        '保険者コードが合い、保険者名が合わない場合もエラーとする
                        If Trim(VB.Left(CStr(.hoken_nam), InStr(CStr(.hoken_nam), vbNullChar) - 1)) _
                        = Trim(VB.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_hoken_tbl_rec.dat(i_lngMsgRtn).hoken_nam), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_hoken_tbl_rec.dat(i_lngMsgRtn).hoken_nam), vbNullChar) - 1)) Then
                            '群別
                            o_strName = CStr(kj_hoken_tbl_rec.dat(i_lngMsgRtn).gun_no)
                            ' gun_no is looked up in the "hihokensya_kibo" code table. If the
                            ' lookup fails, only the comma is written, so a short name left over
                            ' from an earlier row never leaks into this one.
                            If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", o_strName, 2, o_strRyakusyou, o_strFileName, kj_lngDllRtn) = False Then
                                i_strMsg = i_strMsg & gl_kanma
                            Else
                                i_strMsg = i_strMsg & gl_kanma & o_strRyakusyou
                            End If
                            '保険者票対象　有無
                            If kj_hoken_tbl_rec.dat(i_lngMsgRtn).hs_taisyo = "2" Then
                                i_strMsg = i_strMsg & gl_kanma & "○"
                            Else
                                i_strMsg = i_strMsg & gl_kanma & "×"
                            End If
                            '世帯票対象　有無
                            If kj_hoken_tbl_rec.dat(i_lngMsgRtn).se_taisyo = "2" Then
                                i_strMsg = i_strMsg & gl_kanma & "○"
                            Else
                                i_strMsg = i_strMsg & gl_kanma & "×"
                            End If
                            '組合員票対象　有無
                            If kj_hoken_tbl_rec.dat(i_lngMsgRtn).ki_taisyo = "2" Then
                                i_strMsg = i_strMsg & gl_kanma & "○"
                            Else
                                i_strMsg = i_strMsg & gl_kanma & "×"
                            End If
                            i_blnHokenRecSet = True
                            Exit For
                        End If
                    End If
                Next

                ' Without a code-and-name match, four empty fields keep the group and three flag
                ' columns aligned with the header.
                If Not i_blnHokenRecSet Then
                    i_strMsg = i_strMsg & gl_kanma _
                                & gl_kanma _
                                & gl_kanma _
                                & gl_kanma
                End If

                ' When regist_cnt is zero, all eight count and group columns are left empty
                ' instead of printing zero counts.
                If .regist_cnt = 0 Then
                    i_strMsg = i_strMsg & gl_kanma _
                                 & gl_kanma _
                                 & gl_kanma _
                                 & gl_kanma _
                                 & gl_kanma _
                                 & gl_kanma _
                                 & gl_kanma _
                                 & gl_kanma
                Else
                    ' Option Strict Off lets these numeric counts be concatenated as text.
                    i_strMsg = i_strMsg & gl_kanma _
                            & .hs_cnt

                    i_strMsg = i_strMsg & gl_kanma _
                            & .hs_cnt_on

                    i_strMsg = i_strMsg & gl_kanma _
                            & .se_cnt

                    i_strMsg = i_strMsg & gl_kanma _
                            & .se_cnt_on

                    '世帯票_群別
                    o_strName = CStr(.se_kibo)
                    ' This uses the same lookup and empty-on-failure rule as the group column
                    ' above, here for se_kibo.
                    If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", o_strName, 2, o_strRyakusyou, o_strFileName, kj_lngDllRtn) = False Then
                        i_strMsg = i_strMsg & gl_kanma
                    Else
                        i_strMsg = i_strMsg & gl_kanma & o_strRyakusyou
                    End If

                    i_strMsg = i_strMsg & gl_kanma _
                            & .ki_cnt

                    i_strMsg = i_strMsg & gl_kanma _
                            & .ki_cnt_on

                    '組合員票群別
                    o_strName = CStr(.ki_kibo)
                    ' The same lookup is applied to ki_kibo, filling the last column.
                    If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", o_strName, 2, o_strRyakusyou, o_strFileName, kj_lngDllRtn) = False Then
                        i_strMsg = i_strMsg & gl_kanma
                    Else
                        i_strMsg = i_strMsg & gl_kanma & o_strRyakusyou
                    End If
                End If

                PrintLine(file_no, i_strMsg)

            End With
        Next
        '　ファイルクローズ
        If FileCloseVB6(file_no) = False Then
            GoTo ProcEndTrn
        End If
        ' Reset to 0 so ErrorHandler does not try to close the file a second time.
        file_no = 0

        i_strData = "保険者一覧リスト"
        '　一覧リスト起動
        If kj_ChkLstFile(i_strData, i_strFileName) = True Then
            Call Shell(VB.Environ("windir") & "\Notepad.exe """ & i_strFileName & """", vbNormalFocus)
        End If

        '画面を元に戻す
ProcEndTrn:
        ' This is reached on success, after an open failure and after a close failure. Each of
        ' these returns the form to the state given by the label.
        BtnCtrl(True)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

ErrorHandler:
        ' The error is logged through gl_Com.VbErrorVB6 to the system log file in kj_strIniLogDir,
        ' tagged with this handler's name.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmMakeHokensyaList.cmdOutCsv_Click", "保険者一覧リスト", "cmdOutCsv_Click", Err.Number, Err.Description)
        ' A nonzero file_no means the file was opened and not yet closed.
        If file_no <> 0 Then Call FileCloseVB6(file_no)
        ''エラー時もボタン可に戻す
        BtnCtrl(True)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub
    '****************************************************************************************
    '　機能：lblファイル名变更時処理
    '****************************************************************************************
    '
    Private Sub lblFileName_Change() Handles lblFileName.TextChanged
        ' Re-checking on each label change keeps the output controls enabled exactly when a
        ' nonblank path is shown.
        BtnCtrl(True)

    End Sub

    '----------------------------------------------------------------------------------------
    '------------------ここからファンクション-----------------------------------------------
    '----------------------------------------------------------------------------------------

    Private Sub picOutCsv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picOutCsv.Click
        ' The picture acts as a second output trigger. BtnCtrl disables it together with
        ' cmdOutCsv, so it only fires when a file name is set.
        cmdOutCsv.Focus()
        Call cmdOutCsv_Click(cmdOutCsv, New System.EventArgs())
    End Sub

    '****************************************************************************************
    '　機能：ボタン制御処理[副処理]
    '　引数：ON/OFF
    '****************************************************************************************
    Private Sub BtnCtrl(ByRef i_blnOnOff As Boolean)
        ' Passing False disables every control and the form itself. Passing True always enables
        ' the form, cancel and select, and enables the two output controls only when the trimmed
        ' file name is not blank.
        If i_blnOnOff = False Then
            cmdCancel.Enabled = i_blnOnOff
            cmdFileSelect.Enabled = i_blnOnOff
            cmdOutCsv.Enabled = i_blnOnOff
            picOutCsv.Enabled = i_blnOnOff
            Me.Enabled = i_blnOnOff
        Else
            Me.Enabled = True
            cmdCancel.Enabled = True
            cmdFileSelect.Enabled = True

            If Trim(lblFileName.Text) <> "" Then
                cmdOutCsv.Enabled = True
                picOutCsv.Enabled = True
            Else
                cmdOutCsv.Enabled = False
                picOutCsv.Enabled = False
            End If

        End If
    End Sub

End Class
