' Handles the button and error-list clicks of frmHokenshaHyo: running the data check, keeping a
' history of checked states, highlighting error items, paging through that history, writing and
' printing a one-line survey list file, computing row and grand totals, and showing detail text
' for a clicked error. The handlers share state through module-level kj_ variables. kj_header_rec
' and kj_hs_details_rec hold the current record. kj_hs_history_rec, kj_lngNowIdx and kj_lngMaxSeq
' form the history ring, and kj_errmsg_info_hs carries the check results read by the error list.
' cmdPrint_Click calls cmdChk_Click first with blnPrint set, so a check is run before the list
' file is written.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports ND = FarPoint.Win.Spread.NamedStyle

Partial Friend Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------------
    'チェックボタン
    '----------------------------------------------------------------------------------------------------------
    Public Sub cmdChk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChk.Click

        Dim intIdx As Integer

        Dim w_sBfrDate As String = ""
        Dim w_sNowDate As String = ""

        ' Any runtime error from here on jumps to ERR_CLS, which logs the error number and
        ' description through gl_Com.VbErrorVB6 and restores the default cursor.
        On Error GoTo ERR_CLS
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'データセット
        If SetData() = False Then Exit Sub

        'チェック指示票作成
        w_sBfrDate = VB6.Format(DateAdd(DateInterval.Day, -1, CDate(VB6.Format((kj_strIniValUsedYear), "####/##/##"))), "yyyymmdd")
        ' w_sBfrDate is the day before kj_strIniValUsedYear, which is read as yyyymmdd. Its
        ' month-day part (characters 5 onward) is appended to kj_strIniValNengo and the two-digit
        ' kj_strIniValNendoW to build the date passed to kj_DataCheck.
        w_sNowDate = kj_strIniValNengo & VB6.Format((kj_strIniValNendoW), "00") & Mid(w_sBfrDate, 5)
        ' If the check or the error list display fails, the history update and button control are
        ' skipped and control goes straight to the cursor reset.
        If kj_DataCheck("1", 1, w_sNowDate, True, lngErrCntDll, kj_lngDllRtn) = False Then GoTo EXT_CLS
        If DispErrList(True) = False Then GoTo EXT_CLS    'エラーリスト表示

        '履歴格納
        If kj_lngMaxSeq = 99 Then           '履歴の最大数をすでに超えていたら
            ' Once the sequence number has reached 99, the history restarts. The array shrinks to
            ' one slot, the position and sequence return to 0, and the new entry is written at
            ' index 0 with SEQ 0. When kj_lngSagyouKbn is not 1, the current header and details
            ' are first copied to the _ini_ records.
            kj_lngMaxSeq = 0
            kj_lngNowIdx = 0
            If kj_lngSagyouKbn <> 1 Then      '新規入力時以外は
                kj_header_ini_rec = kj_header_rec           'ヘッダー部退避
                kj_hs_details_ini_rec = kj_hs_details_rec       '保険者情報退避
                ReDim kj_hs_history_rec(0) 'クリア
            Else
                ReDim kj_hs_history_rec(0) 'クリア
            End If
        Else
            ' Otherwise the history is a ring of at most 10 slots (indexes 0 to 9). The array
            ' grows by one until its upper bound is 9; after that the position wraps from 9 to 0
            ' and overwrites an existing slot. Example: upper bound 4, position 4 and sequence 5
            ' become upper bound 5, position 5 and sequence 6.
            intIdx = UBound(kj_hs_history_rec)          '現在の履歴数
            If intIdx < 9 Then                  '10個未満なら
                ReDim Preserve kj_hs_history_rec(intIdx + 1) '配列要素数を1つ増やす
            End If
            If kj_lngNowIdx = 9 Then          '現在表示している履歴位置が最後なら
                kj_lngNowIdx = 0            '現在の位置を最初に戻す
            Else
                kj_lngNowIdx = kj_lngNowIdx + 1   '現在の位置を1つ先にする
            End If
            kj_lngMaxSeq = kj_lngMaxSeq + 1  '最大番号をカウントアップ
        End If

        ' The slot at the new position receives the current sequence number along with the current
        ' header and details records, and lblHistory shows that sequence.
        With kj_hs_history_rec(kj_lngNowIdx)                  '履歴に追加
            .SEQ = kj_lngMaxSeq
            .HEADER = kj_header_rec
            .DETAILS = kj_hs_details_rec
        End With
        lblHistory.Text = kj_hs_history_rec(kj_lngNowIdx).SEQ

        'ボタン制御
        If BtnCtrl() = False Then GoTo EXT_CLS

        ' When all-errors mode is off, the form is repainted and the all-errors highlighting runs
        ' as if its button had been clicked.
        If blnErrAll = False Then
            Refresh()
            cmdErrALL_Click(cmdErrALL, New System.EventArgs())
        End If

