' Prepares a data-entry form with five spread grids, prints their contents through a generated
' list file, and moves the cursor between grids in a fixed order. On load, InitDisp clears the
' grids, adds sum formulas, fetches data through kj_KJLH_TenpusyoGet1 and DispData, and unlocks
' the entry cells. Its result is stored in blnIniOK, which the first Activated event reads to
' close the form if setup failed. blnPrint stays set for a whole print run so FormClosing refuses
' to close the form. blnForcus records which button focus left so the Enter and Advance handlers
' can choose where the cursor lands.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmAppendKmIdSe
    Inherits System.Windows.Forms.Form

    '****************************************************************************************
    '   機能            :フォームの初期処理を行う
    '
    '   パラメータ      :なし
    '
    '   それ以外の説明  :なし
    '
    '   履歴            :
    '
    '   備考            :
    '
    '****************************************************************************************
    Private Sub frmAppendKmIdSe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '画面初期表示
        If Not InitDisp() Then
            ' Load does not close the form itself on failure; the flag is left for the first
            ' Activated event to act on.
            blnIniOK = False
        Else
            blnIniOK = True
        End If
        '-------------------------------------------------------
        'キー操作個別設定呼出
        '-------------------------------------------------------
        Dim objChildFrm As Form
        objChildFrm = Me
        ' Key and cell-type settings are applied whether or not InitDisp succeeded.
        SetSpreadCellType(objChildFrm)
    End Sub

    Private Sub frmAppendKmIdSe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Not blnIniOK Then
            Call Close()
        End If

        ' Removing the handler limits the blnIniOK check to the first activation, so later
        ' activations never close the form.
        RemoveHandler Me.Activated, AddressOf frmAppendKmIdSe_Activated
    End Sub

    Private Sub frmAppendKmIdSe_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If blnPrint = True Then
            ' A close request that arrives while a print run is under way is refused.
            eventArgs.Cancel = True
        Else
        End If

        If eventArgs.Cancel <> True Then
            ' The form is disposed only when the close actually goes ahead, so a closed instance
            ' cannot be shown again.
            Me.Dispose()
        End If
    End Sub

    '****************************************************************************************
    '   機能            :印刷処理
    '
    '   パラメータ      :なし
    '
    '   それ以外の説明  :なし
    '
    '   履歴            :
    '
    '   備考            :
    '
    '****************************************************************************************
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim wkvalTodoufuken As String
        Dim wkLine As Object
        Dim lngFileNo As Short
        Dim wkData As String
        Dim lngColCnt As Integer
        Dim lngRowCnt As Integer
        Dim lngRowTtlCnt As Integer
        Dim lngColTtlCnt As Integer

        'エラー時の処理
        On Error GoTo cmdPrint_Click_Err

        wkvalTodoufuken = ""
        wkData = ""

        '砂時計
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '印刷中は、フォームを閉じるボタンを押せないようにする
        blnPrint = True

        'ボタン、チェックボックス操作不能に
        BtnCtrl()

        'データチェック
        If Not ChkAttachedData() Then

            '印刷中フラグ解除
            blnPrint = False

            'ボタン、チェックボックス操作可能に
            BtnCtrl()

            '砂時計解除
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' This early return skips cmdPrint_Click_Exit, so it repeats that label's restore
            ' steps itself.
            Exit Sub

        End If

        Dim wkFileName As String = ""
        Dim wkDir As String = ""
        wkDir = kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf
        ' Dir returns an empty string when no file matches, so an earlier list file is deleted
        ' only if it exists.
        wkFileName = Dir(wkDir, vbNormal)

        If wkFileName = "" Then
        Else
            'ファイルがある場合、削除
            Kill(wkDir)
        End If

        'リストファイルオープン
        If gl_ComParts.FileOpenVB6(kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf, lngFileNo, GL_B_FileOpen_MODE_OUTPUT) = False Then

            'メッセージセット
            kj_strMsgCd = "B0080"
            kj_strMsgX = "添付書（国民健康保険実態調査）リストOPEN"
            kj_strMsgY = "gl_FileOpen"
            kj_strMsgZ = "FILE = " & kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf

            'エラーメッセージ表示
            kj_DispMsgBox()
            ' The file was never opened, so the jump skips closing it and only restores the flag,
            ' buttons and cursor.
            GoTo cmdPrint_Click_Exit
        End If

        wkData = ""
        '見出し作成

        lngColTtlCnt = ssList_1.ActiveSheet.ColumnCount
        ' The header row (row 0) of ssList_1 and then ssList_2 is appended first. Each cell text
        ' goes through kj_GetNoKanma with 8, and Right then keeps at most its last 8 characters,
        ' so a 10-character result contributes only its final 8.
        For lngColCnt = 1 To lngColTtlCnt
            wkLine = ssList_1.ActiveSheet.GetText(0, lngColCnt - 1)

            wkData = wkData & Microsoft.VisualBasic.Right(kj_GetNoKanma(CType(wkLine, String), 8), 8)

        Next lngColCnt

        lngColTtlCnt = ssList_2.ActiveSheet.ColumnCount
        For lngColCnt = 1 To lngColTtlCnt
            wkLine = ssList_2.ActiveSheet.GetText(0, lngColCnt - 1)

            wkData = wkData & Microsoft.VisualBasic.Right(kj_GetNoKanma(CType(wkLine, String), 8), 8)

        Next lngColCnt

        ' The loop reads rows 0 to RowCount-2, which leaves out the last row holding the SUM
        ' formula. For example, with RowCount 6 it reads rows 0 to 4 and skips row 5. Every column
        ' of each row is read.
        lngRowTtlCnt = ssList_3.ActiveSheet.RowCount - 1
        For lngRowCnt = 1 To lngRowTtlCnt

            lngColTtlCnt = ssList_3.ActiveSheet.ColumnCount
            For lngColCnt = 1 To lngColTtlCnt

                wkLine = ssList_3.ActiveSheet.GetText(lngRowCnt - 1, lngColCnt - 1)

                wkData = wkData & Microsoft.VisualBasic.Right(kj_GetNoKanma(CType(wkLine, String), 8), 8)

            Next lngColCnt

        Next lngRowCnt

        ' ssList_4 is read the same way as ssList_3, excluding its formula row.
        lngRowTtlCnt = ssList_4.ActiveSheet.RowCount - 1
        For lngRowCnt = 1 To lngRowTtlCnt

            lngColTtlCnt = ssList_4.ActiveSheet.ColumnCount
            For lngColCnt = 1 To lngColTtlCnt

                wkLine = ssList_4.ActiveSheet.GetText(lngRowCnt - 1, lngColCnt - 1)

                wkData = wkData & Microsoft.VisualBasic.Right(kj_GetNoKanma(CType(wkLine, String), 8), 8)

            Next lngColCnt

        Next lngRowCnt

        wkvalTodoufuken = kj_strIniValTodoufukenNo & " " & kj_strIniValTodoufukenName

        ' The prefecture number and name, joined by a space, are passed to FillStringVB6 with 10
        ' and "2" and then become the last field of the record.
        gl_Com.FillStringVB6(wkvalTodoufuken, " ", 10, "2")

        wkData = wkData & wkvalTodoufuken
        ' Everything is written as a single line, so each print run produces a list file holding
        ' exactly one record.
        PrintLine(lngFileNo, wkData)

        'ファイルクローズ
        If gl_ComParts.FileCloseVB6(lngFileNo) Then
        Else
            GoTo cmdPrint_Click_Exit
        End If
        ' Resetting the number to zero marks the file as closed, so the error handler will not
        ' close it a second time.
        lngFileNo = 0

        '出力されたリストファイルの存在チェック
        If Not kj_ChkLstFile("添付書（国民健康保険実態調査）リスト", kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf) Then
            GoTo cmdPrint_Click_Exit
        End If

        'レポート印刷
        If kj_PrintReport(4, Me.Handle.ToInt32) Then
            GoTo cmdPrint_Click_Exit
        End If

