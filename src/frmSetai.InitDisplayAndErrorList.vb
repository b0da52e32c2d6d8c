' Prepares this form's display and its error list. InitDisp builds the title and header labels
' from the shared kj_ settings. It shows or hides buttons according to the work mode
' kj_lngSagyouKbn, configures the six ssSetai_ sheets between SSReDraw(False) and SSReDraw(True),
' and prefixes era and year text to several column headers. DispErrList resets ssErrLst and
' whitens the ssSetai_ cells. When asked to display, it fills one row per accepted
' kj_errmsg_info_se entry, then sets the count and level labels and kj_header_rec.H_Err_Flg to
' "1", "2" or "0" for errors, other messages only, or an empty list.
Option Strict Off
Option Explicit On

Imports gl_Common32.GL_CommonVB6
Imports gl_Common32.GL_Common
Imports gl_SLCommon32.ClsVariable
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmSetai
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Minimum row count of ssErrLst. Both the reset and the fill paths pad the list to this size,
    ''' and it only grows when more entries or non-empty rows exist.
    ''' </summary>
    Private Const ERR_LIST_ROW_CNT As Integer = 22

	''********************************************************************************
	''　機能：画面初期表示処理
	''
    ''　戻値：True=正常終了、False=異常終了
	''
	''　備考：
	''********************************************************************************
    Private Function InitDisp() As Boolean

        Dim i As Integer
        Dim strEraName As String
        Dim strFIYMD As String
        Dim strEraCd As String

        Dim wNendo As Integer
        Dim strLabel As Object

        strEraName = ""
        strFIYMD = ""
        strEraCd = ""

        ' The result stays False until the last statement. With no error handler here, any
        ' exception (for example from the casts or Strings.Left below) goes to the caller instead
        ' of returning False.
        InitDisp = False

        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

        ' User kind "1" shows the insurer name from the ini settings; every other value shows
        ' kj_strKeyHokensyaName. Trim acts on the whole joined text, so only its outer spaces are
        ' removed before the brackets are added.
        If kj_strIniValUserKbn = "1" Then
            lblItem.Text = "【" & Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strIniValHokensyaName) & "】"
        Else
            lblItem.Text = "【" & Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName & "　" & kj_strKeyHokensyaName) & "】"
        End If
        lblList.Text = kj_strTargetListName
        lblSagyouKbn.Text = kj_strSagyouName
        ' The colour is stored as an OLE colour integer, so it is converted before being assigned.
        lblSagyouKbn.BackColor = ColorTranslator.FromOle(kj_lngSagyouColor)

        ' Mode 1 hides deletion and all paging controls. Mode 2 shows paging and hides deletion.
        ' Any other value shows paging, hides save and check, and disables both history buttons,
        ' and mode 4 also hides deletion. Example: mode 3 leaves cmdDel visible with save and
        ' check hidden. Modes 1 and 2 leave cmdSave and cmdChk as the designer set them.
        If kj_lngSagyouKbn = 1 Then
            cmdDel.Visible = False
            cmdPage(0).Visible = False
            cmdPage(1).Visible = False
            lblPageWaku.Visible = False
            lblPage.Visible = False
            lblBefore.Visible = False
            lblNext.Visible = False
        Else
            cmdPage(0).Visible = True
            cmdPage(1).Visible = True
            lblPageWaku.Visible = True
            lblPage.Visible = True
            lblBefore.Visible = True
            lblNext.Visible = True
            If kj_lngSagyouKbn = 2 Then
                cmdDel.Visible = False
            Else
                cmdSave.Visible = False
                cmdChk.Visible = False
                cmdHistory(0).Enabled = False
                cmdHistory(1).Enabled = False

                If kj_lngSagyouKbn = 4 Then
                    cmdDel.Visible = False
                End If

            End If
        End If

        'スプレッドの再描画を中止する
        SSReDraw(False)

        'パネルの位置調整
        With Me.fraSetai
            ' Moves the panel to the form's top-left corner without a border, so it fills the
            ' client area from the origin.
            .Top = 0
            .Left = 0
            .BorderStyle = BorderStyle.None
        End With

        'データ対象者シートの設定
        For i = 0 To 5
            ' Every case applies the same selection, edit and cursor options to its own sheet; the
            ' per-sheet differences are in the mode tests.
            Select Case i
                Case 0
                    '拡張ー 修正 2006/09/11
                    With ssSetai_0
                        'スプレッドオプション（ブロック選択なし）
                        .SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
                        'EnterキーでOFF（改行）
                        .EditModePermanent = True
                        'Enter キーで欄外に出ない
                        .EditModeReplace = True
                        'キャレットの消去
                        .SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                        ' Sheet 0 is made read-only before the mode test, so it is read-only in
                        ' every mode. Sheets 1 to 4 become read-only only when the mode is 3 or
                        ' more.
                        .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                        If kj_lngSagyouKbn >= 3 Then
                            .ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                        End If

                        .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
                    End With

                Case 1
                    '拡張ー 修正 2006/09/11
                    With ssSetai_1
                        'スプレッドオプション（ブロック選択なし）
                        .SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
                        'EnterキーでOFF（改行）
                        .EditModePermanent = True
                        'Enter キーで欄外に出ない
                        .EditModeReplace = True
                        'キャレットの消去
                        .SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                        ' Below mode 3 this sheet keeps the operation mode it was designed with.
                        If kj_lngSagyouKbn >= 3 Then
                            .ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                        End If

                        .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
                    End With

                Case 2
                    '拡張ー 修正 2006/09/11
                    With ssSetai_2
                        'スプレッドオプション（ブロック選択なし）
                        .SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
                        'EnterキーでOFF（改行）
                        .EditModePermanent = True
                        'Enter キーで欄外に出ない
                        .EditModeReplace = True
                        'キャレットの消去
                        .SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                        If kj_lngSagyouKbn >= 3 Then
                            .ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                        End If

                        .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
                    End With

                Case 3
                    '拡張ー 修正 2006/09/11
                    With ssSetai_3
                        'スプレッドオプション（ブロック選択なし）
                        .SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
                        'EnterキーでOFF（改行）
                        .EditModePermanent = True
                        'Enter キーで欄外に出ない
                        .EditModeReplace = True
                        'キャレットの消去
                        .SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                        If kj_lngSagyouKbn >= 3 Then
                            .ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                        End If

                        .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
                    End With

                Case 4
                    '拡張ー 修正 2006/09/11
                    With ssSetai_4
                        'スプレッドオプション（ブロック選択なし）
                        .SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
                        'EnterキーでOFF（改行）
                        .EditModePermanent = True
                        'Enter キーで欄外に出ない
                        .EditModeReplace = True
                        'キャレットの消去
                        .SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                        If kj_lngSagyouKbn >= 3 Then
                            .ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                        End If

                        .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
                    End With

                Case 5
                    '拡張ー 修正 2006/09/11
                    With ssSetai_5
                        'スプレッドオプション（ブロック選択なし）
                        .SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
                        'EnterキーでOFF（改行）
                        .EditModePermanent = True
                        'Enter キーで欄外に出ない
                        .EditModeReplace = True
                        'キャレットの消去
                        .SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
                        ' In mode 3 and above, column 0 of rows 0 through RowCount-2 is turned
                        ' into raised silver text cells. The last row is left as it was. Example:
                        ' RowCount 10 changes rows 0 to 8.
                        If kj_lngSagyouKbn >= 3 Then
                            'PDF印刷ボタンのテキスト消し
                            If i = 5 Then
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 2, 0).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 2, 0).Border = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 2, 0).BackColor = Color.Silver
                            End If

                            'デフォルトモードスタイル設定
                            .ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
                            .ActiveSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly

                        Else
                            ' Below mode 3, the button cells in column 0 from row 1 to RowCount-2
                            ' keep their button type and only take the control colour. The new
                            ' ButtonCellType is replaced by the one read from the sheet.
                            ' DirectCast throws if that range is not a button cell type.
                            Dim lngCol As Integer = 0
                            Dim lngRow As Integer = 0
                            Dim s As Integer = 1    'ｽﾀｰﾄ行
                            Dim e As Integer = .ActiveSheet.RowCount - 2  'ｴﾝﾄﾞ行
                            Dim bkc As New FarPoint.Win.Spread.CellType.ButtonCellType
                            bkc = DirectCast(.ActiveSheet.Cells(s, lngCol, e, lngRow).CellType, FarPoint.Win.Spread.CellType.ButtonCellType)
                            'ボタンの色を描画色と同じにする
                            bkc.ButtonColor = SystemColors.Control
                            .ActiveSheet.Cells(s, lngCol, e, lngRow).CellType = bkc


                        End If

                        .TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
                    End With
            End Select
        Next i


        ' Example: kj_strIniValNendoS "2020" gives 2019, which is passed to kj_ConvertDateForm. A
        ' failed conversion leaves strFIYMD empty. wNendo is then overwritten with jp_year from
        ' gl_era_data_info_tbl, so the subtracted year feeds only the conversion call.
        wNendo = CInt(CDbl(kj_strIniValNendoS) - 1)

        If kj_ConvertDateForm(CStr(wNendo), strFIYMD) = False Then strFIYMD = ""
        wNendo = CInt(gl_era_data_info_tbl.jp_year)

        strEraCd = Trim(gl_era_data_info_tbl.era_cd)

        ' era_cd is a one-based number, hence the minus one when indexing the era array. The name
        ' is cut at its first NUL character. If it holds no NUL, InStr returns 0 and Strings.Left
        ' receives -1, which raises an exception.
        With kj_DataChkCommon.gl_mas_calender_info
            '元号名称取得
            strEraName = Trim(Strings.Left(.era(CInt(strEraCd) - 1).era_name, InStr(.era(CInt(strEraCd) - 1).era_name, vbNullChar) - 1))
        End With

        '元号名称印字
        lblSubTitle.Text = lblSubTitle.Text & strEraName & wNendo & "年）"

        ' Each of columns 10, 12 and 14 keeps its designed caption and gets the era name and year
        ' put in front. Because the current text is reused, running InitDisp again would add the
        ' prefix twice, as it would to lblSubTitle.
        With Me.ssSetai_1
            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 10).Text
            .ActiveSheet.ColumnHeader.Cells(0, 10).Text = strEraName & wNendo & strLabel
            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 12).Text
            .ActiveSheet.ColumnHeader.Cells(0, 12).Text = strEraName & wNendo & strLabel
            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 14).Text
            .ActiveSheet.ColumnHeader.Cells(0, 14).Text = strEraName & wNendo & strLabel
        End With

        With Me.ssSetai_2
            ' The corner cell names the sheet. Column 0 gets the era and year as a prefix, and
            ' column 9 gets them as a suffix closed with "年度)".
            .ActiveSheet.SheetCorner.Cells(0, 0).Text = "医療給付費分"
            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 0).Text
            .ActiveSheet.ColumnHeader.Cells(0, 0).Text = kj_strIniValNengoKanji & kj_strIniValNendoW & strLabel

            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 9).Text
            .ActiveSheet.ColumnHeader.Cells(0, 9).Text = strLabel & kj_strIniValNengoKanji & kj_strIniValNendoW & "年度)"

        End With

        With Me.ssSetai_3
            .ActiveSheet.SheetCorner.Cells(0, 0).Text = "後期高齢者" & vbCrLf & "支援金分"
            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 0).Text
            .ActiveSheet.ColumnHeader.Cells(0, 0).Text = kj_strIniValNengoKanji & kj_strIniValNendoW & strLabel
        End With

        With Me.ssSetai_4
            .ActiveSheet.SheetCorner.Cells(0, 0).Text = "介護納付金分"
            strLabel = .ActiveSheet.ColumnHeader.Cells(0, 0).Text
            .ActiveSheet.ColumnHeader.Cells(0, 0).Text = kj_strIniValNengoKanji & kj_strIniValNendoW & strLabel
        End With

        With Me.ssSetai_5
            ' Column 1 of every row on sheet 5 takes the control colour. DispErrList later whitens
            ' only from column 2, so this column keeps the grey.
            .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).BackColor = SystemColors.Control
        End With

        'スプレッドの再描画を開始する
        SSReDraw(True)

        ' Reached only when every step above completed.
        InitDisp = True

    End Function

    ''********************************************************************************
    ''　機能：エラーリスト表示処理
    ''
    ''　戻値：True=正常終了、False=異常終了
    ''
    ''　備考：
    ''********************************************************************************
    Private Function DispErrList(ByRef i_blnDispFlg As Boolean)

        Dim lngErrCnt As Integer
        Dim lngActRow As Integer

        Dim i As Integer

        Dim strFldData As String = ""
        Dim strMsg As String = ""

        ' Any runtime error jumps to DspErr. The function then returns False, since the result is
        ' set to True only at the end of the normal path.
        On Error GoTo DspErr

        DispErrList = False

        'エラーカウント初期化
        lngErrCnt = 0

        'エラーメッセージの初期化
        Me.lblErrMsg1.Text = ""
        Me.lblErrMsg2.Text = ""

        With Me.ssErrLst

            'スプレッドの再描画を中止する
            .SuspendLayout()

            ' The list is cleared whatever the flag is: 22 rows, data removed, grey background.
            ' The hide path therefore leaves an empty list behind.
            .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control

            '修正 2006/09/26
            'スプレッドの再描画を開始する
            .ResumeLayout()
        End With

        '修正 2006/09/26
        For i = 0 To 5
            'エラーを反映したセルの背景色をすべて白に
            Select Case i
                Case 0
                    '拡張ー 修正 2006/09/11
                    With ssSetai_0
                        .SuspendLayout()
                        ' Removes earlier error highlighting by painting every cell white.
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 1
                    '拡張ー 修正 2006/09/11
                    With ssSetai_1
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 2
                    '拡張ー 修正 2006/09/11
                    With ssSetai_2
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 3
                    '拡張ー 修正 2006/09/11
                    With ssSetai_3
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 4
                    '拡張ー 修正 2006/09/11
                    With ssSetai_4
                        .SuspendLayout()
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
                Case 5
                    '拡張ー 修正 2006/09/11
                    With ssSetai_5
                        .SuspendLayout()
                        ' On sheet 5 only columns 2 onward and rows up to RowCount-2 are whitened.
                        ' This leaves the grey column 1 set by InitDisp and the last row
                        ' untouched.
                        .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 2, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ResumeLayout()
                    End With
            End Select
        Next i

        ' With the flag False, the error panel is hidden and checking is re-enabled. The count
        ' labels and H_Err_Flg keep their previous values.
        If Not i_blnDispFlg Then
            Me.fraErr.Visible = False
            Me.cmdChk.Enabled = True
        Else
            With Me.ssErrLst

                'スプレッドの再描画を中止する
                .SuspendLayout()

                'エラーリストはエラー件数が２２件を超えたら行を追加
                If kj_errmsg_info_se.Err_num > ERR_LIST_ROW_CNT Then
                    ' Pre-sizes the sheet so that every entry could get a row. The size is trimmed
                    ' again after the loop.
                    .ActiveSheet.RowCount = kj_errmsg_info_se.Err_num
                Else
                    .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
                End If

                ' lngActRow starts at 0 and is raised before each write. Accepted entries are
                ' therefore packed from row 0 with no gaps for skipped ones.
                For i = 0 To kj_errmsg_info_se.Err_num - 1
                    ' Each byte field is decoded with code page 932, cut at its first NUL and
                    ' trimmed. An entry is accepted only if Err_Flg is not "0", the character of
                    ' Err_Lbl at position kj_strIniUserType is "1", and Err_Knd is numeric. VB And
                    ' does not short-circuit, so all three fields are decoded every time. Example:
                    ' user type 2 with Err_Lbl "01" passes the label test.
                    If Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Flg), vbNullChar) - 1)) <> "0" _
                           And Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Lbl), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Lbl), vbNullChar) - 1)), kj_strIniUserType, 1) = "1" _
                           And IsNumeric(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Knd), vbNullChar) - 1))) Then
                        '世帯番号をシートにセット
                        '最後の行に追加
                        lngActRow = lngActRow + 1
                        ' Column 1 holds the entry's Err_No text.
                        strFldData = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_No), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_No), vbNullChar) - 1))
                        .ActiveSheet.SetText(lngActRow - 1, 1, strFldData)

                        'エラー種別でシートにセット
                        strFldData = Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Knd), vbNullChar) - 1)), kj_strIniUserType, 1)
                        If strFldData = "1" Then
                            'エラーの場合はフラグを立てる
                            lngErrCnt = lngErrCnt + 1
                            strFldData = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Msg), vbNullChar) - 1))
                            .ActiveSheet.SetText(lngActRow - 1, 3, "1")
                            ' Only errors get the "!" marker, which the colouring below shows in
                            ' red.
                            .ActiveSheet.SetText(lngActRow - 1, 0, "!")

                        ElseIf strFldData = "2" Then
                            'ワーニングの場合
                            strFldData = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Msg), vbNullChar) - 1))
                            .ActiveSheet.SetText(lngActRow - 1, 3, "2")

                        Else
                            'それ以外の場合
                            strFldData = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Msg), InStr(System.Text.Encoding.GetEncoding(932).GetString(kj_errmsg_info_se.Err_Renamed(i).Err_Msg), vbNullChar) - 1))
                            .ActiveSheet.SetText(lngActRow - 1, 3, "0")

                        End If
                        'エラーメッセージをシートにセット
                        .ActiveSheet.SetText(lngActRow - 1, 2, strFldData)

                        'データのある行番号をセット
                        .ActiveSheet.SetText(lngActRow - 1, 4, CStr(i))
                    End If
                Next i

                ' Shrinks the list back to its content, but never below 22 rows. Example: 25
                ' accepted entries give 25 rows, and 10 give 22.
                If .ActiveSheet.NonEmptyRowCount > ERR_LIST_ROW_CNT Then
                    .ActiveSheet.RowCount = .ActiveSheet.NonEmptyRowCount
                Else
                    .ActiveSheet.RowCount = ERR_LIST_ROW_CNT
                End If

                ' The colours are applied after the final resize so that they cover exactly the
                ' rows that remain. Column 0 is overridden to red for the markers.
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).ForeColor = Color.Black
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 0).ForeColor = Color.Red

                'スプレッドの再描画を開始する
                .ResumeLayout()
            End With

            'エラー件数表示
            Me.lblErrCnt(0).Text = VB6.Format(lngErrCntDll, "#,##0")

            '内部エラー値がある時も
            'エラーがある時(中止)
            If lngErrCnt > 0 Then
                'エラーレベルの表示
                Me.lblErrCnt(0).BackColor = Color.Red
                Me.lblErrCnt(0).ForeColor = Color.White
                ' At least one accepted entry had kind "1": the level text is the err_kbn code "1"
                ' name, with "＊＊＊" if the lookup fails, and the header flag becomes "1".
                If Not kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", "1", 2, strFldData, strMsg, kj_lngDllRtn) Then
                    Me.lblErrKbn.Text = "＊＊＊"
                Else
                    Me.lblErrKbn.Text = strFldData
                End If

                Me.lblErrKbn.ForeColor = Color.White
                Me.lblErrKbn.BackColor = Color.Red
                '【検診ヘッダー】エラーフラグセット
                kj_header_rec.H_Err_Flg = "1"

            Else

                'エラーリストにエラー以外のメッセージがある場合
                If Me.ssErrLst.ActiveSheet.NonEmptyRowCount > 0 Then

                    'エラー件数表示
                    Me.lblErrCnt(0).BackColor = Color.Yellow
                    Me.lblErrCnt(0).ForeColor = Color.Black

                    ' No error-kind rows exist, but accepted rows of kind "2" or "0" remain. Both
                    ' count toward the yellow level "2".
                    If Not kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", "2", 2, strFldData, strMsg, kj_lngDllRtn) Then
                        Me.lblErrKbn.Text = "＊＊＊"
                    Else
                        Me.lblErrKbn.Text = strFldData
                    End If

                    Me.lblErrKbn.ForeColor = Color.Black
                    Me.lblErrKbn.BackColor = Color.Yellow
                    '【検診ヘッダー】エラーフラグセット
                    kj_header_rec.H_Err_Flg = "2"

                    'エラーなしの場合
                Else
                    'エラーレベルの表示
                    Me.lblErrCnt(0).BackColor = Color.White
                    Me.lblErrCnt(0).ForeColor = Color.Black
                    ' The list is empty, so level "0" is shown on a white count label and the
                    ' control-coloured level label.
                    If Not kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", "0", 2, strFldData, strMsg, kj_lngDllRtn) Then
                        Me.lblErrKbn.Text = "＊＊＊"
                    Else
                        Me.lblErrKbn.Text = strFldData
                    End If

                    Me.lblErrKbn.ForeColor = Color.Black
                    Me.lblErrKbn.BackColor = SystemColors.Control
                    '【検診ヘッダー】エラーフラグセット
                    kj_header_rec.H_Err_Flg = "0"
                End If

            End If

        End If

        ' Only the normal path sets True. The error path returns False after logging.
        DispErrList = True

        Exit Function

        'エラー処理
DspErr:
        ' Logs the program name, the log file path, the location and the runtime error. ssErrLst
        ' layout is then resumed, because the error may have occurred between its SuspendLayout
        ' and ResumeLayout.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.DispErrList", "エラーリスト表示", "DispErrList", Err.Number, Err.Description)
        ssErrLst.ResumeLayout()

    End Function

End Class