EXT_CLS:
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

ERR_CLS:
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokenshaHyo.cmdChk_Click", "エラーリスト表示・履歴格納", "cmdChk_Click", Err.Number, Err.Description)
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdChk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChk.Leave
        blnChkForcus = Not blnChkForcus  'チェックボタンからフォーカスが外れた時にフラグトグル
    End Sub
    '----------------------------------------------------------------------------------------------------------
    'エラー項目ALL
    '----------------------------------------------------------------------------------------------------------
    Private Sub cmdErrALL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErrALL.Click
        Dim strNo As String = ""
        Dim intTmp As Integer
        ' The three data spreads, their error-count spreads and their sequence spreads go into
        ' parallel arrays indexed 0 to 2, which are passed together to kj_GetSsItemNo and
        ' kj_GetErrCnt.
        Dim spSs(2) As FarPoint.Win.Spread.FpSpread
        Dim spErSs(2) As FarPoint.Win.Spread.FpSpread
        Dim spSqSs(2) As FarPoint.Win.Spread.FpSpread

        '配列をグローバルな変数にいれます。
        spSs(0) = ssHokensha_0
        spSs(1) = ssHokensha_1
        spSs(2) = ssHokensha_2
        spErSs(0) = ssErrCntHokensha_0
        spErSs(1) = ssErrCntHokensha_1
        spErSs(2) = ssErrCntHokensha_2
        spSqSs(0) = ssSeqHokensha_0
        spSqSs(1) = ssSeqHokensha_1
        spSqSs(2) = ssSeqHokensha_2

        'エラーリストにエラーなしなら下記の処理をやらないで抜け
        If lblErrCnt(0).Text = "" Then Exit Sub

        ' The old message texts are cleared, and every used cell of the error list is recoloured
        ' with the same colour that ssErrLst_ClickEvent uses to mark a selected row.
        lblErrMsg1.Text = ""
        lblErrMsg2.Text = ""

        'エラーリストのエラー背景こめにする
        With ssErrLst
            .SuspendLayout()
            ' The NonEmptyRowCount test prevents building a cell range that would end at row -1
            ' when the list is empty.
            If .ActiveSheet.NonEmptyRowCount > 0 Then
                With .ActiveSheet.Cells(0, 0, .ActiveSheet.NonEmptyRowCount - 1, .ActiveSheet.NonEmptyColumnCount - 1)
                    .BackColor = ColorTranslator.FromOle(&HC0FFC0)
                End With
            End If
            .ResumeLayout()
        End With

        ' Here mode 1 with error index 0 is used for all errors, whereas the list click passes
        ' mode 0 with one error's index. A failure shows message B0030 with the related number
        ' returned in strNo, and the count update still runs.
        If kj_GetSsItemNo(1, 0, CInt(kj_strIniUserType), 2, spSs, spErSs, spSqSs, strNo, kj_errmsg_info_hs, kj_errmsg_item_info_hs) = False Then
            kj_strMsgCd = "B0030"
            kj_strMsgX = "関連番号 = " & strNo
            kj_DispMsgBox()
        End If

        ' lblErrCnt(1) shows the total from kj_GetErrCnt over the three spreads. A failed call or
        ' a zero count shows 0 in black on white. Otherwise the count gets thousands separators
        ' (for example 1234 becomes 1,234) and copies the colours of lblErrCnt(0).
        If kj_GetErrCnt(2, spSs, intTmp) = False Then
            Me.lblErrCnt(1).Text = "0"
            Me.lblErrCnt(1).BackColor = System.Drawing.Color.White
            Me.lblErrCnt(1).ForeColor = System.Drawing.Color.Black
        Else
            If intTmp = 0 Then
                Me.lblErrCnt(1).Text = "0"
                Me.lblErrCnt(1).BackColor = System.Drawing.Color.White
                Me.lblErrCnt(1).ForeColor = System.Drawing.Color.Black
            Else
                Me.lblErrCnt(1).Text = VB6.Format((intTmp), "#,##0")
                Me.lblErrCnt(1).BackColor = Me.lblErrCnt(0).BackColor
                Me.lblErrCnt(1).ForeColor = Me.lblErrCnt(0).ForeColor
            End If
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------
    '履歴ボタン
    '----------------------------------------------------------------------------------------------------------
    Private Sub cmdHistory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHistory.Click
        ' Index 0 is the previous button and any other index is the next button. The position
        ' wraps within 0 to 9 in both directions; for example, previous from 0 goes to 9.
        Dim Index As Short = cmdHistory.GetIndex(eventSender)

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If Index = 0 Then '前回のボタン
            If kj_lngNowIdx = 0 Then
                kj_lngNowIdx = 9
            Else
                kj_lngNowIdx = kj_lngNowIdx - 1
            End If
        Else                        '次回のボタン
            If kj_lngNowIdx = 9 Then
                kj_lngNowIdx = 0
            Else
                kj_lngNowIdx = kj_lngNowIdx + 1
            End If
        End If

        ' The chosen slot becomes the current record, so later checks and prints work on this
        ' historical state. DispData then redraws the screen from it.
        With kj_hs_history_rec(kj_lngNowIdx)
            lblHistory.Text = .SEQ
            kj_header_rec = .HEADER
            kj_hs_details_rec = .DETAILS
        End With

        'データ表示
        If DispData() = False Then GoTo EXT_CLS

        'ボタン制御
        If BtnCtrl() = False Then GoTo EXT_CLS

