' Lists the survey records found for each insurer that has data of the chosen kind, shows them in
' a spreadsheet grid, and writes them to CSV files in a folder the user picks. Choosing the
' insurer-form or household-form option selects the kind and starts cmdSearch_Click. That handler
' loops over the shared insurer table, runs the external file search on each insurer's data file
' and gathers the hits in the form's wk_ arrays, which DispData then shows in the grid.
' cmdCsv_Click walks the same arrays, reloads each record's details into shared kj_ structures and
' passes them to OutCsvHS or OutCsvSE; their mode argument decides when files are opened, given a
' header and closed. The survey kind kept in kj_strCyousa_Cd by the last search drives both the
' grid layout and the output format, and blnPrint locks the form while an export runs.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


''' <summary>
''' Form state lives partly in the fields below and partly in shared kj_ globals from other modules,
''' so the handlers here both read and reset those globals.
''' </summary>
Friend Class frmOutCsvCiSe
    Inherits System.Windows.Forms.Form

    '_____________________________________________________________
    '                      モジュール変数   
    '_____________________________________________________________
    Private blnIniOK As Boolean      '初期情報取得ＯＫフラグ

    ''' <summary>
    ''' Set by cmdCsv_Click for the length of an export. While it is True, FormClosing refuses to
    ''' close and BtnCtrl disables every control. Both the normal and the error exit of cmdCsv_Click
    ''' reset it.
    ''' </summary>
    Private blnPrint As Boolean      '連続印刷中フラグ
    ''' <summary>
    ''' Search hits gathered across all insurers. Index n here pairs with wk_Hokensya_rec(n), and
    ''' the grid's SEQ column stores that index. Erase empties it at the start of every search.
    ''' </summary>
    Private wk_data_result_rec() As kj_data_result_tbl
    ''' <summary>
    ''' Minimum row count of the grid. The sheet is reset to this many rows when cleared, and
    ''' DispData grows it only for larger results: 45 records give 45 rows, while 12 records give 30
    ''' rows with 18 left blank.
    ''' </summary>
    Const SSLIST_ROW_CNT As Integer = 30

    ''' <summary>
    ''' Per-record source information kept in step with wk_data_result_rec. It holds the data file
    ''' the record was found in, which is needed later to reload its details, and the insurer number
    ''' and name shown in the grid.
    ''' </summary>
    Private wk_Hokensya_rec() As wk_Hokensya
    '_____________________________________________________________
    '                      構造体定義   
    '_____________________________________________________________
    Private Structure wk_Hokensya
        ''' <summary>
        ''' Data file name without its directory; cmdCsv_Click passes it back to the detail lookup
        ''' so each record is read from its own insurer's file.
        ''' </summary>
        Dim wk_file As String
        ''' <summary>
        ''' Insurer number as built in cmdSearch_Click, with its first two characters removed.
        ''' </summary>
        Dim wk_Hoken_No As String
        ''' <summary>
        ''' Insurer name cut at its first null character and trimmed.
        ''' </summary>
        Dim wk_Hoken_Name As String
    End Structure


    '▼機能名：フォームロード処理
    '
    '_____________________________________________________________
    '                     フォーム内処理
    '_____________________________________________________________

    Private Sub frmOutCsvCiSe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Both option buttons are wired to one shared handler here rather than through Handles;
        ' the handler acts only for the button that becomes checked.
        AddHandler _optList_0.CheckedChanged, AddressOf optList_CheckedChanged
        AddHandler _optList_1.CheckedChanged, AddressOf optList_CheckedChanged
        ' The wait cursor covers InitDisp and the first search, both of which read shared tables
        ' and data files.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'Formの初期表示

        Call kj_HFCommon_v08.SetSpreadCellType(Me)

        '初期情報を画面に表示
        If InitDisp() = False Then
            ' A failed InitDisp is only recorded here; the form closes itself on its first
            ' Activated event instead, once it can be closed normally.
            Me.blnIniOK = False
        Else
            Me.blnIniOK = True
        End If

        ' Checking the first option raises CheckedChanged only if the value actually changes.
        optList(0).Checked = True
        ' Called directly so the survey kind is set and the first search runs even if the first
        ' option was already checked when the form loaded.
        optList_CheckedChanged(optList.Item(0), New System.EventArgs())

        ' Restores the normal cursor after the initial search.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs once: the handler removes itself after its first run, so later activations neither
    ''' check blnIniOK nor close the form.
    ''' </summary>
    Private Sub frmOutCsvCiSe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.blnIniOK = False Then
            ' Closing goes through FormClosing, which clears the shared arrays and disposes the
            ' form.
            Me.Close()
        End If
        RemoveHandler Me.Activated, AddressOf Me.frmOutCsvCiSe_Activated
    End Sub

    ''' <summary>
    ''' Refuses to close while an export is running. Otherwise it resets the shared result and error
    ''' arrays so no later screen sees this form's data, then disposes the form.
    ''' </summary>
    Private Sub frmOutCsvCiSe_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Me.blnPrint = True Then
            ' Cancelling keeps the CSV files open and the export loop running until cmdCsv_Click
            ' releases blnPrint.
            eventArgs.Cancel = True
        Else
            '登録一覧（全件）フォームのデータクリア

            ReDim kj_data_result_rec(0)
            ' The error arrays for both survey kinds are shrunk to a single element each, the same
            ' reset done when the survey kind changes.
            ReDim kj_errmsg_info_hs.Err_Renamed(0)  'エラー格納構造体
            ReDim kj_errmsg_item_info_hs.Item(0, 0) 'エラー項目
            ReDim kj_errmsg_info_se.Err_Renamed(0)  'エラー格納構造体
            ReDim kj_errmsg_item_info_se.Item(0, 0) 'エラー項目
        End If

        '当フォーム破棄
        If eventArgs.Cancel = False Then
            ' Disposal happens only when the close was allowed; a cancelled close leaves the form
            ' intact.
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' Goes through FormClosing, so it has no effect while an export runs. BtnCtrl also
        ' disables this button then.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Resets the grid, record count, warning and CSV buttons whenever the survey kind changes,
    ''' because rows of the other kind no longer apply. The search itself is started by
    ''' optList_CheckedChanged, not here. This event also fires from InitDisp and from option
    ''' changes whenever the index really changes.
    ''' </summary>
    Private Sub cmbList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbList.SelectedIndexChanged
        'データリスト表示クリア
        With ssList
            ' Layout is suspended while the sheet is resized and recolored, then resumed below.
            .SuspendLayout()
            ' Shrinks the sheet back to the minimum row count before clearing, which drops rows
            ' added by a larger earlier result.
            .ActiveSheet.RowCount = SSLIST_ROW_CNT
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            ' Colors are reset separately because the final True argument makes ClearRange clear
            ' data only, leaving the blue, magenta or red text set by DispData.
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = Color.Black
            .ResumeLayout()
        End With

        'レコード件数クリア
        lblCnt.Text = ""

        '■2006.11.8　ADD　START
        lblWarning.Visible = False
        '■2006.11.8　ADD　 E N D

        '各ボタンｸﾘｯｸ不可
        cmdCsv.Enabled = False
        ' The CSV button and the picture that forwards to it stay disabled until a new search and
        ' a folder choice let BtnCtrl enable them again.
        picCsv.Enabled = False

        'エラー構造体クリア
        ReDim kj_errmsg_info_hs.Err_Renamed(0)  'エラー格納構造体
        ' Cleared again here so error details from the previous kind are not reported against the
        ' new one.
        ReDim kj_errmsg_item_info_hs.Item(0, 0) 'エラー項目
        ReDim kj_errmsg_info_se.Err_Renamed(0)  'エラー格納構造体
        ReDim kj_errmsg_item_info_se.Item(0, 0) 'エラー項目

        '■2007/01/24 Update Start
        Select Case VB.Left(cmbList.Text, 1)
            ' The first character of the combo text is the survey kind code. "2" gives column 3
            ' the extraction-number header that DispData fills for household records, and "1"
            ' blanks that header.
            Case "2"
                ssList.ActiveSheet.ColumnHeader.Columns(3).Label = "抽出番号"

            Case "1"
                ssList.ActiveSheet.ColumnHeader.Columns(3).Label = " "
                'ｴﾗｰCD取得処理（特殊文字'，'区切り文字'変換）
                If kj_GetChkErrTxt(7) = False Then
                    ' A failed error-code lookup simply ends the handler; the grid and buttons
                    ' have already been reset.
                    Exit Sub
                End If
        End Select
        '■2007/01/24 Update End

    End Sub

    ''' <summary>
    ''' Rebuilds the result list from scratch. For each insurer in the shared table with records of
    ''' the chosen kind, it builds that insurer's data file name, runs the external search on it and
    ''' appends the hits to wk_data_result_rec and wk_Hokensya_rec. DispData shows them once the
    ''' loop ends. The first failing search stops the loop and shows one message, and the grid stays
    ''' empty because display happens only after the loop.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        Dim wk_HokenNo As String = ""
        Dim wk_errkbn As String = ""
        Dim strFileName As String = ""
        ' Runtime errors and explicit GoTo PROC_ERR jumps share one exit. The handler tells them
        ' apart by Err.Number, which is 0 for the jumps, so those show the message prepared in the
        ' kj_strMsg fields.
        On Error GoTo PROC_ERR

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The four shared message fields are cleared so PROC_ERR shows nothing unless a step below
        ' sets a code.
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        ' Erase leaves both arrays without elements. They are recreated only when an insurer
        ' returns hits, so when nothing is found they stay empty and DispData is not called.
        Erase wk_data_result_rec
        Erase wk_Hokensya_rec

        'ラベルクリア
        lblCnt.Text = ""

        '■2006.11.8　ADD　START
        lblWarning.Visible = False
        '■2006.11.8　ADD　 E N D

        'コンボクリア
        cmbErrKbn.SelectedIndex = 0
        Dim i As Integer, lngCnt As Integer, lngSearchCnt As Integer
        'データリスト表示クリア
        With ssList
            .SuspendLayout()
            ' Same reset as on a change of survey kind: minimum row count, data cleared, colors
            ' back to black on white.
            .ActiveSheet.RowCount = SSLIST_ROW_CNT
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            '■2007/02/16 Update Start
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = Color.Black
            '■2007/02/16 Update End
            .ResumeLayout()
        End With


        ' Repaints so the cleared grid is visible while the search loop runs under the wait
        ' cursor.
        Me.Refresh()

        '調査票区分
        kj_strCyousa_Cd = VB.Left(Me.cmbList.Text, 1)
        ' Running total of copied hits. It is both the next free index in the wk_ arrays and the
        ' test for whether any insurer returned data.
        lngSearchCnt = 0

        ' The hoken_num entries of the shared insurer table are visited in order, so grid rows
        ' come out grouped by insurer in table order.
        For i = 0 To kj_hokensya_kanri_tbl_rec.hoken_num - 1

            With kj_hokensya_kanri_tbl_rec.dat(i)
                ' Only insurers whose stored count for the chosen kind is above zero are searched:
                ' se_cnt for household forms, hs_cnt for insurer forms.
                If (kj_strCyousa_Cd = "2" And .se_cnt > 0) Or (kj_strCyousa_Cd = "1" And .hs_cnt > 0) Then
                    ' The fixed character array is cut at its first null, trimmed, and its first
                    ' two characters dropped; for example 'xx123456' followed by nulls gives
                    ' '123456'. A null must be present, otherwise Left receives a length of -1 and
                    ' raises an error that PROC_ERR logs.
                    wk_HokenNo = Mid$(Trim$(VB.Left(New String(.hoken_cod), InStr(New String(.hoken_cod), vbNullChar) - 1)), 3)
                    kj_strCyousa_Cd = VB.Left(Me.cmbList.Text, 1)
                    'ファイル名取得
                    kj_strTargetCyosaDat = kj_strIniSysName & "_" & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & wk_HokenNo
                    '■検索/ﾌｧｲﾙ名取得（調査票・送信日付・リスト名・保順・連番（記録番号はの設定は検索終了後））
                    Select Case kj_strCyousa_Cd
                        Case "1"
                            ' The data file name joins the system name, era and year values,
                            ' prefecture number and insurer number, ending in _HS.txt for insurer
                            ' forms or _SE.txt for household forms. The name is kept per record so
                            ' cmdCsv_Click can reopen the same file.
                            kj_strTargetCyosaDat = kj_strTargetCyosaDat & "_HS.txt"
                        Case "2"
                            kj_strTargetCyosaDat = kj_strTargetCyosaDat & "_SE.txt"
                    End Select

                    ' These shared target fields are blanked before each search call; the list
                    ' name is taken from the combo text after its code and separator.
                    kj_strTargetNohinDate = ""
                    kj_strTargetDatReadLog = ""
                    kj_strTargetNohinFile = ""
                    kj_strTargetListName = Trim$(Mid$(Me.cmbList.Text, 3))

                    'ﾌｧｲﾙ名ﾌｪﾙﾊﾟｽ
                    strFileName = kj_strIniInDatDir & "\" & kj_strTargetCyosaDat

                    '■2006.12.1 Add Start 印刷区分で分岐させる
                    If kj_strCyousa_Cd = "2" Then
                        ' The warning text depends only on the kind, so repeating it inside the
                        ' loop gives the same value each time. DispData decides whether it is
                        ' shown and may replace it.
                        lblWarning.Text = "※青文字 = 都道府県番号か保険者番号か群別の不正、又は、報告ｼｽﾃﾑを利用してない調査票"
                    Else
                        lblWarning.Text = "※青文字 = 都道府県番号か保険者番号の不正、又は、報告ｼｽﾃﾑを利用してない調査票"
                    End If


                    'ｴﾗｰ区分
                    If IsNumeric(VB.Left(Me.cmbErrKbn.Text, 1)) = False Then
                        ' A first character that is not a digit means no error-kind filter and is
                        ' passed as a single space. cmbErrKbn was reset to index 0 at the top of
                        ' this handler, which InitDisp filled with the "指定なし" entry, so this
                        ' branch is the one taken here.
                        wk_errkbn = " "
                    Else
                        wk_errkbn = VB.Left(Me.cmbErrKbn.Text, 1)
                    End If

                    '調査票ファイル検索
                    If kj_KJLH_CyosaDatSearch(True, wk_HokenNo, kj_strCyousa_Cd, wk_errkbn, strFileName, kj_lngDllRtn) = False Then

                        '（ゼロデータ(EOForBOF)）該当データ無
                        If kj_lngDllRtn = 0 Then
                            ' Return code 0: the file exists but nothing matched. The message
                            ' names the file, the insurer number and the error kind used.
                            lblCnt.Text = 0
                            kj_strMsgCd = "B0030"
                            kj_strMsgX = "調査票ファイル（" & kj_strTargetCyosaDat & "）内に" & vbCr & "検索条件（保険者番号=" & wk_HokenNo & "/ｴﾗｰ区分=" & wk_errkbn & "）に該当するデータ"
                            kj_strMsgY = ""
                            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn) & " ﾃﾞｰﾀなし / FILE = " & kj_strTargetCyosaDat

                        ElseIf kj_lngDllRtn = -1 Then
                            ' Return code -1: the insurer's data file does not exist.
                            lblCnt.Text = 0
                            kj_strMsgCd = "B0030"
                            kj_strMsgX = "調査票ファイル"
                            kj_strMsgY = ""
                            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn) & " ﾌｧｲﾙ未存在 / FILE = " & kj_strTargetCyosaDat

                        ElseIf kj_lngDllRtn = -3 Then
                            ' Return code -3 is first logged as a system error with the file name,
                            ' and the message fields are then replaced by a user-facing size
                            ' message. Only that second message reaches the message box.
                            kj_strMsgCd = "B0010"
                            kj_strMsgX = "検索処理"
                            kj_strMsgY = "kjLH_CyosaDataSearch"
                            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn) & " ﾌｧｲﾙｻｲｽﾞｴﾗｰ / FILE = " & kj_strTargetCyosaDat
                            Call kj_SystemLog(gl_LOG_ERROR)

                            lblCnt.Text = 0
                            kj_strMsgCd = "B0140"
                            kj_strMsgX = "調査票ファイル（" & kj_strTargetCyosaDat & "）のサイズ"
                            kj_strMsgY = "間違ってます"
                            kj_strMsgZ = "確認"

                        Else
                            ' Any other return code is reported with its raw value.
                            lblCnt.Text = 0
                            kj_strMsgCd = "B0010"
                            kj_strMsgX = "検索処理"
                            kj_strMsgY = "kjLH_CyosaDataSearch"
                            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                        End If
                        '強制終了
                        GoTo PROC_ERR
                    End If

                    ' データ件数取得・表示処理
                    If kj_search_key_tbl_rec.record_rec > 0 Then
                        ' First insurer with hits: both wk_ arrays get the same bounds as the
                        ' shared result array and are filled from index 0.
                        If lngSearchCnt = 0 Then
                            ReDim wk_Hokensya_rec(UBound(kj_data_result_rec))
                            ReDim wk_data_result_rec(UBound(kj_data_result_rec))
                            For lngCnt = 0 To UBound(kj_data_result_rec)
                                wk_Hokensya_rec(lngCnt).wk_file = kj_strTargetCyosaDat
                                wk_Hokensya_rec(lngCnt).wk_Hoken_No = wk_HokenNo
                                ' The insurer name is cut at its first null and trimmed; the same
                                ' name is stored for every hit from this insurer.
                                wk_Hokensya_rec(lngCnt).wk_Hoken_Name = Trim$(VB.Left(New String(.hoken_nam), InStr(New String(.hoken_nam), vbNullChar) - 1))
                                wk_data_result_rec(lngCnt) = kj_data_result_rec(lngCnt)
                            Next
                            ' From here on the running total is the index where the next insurer's
                            ' hits start.
                            lngSearchCnt = kj_search_key_tbl_rec.record_rec
                        Else
                            ' Later insurers grow both arrays by record_rec and copy into the
                            ' slots after lngSearchCnt. For example, 3 earlier hits and 2 new ones
                            ' resize the arrays to 0..4 and fill indexes 3 and 4. The copy runs to
                            ' UBound of kj_data_result_rec while the resize uses record_rec, so
                            ' the search must leave exactly record_rec entries in that array.
                            ReDim Preserve wk_data_result_rec(lngSearchCnt + kj_search_key_tbl_rec.record_rec - 1)
                            ReDim Preserve wk_Hokensya_rec(lngSearchCnt + kj_search_key_tbl_rec.record_rec - 1)
                            For lngCnt = 0 To UBound(kj_data_result_rec)
                                wk_Hokensya_rec(lngSearchCnt + lngCnt).wk_file = kj_strTargetCyosaDat
                                wk_Hokensya_rec(lngSearchCnt + lngCnt).wk_Hoken_No = wk_HokenNo
                                wk_Hokensya_rec(lngSearchCnt + lngCnt).wk_Hoken_Name = Trim$(VB.Left(New String(.hoken_nam), InStr(New String(.hoken_nam), vbNullChar) - 1))
                                wk_data_result_rec(lngSearchCnt + lngCnt) = kj_data_result_rec(lngCnt)
                            Next
                            lngSearchCnt = lngSearchCnt + kj_search_key_tbl_rec.record_rec
                        End If
                    End If

                End If

            End With
        Next

        ' DispData runs once, after every insurer has been searched. With no hits the count label
        ' is set to 0 and the grid stays cleared.
        If lngSearchCnt > 0 Then
            'データ表示処理処理
            If DispData() = False Then
                'エラーの場合は、終了
                GoTo PROC_ERR

            End If
        Else
            'レコード件数表示
            lblCnt.Text = 0

        End If

        'ボタンｺﾝﾄﾛｰﾙ
        BtnCtrl()

        ' Cleared on success so a later PROC_ERR in another handler cannot show a stale code.
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

' Both error routes still run BtnCtrl and restore the cursor, so the buttons match whatever the
' grid now holds.
PROC_ERR:
        If Err.Number <> 0 Then
            ' Runtime errors are logged with this handler's name and the screen title instead of
            ' showing a prepared message.
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmOutCsvCiSe.cmdSearch_Click", "検索画面", "ﾃﾞｰﾀ抽出失敗", Err.Number, Err.Description)
        Else
            'エラーメッセージ出力
            If kj_strMsgCd <> "" Then
                'メッセージ表示処理
                Call kj_DispMsgBox()
            End If
        End If

        'ボタンｺﾝﾄﾛｰﾙ
        BtnCtrl()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


    End Sub

    '---------------------------------------------------------------------------
    '   1：ファイル選択ボタンクリック
    '---------------------------------------------------------------------------
    Private Sub cmdFileSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileSelect.Click

        'ファイル参照種類設定(1=保存ファイル名)
        kj_lngFileKnd = 1

        'ファイル選択フォーム表示
        frmFileSelect.ShowDialog()

        'ファイル名設定
        If kj_strFile = "" Then
            ' frmFileSelect returns the chosen folder in the shared kj_strFile, and kj_lngFileKnd
            ' = 1 tells it which kind of choice is wanted. An empty result clears both the shown
            ' text and the folder kept in Tag, and BtnCtrl then disables the CSV buttons.
            lblFileName.Text = ""
            lblFileName.Tag = ""
        Else
            lblFileName.Text = kj_strFile
            '-- ﾌｧｲﾙ名がラベルに表示されない不具合 2006.10.24 --↓
            If Microsoft.VisualBasic.Right(lblFileName.Text, 1) <> "\" Then
                ' A trailing backslash is added when missing, so OutCsvHS and OutCsvSE can build
                ' file paths by plain concatenation with Tag.
                lblFileName.Text = lblFileName.Text & "\"
            Else
                lblFileName.Text = lblFileName.Text
            End If
            '-- ﾌｧｲﾙ名がラベルに表示されない不具合 2006.10.24 --↑

            '■ﾌｧｲﾙ名 設定
            lblFileName.Tag = lblFileName.Text
            ' Tag keeps the bare folder, while Text is replaced by the full names of the files to
            ' be written, built as in OutCsvHS and OutCsvSE. The kind comes from the last search.
            ' Household exports show two names on separate lines, one for households and one for
            ' members.
            Select Case kj_strCyousa_Cd
                Case "1"
                    lblFileName.Text = "【 保険者 】 " & lblFileName.Text & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & "_保険者票ﾃﾞｰﾀ.csv"
                Case "2"
                    lblFileName.Text = "【 世　 帯 】 " & lblFileName.Text & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & "_世帯票ﾃﾞｰﾀ.csv" & vbCrLf & "【 世帯員 】 " & lblFileName.Text & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & "_世帯票ﾃﾞｰﾀ(世帯員).csv"

            End Select

        End If

        'ボタンｺﾝﾄﾛｰﾙ
        BtnCtrl()

        'フォームアンロード
        frmFileSelect.Dispose()

        ' The shared result is cleared after use so a later file dialog does not start with this
        ' folder; the dialog instance was disposed just before.
        kj_strFile = ""
    End Sub
    '---------------------------------------------------------------------------
    '   3：ＣＳＶ作成クリック
    '---------------------------------------------------------------------------
    Private Sub cmdCsv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCsv.Click

        ' Exports every record of the last search, in grid order, to the folder in lblFileName.Tag
        ' after a yes/no confirmation. Each record's details are reloaded from its own data file
        ' into shared structures, then written by OutCsvHS or OutCsvSE with a mode chosen from the
        ' record's position. Any failure jumps to PROC_ERR, which closes open files and unlocks
        ' the form.
        Dim lngCnt As Integer
        ' File numbers opened by the first writer call are kept here between calls, because later
        ' calls only append and the last call closes them.
        Dim intFileNo1 As Short, intFileNo2 As Short

        On Error GoTo PROC_ERR

        'ＣＳＶ作成処理
        kj_strMsgCd = "B0090"
        ' The confirmation names the kind from the caption of the checked option.
        If optList(0).Checked = True Then
            kj_strMsgX = optList(0).Text & "ＣＳＶファイルを作成"
        Else
            kj_strMsgX = optList(1).Text & "ＣＳＶファイルを作成"
        End If
        kj_strMsgY = ""
        kj_strMsgZ = ""

        'メッセージ表示処理
        Call kj_DispMsgBox()

        ' Answering No ends the handler before anything is locked or written.
        If kj_intMsgRtn = MsgBoxResult.No Then
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Set before the loop so BtnCtrl disables every control and FormClosing refuses to close
        ' while files are open.
        blnPrint = True
        Call BtnCtrl()

        ' BtnCtrl disables this button and picCsv whenever the grid has no non-empty rows, which
        ' keeps this loop from running on arrays emptied by Erase.
        For lngCnt = 0 To UBound(wk_data_result_rec)

            With wk_data_result_rec(lngCnt)

                ' The record number is cut at its first null and trimmed. It is then passed, with
                ' the record's own data file name, to the detail lookup that fills the shared
                ' structures read by OutCsvHS and OutCsvSE.
                kj_strRec_No = Trim$(VB.Left(New String(.rec_no), InStr(New String(.rec_no), vbNullChar) - 1))
                '調査票登録ﾃﾞｰﾀ取得処理
                If kj_KJLH_CyosaDataGet(kj_strCyousa_Cd, wk_Hokensya_rec(lngCnt).wk_file, kj_strRec_No, kj_lngDllRtn) = False Then

                    ' -1 means the record was not found; other codes are reported raw. Either way
                    ' the export stops, and the rows already written stay in the files that
                    ' PROC_ERR closes.
                    If kj_lngDllRtn = -1 Then
                        kj_strMsgCd = "B0030"
                        kj_strMsgX = "データ"
                        kj_strMsgY = ""
                        kj_strMsgZ = ""
                    Else
                        kj_strMsgCd = "B0010"
                        kj_strMsgX = "調査票検索"
                        kj_strMsgY = "kjLH_CyosaDataGet"
                        kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                    End If
                    '強制終了
                    GoTo PROC_ERR

                End If

                Select Case kj_strCyousa_Cd
                    ' The mode tells the writer where this record sits: 0 = only record (open,
                    ' header, row, close), 1 = first of several (open, header, row), 2 = middle
                    ' (row only), 3 = last (row, close). Three records give modes 1, 2 and 3; a
                    ' single record gives 0.
                    Case "1"    '保険者票Ｆｏｒｍ作成

                        If lngCnt = 0 Then
                            If lngCnt = UBound(wk_data_result_rec) Then
                                '保険者票ＣＳＶファイル作成
                                If OutCsvHS(0, intFileNo1) = False Then
                                    GoTo PROC_ERR
                                End If
                            Else
                                '保険者票ＣＳＶファイル作成
                                If OutCsvHS(1, intFileNo1) = False Then
                                    GoTo PROC_ERR
                                End If
                            End If
                        Else
                            If lngCnt = UBound(wk_data_result_rec) Then
                                '保険者票ＣＳＶファイル作成
                                If OutCsvHS(3, intFileNo1) = False Then
                                    GoTo PROC_ERR
                                End If
                            Else
                                '保険者票ＣＳＶファイル作成
                                If OutCsvHS(2, intFileNo1) = False Then
                                    GoTo PROC_ERR
                                End If
                            End If

                        End If
                    ' Same mode choice for household forms; each call writes to both files through
                    ' the two file numbers.
                    Case "2"    '世帯票Ｆｏｒｍ作成

                        If lngCnt = 0 Then
                            If lngCnt = UBound(wk_data_result_rec) Then
                                '世帯票ＣＳＶファイル作成
                                If OutCsvSE(0, intFileNo1, intFileNo2) = False Then
                                    GoTo PROC_ERR
                                End If
                            Else
                                '世帯票ＣＳＶファイル作成
                                If OutCsvSE(1, intFileNo1, intFileNo2) = False Then
                                    GoTo PROC_ERR
                                End If
                            End If
                        Else
                            If lngCnt = UBound(wk_data_result_rec) Then
                                '世帯票ＣＳＶファイル作成
                                If OutCsvSE(3, intFileNo1, intFileNo2) = False Then
                                    GoTo PROC_ERR
                                End If
                            Else
                                '世帯票ＣＳＶファイル作成
                                If OutCsvSE(2, intFileNo1, intFileNo2) = False Then
                                    GoTo PROC_ERR
                                End If
                            End If
                        End If
                End Select
            End With

        Next

        ' Normal end: the last writer call has already closed the files, so only the lock is
        ' released.
        blnPrint = False
        Call BtnCtrl()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

PROC_ERR:
        ' Runtime errors are logged; otherwise a message prepared in this handler is shown.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmOutCsvCiSe.cmdCsv_Click", "調査票登録一覧", "cmdCsv_Click", Err.Number, Err.Description)
        Else
            'エラーメッセージ出力
            If kj_strMsgCd <> "" Then
                'メッセージ表示処理
                Call kj_DispMsgBox()
            End If
        End If

        ' Closes any CSV file left open by the failed export.
        On Error Resume Next
        ' Only nonzero numbers are closed, which skips files that were never opened; close errors
        ' are ignored because this is already the failure path.
        If intFileNo1 <> 0 Then FileClose(intFileNo1)
        If intFileNo2 <> 0 Then FileClose(intFileNo2)

        ' The lock is released on failure as well, so the form can be used and closed again.
        blnPrint = False
        Call BtnCtrl()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    '-------------------------------------------------------------------------------
    ' 機能      : 　オプションボタンチェックボックス変更処理
    ' 返り値    : 　なし
    ' 機能説明  : 　オプションボタンチェックボックス変更処理を行う
    ' 備考      : 　
    '-------------------------------------------------------------------------------
    Private Sub optList_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' eventSender is late-bound under Option Strict Off, so .Checked works for whichever
        ' option raised the event. Both the option losing its check and the one gaining it raise
        ' CheckedChanged, and only the checked one does any work.
        With eventSender
            If .Checked = True Then
                Dim Index As Short = optList.GetIndex(eventSender)
                '全てクリア
                Dim i As Integer
                ' Each option's back color marks which one is checked: the checked option gets the
                ' OLE color value shown, the others the standard control color.
                For i = optList.LBound To optList.UBound
                    If optList(i).Checked = True Then
                        optList(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                    Else
                        optList(i).BackColor = System.Drawing.SystemColors.Control
                    End If
                Next
                'ラベルクリア
                lblFileName.Text = ""
                ' The chosen folder is forgotten because the output file names depend on the
                ' survey kind; the empty label keeps the CSV buttons disabled until a folder is
                ' chosen again.
                lblFileName.Tag = ""
                '調査票区分コンボセット
                If optList(0).Checked = True Then
                    ' Option 0 maps to combo index 0 and option 1 to index 1, so the combo order
                    ' left by InitDisp must match the option order. Changing the index runs
                    ' cmbList_SelectedIndexChanged, which clears the grid before the search below.
                    cmbList.SelectedIndex = 0
                ElseIf optList(1).Checked = True Then
                    cmbList.SelectedIndex = 1
                End If
                ' The search runs at once, so switching the kind refreshes the list without
                ' pressing the search button.
                cmdSearch_Click(cmdSearch, New System.EventArgs())
            End If

        End With

    End Sub
    '-------------------------------------------------------------------------------
    ' 機能      : 　ＣＳＶボックス（picCsv）ｸﾘｯｸ処理
    ' 返り値    : 　なし
    ' 機能説明  : 　ＣＳＶボックス（picCsv）ｸﾘｯｸ処理
    ' 備考      : 　
    '-------------------------------------------------------------------------------
    Private Sub picCsv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picCsv.Click
        ' Clicking the picture acts like the CSV button; focus moves to the button first.
        cmdCsv.Focus()
        Call cmdCsv_Click(cmdCsv, New System.EventArgs())

    End Sub


    '_____________________________________________________________
    '
    '   機能：初期情報をフォームに読込む
    '
    '   戻値：True  = 正常
    '         False = 異常
    '_____________________________________________________________
    Private Function InitDisp() As Boolean

        ' Fills the title, year label, tooltip and both combos from shared settings and the code
        ' table, leaving the grid empty and the buttons disabled. On failure it returns False
        ' after showing or logging a message; frmOutCsvCiSe_Load records that, and the form closes
        ' when first activated. WORK receives extra information from kj_SetObject and is used only
        ' to build the failure message.
        Dim WORK As String = ""
        Dim lst As Integer

        InitDisp = False

        'フォームタイトルの設定
        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

        'ラベルに年度ほか設定
        lblItem.Text = Trim$(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName)

        'ToolTip設定
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "保険者一覧画面へ戻ります")

        ' Column 3 starts with a blank header; cmbList_SelectedIndexChanged labels it for
        ' household forms.
        ssList.ActiveSheet.ColumnHeader.Columns(3).Label = " "
        lblCnt.Text = CStr(0)

        '■データリスト表示ｸﾘｱ
        ssList.ActiveSheet.ClearRange(0, 0, ssList.ActiveSheet.RowCount, ssList.ActiveSheet.ColumnCount, True)
        ssList.SelectionBlockOptions = 0

        'エラー区分
        If kj_SetObject("s_gl_mas_code_info_tbl", "err_kbn", "0", 1, Me.cmbErrKbn, WORK, kj_lngDllRtn) = False Then
            ' Each failure sets only the code and the first message part; PROC_ERR fills the other
            ' two parts from WORK and the return code.
            kj_strMsgCd = "B0020"
            kj_strMsgX = "初期表示-エラー区分"
            GoTo PROC_ERR
        End If
        ' A 'no filter' entry is put first; cmdSearch_Click treats its non-digit first character
        ' as no error-kind filter.
        Me.cmbErrKbn.Items.Insert(0, "指定なし")

        '調査票区分
        If kj_SetObject("s_gl_mas_code_info_tbl", "chosahyo_kbn_v08", "1", 1, Me.cmbList, WORK, kj_lngDllRtn) = False Then
            kj_strMsgCd = "B0020"
            kj_strMsgX = "初期表示-調査票設定"
            GoTo PROC_ERR
        End If
        '対象外 3:送信一覧(市町村電算センター)
        For lst = 0 To cmbList.Items.Count - 1
            ' Entries of kind 3 are dropped from the survey-kind combo. Only the first match is
            ' removed, and Exit For leaves the loop right after RemoveAt so shifted indexes are
            ' not visited.
            If VB.Left(VB6.GetItemString(cmbList, lst), 1) = "3" Then
                cmbList.Items.RemoveAt(lst)
                Exit For
            End If
        Next lst

        ' Selecting index 0 raises cmbList_SelectedIndexChanged, which resets the grid and the
        ' column 3 header for that kind.
        cmbList.SelectedIndex = 0
        cmbErrKbn.SelectedIndex = 0

        'ボタンｺﾝﾄﾛｰﾙ
        BtnCtrl()

        '■2006.11.8　ADD　START
        lblWarning.Visible = False
        '■2006.11.8　ADD　 E N D

        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        'データ表示成功
        InitDisp = True

        Exit Function

PROC_ERR:
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmOutCsvCiSe.InitDisp", "初期表示_調査票登録ﾃﾞｰﾀ検索画面", "初期表示時失敗", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                'メッセージ表示処理
                If Trim$(WORK) = "" Then
                    ' A blank WORK is reported as "no matching data" for kj_SetObject; otherwise
                    ' WORK and the return code are shown.
                    kj_strMsgY = "kj_SetObject"
                    kj_strMsgZ = "RTN = 該当データなし"
                Else
                    kj_strMsgY = WORK
                    kj_strMsgZ = "RTN = " & kj_lngDllRtn
                End If
                Call kj_DispMsgBox()
            End If
        End If

    End Function
    '_______________________________________________________________
    '  機能      : 検索データ画面表示
    '
    '  返り値    : 時にエラーが発生した場合、True 以外を返す
    '  機能説明  : 画面に検索データNo、<>データを表示する。
    '
    '_______________________________________________________________
    Public Function DispData() As Boolean

        ' Writes wk_data_result_rec and wk_Hokensya_rec into the grid, one row per index, and
        ' colors flagged rows. The columns are: 0 insurer number, 1 insurer name, 2 record number,
        ' 3 extraction number (household only), 4 error-kind name, 5 sending date, 6 array index.
        ' On a runtime error it logs and returns False, and cmdSearch_Click then takes its own
        ' error exit.
        Dim i As Integer, j As Integer
        Dim wk_data As String = ""
        Dim wk_flag As String = ""
        Dim wk_key As String = ""

        On Error GoTo PROC_ERR

        DispData = False
        ' blnCY_ERR marks only the current row and is reset after use. blnDB_HOKENN_ERR stays set
        ' once any row has cmp_flg = 1 and decides the warning's final color.
        Dim blnCY_ERR As Boolean = False
        Dim blnDB_HOKENN_ERR As Boolean = False
        ssList.SuspendLayout()
        ' UBound + 1 is the record count; the sheet grows past SSLIST_ROW_CNT only when needed.
        If UBound(wk_data_result_rec) + 1 > SSLIST_ROW_CNT Then
            ssList.ActiveSheet.RowCount = UBound(wk_data_result_rec) + 1
        Else
            ssList.ActiveSheet.RowCount = SSLIST_ROW_CNT
        End If
        For i = 0 To UBound(wk_data_result_rec)

            With wk_data_result_rec(i)
                ' j is one-based, so j - 1 is the zero-based sheet row, equal to i.
                j = i + 1

                '保険者番号・保険者名
                ssList.ActiveSheet.SetText(j - 1, 0, wk_Hokensya_rec(i).wk_Hoken_No)
                ssList.ActiveSheet.SetText(j - 1, 1, wk_Hokensya_rec(i).wk_Hoken_Name)

                '記録記号
                wk_data = Trim$(VB.Left(New String(.rec_no), InStr(New String(.rec_no), vbNullChar) - 1))
                ssList.ActiveSheet.SetText(j - 1, 2, wk_data)

                '調査票区分によりHEADER部項目名、登録NOを表示する
                Select Case kj_strCyousa_Cd
                    Case "1"
                        '保険者票

                    Case "2"        '世帯票

                        '抽出番号を文字列から数値へ変換した値をテキストボックスに表示する(カンマ編集をして表示)
                        wk_data = kj_GetNoKanma(Trim$(VB.Left(New String(.cyu_no), InStr(New String(.cyu_no), vbNullChar) - 1)), 6)
                        ' The extraction number is cut at its first null, trimmed and passed
                        ' through kj_GetNoKanma with the argument 6. A blank, "000000" or
                        ' non-numeric result marks the row as invalid.
                        ssList.ActiveSheet.SetText(j - 1, 3, wk_data)
                        If Trim$(wk_data) = "" Or Trim$(wk_data) = "000000" Then
                            blnCY_ERR = True
                        ElseIf IsNumeric(Trim$(wk_data)) = False Then
                            blnCY_ERR = True
                        End If
                End Select

                'エラー区分
                wk_data = Trim$(VB.Left(New String(.err_kbn), InStr(New String(.err_kbn), vbNullChar) - 1))
                'コード中間テーブル（ｴﾗｰ内容）からエラー名称取得
                If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", wk_data, 1, wk_flag, wk_key, kj_lngDllRtn) = False Then
                    ' If kj_GetCodeName fails, the raw code is shown in place of its name.
                    ssList.ActiveSheet.SetText(j - 1, 4, wk_data)
                Else
                    ssList.ActiveSheet.SetText(j - 1, 4, wk_flag)
                End If
                ' Error codes 1 and 2 get their own colors on the error-kind cell; a row color set
                ' further down overrides them.
                If wk_data = "1" Then
                    ssList.ActiveSheet.Cells(j - 1, 4).ForeColor = Color.Red
                ElseIf wk_data = "2" Then
                    ssList.ActiveSheet.Cells(j - 1, 4).ForeColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
                Else
                    ssList.ActiveSheet.Cells(j - 1, 4).ForeColor = Color.Black
                End If

                '送信日付
                wk_data = Trim$(VB.Left(New String(.date_time), InStr(New String(.date_time), vbNullChar) - 1))
                ssList.ActiveSheet.SetText(j - 1, 5, wk_data)

                'SEQ
                ssList.ActiveSheet.SetText(j - 1, 6, CStr(i))

                ' cmp_flg = 1 takes precedence: the whole row turns blue, the warning is shown in
                ' blue, and any extraction-number flag for the row is discarded.
                If .cmp_flg = 1 Then
                    '表示色設定(青)の切り替え,戻り(2010.06.09)
                    ssList.ActiveSheet.Cells(j - 1, 0, j - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = Color.Blue
                    lblWarning.ForeColor = Color.Blue
                    lblWarning.Visible = True
                    blnDB_HOKENN_ERR = True
                    blnCY_ERR = False
                ElseIf blnCY_ERR Then
                    ' Otherwise a row with an invalid extraction number turns magenta and the
                    ' warning is shown. The flag is cleared so the next row starts unmarked.
                    ssList.ActiveSheet.Cells(j - 1, 0, j - 1, ssList.ActiveSheet.ColumnCount - 1).ForeColor = Color.Magenta
                    lblWarning.Visible = True
                    blnCY_ERR = False
                End If
            End With

        Next
        ' When the warnings came only from extraction numbers, the label turns magenta, and for
        ' household forms its text is narrowed to the extraction-number case. A single blue row
        ' keeps the label blue with the text set in cmdSearch_Click.
        If blnDB_HOKENN_ERR = False And lblWarning.Visible = True Then
            lblWarning.ForeColor = Color.Magenta
            If kj_strCyousa_Cd = "2" Then
                lblWarning.Text = "※必須項目 = 抽出番号の不正です"
            End If
        End If
        With ssList
            ' Moves to the first cell and scrolls it to the top-left, so a new result is shown
            ' from its start.
            .ActiveSheet.SetActiveCell(0, 0)
            .ShowCell(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With
        ' The count uses NonEmptyRowCount, so blank rows up to the 30-row minimum are not counted.
        ' The ##,### format shows 1234 rows as "1,234".
        ssList.ResumeLayout()

        'レコード件数表示
        lblCnt.Text = VB6.Format(ssList.ActiveSheet.NonEmptyRowCount, "##,###")

        '■表示成功を設定
        DispData = True

        Exit Function

        '■エラー
PROC_ERR:
        ' Runtime errors are logged, and the function returns False because its result was set
        ' False at the start.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmOutCsvCiSe.DispData", "データ表示", "DispData", Err.Number, Err.Description)
    End Function

    '_______________________________________________________________
    '  機能      : ボタン及びテキストのコントロール
    '
    '  戻り値　　: なし
    '
    '_______________________________________________________________
    Public Sub BtnCtrl()

        ' Sets which controls can be used from three inputs: whether the grid holds any non-empty
        ' row, blnPrint, and whether a folder has been chosen (lblFileName.Text not empty). With
        ' an empty grid only the CSV and folder buttons are turned off; the other controls keep
        ' their current state.
        If ssList.ActiveSheet.NonEmptyRowCount = 0 Then
            '送信結果があれば作成ボタンを使用可に設定
            cmdCsv.Enabled = False
            '■2006.10.13 Add Start
            picCsv.Enabled = False
            cmdFileSelect.Enabled = False
            '■2006.10.13 Add End

        Else
            '■2006.10.13 Add Start
            If blnPrint = True Then
                '印刷中は、全てｺﾝﾄﾛｰﾙ不可
                optList(0).Enabled = False
                ' During an export, every control that could start another action, change the kind
                ' or close the form is disabled.
                optList(1).Enabled = False
                cmdCancel.Enabled = False
                cmdCsv.Enabled = False
                picCsv.Enabled = False
                cmdSearch.Enabled = False
                cmdFileSelect.Enabled = False
                fraList.Enabled = False
            Else
                'その他は、全てｺﾝﾄﾛｰﾙ可
                fraList.Enabled = True
                ' Outside an export everything is enabled again; the CSV button and picture also
                ' need a chosen folder.
                cmdCancel.Enabled = True
                cmdSearch.Enabled = True
                cmdFileSelect.Enabled = True
                optList(0).Enabled = True
                optList(1).Enabled = True
                'ﾌｧｲﾙ名がｾｯﾄされている時、作成ボタンをON
                If (lblFileName.Text <> "") Then
                    cmdCsv.Enabled = True
                    picCsv.Enabled = True
                Else
                    cmdCsv.Enabled = False
                    picCsv.Enabled = False
                End If
            End If

            '■2006.10.13 Add End
        End If

    End Sub

    '=========================================================================================
    '   機能    :   ﾌｧｲﾙ書込み処理（ＣＳＶ出力モジュール）（保険者）
    '
    '   戻り値  :   True = 正常 / False = 異常
    '
    '   機能説明:
    '=========================================================================================
    Private Function OutCsvHS(ByRef i_lngSagyoKbn As Integer, ByRef io_intFilNo As Short) As Boolean

        ' Writes one insurer-form record from the shared kj_hs_details_rec as a CSV line. Modes 0
        ' and 1 open the file and write the header. Modes 0 and 3 close it afterwards and, if the
        ' file checks out, announce completion and open the folder. io_intFilNo carries the file
        ' number between calls, so all calls for one export must share it.
        Dim strWorks As String = ""
        Dim wk_dir As String = ""
        Dim intRet As Integer

        'エラー時の処理定義　2007/12/28
        On Error GoTo PROC_ERR

        OutCsvHS = False

        ' Same file name as the one cmdFileSelect_Click shows, built from the folder in Tag, so
        ' the file is written where the label says.
        wk_dir = lblFileName.Tag & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & "_保険者票ﾃﾞｰﾀ.csv"
        '   ファイルオープン
        If i_lngSagyoKbn = 0 Or i_lngSagyoKbn = 1 Then
            ' The number is reset before opening. On failure the message lists likely causes, and
            ' PROC_ERR shows it.
            io_intFilNo = 0
            If gl_ComParts.FileOpenVB6(wk_dir, io_intFilNo, GL_B_FileOpen_MODE_OUTPUT) = False Then
                kj_strMsgCd = "B0081"
                kj_strMsgX = "保険者票ＣＳＶファイル作成"
                kj_strMsgY = "出力先に問題（書込み禁止、ﾌｧｲﾙOPEN中、容量不足、媒体未ｾｯﾄ等）が発生してます。"
                kj_strMsgZ = "問題を回避し、再度、保険者一覧リスト作成を行って下さい。"
                GoTo PROC_ERR
            End If

            ' The header codes must stay in the same order and number as the data fields written
            ' below; neither list has a T15 column.
            strWorks = "H01"          '都道府県番号
            strWorks = strWorks & "," & "H02"         '保険者番号
            strWorks = strWorks & "," & "H03"         '保険者名(漢字)
            strWorks = strWorks & "," & "H04"         '保険者名(カナ)
            strWorks = strWorks & "," & "H05"         '都道府県名(漢字)
            strWorks = strWorks & "," & "H06"         '都道府県名(カナ)
            strWorks = strWorks & "," & "H07"         '特記事項
            strWorks = strWorks & "," & "K01"         '抽出数 (総数)
            strWorks = strWorks & "," & "K02"         '抽出数 (退職者医療)
            strWorks = strWorks & "," & "K03"         '抽出数 (退職者給付)
            strWorks = strWorks & "," & "K04"         '抽出数 (一般被保険者)1.一般+老人
            strWorks = strWorks & "," & "K05"         '抽出数 (一般被保険者)2.老人
            strWorks = strWorks & "," & "K06"         '抽出数 (一般被保険者)3.一般
            strWorks = strWorks & "," & "K07"         '抽出数 (療養給付費)
            strWorks = strWorks & "," & "K08"         '抽出数 (療養費)
            strWorks = strWorks & "," & "K09"         '抽出数 (療養費（治療用装具）)
            strWorks = strWorks & "," & "K10"         '抽出数 (その他)
            strWorks = strWorks & "," & "K11"         '抽出数 (高額療養費)
            strWorks = strWorks & "," & "K12"         '抽出数 (療養費)
            strWorks = strWorks & "," & "K13"         '抽出数 (療養費（治療用装具）)
            strWorks = strWorks & "," & "K14"         '抽出数 (その他)
            strWorks = strWorks & "," & "K15"         '抽出数 (高額療養費)
            strWorks = strWorks & "," & "K16"         '抽出数 (食事療養費（入院）)
            strWorks = strWorks & "," & "K17"         '抽出数 (食事療養費（入院時以外）)
            strWorks = strWorks & "," & "K18"         '抽出数 (訪問看護療養費)
            strWorks = strWorks & "," & "K19"         '抽出数 (移送費)
            strWorks = strWorks & "," & "K20"         '抽出数 (療養費（移送費を除く）)
            strWorks = strWorks & "," & "I01"         '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & "I02"         '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & "I03"         '１件当たり日数 (その他)
            strWorks = strWorks & "," & "I04"         '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & "I05"         '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & "I06"         '１件当たり日数 (その他)
            strWorks = strWorks & "," & "I07"         '１件当たり日数 (高額療養費)
            strWorks = strWorks & "," & "I08"         '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & "I09"         '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & "I10"         '１件当たり日数 (その他)
            strWorks = strWorks & "," & "I11"         '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & "I12"         '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & "I13"         '１件当たり日数 (その他)
            strWorks = strWorks & "," & "I14"         '１件当たり日数 (高額療養費)
            strWorks = strWorks & "," & "I15"         '１件当たり保険外負担額 (療養費)
            strWorks = strWorks & "," & "I16"         '１件当たり保険外負担額 (移送費)
            strWorks = strWorks & "," & "T01"         '１件当たり費用額 (療養給付費)
            strWorks = strWorks & "," & "T02"         '１件当たり費用額 (治療用装具を除く)
            strWorks = strWorks & "," & "T03"         '１件当たり費用額 (その他)
            strWorks = strWorks & "," & "T04"         '１件当たり費用額 (療養費)
            strWorks = strWorks & "," & "T05"         '１件当たり費用額 (治療用装具)
            strWorks = strWorks & "," & "T06"         '１件当たり費用額 (その他)
            strWorks = strWorks & "," & "T07"         '１件当たり費用額 (高額療養費)
            strWorks = strWorks & "," & "T08"         '１件当たり費用額 (療養費)
            strWorks = strWorks & "," & "T09"         '１件当たり費用額 (治療用装具)
            strWorks = strWorks & "," & "T10"         '１件当たり費用額 (その他)
            strWorks = strWorks & "," & "T11"         '１件当たり費用額 (高額療養費)
            strWorks = strWorks & "," & "T12"         '１件当たり費用額 (食事療養費（入院）)
            strWorks = strWorks & "," & "T13"         '１件当たり費用額 (食事療養費（入院時以外）)
            strWorks = strWorks & "," & "T14"         '１件当たり費用額 (訪問看護療養費)
            strWorks = strWorks & "," & "T16"         '１件当たり費用額 (療養費（移送費を除く）)
            ' Written only in modes 0 and 1, so each file gets exactly one header line.
            PrintLine(io_intFilNo, strWorks)
        End If

        With kj_hs_details_rec
            strWorks = Trim$(New String(.H_01))      '都道府県番号
            strWorks = strWorks & "," & Trim$(New String(.H_02))        '保険者番号
            strWorks = strWorks & "," & Trim$(New String(.H_03))        '保険者名(漢字)
            strWorks = strWorks & "," & Trim$(New String(.H_04))        '保険者名(カナ)
            strWorks = strWorks & "," & Trim$(New String(.H_05))        '都道府県名(漢字)
            strWorks = strWorks & "," & Trim$(New String(.H_06))        '都道府県名(カナ)
            ' Line breaks are removed from the free-text note so one record always stays on one
            ' CSV line.
            strWorks = strWorks & "," & Trim$(New String(.H_07)).Replace(vbCr, "").Replace(vbLf, "") '特記事項
            strWorks = strWorks & "," & Trim$(New String(.K_01))        '抽出数 (総数)
            strWorks = strWorks & "," & Trim$(New String(.K_02))        '抽出数 (退職者医療)
            strWorks = strWorks & "," & Trim$(New String(.K_03))        '抽出数 (退職者給付)
            strWorks = strWorks & "," & Trim$(New String(.K_04))        '抽出数 (一般被保険者)1.一般+老人
            strWorks = strWorks & "," & Trim$(New String(.K_05))        '抽出数 (一般被保険者)2.老人
            strWorks = strWorks & "," & Trim$(New String(.K_06))        '抽出数 (一般被保険者)3.一般
            strWorks = strWorks & "," & Trim$(New String(.K_07))        '抽出数 (療養給付費)
            strWorks = strWorks & "," & Trim$(New String(.K_08))        '抽出数 (療養費)
            strWorks = strWorks & "," & Trim$(New String(.K_09))        '抽出数 (療養費（治療用装具）)
            strWorks = strWorks & "," & Trim$(New String(.K_10))        '抽出数 (その他)
            strWorks = strWorks & "," & Trim$(New String(.K_11))        '抽出数 (高額療養費)
            strWorks = strWorks & "," & Trim$(New String(.K_12))        '抽出数 (療養費)
            strWorks = strWorks & "," & Trim$(New String(.K_13))        '抽出数 (療養費（治療用装具）)
            strWorks = strWorks & "," & Trim$(New String(.K_14))        '抽出数 (その他)
            strWorks = strWorks & "," & Trim$(New String(.K_15))        '抽出数 (高額療養費)
            strWorks = strWorks & "," & Trim$(New String(.K_16))        '抽出数 (食事療養費（入院）)
            strWorks = strWorks & "," & Trim$(New String(.K_17))        '抽出数 (食事療養費（入院時以外）)
            strWorks = strWorks & "," & Trim$(New String(.K_18))        '抽出数 (訪問看護療養費)
            strWorks = strWorks & "," & Trim$(New String(.K_19))        '抽出数 (移送費)
            strWorks = strWorks & "," & Trim$(New String(.K_20))        '抽出数 (療養費（移送費を除く）)
            strWorks = strWorks & "," & Trim$(New String(.I_01))        '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & Trim$(New String(.I_02))        '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & Trim$(New String(.I_03))        '１件当たり日数 (その他)
            strWorks = strWorks & "," & Trim$(New String(.I_04))        '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & Trim$(New String(.I_05))        '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & Trim$(New String(.I_06))        '１件当たり日数 (その他)
            strWorks = strWorks & "," & Trim$(New String(.I_07))        '１件当たり日数 (高額療養費)
            strWorks = strWorks & "," & Trim$(New String(.I_08))        '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & Trim$(New String(.I_09))        '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & Trim$(New String(.I_10))        '１件当たり日数 (その他)
            strWorks = strWorks & "," & Trim$(New String(.I_11))        '１件当たり日数 (療養給付費)
            strWorks = strWorks & "," & Trim$(New String(.I_12))        '１件当たり日数 (治療用装具を除く)
            strWorks = strWorks & "," & Trim$(New String(.I_13))        '１件当たり日数 (その他)
            strWorks = strWorks & "," & Trim$(New String(.I_14))        '１件当たり日数 (高額療養費)
            strWorks = strWorks & "," & Trim$(New String(.I_15))        '１件当たり保険外負担額 (療養費)
            strWorks = strWorks & "," & Trim$(New String(.I_16))        '１件当たり保険外負担額 (移送費)
            strWorks = strWorks & "," & Trim$(New String(.T_01))        '１件当たり費用額 (療養給付費)
            strWorks = strWorks & "," & Trim$(New String(.T_02))        '１件当たり費用額 (治療用装具を除く)
            strWorks = strWorks & "," & Trim$(New String(.T_03))        '１件当たり費用額 (その他)
            strWorks = strWorks & "," & Trim$(New String(.T_04))        '１件当たり費用額 (療養費)
            strWorks = strWorks & "," & Trim$(New String(.T_05))        '１件当たり費用額 (治療用装具)
            strWorks = strWorks & "," & Trim$(New String(.T_06))        '１件当たり費用額 (その他)
            strWorks = strWorks & "," & Trim$(New String(.T_07))        '１件当たり費用額 (高額療養費)
            strWorks = strWorks & "," & Trim$(New String(.T_08))        '１件当たり費用額 (療養費)
            strWorks = strWorks & "," & Trim$(New String(.T_09))        '１件当たり費用額 (治療用装具)
            strWorks = strWorks & "," & Trim$(New String(.T_10))        '１件当たり費用額 (その他)
            strWorks = strWorks & "," & Trim$(New String(.T_11))        '１件当たり費用額 (高額療養費)
            strWorks = strWorks & "," & Trim$(New String(.T_12))        '１件当たり費用額 (食事療養費（入院）)
            strWorks = strWorks & "," & Trim$(New String(.T_13))        '１件当たり費用額 (食事療養費（入院時以外）)
            strWorks = strWorks & "," & Trim$(New String(.T_14))        '１件当たり費用額 (訪問看護療養費)
            strWorks = strWorks & "," & Trim$(New String(.T_16))       '１件当たり費用額 (療養費（移送費を除く）)

            PrintLine(io_intFilNo, strWorks)

            ' Closing happens only for a single or last record; modes 1 and 2 leave the file open
            ' for the next call.
            If i_lngSagyoKbn = 0 Or i_lngSagyoKbn = 3 Then
                If gl_ComParts.FileCloseVB6(io_intFilNo) = False Then
                    GoTo PROC_ERR
                End If

                ' The completion message and folder window follow only when kj_ChkLstFile returns
                ' True for the written file.
                If kj_ChkLstFile("保険者票ＣＳＶファイル作成", wk_dir) = True Then
                    kj_strMsgCd = "B0060"
                    kj_strMsgX = optList(0).Text & Trim$(cmdCsv.Text)
                    kj_strMsgY = ""
                    kj_strMsgZ = ""
                    Call kj_DispMsgBox()

                    ' Opens the output folder in Explorer with this form as owner; the return
                    ' value is stored but not checked.
                    intRet = kj_ApiCommon.ShellExecute(Me.Handle.ToInt32, "explore", lblFileName.Tag, Nothing, Nothing, 1)
                End If
            End If

        End With

        OutCsvHS = True
        Exit Function

        '■エラー

PROC_ERR:
        ' A message prepared above is shown here. The function then returns False, so cmdCsv_Click
        ' stops and closes the files.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmOutCsvCiSe.OutCsvHS", "出力調査票一覧", "保険者票ＣＳＶファイル作成", Err.Number, Err.Description)
        Else
            'エラーメッセージ出力
            If kj_strMsgCd <> "" Then
                'メッセージ表示処理
                Call kj_DispMsgBox()
            End If
        End If

    End Function
    '=========================================================================================
    '   機能    :   ﾌｧｲﾙ書込み処理（ＣＳＶ出力モジュール）世帯票（世帯・世帯員）
    '
    '   戻り値  :   True = 正常 / False = 異常
    '
    '   機能説明:
    '=========================================================================================
    Private Function OutCsvSE(ByRef i_lngSagyoKbn As Integer, ByRef io_intFilNo1 As Short, ByRef io_intFilNo2 As Short) As Boolean

        ' Writes one household-form record to two CSV files: one household line to the first file
        ' and one line per household member to the second. Mode and file-number handling match
        ' OutCsvHS but apply to both files at once. The completion message appears only when both
        ' files pass kj_ChkLstFile.
        Dim intRet As Integer
        Dim i As Integer
        Dim strWork As String = ""
        Dim wk_dir1 As String = ""
        Dim wk_dir2 As String = ""

        'エラー時の処理定義　2007/12/28
        On Error GoTo PROC_ERR

        OutCsvSE = False

        ' Both names match the ones cmdFileSelect_Click shows for household exports.
        wk_dir1 = lblFileName.Tag & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & "_世帯票ﾃﾞｰﾀ.csv"
        wk_dir2 = lblFileName.Tag & kj_strIniValNengoName & kj_strIniValNendoW & "_" & kj_strIniValTodoufukenNo & "_世帯票ﾃﾞｰﾀ(世帯員).csv"

        If i_lngSagyoKbn = 0 Or i_lngSagyoKbn = 1 Then
            '   ファイルオープン
            io_intFilNo1 = 0
            If gl_ComParts.FileOpenVB6(wk_dir1, io_intFilNo1, GL_B_FileOpen_MODE_OUTPUT) = False Then
                kj_strMsgCd = "B0081"
                kj_strMsgX = "世帯票ＣＳＶファイル作成（世帯）"
                kj_strMsgY = "出力先に問題（書込み禁止、ﾌｧｲﾙOPEN中、容量不足、媒体未ｾｯﾄ等）が発生してます。"
                kj_strMsgZ = "問題を回避し、再度、保険者一覧リスト作成を行って下さい。"
                GoTo PROC_ERR
            End If
            '   ファイルオープン
            io_intFilNo2 = 0
            ' If this second open fails, the first file is already open; its number is kept in
            ' io_intFilNo1, which the error path of cmdCsv_Click closes.
            If gl_ComParts.FileOpenVB6(wk_dir2, io_intFilNo2, GL_B_FileOpen_MODE_OUTPUT) = False Then
                kj_strMsgCd = "B0081"
                kj_strMsgX = "世帯票ＣＳＶファイル作成（世帯員）"
                kj_strMsgY = "出力先に問題（書込み禁止、ﾌｧｲﾙOPEN中、容量不足、媒体未ｾｯﾄ等）が発生してます。"
                kj_strMsgZ = "問題を回避し、再度、保険者一覧リスト作成を行って下さい。"
                GoTo PROC_ERR
            End If

            '■ファイル 世帯
            strWork = "A01"            '都道府県番号
            strWork = strWork & "," & "A02"          '保険者番号
            strWork = strWork & "," & "A03"          '保険者名(漢字)
            strWork = strWork & "," & "A04"          '保険者名(カナ)
            strWork = strWork & "," & "A05"          '都道府県名(漢字)
            strWork = strWork & "," & "A06"          '都道府県名(カナ)
            strWork = strWork & "," & "A07"          '満年齢
            strWork = strWork & "," & "A08"          '満年齢
            ' Header order is A07, A08, then A22 and A23, then A09. The data line below keeps that
            ' order and takes A_22 and A_23 from kj_header_rec.
            strWork = strWork & "," & "A22"          '保健者数
            strWork = strWork & "," & "A23"          '保健者数
            strWork = strWork & "," & "A09"          '保健師・事務員等による訪問(訪問記録）
            strWork = strWork & "," & "A11"          '登録状況 (抽出基準)
            strWork = strWork & "," & "A13"          '登録状況 (送信総数)
            strWork = strWork & "," & "A14"          '登録状況 (再送信回数)
            strWork = strWork & "," & "A15"          '登録状況 (保健婦数)
            strWork = strWork & "," & "A16"          '登録状況 (保健婦訪問件数)
            strWork = strWork & "," & "A18"          '抽出状況 (内該当件数)
            strWork = strWork & "," & "A19"          '抽出状況 (内対象者数)
            strWork = strWork & "," & "A20"          '抽出状況 (内抽出数)
            strWork = strWork & "," & "A21"          '内世帯員なしの世帯数
            strWork = strWork & "," & "A17"          '登録年月日
            strWork = strWork & "," & "B01"          '年齢区分 (65～69歳：総数)
            strWork = strWork & "," & "B02"          '年齢区分 (65～69歳：男)
            strWork = strWork & "," & "B03"          '年齢区分 (65～69歳：女)
            strWork = strWork & "," & "B04"          '年齢区分 (70～74歳：総数)
            strWork = strWork & "," & "B05"          '年齢区分 (70～74歳：男)
            strWork = strWork & "," & "B06"          '年齢区分 (70～74歳：女)
            strWork = strWork & "," & "B07"          '年齢区分 (参考：75～84歳：総数)
            strWork = strWork & "," & "B08"          '年齢区分 (参考：75～84歳：男)
            strWork = strWork & "," & "B09"          '年齢区分 (参考：75～84歳：女)
            strWork = strWork & "," & "B10"          '年齢区分 (参考：85歳以上：総数)
            strWork = strWork & "," & "B21"          '世帯 (独居)
            strWork = strWork & "," & "B22"          '世帯 (要介護認定者)
            strWork = strWork & "," & "B23"          '世帯 (所得＝課税層Ａ)
            strWork = strWork & "," & "B24"          '世帯 (所得＝課税層Ｂ)
            strWork = strWork & "," & "B25"          '世帯 (所得＝課税層Ｃ)
            strWork = strWork & "," & "B26"          '世帯 (所得＝課税層Ｄ)
            strWork = strWork & "," & "B27"          '世帯 (所得＝非課税)
            strWork = strWork & "," & "B28"          '世帯 (生活保護)
            strWork = strWork & "," & "B29"          '世帯 (長期療養（入院）)
            strWork = strWork & "," & "B30"          '世帯 (長期療養（入院外）)
            strWork = strWork & "," & "B41"          '世帯員数 (総数)
            strWork = strWork & "," & "B42"          '世帯員数 (65～69歳（再掲）)
            strWork = strWork & "," & "B43"          '世帯員数 (70～74歳（再掲）)
            strWork = strWork & "," & "B44"          '世帯員数 (75～84歳（再掲）)
            strWork = strWork & "," & "B45"          '世帯員数 (85歳以上（再掲）)
            strWork = strWork & "," & "B46"          '職員名
            strWork = strWork & "," & "B47"          '事業所名
            strWork = strWork & "," & "B48"          '　住所
            strWork = strWork & "," & "B49"          '　電　話
            strWork = strWork & "," & "B50"          '　ＦＡＸ
            strWork = strWork & "," & "C01"          '訪問日時
            strWork = strWork & "," & "C02"          '訪問結果 (留守)
            strWork = strWork & "," & "C03"          '訪問結果 (訪問拒否)
            strWork = strWork & "," & "C04"          '訪問結果 (調査拒否)
            strWork = strWork & "," & "C05"          '訪問結果 (その他)
            strWork = strWork & "," & "C06"          '訪問結果 (引越)
            strWork = strWork & "," & "C07"          '訪問結果 (転居先不明）
            strWork = strWork & "," & "C08"          '訪問結果 (疎開中)
            strWork = strWork & "," & "C09"          '訪問結果 (死亡)
            strWork = strWork & "," & "C21"          '入院状況 (脳血管疾患)
            strWork = strWork & "," & "C22"          '入院状況 (骨折・転倒)
            strWork = strWork & "," & "C23"          '入院状況 (高齢による衰弱)
            strWork = strWork & "," & "C24"          '入院状況 (関節疾患)
            strWork = strWork & "," & "C25"          '入院状況 (心臓病)
            strWork = strWork & "," & "C26"          '入院状況 (その他)
            strWork = strWork & "," & "C27"          '入院状況 (がん)
            strWork = strWork & "," & "C28"          '入院状況 (呼吸器の病気)
            strWork = strWork & "," & "C29"          '入院状況 (認知症)
            strWork = strWork & "," & "C41"          '通院状況 (脳血管疾患)
            strWork = strWork & "," & "C42"          '通院状況 (骨折・転倒)
            strWork = strWork & "," & "C43"          '通院状況 (高齢による衰弱)
            strWork = strWork & "," & "C44"          '通院状況 (関節疾患)
            strWork = strWork & "," & "C45"          '通院状況 (心臓病)
            strWork = strWork & "," & "C46"          '通院状況 (その他)
            strWork = strWork & "," & "C47"          '通院状況 (がん)
            strWork = strWork & "," & "C48"          '通院状況 (呼吸器の病気)
            strWork = strWork & "," & "C49"          '通院状況 (認知症)
            strWork = strWork & "," & "E01"          '本人の住居継続               (住居継続予定)
            strWork = strWork & "," & "E02"          '本人の住居継続               (介護施設を考慮中)
            strWork = strWork & "," & "E03"          '本人の住居継続               (未定)
            strWork = strWork & "," & "E04"          '本人の住居継続               (施設・病院)
            strWork = strWork & "," & "E05"          '本人の住居継続 (死亡 難治性継続)
            strWork = strWork & "," & "E06"          '本人の住居継続 (死亡 >介護保険)
            strWork = strWork & "," & "E07"          '本人の住居継続 (死亡 ＞有料老人ホーム・ケア付住宅）
            strWork = strWork & "," & "E08"          '本人の住居継続 (死亡 ＞老人保健施設）
            strWork = strWork & "," & "E09"          '本人の住居継続 (死亡 入院)
            strWork = strWork & "," & "E21"          '介護保険サービス状況 (現在利用者)
            strWork = strWork & "," & "E22"          '介護保険サービス状況 (非節度サービス)
            strWork = strWork & "," & "E23"          '介護保険サービス状況 (訪問介護)
            strWork = strWork & "," & "E24"          '介護保険サービス状況 (訪問入浴介護)
            strWork = strWork & "," & "E25"          '介護保険サービス状況 (訪問看護)
            strWork = strWork & "," & "E26"          '介護保険サービス状況 (訪問リハビリテーション)
            strWork = strWork & "," & "E27"          '介護保険サービス状況 (居宅療養管理指導)
            strWork = strWork & "," & "E28"          '介護保険サービス状況 (通所介護)
            strWork = strWork & "," & "E29"          '介護保険サービス状況 (通所リハビリテーション)
            strWork = strWork & "," & "E41"          '介護保険サービス状況 (短期入所生活介護)
            strWork = strWork & "," & "E42"          '介護保険サービス状況 (短期入所療養介護)
            strWork = strWork & "," & "E43"          '介護保険サービス状況 (特定施設入居者生活介護)
            strWork = strWork & "," & "E44"          '介護保険サービス状況 (福祉用具の購入)
            strWork = strWork & "," & "E45"          '介護保険サービス状況 (福祉用具の貸与)
            strWork = strWork & "," & "E46"          '介護保険サービス状況 (認知症グループホーム)
            strWork = strWork & "," & "E47"          '介護保険サービス状況 (地域密着型特定施設入居者生活介護)
            strWork = strWork & "," & "E48"          '介護保険サービス状況 (地域密着型介護老人福祉施設入所者生活)
            strWork = strWork & "," & "E49"          '介護保険サービス会数
            ' D00 is the member count and the last household column; it also sets how many member
            ' lines follow.
            strWork = strWork & "," & "D00"          '世帯員数

            PrintLine(io_intFilNo1, strWork)


            '■ファイル 世帯員
            strWork = "A01"          '都道府県番号
            strWork = strWork & "," & "A02"         '保険者番号
            strWork = strWork & "," & "A03"         '保険者名(漢字)
            strWork = strWork & "," & "A04"         '保険者名(カナ)
            strWork = strWork & "," & "A05"         '都道府県名(漢字)
            ' Member rows repeat the first five household fields so each member line can be
            ' matched to its household. SETAI_REC_NO fills the D01 column.
            strWork = strWork & "," & "D01"         '世帯員　連番
            strWork = strWork & "," & "D02"         '姓（漢字）
            strWork = strWork & "," & "D03"         '名（漢字）
            strWork = strWork & "," & "D04"         '姓（カナ）
            strWork = strWork & "," & "D05"         '名（カナ）
            strWork = strWork & "," & "D06"         '生年月日
            strWork = strWork & "," & "D07"         '本人性別
            strWork = strWork & "," & "D08"         '続柄
            strWork = strWork & "," & "D12"         '要介護認定の有無
            strWork = strWork & "," & "D13"         '年齢到達確認
            strWork = strWork & "," & "D15"         '業務実施確認：理解度
            strWork = strWork & "," & "D16"         '業務実施確認：納得度
            strWork = strWork & "," & "D17"         '世帯管理番号

            PrintLine(io_intFilNo2, strWork)
        End If

        '■ファイル 世帯（データ）
        With kj_se_details_rec
            strWork = Trim$(New String(.A_01))
            strWork = strWork & "," & Trim$(New String(.A_02))
            strWork = strWork & "," & Trim$(New String(.A_03))
            strWork = strWork & "," & Trim$(New String(.A_04))
            strWork = strWork & "," & Trim$(New String(.A_05))
            strWork = strWork & "," & Trim$(New String(.A_06))
            strWork = strWork & "," & Trim$(New String(.A_07))
            strWork = strWork & "," & Trim$(New String(.A_08))
            ' These two values come from the shared header record, not from the household details.
            strWork = strWork & "," & Trim$(New String(kj_header_rec.A_22))
            strWork = strWork & "," & Trim$(New String(kj_header_rec.A_23))
            strWork = strWork & "," & Trim$(New String(.A_09))
            strWork = strWork & "," & Trim$(New String(.A_11))
            strWork = strWork & "," & Trim$(New String(.A_13))
            strWork = strWork & "," & Trim$(New String(.A_14))
            strWork = strWork & "," & Trim$(New String(.A_15))
            strWork = strWork & "," & Trim$(New String(.A_16))
            strWork = strWork & "," & Trim$(New String(.A_18))
            strWork = strWork & "," & Trim$(New String(.A_19))
            strWork = strWork & "," & Trim$(New String(.A_20))
            strWork = strWork & "," & Trim$(New String(.A_21))
            '登録年月日
            If Trim$(New String(.A_17)) = "" Then
                ' A blank registration date stays an empty column; otherwise it is passed through
                ' Format with "#0".
                strWork = strWork & ","
            Else
                strWork = strWork & "," & VB6.Format(Trim$(New String(.A_17)), "#0")
            End If
            strWork = strWork & "," & Trim$(New String(.B_01))
            strWork = strWork & "," & Trim$(New String(.B_02))
            strWork = strWork & "," & Trim$(New String(.B_03))
            strWork = strWork & "," & Trim$(New String(.B_04))
            strWork = strWork & "," & Trim$(New String(.B_05))
            strWork = strWork & "," & Trim$(New String(.B_06))
            strWork = strWork & "," & Trim$(New String(.B_07))
            strWork = strWork & "," & Trim$(New String(.B_08))
            strWork = strWork & "," & Trim$(New String(.B_09))
            strWork = strWork & "," & Trim$(New String(.B_10))
            strWork = strWork & "," & Trim$(New String(.B_21))
            strWork = strWork & "," & Trim$(New String(.B_22))
            strWork = strWork & "," & Trim$(New String(.B_23))
            strWork = strWork & "," & Trim$(New String(.B_24))
            strWork = strWork & "," & Trim$(New String(.B_25))
            strWork = strWork & "," & Trim$(New String(.B_26))
            strWork = strWork & "," & Trim$(New String(.B_27))
            strWork = strWork & "," & Trim$(New String(.B_28))
            strWork = strWork & "," & Trim$(New String(.B_29))
            strWork = strWork & "," & Trim$(New String(.B_30))
            strWork = strWork & "," & Trim$(New String(.B_41))
            strWork = strWork & "," & Trim$(New String(.B_42))
            strWork = strWork & "," & Trim$(New String(.B_43))
            strWork = strWork & "," & Trim$(New String(.B_44))
            strWork = strWork & "," & Trim$(New String(.B_45))
            strWork = strWork & "," & Trim$(New String(.B_46))
            strWork = strWork & "," & Trim$(New String(.B_47))
            strWork = strWork & "," & Trim$(New String(.B_48))
            strWork = strWork & "," & Trim$(New String(.B_49))
            strWork = strWork & "," & Trim$(New String(.B_50))
            strWork = strWork & "," & Trim$(New String(.C_01))
            strWork = strWork & "," & Trim$(New String(.C_02))
            strWork = strWork & "," & Trim$(New String(.C_03))
            strWork = strWork & "," & Trim$(New String(.C_04))
            strWork = strWork & "," & Trim$(New String(.C_05))
            strWork = strWork & "," & Trim$(New String(.C_06))
            strWork = strWork & "," & Trim$(New String(.C_07))
            strWork = strWork & "," & Trim$(New String(.C_08))
            strWork = strWork & "," & Trim$(New String(.C_09))
            strWork = strWork & "," & Trim$(New String(.C_21))
            strWork = strWork & "," & Trim$(New String(.C_22))
            strWork = strWork & "," & Trim$(New String(.C_23))
            strWork = strWork & "," & Trim$(New String(.C_24))
            strWork = strWork & "," & Trim$(New String(.C_25))
            strWork = strWork & "," & Trim$(New String(.C_26))
            strWork = strWork & "," & Trim$(New String(.C_27))
            strWork = strWork & "," & Trim$(New String(.C_28))
            strWork = strWork & "," & Trim$(New String(.C_29))
            strWork = strWork & "," & Trim$(New String(.C_41))
            strWork = strWork & "," & Trim$(New String(.C_42))
            strWork = strWork & "," & Trim$(New String(.C_43))
            strWork = strWork & "," & Trim$(New String(.C_44))
            strWork = strWork & "," & Trim$(New String(.C_45))
            strWork = strWork & "," & Trim$(New String(.C_46))
            strWork = strWork & "," & Trim$(New String(.C_47))
            strWork = strWork & "," & Trim$(New String(.C_48))
            strWork = strWork & "," & Trim$(New String(.C_49))
            strWork = strWork & "," & Trim$(New String(.E_01))
            strWork = strWork & "," & Trim$(New String(.E_02))
            strWork = strWork & "," & Trim$(New String(.E_03))
            strWork = strWork & "," & Trim$(New String(.E_04))
            strWork = strWork & "," & Trim$(New String(.E_05))
            strWork = strWork & "," & Trim$(New String(.E_06))
            strWork = strWork & "," & Trim$(New String(.E_07))
            strWork = strWork & "," & Trim$(New String(.E_08))
            strWork = strWork & "," & Trim$(New String(.E_09))
            strWork = strWork & "," & Trim$(New String(.E_21))
            strWork = strWork & "," & Trim$(New String(.E_22))
            strWork = strWork & "," & Trim$(New String(.E_23))
            strWork = strWork & "," & Trim$(New String(.E_24))
            strWork = strWork & "," & Trim$(New String(.E_25))
            strWork = strWork & "," & Trim$(New String(.E_26))
            strWork = strWork & "," & Trim$(New String(.E_27))
            strWork = strWork & "," & Trim$(New String(.E_28))
            strWork = strWork & "," & Trim$(New String(.E_29))
            strWork = strWork & "," & Trim$(New String(.E_41))
            strWork = strWork & "," & Trim$(New String(.E_42))
            strWork = strWork & "," & Trim$(New String(.E_43))
            strWork = strWork & "," & Trim$(New String(.E_44))
            strWork = strWork & "," & Trim$(New String(.E_45))
            strWork = strWork & "," & Trim$(New String(.E_46))
            strWork = strWork & "," & Trim$(New String(.E_47))
            strWork = strWork & "," & Trim$(New String(.E_48))
            strWork = strWork & "," & Trim$(New String(.E_49))
            '世帯員数
            If Trim$(New String(.D_00)) = "" Then
                ' A blank member count stays an empty column; otherwise it is passed through
                ' Format with "#0".
                strWork = strWork & ","
            Else
                strWork = strWork & "," & VB6.Format(Trim$(New String(.D_00)), "#0")
            End If
        End With

        ' The household line is written before its member lines.
        PrintLine(io_intFilNo1, strWork)

        '■ファイル 世帯員（データ）
        For i = 0 To CInt(CDbl(New String(kj_se_details_rec.D_00)) - 1)
            ' D_00 gives the number of member rows, read from kj_se_private_rec(0) to count - 1:
            ' "3" writes members 0, 1 and 2, and "0" writes none. A value that does not convert to
            ' a number raises a runtime error that PROC_ERR logs.
            With kj_se_details_rec
                strWork = Trim$(New String(.A_01))
                strWork = strWork & "," & Trim$(New String(.A_02))
                strWork = strWork & "," & Trim$(New String(.A_03))
                strWork = strWork & "," & Trim$(New String(.A_04))
                strWork = strWork & "," & Trim$(New String(.A_05))
            End With
            With kj_se_private_rec(i)
                strWork = strWork & "," & Trim$(New String(.SETAI_REC_NO))
                strWork = strWork & "," & Trim$(New String(.D_02))
                strWork = strWork & "," & Trim$(New String(.D_03))
                strWork = strWork & "," & Trim$(New String(.D_04))
                strWork = strWork & "," & Trim$(New String(.D_05))
                strWork = strWork & "," & Trim$(New String(.D_06))
                strWork = strWork & "," & Trim$(New String(.D_07))
                strWork = strWork & "," & Trim$(New String(.D_08))
                strWork = strWork & "," & Trim$(New String(.D_12))
                strWork = strWork & "," & Trim$(New String(.D_13))
                strWork = strWork & "," & Trim$(New String(.D_15))
                strWork = strWork & "," & Trim$(New String(.D_16))
                strWork = strWork & "," & Trim$(New String(.D_17))
            End With
            PrintLine(io_intFilNo2, strWork)
        Next

        ' Both files are closed only for a single or last record. If closing the first fails, the
        ' second is left for the error path of cmdCsv_Click.
        If i_lngSagyoKbn = 0 Or i_lngSagyoKbn = 3 Then
            If gl_ComParts.FileCloseVB6(io_intFilNo1) = False Then
                GoTo PROC_ERR
            End If
            If gl_ComParts.FileCloseVB6(io_intFilNo2) = False Then
                GoTo PROC_ERR
            End If

            If kj_ChkLstFile("世帯票ＣＳＶファイル作成（世帯）", wk_dir1) = True Then
                If kj_ChkLstFile("世帯票ＣＳＶファイル作成（世帯員）", wk_dir2) = True Then

                    kj_strMsgCd = "B0060"
                    kj_strMsgX = optList(1).Text & Trim$(cmdCsv.Text)
                    kj_strMsgY = ""
                    kj_strMsgZ = ""
                    Call kj_DispMsgBox()

                    ' Opens the output folder in Explorer after the completion message.
                    intRet = kj_ApiCommon.ShellExecute(Me.Handle.ToInt32, "explore", lblFileName.Tag, Nothing, Nothing, 1)
                End If
            End If
        End If

        OutCsvSE = True
        Exit Function

        '■エラー

PROC_ERR:
        ' A message prepared above is shown here. The function then returns False, so cmdCsv_Click
        ' stops and closes both files.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmOutCsvCiSe.OutCsvSE", "出力調査票一覧", "世帯票ＣＳＶファイル作成", Err.Number, Err.Description)
        Else
            'エラーメッセージ出力
            If kj_strMsgCd <> "" Then
                'メッセージ表示処理
                Call kj_DispMsgBox()
            End If
        End If

    End Function

End Class
