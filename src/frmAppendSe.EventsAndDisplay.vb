' Shows a print form whose three spreadsheet controls are filled from shared settings and one
' record's count, then writes a single fixed-layout line to a list file and passes it to
' kj_ChkLstFile and kj_PrintReport. Load runs InitDisp, which sets captions by the survey code,
' clears the sheets, calls DispData to fill cells and then protects the sheets. InitDisp's result
' is kept in blnIniOK, which Activated reads once to either close the form or place the cursor.
' cmdPrint_Click builds the line from ssList_2 and shared values. It sets blnPrint around that
' work, and BtnCtrl reads the flag to disable the buttons while FormClosing reads it to refuse
' closing.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmAppendSe
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナー で生成されたコード "
    Public WithEvents lblItem As System.Windows.Forms.Label
#End Region

    '================================================
    '   定数＆変数宣言
    '================================================
    '初期処理正常終了フラグ

    '添付書名

    '================================================
    '   フォーム系
    '================================================
    Private Sub frmAppendSe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '初期処理
        If InitDisp() = False Then
            ' The result is only stored here; Activated, which runs after Load, reads it and
            ' closes the form.
            blnIniOK = False
        Else
            blnIniOK = True
        End If

        ' Runs whether or not InitDisp succeeded.
        SetSpreadCellType(Me)

    End Sub
    ''' <summary>
    ''' Runs on the first activation only, because the handler removes itself at the end, so later
    ''' activations neither close the form nor move the active cell.
    ''' </summary>
    Private Sub frmAppendSe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        '初期処理呼び出し
        If Not blnIniOK Then
            Me.Close()
        Else
            'アクティブセル設定
            Me.ssList_2.ActiveSheet.SetActiveCell(0, 1)
        End If
        RemoveHandler Activated, AddressOf frmAppendSe_Activated
    End Sub
    Private Sub frmAppendSe_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '▼印刷中は画面を閉じることができない
        If blnPrint Then
            ' Closing stays blocked while cmdPrint_Click has blnPrint set; that routine clears the
            ' flag on both its normal and its error exit.
            eventArgs.Cancel = True
            Exit Sub
        End If

        If eventArgs.Cancel = False Then
            Me.Dispose()
        End If

    End Sub

    '================================================
    '   ボタン系
    '================================================
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        ' fnum stays 0 until FileOpenVB6 sets it and is reset to 0 after a successful close, so
        ' the error handler closes the file only while it is still open.
        Dim fnum As Short 'FileOpen
        Dim r As Integer
        Dim str As Object
        Dim strRec As String
        Dim strOutFileName As String
        Dim strTenpu As String
        On Error GoTo ErrCmdPrint

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Set before any file work so BtnCtrl disables every button and FormClosing refuses to
        ' close; each exit path below clears it again.
        blnPrint = True
        BtnCtrl()

        strOutFileName = ""
        ' Survey codes "2" and "3" choose different configured file names; any other code leaves
        ' the name empty.
        Select Case kj_strCyousa_Cd
            Case "2"
                strOutFileName = kj_strIniLstTenpuSeHf
            Case "3"
                strOutFileName = kj_strIniLstTenpuKiHf
        End Select

        'チェックリストファイルOPEN
        If gl_ComParts.FileOpenVB6(kj_strIniOutDatDir & "\" & strOutFileName, fnum, GL_B_FileOpen_MODE_OUTPUT) = False Then
            ' On open failure the message fields are filled and shown, then the common exit
            ' restores the buttons and cursor.
            kj_strMsgCd = "B0080"
            kj_strMsgX = "添付書（" & strTitle & "調査用）リストOPEN"
            kj_strMsgY = "FileOpenVB6"
            kj_strMsgZ = "FILE = " & kj_strIniOutDatDir & "\" & strOutFileName
            kj_DispMsgBox()
            GoTo PrtRtn
        End If

        '印刷レポート出力
        'ヘッダー
        str = Me.ssList_2.ActiveSheet.GetText(0, 0)
        ' The record starts with the trimmed text of row 0, column 0.
        strRec = Trim(CType(str, String))
        ' r runs from 2 to ColumnCount and reads column r-1, so columns 1 through ColumnCount-1
        ' are covered; each value passes through kj_GetNoKanma with width 8 and keeps its
        ' rightmost 8 characters, e.g. with 3 columns, 16 characters are added.
        For r = 2 To Me.ssList_2.ActiveSheet.ColumnCount
            str = Me.ssList_2.ActiveSheet.GetText(0, r - 1)
            strRec = strRec & Strings.Right(kj_GetNoKanma(CType(str, String), 8), 8)
        Next
        ' Prefecture number and name, insurer number and the first 15 characters of the insurer
        ' name follow, each passed to FillStringVB6 with lengths 10, 3 and 30 and option "2".
        strTenpu = kj_strIniValTodoufukenNo & " " & kj_strIniValTodoufukenName
        Call gl_Com.FillStringVB6(strTenpu, " ", 10, "2")
        strRec = strRec & strTenpu
        strTenpu = kj_strIniValHokensyaNo
        Call gl_Com.FillStringVB6(strTenpu, " ", 3, "2")
        strRec = strRec & strTenpu
        strTenpu = Strings.Left(kj_strIniValHokensyaName, 15)
        Call gl_Com.FillStringVB6(strTenpu, " ", 30, "2")
        strRec = strRec & strTenpu
        ' Only this one line is written to the list file.
        PrintLine(fnum, strRec)

        'チェックリストファイルCLOSE
        If gl_ComParts.FileCloseVB6(fnum) = False Then
            GoTo PrtRtn
        End If
        fnum = 0

        '▼チェックリストの内容を印刷する
        If kj_ChkLstFile("添付書（" & strTitle & "調査用）リスト", kj_strIniOutDatDir & "\" & strOutFileName) = True Then
            Select Case kj_strCyousa_Cd
                Case "2"
                    If kj_PrintReport(5, CInt(Me.Handle.ToInt32)) = False Then GoTo PrtRtn 'Add 2006/09/04
                Case "3"
                    If kj_PrintReport(6, CInt(Me.Handle.ToInt32)) = False Then GoTo PrtRtn 'Add 2006/09/04
            End Select
        End If
        '▲
PrtRtn:
        ' Common exit for success and handled failures: clears the print flag, re-enables the
        ' buttons and restores the cursor.
        blnPrint = False
        BtnCtrl()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

ErrCmdPrint:
        ' Runtime errors are logged, the file is closed if fnum is still set, and the same state
        ' reset as at PrtRtn follows.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmAppendSe.cmdPrint_Click", "添付書（" & strTitle & "調査用）リスト", "cmdPrint_Click", Err.Number, Err.Description)
        If fnum <> 0 Then FileClose(fnum)
        blnPrint = False
        BtnCtrl()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' blnForcus is set when focus leaves cmdPrint and cleared when it leaves cmdCancel;
    ''' ssList_Enter reads it.
    ''' </summary>
    Private Sub cmdPrint_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Leave
        '▼フォーカス
        blnForcus = True
    End Sub
    Private Sub picPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picPrint.Click
        ' The picture box shares the print action by calling the button handler directly.
        cmdPrint_Click(cmdPrint, New System.EventArgs())
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdCancel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Leave
        '▼フォーカス
        blnForcus = False
    End Sub

    '================================================
    '   スプレッド系
    '================================================
    Private Sub ssList_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssList_2.Enter, ssList_1.Enter, ssList_0.Enter
        Dim xIndex As Short 'スプレッドのインデックス対応
        ' The index is the eighth character of the control's name, e.g. "ssList_2" gives 2; only
        ' index 2 is handled.
        xIndex = CType(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1), Short)

        Select Case xIndex
            Case 2
                ' Either way the cursor returns to row 0, column 1, the one unlocked cell.
                If blnForcus = False Then '▼フォーカス制御
                    Me.ssList_2.ActiveSheet.SetActiveCell(0, 1)
                Else
                    Me.ssList_2.ActiveSheet.SetActiveCell(0, 1)
                End If
        End Select

    End Sub
    Private Sub ssList_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles ssList_2.Advance, ssList_1.Advance, ssList_0.Advance
        Dim xIndex As Short 'スプレッドのインデックス対応
        xIndex = CType(CType(sender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1), Short)

        Select Case xIndex
            Case 2
                With Me.ssList_2.ActiveSheet
                    'スプレッドコードのエリア
                    If .ActiveColumnIndex = 1 And .ActiveRowIndex = 0 Then
                        If e.AdvanceNext = True Then
                            Me.ssList_2.ActiveSheet.SetActiveCell(0, 0)
                            cmdPrint.Focus()
                        End If
                        If e.AdvanceNext = False Then
                            Me.ssList_2.ActiveSheet.SetActiveCell(0, 0)
                            cmdCancel.Focus()
                        End If
                    End If
                End With
        End Select
    End Sub

    '================================================
    '   自己定義関数
    '================================================
    '初期処理
    '戽り値:True=初期処理正常終了,False=初期処理異常終了
    Private Function InitDisp() As Boolean
        On Error GoTo ErrInit

        InitDisp = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '▼タイトルバー名セット
        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

        '被保険者数
        Me.lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName)

        '世帯か組合員か
        Me.lblListName.Text = kj_strTargetListName
        ' Codes "2" and "3" set the caption and strTitle, which the column headers and print
        ' messages use; any other code leaves strTitle unchanged.
        Select Case kj_strCyousa_Cd
            Case "2"
                Me.lblTenpu.Text = "国民健康保険実態調査添付書（世帯調査用）"
                strTitle = "世帯"
            Case "3"
                Me.lblTenpu.Text = "国民健康保険実態調査添付書（組合員調査用）"
                strTitle = "組合員"
        End Select

        'スプレッドのクリア
        With Me.ssList_0.ActiveSheet
            ' Clears data only, so no values from an earlier display remain before DispData fills
            ' the sheets.
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
        End With
        With Me.ssList_1.ActiveSheet
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
        End With
        With Me.ssList_2.ActiveSheet
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
        End With

        'ヘッダー
        With Me.ssList_2
            '２行化
            .ActiveSheet.ColumnHeader.Columns.Item(1).Label = kj_strIniValNengoKanji & kj_strIniValNendoW & "年9月30日" & ControlChars.NewLine & "現在" & strTitle & "数"
            .ActiveSheet.ColumnHeader.Columns(0, .ActiveSheet.ColumnCount - 1).Font = VB6.FontChangeSize(.Font, 9)
            .ActiveSheet.RowHeader.Rows(0, .ActiveSheet.RowCount - 1).Font = VB6.FontChangeSize(.Font, 9)
            .ActiveSheet.ColumnHeader.Columns.Item(2).Label = "被調査" & strTitle & "数"
            .ActiveSheet.ColumnHeader.Columns(0, .ActiveSheet.ColumnCount - 1).Font = VB6.FontChangeSize(.Font, 9)
            .ActiveSheet.RowHeader.Rows(0, .ActiveSheet.RowCount - 1).Font = VB6.FontChangeSize(.Font, 9)
        End With

        ' A False from DispData reaches ErrInit with Err.Number 0, so only a pending message code
        ' is shown; DispData logs its own runtime errors.
        If DispData() = False Then
            GoTo ErrInit
        End If

        With Me.ssList_0
            '▼ロックをかける
            .ActiveSheet.Protect = True
        End With
        With Me.ssList_1
            '▼ロックをかける
            .ActiveSheet.Protect = True
        End With
        With Me.ssList_2
            '▼ロックをかける
            .ActiveSheet.Protect = True
            ' Every sheet is protected except this cell, which Activated, Enter and Advance all
            ' move the cursor to.
            .ActiveSheet.Cells(0, 1).Locked = False
        End With
        With Me.ssList_0
            ' Header default styles are unlocked on all three sheets after protection is set.
            .ActiveSheet.RowHeader.DefaultStyle.Locked = False
            .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
        End With
        With Me.ssList_1
            .ActiveSheet.RowHeader.DefaultStyle.Locked = False
            .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
        End With
        With Me.ssList_2
            .ActiveSheet.RowHeader.DefaultStyle.Locked = False
            .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
        End With

        'エラーメッセージ退避変数クリア
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        InitDisp = True
        Exit Function

