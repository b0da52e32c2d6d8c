' Handles the form's command buttons, which all work on shared form-level records (a header,
' details, one main person and twelve further person entries) and module-level flags. The check
' handler validates the current data through an external data check, shows the error list, and
' stores a snapshot of the records in a ring of up to ten history slots. The history buttons walk
' that ring, restore a snapshot and recompute ages before redisplay. Cancel (when registration is
' confirmed) and delete both go through the same key-renewal call, then remove the delivery data
' file and record that removal in the INI file. Print first reruns the check, then writes the
' records as one fixed-length line to a list file and hands it to the report printer.
Option Strict Off
Option Explicit On

Imports gl_Common32
Imports gl_SLCommon32
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    'Ｗブレーク  2011/04/14

    Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdCancel.Click
        '   ********************************************************************************
        '   機能        キャンセル
        '   引数        なし
        '   戻り値      なし
        '   機能説明
        '   備考
        '   ********************************************************************************
        If kj_lngSagyouKbn = 2 Then
            ' With blnErrAll set, the check skips its own call to the error-list reset, so the
            ' flag must be cleared again straight after.
            blnErrAll = True
            cmdChk_Click(cmdChk, New System.EventArgs())
            Me.Refresh()
            blnErrAll = False
        ElseIf kj_lngSagyouKbn = 1 Then
            'すべてクリアにしたので（とりあえず）ｷｬﾝｾﾙした時は現状維持に戻す
            If SetData() = False Then Exit Sub
        End If
        ' When ChangeChk returns False the user is offered registration; otherwise the form simply
        ' closes. For work type 1 the check is rerun first so the error list reflects the data set
        ' by SetData above, then the error list is reset once.
        If ChangeChk() = False Then
            If kj_lngSagyouKbn = 1 Then
                blnErrAll = True
                cmdChk_Click(cmdChk, New System.EventArgs())
                Me.Refresh()
                blnErrAll = False
            End If
            cmdErrALL_Click(cmdErrALL, New System.EventArgs())
            'メッセージ表示
            'Ｗブレーク  2011/04/14
            If blnNoFurikae = True Then
                ' Message B0130 is used when blnNoFurikae is set, otherwise B0110; both go through
                ' kj_DispMsgBox with the X/Y/Z parts filled in here.
                kj_strMsgCd = "B0130"
                kj_strMsgX = "内部の世帯員番号"
                kj_strMsgY = "不正の為、自動番号振替を行ってます"
                kj_strMsgZ = "｢登録｣処理を実行"
            Else
                kj_strMsgCd = "B0110"
                kj_strMsgX = "変更箇所"
                kj_strMsgY = "｢登録｣処理"
            End If
            kj_DispMsgBox()
            ' Yes or OK registers; any other answer falls through and still closes the form
            ' without saving. A failed required-item check instead leaves the form open.
            If kj_intMsgRtn = vbYes Or kj_intMsgRtn = vbOK Then
                If ChkHissuItem() = False Then Exit Sub
                '国保データキーの更新(得)
                If kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRtn) = False Then
                    ' A failed update is reported only when a return code is set. Either way the
                    ' form then stays open.
                    If kj_lngDllRtn <> 0 Then
                        kj_strMsgCd = "B0010"
                        kj_strMsgX = "登録"
                        kj_strMsgY = "KJLH_CyosaDataRenewal"
                        kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                        kj_DispMsgBox()
                    End If
                    Exit Sub
                Else
                    '訪問結果・異動入力の遷移前データ再読み込み判断のために納品データファイル削除  2011/01/20
                    If kj_strTargetNohinDate <> "―" Then
                        If kj_DeleteFile(kj_strTargetNohinFile) = True Then
                            kj_strTargetNohinDate = "―"
                            kj_strIniValNohinDatKI = "―"
                            Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI)
                        End If
                    End If
                End If
            End If
        End If
        ' Reached after a successful registration, a declined prompt, or when ChangeChk returns
        ' True.
        blnCancel = True
        Me.Close()
        Me.Dispose()
    End Sub

    Public Sub cmdChk_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdChk.Click
        '   ********************************************************************************
        '   機能        チェック処理
        '   引数        なし
        '   戻り値      なし
        '   機能説明
        '   備考
        '   ********************************************************************************
        Dim i As Integer
        Dim strGksj As String = ""
        On Error GoTo cmdChk_Click_err

        Cursor.Current = Cursors.WaitCursor
        ' SetData must succeed before anything else; on failure the cursor is reset and nothing is
        ' checked or stored.
        If SetData() = False Then GoTo cmdChk_Click_exit

        ' kj_strIniValUsedYear is read as an eight-digit year-month-day value, formatted with
        ' slashes so CDate can parse it, moved back one day and reformatted; only its last four
        ' characters (month and day) are used below, appended to the era code and the two-digit
        ' fiscal year.
        strGksj = VB6.Format(DateAdd(DateInterval.Day, -1, CDate(VB6.Format(kj_strIniValUsedYear, "####/##/##"))), "yyyymmdd")

        'KJ実行のデータチェック(得)
        If kj_DataCheck(kj_strCyousa_Cd, 1, kj_strIniValNengo & _
                        VB6.Format(kj_strIniValNendoW, "00") & _
                        Mid(strGksj, 5), True, lngErrCntDll, kj_lngDllRtn) = False Then GoTo cmdChk_Click_exit
        ' DispErrList must succeed before a snapshot is stored.
        If DispErrList(True) = False Then GoTo cmdChk_Click_exit

        '履歴格納
        '最大を超えたら先頭に戻る
        If kj_lngMaxSeq = 99 Then
            kj_lngMaxSeq = 0
            kj_lngNowIdx = 0
            If kj_lngSagyouKbn <> 1 Then
                kj_header_ini_rec = kj_header_rec
                kj_ki_details_ini_rec = kj_ki_details_rec
                kj_ki_private_ini_rec = kj_ki_private_rec

                ' Baseline person arrays hold twelve entries, indexes 0 to 11, matching
                ' kj_ki_private_rec2.
                ReDim kj_ki_private_ini_rec2(11)
                ReDim kj_ki_Age_ini(11)
                For i = LBound(kj_ki_private_rec2) To UBound(kj_ki_private_rec2)
                    kj_ki_private_ini_rec2(i) = kj_ki_private_rec2(i)
                    kj_ki_Age_ini(i) = kj_ki_Age(i)
                Next i

                ReDim kj_ki_history_rec(0)
                ReDim kj_ki_history_rec(0).PRIVATES(0)
                ReDim kj_ki_history_rec(0).AGE(0)
            Else
                ReDim kj_ki_history_rec(0)
                ReDim kj_ki_history_rec(0).PRIVATES(0)
                ReDim kj_ki_history_rec(0).AGE(0)
            End If
        Else
            ' Otherwise the ring grows by one slot until it holds ten (UBound 9); after that the
            ' index wraps from 9 to 0 and the oldest slot is overwritten. Traced from a reset:
            ' slots 0 to 9 fill with sequences 0 to 9, then sequence 10 goes into slot 0.
            i = UBound(kj_ki_history_rec)
            If i < 9 Then
                ReDim Preserve kj_ki_history_rec(i + 1)
            End If
            If kj_lngNowIdx = 9 Then
                kj_lngNowIdx = 0
            Else
                kj_lngNowIdx = kj_lngNowIdx + 1
            End If
            kj_lngMaxSeq = kj_lngMaxSeq + 1
        End If
        ' The snapshot copies the three single records and every person entry with its age into
        ' the current slot.
        With kj_ki_history_rec(kj_lngNowIdx)
            .SEQ = kj_lngMaxSeq
            .HEADER = kj_header_rec
            .DETAILS = kj_ki_details_rec
            .PRIVATE_Renamed = kj_ki_private_rec

            ReDim .PRIVATES(11)
            ReDim .AGE(11)
            For i = LBound(kj_ki_private_rec2) To UBound(kj_ki_private_rec2)
                .PRIVATES(i) = kj_ki_private_rec2(i)
                .AGE(i) = kj_ki_Age(i)
            Next i
            lblHistory.Text = .SEQ
            ' A False result from the button refresh skips the error-list reset below.
            If BtnCtrl() = False Then GoTo cmdChk_Click_exit
        End With

        ' Callers that set blnErrAll, such as the cancel handler, call the reset themselves
        ' afterwards.
        If blnErrAll = False Then
            Me.Refresh()
            cmdErrALL_Click(cmdErrALL, New System.EventArgs())
        End If