' Normal completion and the failure jumps after the file was opened all land here to undo the
' print-mode settings.
cmdPrint_Click_Exit:

        '印刷中フラグ解除
        blnPrint = False

        'ボタン、チェックボックス操作可能に
        BtnCtrl()

        '砂時計解除
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

cmdPrint_Click_Err:

        Call gl_Com.VbErrorVB6(kj_strIniPgName, _
                             kj_strIniLogDir & "\" & kj_strIniSysLog, _
                             "frmAppendKmIdSe.cmdPrint_Click", "添付書（国民健康保険実態調査）リスト", _
                             "cmdPrint_Click", Err.Number, Err.Description)
        ' A nonzero file number means the list file is still open at the time of the error.
        If lngFileNo <> 0 Then FileClose(lngFileNo)

        '印刷中フラグ解除
        blnPrint = False

        'ボタン、チェックボックス操作可能に
        BtnCtrl()

        '砂時計解除
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdPrint_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Leave
        ' Leaving the print button sets the flag, so re-entering ssList_1 lands on its last cell
        ' and re-entering ssList_4 lands on row 4, column 1.
        blnForcus = True
    End Sub

    '****************************************************************************************
    '   機能            :印刷クリック
    '
    '   パラメータ      :なし
    '
    '   それ以外の説明  :なし
    '
    '   履歴            :
    '
    '   備考            :
    '
    '****************************************************************************************
    Private Sub picPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPrint.Click
        ' A click on the picture runs the same print handler as the button.
        cmdPrint_Click(cmdPrint, New System.EventArgs())
    End Sub

    '****************************************************************************************
    '   機能            :「終了」ボタンクリック時の処理を行う
    '
    '   パラメータ      :なし
    '
    '   それ以外の説明  :なし
    '
    '   履歴            :
    '
    '   備考            :
    '
    '****************************************************************************************
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Call Close()
    End Sub

    Private Sub cmdCancel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Leave
        ' Leaving the cancel button clears the flag, so entering ssList_1 starts at its first
        ' cell.
        blnForcus = False
    End Sub

    Private Sub ssList_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssList_0.Enter, ssList_1.Enter, ssList_2.Enter, ssList_3.Enter, ssList_4.Enter

        With CType(eventSender, FarPoint.Win.Spread.FpSpread)

            ' The eighth character of the control name is the grid digit (for example "3" in
            ' ssList_3). Only grids 1 and 4 place the cursor on entry.
            Select Case CShort(.Name.Substring(7, 1))

                Case 1
                    '右側から
                    If blnForcus Then
                        ssList_1.ActiveSheet.SetActiveCell(ssList_1.ActiveSheet.RowCount - 1, ssList_1.ActiveSheet.ColumnCount - 1)
                        ' The flag is used once here and then cleared.
                        blnForcus = False
                    Else
                        '最初
                        ssList_1.ActiveSheet.SetActiveCell(0, 0)
                    End If

                Case 4
                    '右側から
                    If blnForcus Then
                        ssList_4.ActiveSheet.SetActiveCell(4, 1)
                    End If

            End Select

        End With

    End Sub

    Private Sub ssList_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles ssList_0.Advance, ssList_1.Advance, ssList_2.Advance, ssList_3.Advance, ssList_4.Advance


        ' The grid digit is read from the sender's name in the same way as in ssList_Enter. Grid 0
        ' takes no part in this navigation.
        Dim lngNumIdx As Short = CShort(CType(sender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))

        If lngNumIdx = 0 Then

        Else

            Select Case lngNumIdx

                Case 1

                    '右端まで来た場合 B3
                    If ssList_1.ActiveSheet.ActiveColumnIndex = ssList_1.ActiveSheet.ColumnCount - 1 And ssList_1.ActiveSheet.ActiveRowIndex = ssList_1.ActiveSheet.RowCount - 1 And e.AdvanceNext Then
                        ssList_3.ActiveSheet.SetActiveCell(0, 1)
                        ssList_3.Focus()
                        Exit Sub
                    ElseIf ssList_1.ActiveSheet.ActiveColumnIndex = 0 And ssList_1.ActiveSheet.ActiveRowIndex = 0 And Not e.AdvanceNext Then
                        ' Moving backward from ssList_1's first cell leaves the grids for the
                        ' cancel button.
                        cmdCancel.Focus()
                    End If

                Case 2

                    '右端まで来た場合 A3
                    If ssList_2.ActiveSheet.ActiveColumnIndex = 4 And ssList_2.ActiveSheet.ActiveRowIndex = ssList_2.ActiveSheet.RowCount - 1 And e.AdvanceNext Then
                        ssList_3.ActiveSheet.SetActiveCell(0, 0)
                        ssList_3.Focus()
                        Exit Sub
                    ElseIf ssList_2.ActiveSheet.ActiveColumnIndex = 0 And ssList_2.ActiveSheet.ActiveRowIndex = 0 And Not e.AdvanceNext Then
                        ' The flag is set before focusing ssList_1 so that its Enter handler keeps
                        ' the cursor on the last cell rather than resetting it to (0,0).
                        blnForcus = True
                        ssList_1.ActiveSheet.SetActiveCell(ssList_1.ActiveSheet.RowCount - 1, ssList_1.ActiveSheet.ColumnCount - 1)
                        ssList_1.Focus()
                        Exit Sub
                    End If

                Case 3

                    '右端まで来た場合 B3
                    If ssList_3.ActiveSheet.ActiveColumnIndex = 1 And ssList_3.ActiveSheet.ActiveRowIndex = ssList_3.ActiveSheet.RowCount - 2 And e.AdvanceNext Then
                        ssList_4.ActiveSheet.SetActiveCell(0, 1)
                        ssList_4.Focus()
                        Exit Sub
                    ElseIf ssList_3.ActiveSheet.ActiveColumnIndex = 1 And ssList_3.ActiveSheet.ActiveRowIndex = 0 And Not e.AdvanceNext Then
                        ' Moving backward from the top of column 1 returns to ssList_1's
                        ' bottom-right cell.
                        ssList_1.ActiveSheet.SetActiveCell(ssList_1.ActiveSheet.RowCount - 1, ssList_1.ActiveSheet.ColumnCount - 1)
                        ssList_1.Focus()
                        Exit Sub
                    End If

                Case 4

                    '右端まで来た場合 B3
                    If ssList_4.ActiveSheet.ActiveColumnIndex = 1 And ssList_4.ActiveSheet.ActiveRowIndex = ssList_4.ActiveSheet.RowCount - 2 And e.AdvanceNext Then
                        ' Moving forward from ssList_4's last input row in column 1 leaves the
                        ' grids for the print button.
                        cmdPrint.Focus()
                    ElseIf ssList_4.ActiveSheet.ActiveColumnIndex = 1 And ssList_4.ActiveSheet.ActiveRowIndex = 0 And Not e.AdvanceNext Then
                        ' Moving backward from ssList_4's top input cell returns to ssList_3 at
                        ' its last input row and second-to-last column.
                        ssList_3.ActiveSheet.SetActiveCell(ssList_3.ActiveSheet.RowCount - 2, ssList_3.ActiveSheet.ColumnCount - 2)
                        ssList_3.Focus()
                        Exit Sub
                    End If

            End Select

        End If

    End Sub

    '****************************************************************************************
    '   機能            :画面初期表示
    '
    '   パラメータ      :なし
    '
    '   それ以外の説明  :なし
    '
    '   履歴            :
    '
    '   備考            :
    '
    '****************************************************************************************
    Private Function InitDisp() As Boolean

        'エラー時の処理
        On Error GoTo InitDisp_Err

        ' The result starts as False, so any jump to InitDisp_Err returns failure to the Load
        ' handler.
        InitDisp = False

        '砂時計
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '画面の初期化
        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"
        lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName)

        'シートクリア
        ssList_0.ActiveSheet.ClearRange(0, 0, ssList_0.ActiveSheet.RowCount, ssList_0.ActiveSheet.ColumnCount, True)
        ssList_1.ActiveSheet.ClearRange(0, 0, ssList_1.ActiveSheet.RowCount, ssList_1.ActiveSheet.ColumnCount, True)
        ssList_2.ActiveSheet.ClearRange(0, 0, ssList_2.ActiveSheet.RowCount, ssList_2.ActiveSheet.ColumnCount, True)
        ssList_3.ActiveSheet.ClearRange(0, 0, ssList_3.ActiveSheet.RowCount, ssList_3.ActiveSheet.ColumnCount, True)
        ssList_4.ActiveSheet.ClearRange(0, 0, ssList_4.ActiveSheet.RowCount, ssList_4.ActiveSheet.ColumnCount, True)

        'SUM数式格納
        ssList_3.ActiveSheet.Cells(ssList_3.ActiveSheet.RowCount - 1, 1).Formula = "IF(OR(B1<>"""",B2<>"""",B3<>"""",B4<>"""",B5<>""""),SUM(B1:B5),"""")"
        ssList_4.ActiveSheet.Cells(ssList_4.ActiveSheet.RowCount - 1, 1).Formula = "IF(OR(B1<>"""",B2<>"""",B3<>"""",B4<>"""",B5<>""""),SUM(B1:B5),"""")"

        With ssList_1
            Dim strLable As Object
            strLable = .ActiveSheet.RowHeader.Rows(0).Label
            ' The era and fiscal year are placed in front of whatever label the row header already
            ' has, so this step assumes it runs only once per form.
            .ActiveSheet.RowHeader.Rows(0).Label = kj_strIniValNengoKanji & kj_strIniValNendoW & strLable
            ' Column 0 and row 0 of ssList_1 are switched to size 9 of the grid's font.
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).Font = FontChangeSize(.Font, 9!)
            .ActiveSheet.Cells(0, 0, 0, .ActiveSheet.ColumnCount - 1).Font = FontChangeSize(.Font, 9!)
        End With

        With ssList_3
            Dim strLable As Object
            strLable = .ActiveSheet.ColumnHeader.Columns(1).Label
            .ActiveSheet.ColumnHeader.Columns(1).Label = kj_strIniValNengoKanji & kj_strIniValNendoW & strLable
        End With

        With ssList_4
            Dim strLable As Object
            strLable = .ActiveSheet.ColumnHeader.Columns(1).Label
            .ActiveSheet.ColumnHeader.Columns(1).Label = kj_strIniValNengoKanji & kj_strIniValNendoW & strLable
        End With

        '--------------------------------------------------
        Dim strGetDataNm As String : strGetDataNm = "都道府県添付書用ﾃﾞｰﾀ取得"
        Dim strFncNm As String : strFncNm = "kj_KJLH_TenpusyoGet1"
        '都道府県添付書用ﾃﾞｰﾀ取得
        If Not kj_KJLH_TenpusyoGet1(kj_lngDllRtn) Then
            ' Message fields are filled only when the call returned a nonzero code. Otherwise the
            ' error label shows any message already in kj_strMsgCd.
            If kj_lngDllRtn <> 0 Then
                kj_strMsgCd = "B0010"
                kj_strMsgX = strGetDataNm
                kj_strMsgY = strFncNm
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
            End If
            ' This jump happens without a runtime error, so Err.Number is 0 and InitDisp_Err takes
            ' the message branch instead of the logging branch.
            GoTo InitDisp_Err
        End If
        '--------------------------------------------------

        'データ表示
        If Not DispData() Then
            GoTo InitDisp_Err
        End If

        '入力モード変更
        ssList_1.ActiveSheet.DefaultStyle.Locked = False
        ' In ssList_3, columns from 1 onward are unlocked down to the row above the formula row,
        ' which keeps the total cell locked.
        ssList_3.ActiveSheet.Cells(0, 1, ssList_3.ActiveSheet.RowCount - 2, ssList_3.ActiveSheet.ColumnCount - 1).Locked = False
        ssList_4.ActiveSheet.Cells(0, 1, ssList_3.ActiveSheet.RowCount - 2, ssList_3.ActiveSheet.ColumnCount - 1).Locked = False

        ' The shared message fields are cleared so no leftover message remains after a successful
        ' setup.
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        '砂時計解除
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        InitDisp = True

        Exit Function

InitDisp_Err:

        ' A nonzero Err.Number means a runtime error, which is logged. Zero means a deliberate
        ' jump, which only shows a message if one was prepared.
        If Err.Number <> 0 Then

            Call gl_Com.VbErrorVB6(kj_strIniPgName, _
                                kj_strIniLogDir & "\" & kj_strIniSysLog, _
                                "frmAppendKmIdSe.InitDisp", "初期表示_添付書作成画面", _
                                "初期表示時失敗", Err.Number, Err.Description)

        Else

            If kj_strMsgCd <> "" Then
                'メッセージ表示
                kj_DispMsgBox()
            End If

        End If

        '砂時計解除
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function

End Class
