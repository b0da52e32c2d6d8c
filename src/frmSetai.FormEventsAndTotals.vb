' Loads and runs a household survey entry form. On load it sets the grid cell types and, on the
' first load only, runs InitDisp and SetCmb. It then builds the grids in input mode, or in
' correction mode, where it also works out ages and fills in saved items. It runs the input check,
' moves the header labels, and starts Timer1. On closing it cancels while printing, and otherwise
' goes through the cancel handler, clearing the shared kj_se_* arrays only when blnCancel ends up
' True. cmdCal fills row and column totals in ssSetai_2 to ssSetai_4 and deduction-adjusted
' amounts in ssSetai_5, then calls GetGoukei.
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Imports System.Data.SqlTypes
Imports System.Data.OleDb

Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "
#End Region

    ''' <summary>
    ''' Any False from InitDisp, SetCmb or DispData jumps to Err_Renamed, which shows message B0080
    ''' and closes and disposes the form, so Timer1 is never started for a failed load.
    ''' </summary>
    Private Sub frmSetai_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim strSansyutuSex As String = ""
        Dim strAge As String = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '初期処理
        SetSpreadCellType(Me)
        ' blnIniOK stays False until the first successful load reaches its end, so InitDisp and
        ' SetCmb run only once per form instance.
        If blnIniOK = False Then
            If InitDisp() = False Then GoTo Err_Renamed
            If SetCmb() = False Then GoTo Err_Renamed
        End If

        '入力状況判定
        If kj_lngSagyouKbn = 1 Then
            '処理区分＝１－＞入力
            If blnIniOK = False Then
                ' In input mode (kj_lngSagyouKbn = 1) the grids are created with True on both the
                ' first and later loads; only other modes pass False.
                CreateSpread(True)  '関数修正
            Else
                CreateSpread(True)
            End If

            '処理区分によるボタン制御
            BtnCtrl()
        Else
            '処理区分＝１以外－＞修正

            'チェックをはずす
            blnNoFurikae = False

            '初期表示
            CreateSpread(False)  '関数修正

            ' ReDim without Preserve discards earlier ages, giving 13 slots (0 to 12) that line up
            ' with the loop over kj_se_private_rec(0..12).
            ReDim kj_se_Age(12)

            For i = 0 To 12
                ' A blank D_05 yields an empty age rather than "?".
                If Trim(kj_se_private_rec(i).D_05) <> "" Then

                    ' An age is attempted only for index 0, or when the first character of D_05
                    ' falls between "3" and "4" by string comparison; every other filled entry
                    ' gets "?".
                    If i = 0 Or (VB.Left(kj_se_private_rec(i).D_05, 1) >= "3" And VB.Left(kj_se_private_rec(i).D_05, 1) <= "4") Then
                        ' Characters 5 to 6 of kj_strIniValUsedYear become the month part of the
                        ' reference date that ages are measured against.
                        strSansyutuSex = Mid(kj_strIniValUsedYear, 5, 2)

                        ' The birth date is the first character of D_05, then characters 2-3, then
                        ' 4-5, then day "01". For D_05 "41203" that gives "4120301". The reference
                        ' date is kj_strIniValNengo, two-digit kj_strIniValNendoW (e.g. "5"
                        ' becomes "05"), the two-digit month, then day "30". kj_GetAge writes the
                        ' age into strAge.
                        If kj_GetAge(VB.Left(kj_se_private_rec(i).D_05, 1) & Mid(kj_se_private_rec(i).D_05, 2, 2) & Mid(kj_se_private_rec(i).D_05, 4, 2) & "01", kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(strSansyutuSex, "00") & "30", strAge) = False Then
                            strAge = "?"
                        End If
                    Else
                        strAge = "?"
                    End If
                    kj_se_Age(i) = strAge
                Else
                    kj_se_Age(i) = ""
                End If
            Next i

            '項目設定
            If DispData() = False Then GoTo Err_Renamed

            ' Runs the check-button handler directly, after DispData has filled the items, so the
            ' check state matches the loaded data.
            cmdChk_Click(cmdChk, New System.EventArgs())

        End If

        '入力チェック
        ChkInput(5)

        'エラーリスト行表示でない場合、「エラーリスト表示」ボタン押下時の処理
        If blnErrList_flg = False Then
            '右へエラーリスト　を非表示にする
            fraErr.Visible = False
            'スクロールバーの値を０にする
            hsbCyosa.Value = 0
            'スクロールバーの非表示
            hsbCyosa.Visible = False
            'エラーリストボタンのキャプションを変更する
            cmdErrList.Text = "エラーリスト表示"
            '右へエラー種別　を非表示にする
            lblErrKbn.Left = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblErrKbn.Left) + 4050))
            ' Each label is moved 4050 twips to the right by converting its pixel Left to twips,
            ' adding the offset, and converting back. This is done while the error list frame is
            ' hidden.
            lblUpdateTitle.Left = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblUpdateTitle.Left) + 4050))
            lblUpdate.Left = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblUpdate.Left) + 4050))
            lblBangoTitle.Left = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblBangoTitle.Left) + 4050))
            lblBango.Left = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(lblBango.Left) + 4050))
            ' Setting the flag here makes the label shift happen only once; a later load with the
            ' flag True leaves the labels where they are instead of pushing them further right.
            blnErrList_flg = True

        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Marks initialisation as done only after every step has succeeded.
        blnIniOK = True

        Timer1.Start()

        Exit Sub

