' Refreshes the form's error panel from the shared error table kj_errmsg_info_hs and resets
' highlight colors in the hokensha spreads. When the flag is False the panel is hidden and the
' check button enabled. Otherwise each entry that is flagged, selected for the current user type
' and of numeric kind is decoded and written as one row of ssErrLst. Whether any shown entry has
' kind "1", or any row was filled, decides the red, yellow or plain status in lblErrCnt(0) and
' lblErrKbn and the value put in kj_header_rec.H_Err_Flg. Returns True on normal completion and
' False after a logged error.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region

    'エラー数計算

    'エラー状況,エラーメッセージ表示
    Private Function DispErrList(ByRef i_blnDispFlg As Boolean) As Object
        'UPGRADE_NOTE: データ型 frmHokenshaHyo の DispErrList をオブジェクトへ更新しました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"' をクリックしてください。
        Const SUBTITLE As String = "エラーリスト表示"

        ' Index into Err_Renamed of kj_errmsg_info_hs, running from 0 to Err_num - 1.
        Dim i As Integer 'カウンタ
        ' Rows written to ssErrLst so far; it starts at the Integer default of 0, so row lngRowps
        ' - 1 is the row just filled.
        Dim lngRowps As Integer
        ' Counts shown entries whose kind is "1"; any nonzero value selects the red error display.
        Dim lngOkCnt As Integer

        ' Reused for each decoded field, then passed to kj_GetCodeName, and what it holds after a
        ' successful lookup is shown in lblErrKbn.
        Dim strCode As String = ""
        Dim strKName As String = ""

        ' Any runtime error, such as CInt failing on kj_strIniUserType, jumps to the handler,
        ' which leaves the result False.
        On Error GoTo ErrorHandler

        ' Stays False unless ExitDispErrList is reached, so callers can tell a logged failure from
        ' success.
        DispErrList = False

        '入力エラー数
        lngOkCnt = 0

        lblErrMsg1.Text = ""
        lblErrMsg2.Text = ""

        With ssErrLst
            Call .SuspendLayout()
            ' The list is reset to ERR_LIST_ROW_CNT rows and emptied, formatting included, before
            ' anything is shown, so no rows from an earlier call remain.
            .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells.Item(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
            Call .ResumeLayout()
        End With

        '20150709 ADD
        'SPREADクリア
        With ssHokensha_0
            Call .SuspendLayout()
            Call .ResumeLayout()
        End With

        With ssHokensha_1
            Call .SuspendLayout()
            ' Only these ranges of ssHokensha_1 return to white: all of column 0, rows 0 to 15 of
            ' column 1, and rows 0 to 12 plus row 15 of column 2; other cells keep their color.
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).BackColor = System.Drawing.Color.White
            .ActiveSheet.Cells(0, 1, 15, 1).BackColor = System.Drawing.Color.White
            .ActiveSheet.Cells(0, 2, 12, 2).BackColor = System.Drawing.Color.White
            .ActiveSheet.Cells(15, 2, 15, 2).BackColor = System.Drawing.Color.White
            Call .ResumeLayout()
        End With

        With ssHokensha_2
            Call .SuspendLayout()
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
            Call .ResumeLayout()
        End With
        'ADD-E 2015/07/09

        'エラー状況表示
        If i_blnDispFlg = False Then
            'エラーなし
            fraErr.Visible = False
            ' With nothing to show, the panel is hidden and the check button re-enabled.
            cmdChk.Enabled = True
        Else
            'すべてエラー情報表示
            fraErr.Visible = True

            With ssErrLst
                Call .SuspendLayout()
                '↓20170626↓
                If (kj_errmsg_info_hs.Err_num) > ERR_LIST_ROW_CNT Then
                    ' The sheet is grown to Err_num rows first so SetText has room even if every
                    ' entry passes the filter; it is trimmed after the loop.
                    .ActiveSheet.RowCount = (kj_errmsg_info_hs.Err_num)
                    '↑20170626↑
                Else
                    .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
                End If
                '↓20150727
                '↓20170626↓
                For i = 0 To (kj_errmsg_info_hs.Err_num) - 1
                    '↑20170626↑
                    '↓20170705
                    If ((Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Flg), Chr(0)) - 1)) <> "0") _
                        And (Mid(Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Lbl), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Lbl), Chr(0)) - 1)), CInt(kj_strIniUserType), 1) = "1") _
                        And (IsNumeric(Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Knd), Chr(0)) - 1))))) Then
                        '↑20170705

                        '↑20150727
                        lngRowps = lngRowps + 1
                        'ストラクチャ内容を行にセット
                        '更新No
                        strCode = Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_No), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_No), Chr(0)) - 1))
                        .ActiveSheet.SetText(lngRowps - 1, 1, strCode)
                        '区分
                        strCode = Mid(Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Knd), Chr(0)) - 1)), CInt(kj_strIniUserType), 1)
                        ' The kind is the Err_Knd character at the user-type position; with user
                        ' type 2 and Err_Knd "120" it is "2", a warning. "1" is an error, anything
                        ' but "1" or "2" a plain message.
                        If strCode = "1" Then ' エラー
                            lngOkCnt = lngOkCnt + 1
                            strCode = Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Msg), Chr(0)) - 1)) 'エラーメッセージ

                            .ActiveSheet.SetText(lngRowps - 1, 3, "1")
                            .ActiveSheet.SetText(lngRowps - 1, 0, "!")
                        ElseIf strCode = "2" Then
                            strCode = Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Msg), Chr(0)) - 1)) 'Ｗアラームメッセージ
                            .ActiveSheet.SetText(lngRowps - 1, 3, "2")
                        Else
                            strCode = Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_hs.Err_Renamed(i).Err_Msg), Chr(0)) - 1)) 'メッセージ
                            .ActiveSheet.SetText(lngRowps - 1, 3, "0")
                        End If

                        ' Column 2 gets the message; column 4 then keeps the index i so a row can
                        ' be traced back to its entry in Err_Renamed.
                        .ActiveSheet.SetText(lngRowps - 1, 2, strCode)

                        '添字保持
                        ssErrLst.ActiveSheet.SetText(lngRowps - 1, 4, CStr(i))
                    End If
                Next

                ' Trims the sheet to the filled rows but never below ERR_LIST_ROW_CNT; with
                ' ERR_LIST_ROW_CNT 20, Err_num 50 and 30 entries passing, it ends with 30 rows.
                If .ActiveSheet.NonEmptyRowCount > ERR_LIST_ROW_CNT Then
                    .ActiveSheet.RowCount = .ActiveSheet.NonEmptyRowCount
                Else
                    .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
                End If
                ' Colors are reapplied over the final range so rows beyond the fixed size match
                ' the rest.
                .ActiveSheet.Cells.Item(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
                .ActiveSheet.Cells.Item(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = System.Drawing.Color.Black
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).ForeColor = System.Drawing.Color.Red
                Call .ResumeLayout()
            End With

            'エラーカウント表示
            lblErrCnt(0).Text = VB6.Format(lngErrCntDll, "#,##0")
            ' The label shows lngErrCntDll with thousands separators (1234 becomes "1,234"), but
            ' the color comes from the counts made here: any error gives red and H_Err_Flg "1".
            If lngOkCnt > 0 Then
                'Ｂ表示
                lblErrCnt(0).BackColor = System.Drawing.Color.Red
                lblErrCnt(0).ForeColor = System.Drawing.Color.White
                ' The err_kbn code name is looked up in s_gl_mas_code_info_tbl; if the lookup
                ' returns False the label shows "＊＊＊".
                If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", "1", 2, strCode, strKName, kj_lngDllRtn) = False Then
                    lblErrKbn.Text = "＊＊＊"
                Else
                    lblErrKbn.Text = strCode
                End If
                lblErrKbn.ForeColor = System.Drawing.Color.White
                lblErrKbn.BackColor = System.Drawing.Color.Red
                kj_header_rec.H_Err_Flg = "1"
            Else
                ' With no errors but some filled rows, only warnings or messages were shown,
                ' giving yellow and "2"; an empty list gives the plain display and "0".
                If ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then
                    'Ｗ表示
                    lblErrCnt(0).BackColor = System.Drawing.Color.Yellow
                    lblErrCnt(0).ForeColor = System.Drawing.Color.Black
                    If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", "2", 2, strCode, strKName, kj_lngDllRtn) = False Then
                        lblErrKbn.Text = "＊＊＊"
                    Else
                        lblErrKbn.Text = strCode
                    End If
                    lblErrKbn.ForeColor = System.Drawing.Color.Black
                    lblErrKbn.BackColor = System.Drawing.Color.Yellow
                    kj_header_rec.H_Err_Flg = "2"
                Else
                    'OK表示
                    lblErrCnt(0).BackColor = System.Drawing.Color.White
                    lblErrCnt(0).ForeColor = System.Drawing.Color.Black
                    If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", "0", 2, strCode, strKName, kj_lngDllRtn) = False Then
                        lblErrKbn.Text = "＊＊＊"
                    Else
                        lblErrKbn.Text = strCode
                    End If
                    lblErrKbn.ForeColor = System.Drawing.Color.Black
                    lblErrKbn.BackColor = System.Drawing.SystemColors.Control
                    kj_header_rec.H_Err_Flg = "0"
                End If
            End If
        End If
ExitDispErrList:
        ' Normal exit for both branches; True is returned boxed in the Object result.
        DispErrList = True
        Exit Function

ErrorHandler:
        ' The failure is logged under the method name to the system log in kj_strIniLogDir;
        ' ssErrLst's layout is resumed since the error may fall between its SuspendLayout and
        ' ResumeLayout, and the result stays False.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokenshaHyo.DispErrList", SUBTITLE, "DispErrList", Err.Number, Err.Description)
        Call ssErrLst.ResumeLayout()

    End Function

End Class