EXT_CLS:
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '----------------------------------------------------------------------------------------------------------
    '  印刷処理
    '----------------------------------------------------------------------------------------------------------
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

        Dim intFileNo As Int16
        Dim intPtr As IntPtr
        Dim strPrn As String = ""
        Dim intPrnLen As Integer

        Dim strPrnTmp As String = ""
        Dim w_gch As Object
        Dim w_hRtn As Integer
        Dim w_sC As System.Text.Encoding
        Dim w_Byte() As Byte

        On Error GoTo ERR_CLS


        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'チェックリスト印刷ファイル作成
        blnPrint = True
        ' A check runs first with blnPrint set. Both exit paths clear blnPrint again.
        cmdChk_Click(cmdChk, New System.EventArgs())

        '調査票（保険者票）印刷ファイル open()
        If FileOpenVB6(kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoHsHf, intFileNo, GL_B_FileOpen_MODE_OUTPUT) = False Then
            kj_strMsgCd = "B0080"
            kj_strMsgX = "調査票（保険者票）リストOPEN"
            kj_strMsgY = "FileOpenVB6"
            kj_strMsgZ = "FILE = " & kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoHsHf
            kj_DispMsgBox()
            GoTo EXT_CLS
        End If

        'プリントラインイメージ
        intPrnLen = 7 + 308 + 147
        ' The line image is 462 characters (7 + 308 + 147). The header structure is marshalled
        ' into the pinned memory of this space-filled string, and the details structure follows at
        ' the header's SizeOf offset, so the raw bytes of both structures become the string's
        ' content.
        strPrn = Space(intPrnLen)              '変数　クリア
        w_gch = System.Runtime.InteropServices.GCHandle.Alloc(strPrn, System.Runtime.InteropServices.GCHandleType.Pinned)
        intPtr = w_gch.AddrOfPinnedObject()

        'ヘッダー部のセット
        System.Runtime.InteropServices.Marshal.StructureToPtr(kj_header_rec, intPtr, False)
        intPtr = intPtr + System.Runtime.InteropServices.Marshal.SizeOf(GetType(kj_HFVariable_v08.header_rec))

        '保険者台帳更新データのセット
        System.Runtime.InteropServices.Marshal.StructureToPtr(kj_hs_details_rec, intPtr, False)
        intPtr = intPtr + System.Runtime.InteropServices.Marshal.SizeOf(GetType(kj_HFVariable_v08.hs_details_format))
        ' The handle is freed only after both structures are written, because both copies use the
        ' pinned address.
        w_gch.Free()

        '都道府県名項目があった場合に表示
        strPrn = VB.Left(System.Text.Encoding.UTF8.GetString(System.Text.Encoding.GetEncoding("UNICODE").GetBytes(strPrn)), 462)
        ' The string's UTF-16 bytes are first reread as UTF-8 and cut to 462 characters. If
        ' gl_Com.LenBVB6 still reports 462 or more, the text is cut again to its first 462
        ' Shift_JIS bytes, giving the record part a fixed width.
        If gl_Com.LenBVB6(strPrn) >= 462& Then
            w_sC = System.Text.Encoding.GetEncoding("Shift_JIS")
            w_Byte = w_sC.GetBytes(strPrn)
            If 462 <= w_Byte.Length Then
                strPrn = w_sC.GetString(w_Byte, 0, 462)
            End If
        End If

        ' After the record part come 10 spaces, then the lblPrefecture text filled to 10 with
        ' spaces, then the first 15 characters of lblAssoc filled to 30, all through
        ' gl_Com.FillStringVB6.
        strPrn = strPrn & Space(10)              '変数　クリア
        strPrnTmp = Me.lblPrefecture.Text
        gl_Com.FillStringVB6(strPrnTmp, " ", 10, "2")
        strPrn = strPrn & strPrnTmp
        strPrnTmp = VB.Left(Me.lblAssoc.Text, 15)
        gl_Com.FillStringVB6(strPrnTmp, " ", 30, "2")
        strPrn = strPrn & strPrnTmp

        'データを１行
        PrintLine(intFileNo, strPrn)

        'ファイルclose
        If FileCloseVB6(intFileNo) = False Then
        Else
            'ファイル存在チェック
            If kj_ChkLstFile("調査票（保険者票）リスト", kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoHsHf) = True Then
                ' The report prints only if the file closed and kj_ChkLstFile confirms the list
                ' file exists. A failed close skips printing without a message.
                w_hRtn = kj_PrintReport(1, Me.Handle.ToInt32)
            End If
        End If