Err_Renamed:

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' kj_DispMsgBox takes its text from these shared kj_strMsg* fields, so they must be set
        ' before it is called.
        kj_strMsgCd = "B0080"
        kj_strMsgX = "調査票画面表示"
        kj_strMsgY = "frmSetai.form_Load"
        kj_strMsgZ = "フォーム初期処理"
        kj_DispMsgBox()

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub frmSetai_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        'フォーカスセット
        SSSetFocus()
        ' The handler detaches itself after its first run, so SSSetFocus runs only on the form's
        ' first activation, not every time it regains focus.
        RemoveHandler Me.Activated, AddressOf Me.frmSetai_Activated
    End Sub

    Private Sub frmSetai_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The form can never close while blnPrint is True.
        If blnPrint = True Then
            eventArgs.Cancel = True
        Else
            ' Unless a cancel has already been confirmed, closing is routed through
            ' cmdCancel_Click. That handler may set blnCancel, which the following test reads to
            ' decide whether the close goes ahead.
            If blnCancel = False Then
                ' All five grids have EditMode switched off and back on before the cancel handler
                ' runs.
                ssSetai_1.EditMode = False
                ssSetai_2.EditMode = False
                ssSetai_3.EditMode = False
                ssSetai_4.EditMode = False
                ssSetai_5.EditMode = False

                ssSetai_1.EditMode = True
                ssSetai_2.EditMode = True
                ssSetai_3.EditMode = True
                ssSetai_4.EditMode = True
                ssSetai_5.EditMode = True
                '取消ボタン押下動作
                Call cmdCancel_Click(cmdCancel, New System.EventArgs())
            End If

            If blnCancel = True Then
                ' After a confirmed cancel, the shared record arrays are shrunk to a single
                ' element. This includes the nested PRIVATES and AGE arrays of history element 0,
                ' so the next opening starts without stale data.
                ReDim kj_se_history_rec(0)
                ReDim kj_se_history_rec(0).PRIVATES(0)
                ReDim kj_se_history_rec(0).AGE(0)
                ReDim kj_se_private_rec(0)
                ReDim kj_se_private_ini_rec(0)
                ReDim kj_se_Age(0)
                ReDim kj_se_Age_ini(0)
                ReDim kj_se_details_All_rec(0)

            Else
                ' Without a confirmed cancel, the close is refused and the form stays open.
                eventArgs.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each of ssSetai_2 to ssSetai_4 gets the same two passes: row totals for the first two rows,
    ''' then column totals into the last row. ssSetai_5 instead gets per-row deduction figures.
    ''' </summary>
    Private Sub cmdCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCal.Click
        Dim varKei As Object
        Dim dblGou As Decimal
        Dim intRow As Integer
        Dim intCol As Integer
        Dim intMaxLen As Integer
        Dim blnNum_Flg As Boolean

        '横計計算---------------------------------
        With ssSetai_2
            ' Row totals: 0-based columns 0 to 3 of rows 0 and 1 are summed into column 4. In this
            ' grid commas are stripped before the numeric test.
            For intRow = 1 To 2
                dblGou = 0
                ' blnNum_Flg records whether any cell held a number. If none did, the total cell
                ' is left blank rather than showing "0".
                blnNum_Flg = False
                For intCol = 1 To 4
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    varKei = kj_GetNoKanma(CStr(varKei), 0)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intCol
                If blnNum_Flg = True Then
                    ' A zero total, or one whose CStr text is longer than 12 characters (a minus
                    ' sign or decimal point counts), is written as "0". For example, 1234567890123
                    ' has 13 characters and shows "0".
                    If dblGou = 0 Or Len(CStr(dblGou)) > 12 Then
                        .ActiveSheet.SetText(intRow - 1, 4, "0")
                    Else
                        .ActiveSheet.SetText(intRow - 1, 4, kj_SetFormat(CStr(dblGou)))
                    End If
                Else
                    .ActiveSheet.SetText(intRow - 1, 4, "")
                End If
            Next intRow

            '縦計計算---------------------------------
            For intCol = 1 To .ActiveSheet.ColumnCount
                ' Column totals sum every row except the last and write into the last row. Because
                ' column 4 was filled by the row pass just before, its column total includes those
                ' row totals.
                dblGou = 0
                blnNum_Flg = False
                For intRow = 1 To .ActiveSheet.RowCount - 1
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intRow
                ' Each 1-based column has its own length limit. Columns beyond 10 match no Case
                ' and keep the limit left from the previous column.
                Select Case intCol
                    Case 1, 2
                        intMaxLen = 11
                    Case 3, 4, 9
                        intMaxLen = 9
                    Case 5, 7, 8, 10
                        intMaxLen = 12
                    Case 6
                        intMaxLen = 8
                End Select
                If blnNum_Flg = True Then
                    ' For example, column 6 summing to 123456789 has 9 characters, which exceeds
                    ' the limit of 8, so it shows "0".
                    If dblGou = 0 Or Len(CStr(dblGou)) > intMaxLen Then
                        .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, "0")
                    Else
                        .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, kj_SetFormat(CStr(dblGou)))
                    End If
                Else
                    .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, "")
                End If
            Next intCol
        End With

        '横計計算---------------------------------
        With ssSetai_3
            ' ssSetai_3 repeats the ssSetai_2 scheme, but tests each cell's raw text for being
            ' numeric without first removing commas.
            For intRow = 1 To 2
                dblGou = 0
                blnNum_Flg = False
                For intCol = 1 To 4
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intCol
                If blnNum_Flg = True Then
                    If dblGou = 0 Or Len(CStr(dblGou)) > 12 Then
                        .ActiveSheet.SetText(intRow - 1, 4, "0")
                    Else
                        .ActiveSheet.SetText(intRow - 1, 4, kj_SetFormat(CStr(dblGou)))
                    End If
                Else
                    .ActiveSheet.SetText(intRow - 1, 4, "")
                End If
            Next intRow

            '縦計計算---------------------------------
            For intCol = 1 To .ActiveSheet.ColumnCount
                dblGou = 0
                blnNum_Flg = False
                For intRow = 1 To .ActiveSheet.RowCount - 1
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intRow
                Select Case intCol
                    Case 1, 2
                        intMaxLen = 11
                    Case 3, 4, 9
                        intMaxLen = 9
                    Case 5, 7, 8, 10
                        intMaxLen = 12
                    Case 6
                        intMaxLen = 8
                End Select
                If blnNum_Flg = True Then
                    If dblGou = 0 Or Len(CStr(dblGou)) > intMaxLen Then
                        .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, "0")
                    Else
                        .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, kj_SetFormat(CStr(dblGou)))
                    End If
                Else
                    .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, "")
                End If
            Next intCol
        End With

        '横計計算---------------------------------
        With ssSetai_4
            ' ssSetai_4 uses the same row and column passes and limits as ssSetai_3.
            For intRow = 1 To 2
                dblGou = 0
                blnNum_Flg = False
                For intCol = 1 To 4
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intCol
                If blnNum_Flg = True Then
                    If dblGou = 0 Or Len(CStr(dblGou)) > 12 Then
                        .ActiveSheet.SetText(intRow - 1, 4, "0")
                    Else
                        .ActiveSheet.SetText(intRow - 1, 4, kj_SetFormat(CStr(dblGou)))
                    End If
                Else
                    .ActiveSheet.SetText(intRow - 1, 4, "")
                End If
            Next intRow

            '縦計計算---------------------------------
            For intCol = 1 To .ActiveSheet.ColumnCount
                dblGou = 0
                blnNum_Flg = False
                For intRow = 1 To .ActiveSheet.RowCount - 1
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intRow
                Select Case intCol
                    Case 1, 2
                        intMaxLen = 11
                    Case 3, 4, 9
                        intMaxLen = 9
                    Case 5, 7, 8, 10
                        intMaxLen = 12
                    Case 6
                        intMaxLen = 8
                End Select
                If blnNum_Flg = True Then
                    If dblGou = 0 Or Len(CStr(dblGou)) > intMaxLen Then
                        .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, "0")
                    Else
                        .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, kj_SetFormat(CStr(dblGou)))
                    End If
                Else
                    .ActiveSheet.SetText(.ActiveSheet.RowCount - 1, intCol - 1, "")
                End If
            Next intCol
        End With

        ' ssSetai_5 is handled last, and GetGoukei is called only after its per-row figures are
        ' written.
        With ssSetai_5
            '横計計算---------------------------------
            For intRow = 1 To .ActiveSheet.RowCount - 1
                dblGou = 0
                blnNum_Flg = False
                For intCol = 12 To 14
                    varKei = .ActiveSheet.GetText(intRow - 1, intCol - 1)
                    If Trim(CStr(varKei)) = "" Or Not IsNumeric(varKei) Then
                        varKei = "0"
                    Else
                        blnNum_Flg = True
                    End If
                    dblGou = dblGou + CDec(kj_GetNoKanma(CStr(varKei), 0))
                Next intCol

                If blnNum_Flg = True Then
                    ' For a positive sum, column 14 shows the formatted kj_strIniValKisoKoujyo and
                    ' column 15 shows the sum minus that value. For example, a sum of 1200000 with
                    ' 500000 gives 700000.
                    If dblGou > 0 Then
                        .ActiveSheet.SetText(intRow - 1, 14, kj_SetFormat(kj_strIniValKisoKoujyo))
                        '計算(基礎控除減算)
                        dblGou = dblGou - CDec(kj_strIniValKisoKoujyo)
                        '基礎控除減算の結果-------------------------------
                        If dblGou > 0 Then
                            ' A remainder of 11 or more characters leaves column 15 blank.
                            If Len(CStr(dblGou)) < 11 Then
                                .ActiveSheet.SetText(intRow - 1, 15, kj_SetFormat(CStr(dblGou)))
                            Else
                                .ActiveSheet.SetText(intRow - 1, 15, "")
                            End If

                        Else
                            ' A sum that does not exceed kj_strIniValKisoKoujyo shows "0" in
                            ' column 15.
                            .ActiveSheet.SetText(intRow - 1, 15, "0")
                        End If
                    Else
                        ' A zero or negative sum, or a row with no numeric cell, blanks both
                        ' result columns.
                        .ActiveSheet.SetText(intRow - 1, 14, "")
                        .ActiveSheet.SetText(intRow - 1, 15, "")
                    End If
                Else
                    .ActiveSheet.SetText(intRow - 1, 14, "")
                    .ActiveSheet.SetText(intRow - 1, 15, "")
                End If
            Next intRow

            '合計計算
            Call GetGoukei()
        End With

    End Sub

    ''' <summary>
    ''' Whenever focus leaves cmdErrALL, the shared lngChkForcus is reset to 0, so any code that
    ''' reads it later sees 0.
    ''' </summary>
    Private Sub cmdErrALL_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdErrALL.Leave
        lngChkForcus = 0
    End Sub
End Class