cmdChk_Click_exit:
        Cursor.Current = Cursors.Default
        Exit Sub

' Any runtime error is logged to the system log file with the handler name, and the cursor is
' restored.
cmdChk_Click_err:
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.cmdChk_Click", "エラーリスト表示・履歴格納", "cmdChk_Click", Err.Number, Err.Description)
        Cursor.Current = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each time focus leaves the check button the flag flips rather than being set, so its value
    ''' depends on how many times that has happened.
    ''' </summary>
    Private Sub cmdChk_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdChk.Leave
        '   ********************************************************************************
        '   機能        エラーボタンのフォーカスを持つ
        '   引数        なし
        '   戻り値      なし
        '   機能説明
        '   備考
        '   ********************************************************************************
        blnChkForcus = Not (blnChkForcus)
    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdDel.Click
        '   ********************************************************************************
        '   機能        削除
        '   引数        なし
        '   戻り値      なし
        '   機能説明
        '   備考
        '   ********************************************************************************
        kj_strMsgCd = "B0090"
        kj_strMsgX = "削除"
        kj_strMsgY = ""
        kj_strMsgZ = ""
        kj_DispMsgBox()
        ' Any answer other than No carries on with the deletion.
        If kj_intMsgRtn <> vbNo Then
            Cursor.Current = Cursors.WaitCursor

            '国保データキーの更新(得)
            If kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRtn) = False Then
                ' A failure with a zero return code is silent; the form stays open either way.
                If kj_lngDllRtn <> 0 Then
                    kj_strMsgCd = "B0010"
                    kj_strMsgX = "削除"
                    kj_strMsgY = "KJLH_CyosaDataRenewal"
                    kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                    kj_DispMsgBox()
                End If
            Else
                '訪問結果・異動入力の遷移前データ再読み込み判断のために納品データファイル削除  2011/01/20
                If kj_strTargetNohinDate <> "―" Then
                    If kj_DeleteFile(kj_strTargetNohinFile) = True Then
                        kj_strTargetNohinDate = "―"
                        kj_strIniValNohinDatKI = "―"
                        Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI)
                    End If
                End If

                ' Only when ClearType succeeds does the form move on: to the next record through
                ' the page button at index 1 if lblNext is enabled, otherwise it closes.
                If ClearType() = True Then
                    If lblNext.Enabled = True Then
                        cmdPage_Click(cmdPage.Item(1), New System.EventArgs()) '次のデータへ
                    Else
                        Me.Close()
                        Me.Dispose()
                    End If
                End If
            End If
            Cursor.Current = Cursors.Default
        End If
    End Sub

  Private Sub cmdErrALL_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdErrALL.Click
    '   ********************************************************************************
    '   機能        ALLエラーボタン→すべてのエラー有り時に表示
    '   引数        なし
    '   戻り値      なし
    '   機能説明    
    '   備考       
    '   ********************************************************************************
    Dim strItemNo As String = ""
    Dim lngErrCnt As Integer
    Dim objssKumi() As FpSpread
    Dim objssErrCntKumi() As FpSpread
    Dim objssSeqKumi() As FpSpread

    ' The six grid sets are passed together, in order 0 to 5, to the shared helpers below.
    objssKumi = {ssKumi_0, ssKumi_1, ssKumi_2, ssKumi_3, ssKumi_4, ssKumi_5}
    objssErrCntKumi = {ssErrCntKumi_0, ssErrCntKumi_1, ssErrCntKumi_2, ssErrCntKumi_3, ssErrCntKumi_4, ssErrCntKumi_5}
    objssSeqKumi = {ssSeqKumi_0, ssSeqKumi_1, ssSeqKumi_2, ssSeqKumi_3, ssSeqKumi_4, ssSeqKumi_5}

    ' An empty first error-count label means there is nothing to reset, so the handler does
    ' nothing.
    If lblErrCnt(0).Text = "" Then Exit Sub

    lblErrMsg1.Text = ""
    lblErrMsg2.Text = ""
    'クリア_エラーリスト
    With ssErrLst
      .SuspendLayout()
      ' Only the used rows and columns are recoloured; with an empty list the cell range would end
      ' at -1, hence the guard.
      If ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
        .ActiveSheet.Cells(0, 0, .ActiveSheet.NonEmptyRowCount - 1, ssErrLst.ActiveSheet.NonEmptyColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
      End If
      .ResumeLayout()
    End With

    '項目クリア
    If kj_GetSsItemNo(1, 0, CInt(kj_strIniUserType), 5, objssKumi, objssErrCntKumi, objssSeqKumi, strItemNo, kj_errmsg_info_ki, kj_errmsg_item_info_ki) = False Then
      kj_strMsgCd = "B0030"
      kj_strMsgX = "関連番号 = " & strItemNo
      kj_DispMsgBox()
    End If

    ' The second count label shows the count over the six grids: zero or a failed count gives "0"
    ' in black on white, any other count is shown with thousands separators (1234 becomes "1,234")
    ' in the first label's colours.
    If kj_GetErrCnt(5, objssKumi, lngErrCnt) = False Then
      lblErrCnt(1).Text = "0"
      lblErrCnt(1).BackColor = System.Drawing.Color.White
      lblErrCnt(1).ForeColor = System.Drawing.Color.Black
    Else
      If lngErrCnt = 0 Then
        lblErrCnt(1).Text = "0"
        lblErrCnt(1).BackColor = System.Drawing.Color.White
        lblErrCnt(1).ForeColor = System.Drawing.Color.Black
      Else
        lblErrCnt(1).Text = VB6.Format(lngErrCnt, "#,##0")
        lblErrCnt(1).BackColor = lblErrCnt(0).BackColor
        lblErrCnt(1).ForeColor = lblErrCnt(0).ForeColor
      End If
    End If

    'GotFocusが発生しない為
    kj_lngTargetSsJyufuku = 0
    kj_lngTargetSsJyufukuCol = 0
    kj_lngTargetSsJyufukuRow = 0

  End Sub

  Private Sub cmdHistory_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdHistory.Click
    '   ********************************************************************************
    '   機能        前・後へ
    '   引数        なし
    '   戻り値      なし
    '   機能説明    
    '   備考       
    '   ********************************************************************************
    Dim Index As Short = cmdHistory.GetIndex(eventSender)
    Dim i As Integer
    Dim strUsedDate As String
    Dim strAge As String = ""
    Dim strBaseDate As String = "" '老齢加算算出用基準年月3
    Dim strGksj As String = ""

    Cursor.Current = Cursors.WaitCursor

    ' Button 0 steps back and any other index steps forward, both wrapping over slots 0 to 9.
    If Index = 0 Then
      '最小値より小さくはならない
      If kj_lngNowIdx = 0 Then
        kj_lngNowIdx = 9
      Else
        kj_lngNowIdx = kj_lngNowIdx - 1
      End If
    Else
      '最大値より大きくはならない
      If kj_lngNowIdx = 9 Then
        kj_lngNowIdx = 0
      Else
        kj_lngNowIdx = kj_lngNowIdx + 1
      End If
    End If

    ' The chosen snapshot replaces the live records.
    With kj_ki_history_rec(kj_lngNowIdx)
      lblHistory.Text = .SEQ
      kj_header_rec = .HEADER
      kj_ki_details_rec = .DETAILS
      kj_ki_private_rec = .PRIVATE_Renamed
      ReDim kj_ki_private_rec2(11) '本人+11人
      ReDim kj_ki_Age(11)
      For i = LBound(.PRIVATES) To UBound(.PRIVATES)
        kj_ki_private_rec2(i) = .PRIVATES(i)
        kj_ki_Age(i) = .AGE(i)
      Next i
      '年齢算出は後できるようにする
      kj_ki_Age_Honnin = CStr(0)
      ' The ages just copied are discarded and recomputed in the loop below.
      ReDim kj_ki_Age(11)

      ' Index -1 stands for the main person record and 0 to 11 for the other persons.
      For i = -1 To 11 'Basekyu以降都度見る
        If i = -1 Then
          If Trim(New String(kj_ki_private_rec.K_53)) <> "" Then
            ' The base is the first five characters of K_53 with "01" appended, so a value
            ' starting "ABCDEF" gives "ABCDE01"; the reference is the era code, the two-digit
            ' fiscal year, characters 5 and 6 of kj_strIniValUsedYear and a fixed "30". A failed
            ' age calculation gives "?".
            strUsedDate = Mid(kj_strIniValUsedYear, 5, 2)
            '生年月日の2部1は所帯主という前提？
            '半角化していない可能性がある
            strBaseDate = Strings.Left(New String(kj_ki_private_rec.K_53), 1) & _
                          Mid(New String(kj_ki_private_rec.K_53), 2, 2) & _
                          Mid(New String(kj_ki_private_rec.K_53), 4, 2) & "01"
            strGksj = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(strUsedDate, "00") & "30"
            If kj_GetAge(strBaseDate, strGksj, strAge) = False Then
              strAge = "?"
            End If
            kj_ki_Age_Honnin = strAge
          Else
            kj_ki_Age_Honnin = ""
          End If
        Else
          '属性１の２バイト目がスペース or 0以外 でも生年月日が入ってたりする
          If Trim(New String(kj_ki_private_rec2(i).K_53)) <> "" Then
            '2013/1/21　入力モードNo。１，２とも
            If Strings.Left(New String(kj_ki_private_rec2(i).K_53), 1) >= "3" And _
               Strings.Left(New String(kj_ki_private_rec2(i).K_53), 1) <= "4" Then
              ' For other persons the age is calculated only when K_53 starts with "3" or "4"
              ' (compared as strings); any other non-blank value gives "?", and a blank one an
              ' empty age.
              strUsedDate = Mid(kj_strIniValUsedYear, 5, 2)
              '追加説明：老齢加算者年齢算出基準年月日（Ｍだけ１日基準とする）
              strBaseDate = Strings.Left(New String(kj_ki_private_rec2(i).K_53), 1) & _
                            Mid(New String(kj_ki_private_rec2(i).K_53), 2, 2) & _
                            Mid(New String(kj_ki_private_rec2(i).K_53), 4, 2) & "01"
              strGksj = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(strUsedDate, "00") & "30"
              If kj_GetAge(strBaseDate, strGksj, strAge) = False Then
                strAge = "?"
              End If
            Else
              strAge = "?"
            End If
            kj_ki_Age(i) = strAge

          Else
            kj_ki_Age(i) = ""
          End If
        End If
      Next i

      ' The restored data is redisplayed, the input checked with mode 5 and the buttons refreshed;
      ' a failure in display or button refresh ends the handler early.
      If DispData() = False Then GoTo cmdHistory_Click_exit
      Call ChkInput(5)
      If BtnCtrl() = False Then GoTo cmdHistory_Click_exit
    End With

cmdHistory_Click_exit:
    Cursor.Current = Cursors.Default
    Exit Sub

  End Sub

  Private Sub cmdPrint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdPrint.Click
    '   ********************************************************************************
    '   機能        印刷
    '   引数        なし
    '   戻り値      なし
    '   機能説明    
    '   更新    2013/10/30
    '   備考       
    '   ********************************************************************************
    Dim intFileNo As Short

    Dim strFileName As String
    Dim strPrintString As String = ""
    Dim lngIdx As Integer
    Dim pnt As IntPtr
    Dim lngPrintLen As Integer
    Dim lngCmp As Integer
    Dim lngRtn As Integer

    On Error GoTo cmdPrint_Click_err

    Cursor.Current = Cursors.WaitCursor
    ' blnPrint stays True while the check runs and is cleared on every exit path, including the
    ' error handler.
    blnPrint = True

    ' Running the check first stores a new history snapshot and refreshes the error list before
    ' printing.
    cmdChk_Click(cmdChk, New System.EventArgs())

    strFileName = kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoKiHf

    If gl_ComParts.FileOpenVB6(strFileName, intFileNo, GL_B_FileOpen_MODE_OUTPUT) = False Then
      kj_strMsgCd = "B0080"
      kj_strMsgX = "調査票リスト（組合員票）OPEN"
      kj_strMsgY = "FileOpenVB6"
      kj_strMsgZ = "FILE = " & kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoKiHf
      kj_DispMsgBox()
      GoTo cmdPrint_Click_exit
    Else
      ' The line is 287 characters; the string's memory is pinned so the marshalled records can be
      ' written straight into it, end to end, each starting after the previous one's marshalled
      ' size.
      lngPrintLen = 287
      strPrintString = Space(lngPrintLen)
      Dim kj_header_pnt As GCHandle = GCHandle.Alloc(strPrintString, GCHandleType.Pinned)
      pnt = kj_header_pnt.AddrOfPinnedObject
      Marshal.StructureToPtr(kj_header_rec, pnt, False)
      pnt = pnt + Marshal.SizeOf(kj_header_rec)
      Marshal.StructureToPtr(kj_ki_details_rec, pnt, False)
      pnt = pnt + Marshal.SizeOf(kj_ki_details_rec)
      Marshal.StructureToPtr(kj_ki_private_rec, pnt, False)
      pnt = pnt + Marshal.SizeOf(kj_ki_private_rec)

      For lngIdx = 0 To UBound(kj_ki_private_rec2)
        Marshal.StructureToPtr(kj_ki_private_rec2(lngIdx), pnt, False)
        pnt = pnt + Marshal.SizeOf(kj_ki_private_rec2(lngIdx))
      Next lngIdx
      kj_header_pnt.Free()

      ' The buffer's UTF-16 bytes are then decoded as UTF-8, so the raw bytes laid down by the
      ' marshalling become the text of the line, which is cut back to 287 characters.
      strPrintString = System.Text.Encoding.UTF8.GetString(System.Text.Encoding.GetEncoding("UNICODE").GetBytes(strPrintString))
      strPrintString = Strings.Left(strPrintString, 287)

      PrintLine(intFileNo, strPrintString)

      If gl_ComParts.FileCloseVB6(intFileNo) = False Then
        GoTo cmdPrint_Click_exit
      Else
        'リストのチェック
        If kj_ChkLstFile("調査票リスト（組合員票）", _
                          kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoKiHf) = True Then
          ' Report 3 is requested with this form's window handle only after kj_ChkLstFile accepts
          ' the file; the exit path is taken whatever the result.
          lngCmp = 3
          lngRtn = kj_PrintReport(lngCmp, CInt(Me.Handle.ToInt32))
          If lngRtn = True Then GoTo cmdPrint_Click_exit
        End If
      End If
    End If
cmdPrint_Click_exit:
    blnPrint = False
    Call BtnCtrl() 'ボタン制御
    Cursor.Current = Cursors.Default
    Exit Sub
' Any runtime error is logged with the handler name, and the same flag, button and cursor cleanup
' as the normal exit follows.
cmdPrint_Click_err:
    Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.cmdPrint_Click", "調査票リスト（組合員票）", "cmdPrint_Click", Err.Number, Err.Description)
    blnPrint = False
    Call BtnCtrl() 'ボタン制御
    Cursor.Current = Cursors.Default
  End Sub

End Class