EXT_CLS:
        ' Both the normal and the error exit clear blnPrint and rerun BtnCtrl, so the button
        ' states follow the cleared flag.
        blnPrint = False
        BtnCtrl()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

ERR_CLS:
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokenshaHyo.cmdPrint_Click", "調査票（保険者票）リスト", "cmdPrint_Click", Err.Number, Err.Description)
        blnPrint = False
        BtnCtrl()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    '-------------------------------------------------------------------------------
    '   全計の計算
    '   戻り値  なし
    '   機能  全体の計を求める。
    '-------------------------------------------------------------------------------
    Private Sub cmdCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCal.Click
        Dim w_curitemV1 As Object
        Dim w_curitemV2 As Object
        Dim i As Integer
        Dim curScore As Decimal
        Dim curTotal9 As Decimal
        Dim curTotal10 As Decimal
        Dim curTotal11 As Decimal

        ' For rows 0 to 14 of ssHokensha_1, column 0 receives the sum of the numeric text in
        ' column 1 and column 2, with column 2 read only for rows 0 to 13. Row 15 receives the
        ' grand totals: curTotal9 in column 0, the column 1 total curTotal10 in column 1, and the
        ' column 2 total curTotal11 in column 2. Example: a row holding 1200 and 300 gets 1500,
        ' formatted by kj_SetFormat.
        With ssHokensha_1
            curTotal9 = 0
            curTotal10 = 0
            curTotal11 = 0
            For i = 1 To 15
                curScore = 0
                w_curitemV1 = ""
                w_curitemV2 = ""

                '9列目
                w_curitemV1 = .ActiveSheet.GetText(i - 1, 1)
                ' Cells that are non-numeric or empty add nothing. Numeric text passes through
                ' kj_GetNoKanma before CDec.
                If IsNumeric(w_curitemV1) = True Then
                    curScore = curScore + CDec(kj_GetNoKanma(CStr(w_curitemV1), 0))
                    curTotal10 = curTotal10 + CDec(kj_GetNoKanma(CStr(w_curitemV1), 0))
                End If

                '10列目
                If i <= 14 Then
                    w_curitemV2 = .ActiveSheet.GetText(i - 1, 2)
                    If IsNumeric(w_curitemV2) = True Then
                        curScore = curScore + CDec(kj_GetNoKanma(CStr(w_curitemV2), 0))
                        curTotal11 = curTotal11 + CDec(kj_GetNoKanma(CStr(w_curitemV2), 0))
                    End If
                End If
                '合計
                curTotal9 = curTotal9 + curScore

                '各行の合計計算
                If Len(CStr(curScore)) > 7 Then
                    ' A sum whose plain decimal text is longer than 7 characters, such as 10000000
                    ' or -1234567, is written as "0" instead. The same rule applies to the three
                    ' totals in row 15.
                    .ActiveSheet.SetText(i - 1, 0, "0")
                Else
                    .ActiveSheet.SetText(i - 1, 0, kj_SetFormat((CStr(curScore))))
                End If
            Next

            '全体計(9列)
            If Len(CStr(curTotal9)) > 7 Then
                .ActiveSheet.SetText(15, 0, "0")
            Else
                .ActiveSheet.SetText(15, 0, kj_SetFormat((CStr(curTotal9))))
            End If
            '全体計(10列)
            If Len(CStr(curTotal10)) > 7 Then
                .ActiveSheet.SetText(15, 1, "0")
            Else
                .ActiveSheet.SetText(15, 1, kj_SetFormat((CStr(curTotal10))))
            End If
            '全体計(11列)
            If Len(CStr(curTotal11)) > 7 Then
                .ActiveSheet.SetText(15, 2, "0")
            Else
                .ActiveSheet.SetText(15, 2, kj_SetFormat((CStr(curTotal11))))
            End If

        End With

        '科学点数
        curScore = 0
        '初診料点数
        w_curitemV1 = ssHokensha_2.ActiveSheet.GetText(0, 0)
        ' Row 0, columns 0 and 1 of ssHokensha_2 are summed into column 2. A total of zero or less
        ' leaves column 2 blank, and a total longer than 12 characters is written as "0".
        w_curitemV2 = ssHokensha_2.ActiveSheet.GetText(0, 1)

        If Trim(CStr(w_curitemV1)) <> "" And IsNumeric(w_curitemV1) = True Then
            curScore = curScore + CDec(kj_GetNoKanma(CStr(w_curitemV1), 0))
        End If

        If Trim(CStr(w_curitemV2)) <> "" And IsNumeric(w_curitemV2) = True Then
            curScore = curScore + CDec(kj_GetNoKanma(CStr(w_curitemV2), 0))
        End If

        '科学点数セット
        If curScore > 0 Then
            If Len(CStr(curScore)) > 12 Then
                ssHokensha_2.ActiveSheet.SetText(0, 2, "0")
            Else
                ssHokensha_2.ActiveSheet.SetText(0, 2, kj_SetFormat((CStr(curScore))))
            End If
        Else    '値が０以下の時
            ssHokensha_2.ActiveSheet.SetText(0, 2, "")
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------
    'エラーリストSSクリック
    '----------------------------------------------------------------------------------------------------------
    Public Sub ssErrLst_ClickEvent(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssErrLst.CellClick

        Dim w_Obj As Object
        Dim w_Den As String = ""
        Dim w_Err As Integer
        Dim w_ItemNo As String = ""
        Dim w_ErrMsgFl As String = ""

        Dim intMax As Integer

        Dim spSs(2) As FarPoint.Win.Spread.FpSpread
        Dim spErSs(2) As FarPoint.Win.Spread.FpSpread
        Dim spSqSs(2) As FarPoint.Win.Spread.FpSpread

        'ＳＳのフォーカス出し入れ可
        blnChkForcus = False

        '配列をグローバルな変数にいれます。
        spSs(0) = ssHokensha_0
        spSs(1) = ssHokensha_1
        spSs(2) = ssHokensha_2
        spErSs(0) = ssErrCntHokensha_0
        spErSs(1) = ssErrCntHokensha_1
        spErSs(2) = ssErrCntHokensha_2
        spSqSs(0) = ssSeqHokensha_0
        spSqSs(1) = ssSeqHokensha_1
        spSqSs(2) = ssSeqHokensha_2

        With ssErrLst

            ' A column-header click exits before SuspendLayout is called, so that path needs no
            ' ResumeLayout.
            If e.ColumnHeader = True Then Exit Sub  'ヘッダークリックなら抜け

            Call .SuspendLayout()

            ' Column 2 of the clicked row holds the message. A blank row skips all detail work and
            ' goes to the cancel and target reset at the end.
            w_Obj = .ActiveSheet.GetText(e.Row, 2)

            If Trim(CStr(w_Obj)) <> "" Then

                'エラーリストのエラー背景こめにする
                'バグ回避
                With .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1)
                    ' All cells are reset to the control colour, not just the non-empty ones,
                    ' before the clicked row is highlighted, so only one row stays marked.
                    .BackColor = SystemColors.Control
                End With
                With .ActiveSheet.Cells(e.Row, 0, e.Row, .ActiveSheet.ColumnCount - 1)
                    .BackColor = ColorTranslator.FromOle(&HC0FFC0)
                End With

                lblErrMsg1.Text = w_Obj

                'エラー件数取得
                w_Obj = .ActiveSheet.GetText(e.Row, 4)
                ' Column 4 holds the index into kj_errmsg_info_hs.Err_Renamed. That entry's
                ' Err_Txt bytes are decoded with code page 932 and cut before the first null
                ' character, giving the name of the detail file in kj_strIniErrMsgDir.
                w_Err = CInt(w_Obj)

                'エラー種別取得
                w_ErrMsgFl = Trim(VB.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(w_Err).Err_Txt), (InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(w_Err).Err_Txt), vbNullChar) - 1)))

                'エラー内容取得
                If gl_Com.GetTextFileVB6(kj_strIniErrMsgDir & "\" & w_ErrMsgFl, w_Den) = False Then
                    ' If the detail file cannot be read, message B0500 names the file, layout
                    ' resumes and the click is cancelled. kj_lngTargetSs is left unchanged on this
                    ' path.
                    kj_strMsgCd = "B0500"
                    kj_strMsgX = "チェックエラー詳細"
                    kj_strMsgZ = w_ErrMsgFl
                    Call kj_DispMsgBox()
                    Call .ResumeLayout()
                    e.Cancel = True
                    Exit Sub
                End If

                ' The label height is (line feeds + 5) × 180 twips; for example, text with 2 line
                ' feeds gives 7 × 180 = 1260 twips. The scrollbar maximum is the overflow plus
                ' LargeChange - 1, so the highest reachable value equals the overflow. With no
                ' overflow, the maximum is just LargeChange - 1.
                intMax = UBound(Split(w_Den, vbLf)) + 5

                Me.lblErrMsg2.Height = VB6.TwipsToPixelsY((intMax * 180))

                If VB6.PixelsToTwipsY((Me.lblErrMsg2.Height)) > VB6.PixelsToTwipsY((Me.vsbErrMsg.Height)) Then
                    Me.vsbErrMsg.Maximum = VB6.PixelsToTwipsY((Me.lblErrMsg2.Height)) - VB6.PixelsToTwipsY((Me.vsbErrMsg.Height)) + Me.vsbErrMsg.LargeChange - 1
                Else
                    Me.vsbErrMsg.Maximum = 0 + (Me.vsbErrMsg.LargeChange) - 1
                End If

                Me.lblErrMsg2.Text = w_Den
                ' The scroll position returns to the top for each newly shown message.
                Me.vsbErrMsg.Value = 0

                'エラー項目
                If kj_GetSsItemNo(0, w_Err, CInt(kj_strIniUserType), 2, spSs, spErSs, spSqSs, w_ItemNo, kj_errmsg_info_hs, kj_errmsg_item_info_hs) = False Then
                    kj_strMsgCd = "B0030"
                    kj_strMsgX = "関連番号 = " & w_ItemNo
                    kj_DispMsgBox()
                Else

                    ' On success, the count label shows this error's Item_num. It turns red with
                    ' white text when the null-terminated Err_Flg is "1", and yellow with black
                    ' text otherwise.
                    Me.lblErrCnt(1).Text = VB6.Format(kj_errmsg_info_hs.Err_Renamed(w_Err).Item_num, "#,##0")
                    If Trim(VB.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(w_Err).Err_Flg), (InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(w_Err).Err_Flg), vbNullChar) - 1))) = "1" Then
                        Me.lblErrCnt(1).BackColor = System.Drawing.Color.Red
                        Me.lblErrCnt(1).ForeColor = System.Drawing.Color.White
                    Else
                        Me.lblErrCnt(1).BackColor = System.Drawing.Color.Yellow
                        Me.lblErrCnt(1).ForeColor = System.Drawing.Color.Black
                    End If

                    '今回と前回以外にフォーカスセットする
                    If kj_lngSagyouKbn <= 2 Then

                        'スプレッドフォーカスセット
                        With spSs(kj_lngTargetSs)
                            ' kj_lngTargetSs, kj_lngTargetRow and kj_lngTargetCol name the spread
                            ' and the 1-based cell to focus, which is why 1 is subtracted. This
                            ' step runs only when kj_lngSagyouKbn is 2 or less.
                            .ActiveSheet.SetActiveCell(kj_lngTargetRow - 1, kj_lngTargetCol - 1)
                            Select Case kj_lngTargetSs
                                Case 0
                                    ' ssHokensha_LeaveCell is called directly with -1, -1 as the
                                    ' cell being left and the new active cell as the destination,
                                    ' so the handler sees a move from no cell into the target
                                    ' cell.
                                    Call ssHokensha_LeaveCell(ssHokensha_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_0), -1, -1, ssHokensha_0.ActiveSheet.ActiveRowIndex, ssHokensha_0.ActiveSheet.ActiveColumnIndex))
                                Case 1
                                    Call ssHokensha_LeaveCell(ssHokensha_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_1), -1, -1, ssHokensha_1.ActiveSheet.ActiveRowIndex, ssHokensha_1.ActiveSheet.ActiveColumnIndex))
                                Case 2
                                    Call ssHokensha_LeaveCell(ssHokensha_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssHokensha_2), -1, -1, ssHokensha_2.ActiveSheet.ActiveRowIndex, ssHokensha_2.ActiveSheet.ActiveColumnIndex))
                            End Select
                            .Focus()
                        End With

                    End If

                End If

            End If

            Call .ResumeLayout()

        End With

        ' Clicks that reach this point end cancelled, and kj_lngTargetSs is set to 99, which lies
        ' outside the 0 to 2 spread indexes.
        e.Cancel = True
        kj_lngTargetSs = 99

    End Sub
End Class