ErrInit:
        ' A nonzero Err.Number means a runtime error, which is logged; otherwise any message code
        ' left by an earlier step is displayed.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmAppendSe.InitDisp", "初期表示_添付書作成画面", "初期表示時失敗", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                kj_DispMsgBox()
            End If
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Function

    End Function

    '表示処理
    '戽り値:True=表示処理正常,False=表示処理異常
    Public Function DispData() As Boolean
        Dim strRet As String
        Dim strNam As String
        On Error GoTo ErrDispData

        DispData = False

        '初期化
        strRet = ""
        strNam = ""

        '▼描画停止==================================================
        Me.ssList_0.SuspendLayout()
        Me.ssList_1.SuspendLayout()
        Me.ssList_2.SuspendLayout()

        With Me.ssList_0
            Me.ssList_0.ActiveSheet.SetText(0, 0, kj_strIniValTodoufukenNo & " " & kj_strIniValTodoufukenName)
        End With
        With Me.ssList_1
            Me.ssList_1.ActiveSheet.SetText(0, 0, kj_strIniValHokensyaNo)
            Me.ssList_1.ActiveSheet.SetText(0, 1, "保険者名")
            Me.ssList_1.ActiveSheet.SetText(0, 2, kj_strIniValHokensyaName)
        End With

        '被保険者記号
        If kj_GetCodeName("s_gl_mas_code_info_tbl", "hihokensya_kibo", kj_strIniValHihokensyaKibo, 2, strNam, strRet, kj_lngDllRtn) = False Then
            Me.ssList_2.ActiveSheet.SetText(0, 0, kj_strIniValHihokensyaKibo)
        Else
            Me.ssList_2.ActiveSheet.SetText(0, 0, strNam)
        End If
        With Me.ssList_2
            With kj_hokensya_kanri_tbl_rec
                ' Column 2 gets the count from the first element of dat: se_cnt for code "2",
                ' ki_cnt for code "3", with separators, e.g. 1234567 shows as 1,234,567.
                Select Case kj_strCyousa_Cd
                    Case "2"
                        Me.ssList_2.ActiveSheet.SetText(0, 2, VB6.Format(kj_hokensya_kanri_tbl_rec.dat(0).se_cnt, "##,###,##0"))
                    Case "3"
                        Me.ssList_2.ActiveSheet.SetText(0, 2, VB6.Format(kj_hokensya_kanri_tbl_rec.dat(0).ki_cnt, "##,###,##0"))
                End Select
            End With
        End With

        '▼描画再開==================================================
        Me.ssList_0.ResumeLayout()
        Me.ssList_1.ResumeLayout()
        Me.ssList_2.ResumeLayout()

        DispData = True
        Exit Function

ErrDispData:
        ' Logs the runtime error and returns False, which InitDisp treats as a failed start.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmAppendSe.DispData", "データ表示", "DispData", Err.Number, Err.Description)
        Exit Function

    End Function

    ''' <summary>
    ''' Enables or disables the frame and all three buttons together from blnPrint, so it is called
    ''' after each change of that flag.
    ''' </summary>
    Public Sub BtnCtrl()
        If blnPrint = True Then
            Me.fraTenpu.Enabled = False
            Me.cmdCancel.Enabled = False
            Me.cmdPrint.Enabled = False
            Me.picPrint.Enabled = False
        Else
            Me.fraTenpu.Enabled = True
            Me.cmdCancel.Enabled = True
            Me.cmdPrint.Enabled = True
            Me.picPrint.Enabled = True
        End If
    End Sub
End Class
