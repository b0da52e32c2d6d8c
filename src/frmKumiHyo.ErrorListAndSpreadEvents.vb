' Handles the events of a form with an error list grid (ssErrLst) and six entry grids (ssKumi_0 to
' ssKumi_5). Selecting an error row highlights it, shows its title and a detail text read from a
' file, and sizes the detail label and its scrollbar. It then calls ki_GetSsItemNo and moves focus
' to the grid cell named by kj_lngTargetSs, kj_lngTargetCol and kj_lngTargetRow. Arrow keys in the
' list wrap around and replay that click handler. The grid handlers take a grid index from each
' control's name and send cell moves through ssKumi_LeaveCell. For grid 5 they re-run ChkInput
' after an edit, a combo close, a row deletion or Delete, and the form-level flags blnChkForcus
' and bEnterKey carry state between events.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Text
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

#Region "一覧（ssErrLst）関連"

    '←A20060705
    Public Sub ssErrLst_ClickEvent(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssErrLst.CellClick
        ' buf is an untyped holder, first for the error title text and then for the relation
        ' number text.
        Dim buf As Object
        Dim TxtStr As String = ""
        Dim KeyRelNo As Integer
        Dim ErrMsgDesc As String = ""
        Dim ErrFlg As String = ""
        Dim n_Line As Integer
        ' Slot N of each array holds grid N, so ki_GetSsItemNo receives the entry grids, their
        ' error-count grids and their sequence grids in matching order.
        Dim ssArray(5) As FpSpread
        Dim ErrCntArray(5) As FpSpread 'ADD 20130525
        Dim SeqArray(5) As FpSpread

        '↓↓2014/11/10 ADD BEGIN
        'フォーカスエラーに対応
        blnChkForcus = False
        '↑↑2014/11/10 ADD END

        ssArray(0) = ssKumi_0
        ssArray(1) = ssKumi_1
        ssArray(2) = ssKumi_2
        ssArray(3) = ssKumi_3
        ssArray(4) = ssKumi_4
        ssArray(5) = ssKumi_5

        'ADD START 20130525
        ErrCntArray(0) = ssErrCntKumi_0
        ErrCntArray(1) = ssErrCntKumi_1
        ErrCntArray(2) = ssErrCntKumi_2
        ErrCntArray(3) = ssErrCntKumi_3
        ErrCntArray(4) = ssErrCntKumi_4
        ErrCntArray(5) = ssErrCntKumi_5
        'ADD END 20130525

        SeqArray(0) = ssSeqKumi_0
        SeqArray(1) = ssSeqKumi_1
        SeqArray(2) = ssSeqKumi_2
        SeqArray(3) = ssSeqKumi_3
        SeqArray(4) = ssSeqKumi_4
        SeqArray(5) = ssSeqKumi_5

        With ssErrLst
            ' A header click returns at once, before the layout is suspended, the click is
            ' cancelled or kj_lngTargetSs is set to 99.
            If e.ColumnHeader Then Exit Sub

            .SuspendLayout()

            ' Column 2 holds the error title. A blank row skips all display work but still reaches
            ' ResumeLayout, the cancel and the target reset at the end.
            buf = .ActiveSheet.GetText(e.Row, 2)
            If Trim(buf) <> "" Then

                ' Every row is first reset to the Control colour, so only the clicked row keeps
                ' the highlight.
                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control
                .ActiveSheet.Cells(e.Row, 0, e.Row, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)

                lblErrMsg1.Text = buf

                buf = .ActiveSheet.GetText(e.Row, 4)
                ' Column 4 holds the relation number, which indexes kj_errmsg_info_ki.Err_Renamed;
                ' CInt raises an exception if the text is not numeric.
                KeyRelNo = CInt(buf)

                ' Err_Txt is a byte field decoded with code page 932. The trimmed text before its
                ' first NUL names the detail file in kj_strIniErrMsgDir.
                ErrMsgDesc = Trim(Microsoft.VisualBasic.Left(Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(KeyRelNo).Err_Txt), InStr(Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(KeyRelNo).Err_Txt), vbNullChar) - 1))

                If Not gl_Com.GetTextFileVB6(kj_strIniErrMsgDir & "\" & ErrMsgDesc, TxtStr) Then
                    ' 詳細内容の取得ができませんでした、項目 = %s
                    kj_strMsgCd = "B0500"
                    kj_strMsgX = "チェックエラー詳細"
                    kj_strMsgZ = ErrMsgDesc
                    kj_DispMsgBox()
                    ' This exit repeats ResumeLayout, e.Cancel and the kj_lngTargetSs reset
                    ' from the end of the With block.
                    .ResumeLayout()
                    e.Cancel = True
                    kj_lngTargetSs = 99
                    Exit Sub
                End If

                ' The label height is the detail's line count plus 4, at 180 twips per line. For
                ' example, text "a" & vbLf & "b" & vbLf & "c" splits into 3 parts, so n_Line is 7
                ' and the height is 1260 twips.
                n_Line = Split(TxtStr, vbLf).Length + 4
                lblErrMsg2.Height = VB6.TwipsToPixelsY(n_Line * 180)
                ' A WinForms scrollbar can reach at most Maximum - LargeChange + 1, so adding
                ' LargeChange - 1 makes the top reachable value equal the overflow. For a
                ' 2000-twip label in a 1500-twip bar with LargeChange 100, Maximum is 599 and the
                ' top value is 500. In the Else case the top value is 0, so nothing scrolls.
                If VB6.PixelsToTwipsY(lblErrMsg2.Height) > VB6.PixelsToTwipsY(vsbErrMsg.Height) Then
                    vsbErrMsg.Maximum = VB6.PixelsToTwipsY(lblErrMsg2.Height) - VB6.PixelsToTwipsY(vsbErrMsg.Height) + vsbErrMsg.LargeChange - 1
                Else
                    vsbErrMsg.Maximum = 0 + vsbErrMsg.LargeChange - 1
                End If
                lblErrMsg2.Text = TxtStr
                ' vsbErrMsg_Change has no Handles clause, so it is called by hand to put the label
                ' back at the top for the new text.
                vsbErrMsg.Value = 0
                vsbErrMsg_Change(vsbErrMsg.Value)

                'フォーカスエラーに対応
                If ki_GetSsItemNo(0, KeyRelNo, CInt(kj_strIniUserType), 5, ssArray, ErrCntArray, SeqArray, ErrFlg, kj_errmsg_info_ki, kj_errmsg_item_info_ki) = False Then
                    ' 項目番号に該当する一覧Noの取得で異常終了しました。関連番号 = %s 
                    kj_strMsgCd = "B0030"
                    ' The message shows whatever text ErrFlg holds after the lookup call.
                    kj_strMsgX = "関連番号 = " & ErrFlg
                    kj_DispMsgBox()
                Else

                    ' The item count is shown with thousands separators; 1234 becomes "1,234".
                    lblErrCnt(1).Text = VB6.Format(kj_errmsg_info_ki.Err_Renamed(KeyRelNo).Item_num, "#,##0")

                    ' The Err_Flg field is decoded the same way as Err_Txt. "1" paints the count
                    ' label red on white text, and any other value paints it yellow on black.
                    If Trim(Microsoft.VisualBasic.Left(Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(KeyRelNo).Err_Flg), InStr(Encoding.GetEncoding(932).GetString(kj_errmsg_info_ki.Err_Renamed(KeyRelNo).Err_Flg), vbNullChar) - 1)) = "1" Then
                        lblErrCnt(CShort(1)).BackColor = System.Drawing.Color.Red
                        lblErrCnt(CShort(1)).ForeColor = System.Drawing.Color.White
                    Else
                        lblErrCnt(CShort(1)).BackColor = System.Drawing.Color.Yellow
                        lblErrCnt(CShort(1)).ForeColor = System.Drawing.Color.Black
                    End If

                    ' The jump to the cell happens only for kj_lngSagyouKbn 2 or below;
                    ' ssKumi_ClickEvent ignores clicks at 3 or above.
                    If kj_lngSagyouKbn <= 2 Then

                        '↓↓2014/11/10 UPD BEGIN
                        'フォーカスエラーに対応
                        If kj_lngTargetSs = 0 And kj_lngTargetCol = 0 And kj_lngTargetRow = 0 Then
                            '↑↑2014/11/10 UPD END
                        Else
                            ' The targets are 1-based, so target row 3, column 5 becomes active
                            ' cell (2, 4). Grid 0 has no case, and 0 or 99 match nothing, so those
                            ' values move no focus.
                            Select Case kj_lngTargetSs
                                Case 1

                                    With ssKumi_1
                                        .ActiveSheet.SetActiveCell((kj_lngTargetRow - 1), (kj_lngTargetCol - 1))
                                        ' The cell being left is passed as -1, -1, and the new
                                        ' active cell is passed as the destination, so
                                        ' ssKumi_LeaveCell runs for the jump.
                                        ssKumi_LeaveCell(ssKumi_1, New LeaveCellEventArgs(New SpreadView(ssKumi_1), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                                        ' Focus raises Enter on the grid, and for grids 1 to 5
                                        ' ssKumi_Enter then resets the three target variables to 0
                                        ' while kj_lngSagyouKbn is below 3.
                                        .Focus()
                                    End With
                                Case 2

                                    With ssKumi_2
                                        .ActiveSheet.SetActiveCell((kj_lngTargetRow - 1), (kj_lngTargetCol - 1))
                                        ssKumi_LeaveCell(ssKumi_2, New LeaveCellEventArgs(New SpreadView(ssKumi_2), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                                        .Focus()
                                    End With
                                Case 3

                                    With ssKumi_3
                                        .ActiveSheet.SetActiveCell((kj_lngTargetRow - 1), (kj_lngTargetCol - 1))
                                        ssKumi_LeaveCell(ssKumi_3, New LeaveCellEventArgs(New SpreadView(ssKumi_3), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                                        .Focus()
                                    End With

                                Case 4

                                    With ssKumi_4
                                        .ActiveSheet.SetActiveCell((kj_lngTargetRow - 1), (kj_lngTargetCol - 1))
                                        ssKumi_LeaveCell(ssKumi_4, New LeaveCellEventArgs(New SpreadView(ssKumi_4), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                                        .Focus()
                                    End With

                                Case 5

                                    With ssKumi_5
                                        .ActiveSheet.SetActiveCell((kj_lngTargetRow - 1), (kj_lngTargetCol - 1))
                                        ssKumi_LeaveCell(ssKumi_5, New LeaveCellEventArgs(New SpreadView(ssKumi_5), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                                        .Focus()
                                    End With
                            End Select
                        End If

                    End If
                End If

            End If

            .ResumeLayout()

            ' Cancelling stops the grid's own click handling. 99 matches no Case in the Select
            ' above, so a stale target cannot move focus on a later pass.
            e.Cancel = True
            kj_lngTargetSs = 99
        End With

    End Sub

    Private Sub ssErrLst_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ssErrLst.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        ' With no errors, NonEmptyRowCount - 1 is -1, so the guard just below exits for any active
        ' row. This also covers a row past the last filled one.
        With ssErrLst

            'MOD START 2017/10/05 必須項目チェックを行っていない場合にエラーが発生した場合、制度ポインタが例外発生箇所となる
            '           エラー発生時に必須項目チェックを行っているか否かはエラー行の列番号(e.ActiveColumnIndex)で判断するため、整合性チェックボタンの場合は
            '           最終行・1行目という制約（e.ActiveRowIndex < FarPoint.Win.Spread.Model.CustomSelectionPolicy.Last And e.ActiveRowIndex > 0から）を
            '           取り除きエラー行の制限なし。ただしエラーがないもしくはエラー一覧のスプレッドシートが存在しない場合には処理を抜ける必要がある。
            If .ActiveSheet.ActiveRowIndex > (.ActiveSheet.NonEmptyRowCount - 1) Then Exit Sub
            'MOD E N D  2017/10/05

            If KeyCode = 40 Then '↓

                ' Key 40 is Down. It moves one row down, and from the last filled row it wraps to
                ' row 0; with 4 errors, Down on row 3 selects row 0.
                If .ActiveSheet.ActiveRowIndex < (.ActiveSheet.NonEmptyRowCount - 1) Then

                    .ActiveSheet.SetActiveCell(.ActiveSheet.ActiveRowIndex + 1, .ActiveSheet.ActiveColumnIndex)
                    ' The click is replayed with a built CellClickEventArgs at the cell's
                    ' rectangle. The button argument is filled from KeyData, and
                    ' ssErrLst_ClickEvent reads only ColumnHeader and Row from it and sets Cancel.
                    Call ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
                ElseIf .ActiveSheet.ActiveRowIndex = (.ActiveSheet.NonEmptyRowCount - 1) Then
                    .ActiveSheet.SetActiveCell(0, .ActiveSheet.ActiveColumnIndex)
                    Call ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
                End If
            Else
                ' Key 38 is Up. It moves one row up, and from row 0 it wraps to the last filled
                ' row, replaying the click the same way.
                If KeyCode = 38 Then '↑
                    If .ActiveSheet.ActiveRowIndex > 0 Then
                        .ActiveSheet.SetActiveCell(.ActiveSheet.ActiveRowIndex - 1, .ActiveSheet.ActiveColumnIndex)
                        Call ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
                    Else
                        If .ActiveSheet.ActiveRowIndex = 0 Then
                            .ActiveSheet.SetActiveCell((.ActiveSheet.NonEmptyRowCount - 1), .ActiveSheet.ActiveColumnIndex)
                            Call ssErrLst_ClickEvent(ssErrLst, New CellClickEventArgs(New SpreadView(ssErrLst), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).X, .GetCellRectangle(0, 0, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Y, CType(eventArgs.KeyData, System.Windows.Forms.MouseButtons), False, False))
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Column 2 tips get the column 1 text, a carriage return and the trimmed original tip. Header
    ''' cells and all other cells get the same prompt text.
    ''' </summary>
    Private Sub ssErrLst_TextTipFetch(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssErrLst.TextTipFetch
        Dim e As System.Object

        With eventArgs

            If Not (.ColumnHeader) And .Row > -1 And .Column = 2 Then
                If Trim(.TipText) <> "" Then
                    e = Me.ssErrLst.ActiveSheet.GetText(.Row, 1)
                    .TipText = e & "：" & vbCr & Trim(.TipText)
                    .ShowTip = True
                Else
                    .TipText = "エラーを選択します"
                    .ShowTip = True
                End If
            Else
                .TipText = "エラーを選択します"
                .ShowTip = True
            End If

            .WrapText = True

        End With

    End Sub
#End Region

#Region "組票（ssKumi_-0～5）関連"

    Private Sub ssKumi_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssKumi_5.Leave, ssKumi_4.Leave, ssKumi_3.Leave, ssKumi_2.Leave, ssKumi_1.Leave, ssKumi_0.Leave
        ' The index is the eighth character of the control name, so "ssKumi_3" gives 3. All grid
        ' handlers depend on this name pattern and on single-digit suffixes.
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))
        Dim Frame As FarPoint.Win.Spread.FpSpread = eventSender
        With Frame
            ' The active cell's displayed text is written back as its text, which commits an
            ' unfinished edit before the leave logic runs.
            .ActiveSheet.SetText(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .ActiveSheet.Cells(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Text)

            ' ↓↓↓2020/01/19 カーソル移動が起こらず、移動済みの場所をデータが上書きするバグを修正
            ' フォーカス離脱時のイベントに移管しないと、カーソルが移動せずデータが上書きされてしまう
            ssKumi_LeaveCell(Frame, New LeaveCellEventArgs(New SpreadView(Frame), Frame.ActiveSheet.ActiveRowIndex, Frame.ActiveSheet.ActiveColumnIndex, 0, 0))
        End With

        Select Case Index
            Case 5
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Each data cell's tip is the text at the same row and column of the matching ssSeqKumi grid,
    ''' so the two grids must share one layout. Headers and negative indexes hide the tip.
    ''' </summary>
    Private Sub ssKumi_TextTipFetch(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssKumi_5.TextTipFetch, ssKumi_4.TextTipFetch, ssKumi_3.TextTipFetch, ssKumi_2.TextTipFetch, ssKumi_1.TextTipFetch, ssKumi_0.TextTipFetch
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))
        Dim e As Object

        With eventArgs
            If Not (.ColumnHeader) And Not (.RowHeader) And .Row > -1 And .Column > -1 Then
                Select Case Index
                    Case 0
                        e = ssSeqKumi_0.ActiveSheet.GetText(.Row, .Column)
                    Case 1
                        e = ssSeqKumi_1.ActiveSheet.GetText(.Row, .Column)
                    Case 2
                        e = ssSeqKumi_2.ActiveSheet.GetText(.Row, .Column)
                    Case 3
                        e = ssSeqKumi_3.ActiveSheet.GetText(.Row, .Column)
                    Case 4
                        e = ssSeqKumi_4.ActiveSheet.GetText(.Row, .Column)
                    Case 5
                        e = ssSeqKumi_5.ActiveSheet.GetText(.Row, .Column)
                End Select

                .TipText = Trim(e)
                .ShowTip = True
                .WrapText = True
            Else
                .TipText = ""
                .ShowTip = False
            End If
        End With
    End Sub

    Private Sub vsbErrMsg_Change(ByVal newScrollValue As Integer)
        ' The scroll value is in twips, and the label moves up by that amount; value 500 puts its
        ' top at -500 twips, converted to pixels.
        lblErrMsg2.Top = VB6.TwipsToPixelsY(-newScrollValue)
    End Sub

    Private Sub ssKumi_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssKumi_5.Enter, ssKumi_4.Enter, ssKumi_3.Enter, ssKumi_2.Enter, ssKumi_1.Enter, ssKumi_0.Enter
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))

        ' Entering grid 0 does nothing. Any grid at kj_lngSagyouKbn 3 or above does nothing as
        ' well, and its targets stay as they are.
        If Index = 0 Then
        ElseIf kj_lngSagyouKbn < 3 Then

            If Index = 5 Then
                Dim j As Integer
                Dim x As Integer
                Dim buf As Object
                Dim Rtn As Integer
                With ssKumi_5
                    If blnChkForcus Then
                        Rtn = 0
                        ' Rtn becomes the 1-based number of the last row that has any text from
                        ' column index 2 onward. The inner Exit For only stops that row's column
                        ' scan.
                        For x = 1 To .ActiveSheet.RowCount
                            For j = 3 To .ActiveSheet.ColumnCount

                                buf = .ActiveSheet.GetText(x - 1, j - 1)

                                If buf <> "" Then
                                    Rtn = x
                                    Exit For
                                End If
                            Next
                        Next x

                        ' Below 13, the cursor goes to the row after the last filled one. For
                        ' example, filled rows 0 to 3 give Rtn 4, then 5, so row index 4 and
                        ' column ColumnCount - 3 are chosen. An empty grid gives Rtn 1, which is
                        ' row 0 and the last column.
                        If Rtn < 13 Then
                            Rtn = Rtn + 1
                        End If

                        If Rtn > 1 Then
                            .ActiveSheet.SetActiveCell(Rtn - 1, .ActiveSheet.ColumnCount - 3)
                        Else
                            .ActiveSheet.SetActiveCell(Rtn - 1, .ActiveSheet.ColumnCount - 1)
                        End If
                        ' The jump is reported to ssKumi_LeaveCell with -1, -1 as the cell being
                        ' left, as in ssErrLst_ClickEvent.
                        ssKumi_LeaveCell(ssKumi_5, New LeaveCellEventArgs(New SpreadView(ssKumi_5), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                    End If

                    ' The flag is cleared on every entry to grid 5, even when the reposition above
                    ' did not run, so it repositions at most once for each time the flag is set.
                    blnChkForcus = False

                End With

            End If

            ' Entering grids 1 to 5 clears any pending jump target that ssErrLst_ClickEvent could
            ' otherwise reuse.
            kj_lngTargetSs = 0
            kj_lngTargetCol = 0
            kj_lngTargetRow = 0
        End If
    End Sub

    Private Sub ssKumi_ClickEvent(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssKumi_5.CellClick, ssKumi_4.CellClick, ssKumi_3.CellClick, ssKumi_2.CellClick, ssKumi_1.CellClick, ssKumi_0.CellClick
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))
        Dim Frame As FarPoint.Win.Spread.FpSpread

        ' At kj_lngSagyouKbn 3 or above, a click neither commits text nor reaches
        ' ssKumi_LeaveCell.
        If kj_lngSagyouKbn >= 3 Then
            Exit Sub
        End If

        Frame = eventSender
        With Frame

            ' The active cell's displayed text is committed as its text before the leave logic
            ' runs, the same as in ssKumi_Leave.
            .ActiveSheet.SetText(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .ActiveSheet.Cells(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Text)
        End With

        ' Only data cells are passed on. The old cell is given as 0, 0 and the clicked cell as the
        ' destination.
        If Not e.ColumnHeader And Not e.RowHeader And e.Column > -1 And e.Row > -1 Then
            Select Case Index
                Case 0
                    ssKumi_LeaveCell(ssKumi_0, New LeaveCellEventArgs(New SpreadView(ssKumi_0), 0, 0, e.Row, e.Column))
                Case 1
                    ssKumi_LeaveCell(ssKumi_1, New LeaveCellEventArgs(New SpreadView(ssKumi_1), 0, 0, e.Row, e.Column))
                Case 2
                    ssKumi_LeaveCell(ssKumi_2, New LeaveCellEventArgs(New SpreadView(ssKumi_2), 0, 0, e.Row, e.Column))
                Case 3
                    ssKumi_LeaveCell(ssKumi_3, New LeaveCellEventArgs(New SpreadView(ssKumi_3), 0, 0, e.Row, e.Column))
                Case 4
                    ssKumi_LeaveCell(ssKumi_4, New LeaveCellEventArgs(New SpreadView(ssKumi_4), 0, 0, e.Row, e.Column))
                Case 5
                    ssKumi_LeaveCell(ssKumi_5, New LeaveCellEventArgs(New SpreadView(ssKumi_5), 0, 0, e.Row, e.Column))
                Case Else
            End Select
        End If
    End Sub


    Private Sub ssKumi_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles ssKumi_5.Change, ssKumi_4.Change, ssKumi_3.Change, ssKumi_2.Change, ssKumi_1.Change, ssKumi_0.Change


        ' Only grid 5 re-validates on change; the other grids ignore the event.
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))

        Select Case Index
            Case 5
                ChkInput(Index)
            Case Else
        End Select

    End Sub

    ' ComboのCloseUpイベントを追加 20200107
    Private Sub ssKumi_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles ssKumi_5.ComboCloseUp, ssKumi_4.ComboCloseUp, ssKumi_3.ComboCloseUp, ssKumi_2.ComboCloseUp, ssKumi_1.ComboCloseUp, ssKumi_0.ComboCloseUp
        ' A combo selection in grid 5 is validated as soon as the list closes, not only when the
        ' cell changes.
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))

        Select Case Index
            Case 5
                ChkInput(Index)
            Case Else
        End Select
    End Sub

    Private Sub ssKumi_KeyUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ssKumi_5.KeyUp, ssKumi_4.KeyUp, ssKumi_3.KeyUp, ssKumi_2.KeyUp, ssKumi_1.KeyUp, ssKumi_0.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode

        Dim Index As Short
        ' This handler is also attached to the editing control in ssKumi_EditModeOn, so the sender
        ' can be the editor; the index then comes from its parent grid's name.
        If TypeOf eventSender Is FarPoint.Win.Spread.FpSpread Then
            Index = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))
        Else
            Index = CShort(CType(eventSender.Parent, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))
        End If

        ' Key 46 is Delete. Unlike Change, this calls ChkInput for any grid index, not just grid
        ' 5.
        If KeyCode = 46 Then '[Del]
            ChkInput(Index)
            Exit Sub
        End If

    End Sub
    Private Sub ssKumi_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ssKumi_5.PreviewKeyDown
        ' The sender is a button only when this handler runs on an editing control, having been
        ' attached there by ssKumi_EditModeOn.
        If TypeOf sender Is FarPoint.Win.FpButton Then '３０倍ボタン
            If e.KeyCode = Keys.Enter Then

                Dim ss As FarPoint.Win.Spread.FpSpread = CType(DirectCast(sender, FarPoint.Win.FpButton).Parent, FarPoint.Win.Spread.FpSpread)
                ' Enter on the button runs the same deletion as a click, on the active cell. The
                ' handler then detaches itself from the editor, and ssKumi_EditModeOff's
                ' RemoveHandler for a delegate not attached does nothing.
                ssKumi_ButtonClicked(ss, New EditorNotifyEventArgs(Nothing, Nothing, ss.ActiveSheet.ActiveRowIndex, ss.ActiveSheet.ActiveColumnIndex))
                RemoveHandler ss.EditingControl.PreviewKeyDown, AddressOf ssKumi_PreviewKeyDown

            End If
        End If
    End Sub
    Private Sub ssKumi_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles ssKumi_5.EditModeOn, ssKumi_4.EditModeOn, ssKumi_3.EditModeOn, ssKumi_2.EditModeOn, ssKumi_1.EditModeOn, ssKumi_0.EditModeOn
        Dim ss As FarPoint.Win.Spread.FpSpread = CType(sender, FarPoint.Win.Spread.FpSpread)
        ' The handlers attached here are removed in ssKumi_EditModeOff, so each edit session has
        ' one subscription and key handlers don't stack up.
        AddHandler ss.EditingControl.KeyUp, AddressOf ssKumi_KeyUpEvent
        AddHandler ss.EditingControl.PreviewKeyDown, AddressOf ssKumi_PreviewKeyDown

        If TypeOf ss.ActiveSheet.GetCellType(ss.ActiveSheet.ActiveRowIndex, ss.ActiveSheet.ActiveColumnIndex) Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then
            ' Storing a combo editor in the WithEvents field wires Combo_KeyDown and
            ' Combo_DropDown to it. The field is not cleared when editing ends.
            Me.Combo = DirectCast(ss.EditingControl, FarPoint.Win.FpCombo)
        End If
    End Sub

    Private Sub ssKumi_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles ssKumi_5.EditModeOff, ssKumi_4.EditModeOff, ssKumi_3.EditModeOff, ssKumi_2.EditModeOff, ssKumi_1.EditModeOff, ssKumi_0.EditModeOff
        Dim ss As FarPoint.Win.Spread.FpSpread = CType(sender, FarPoint.Win.Spread.FpSpread)
        RemoveHandler ss.EditingControl.KeyUp, AddressOf ssKumi_KeyUpEvent
        RemoveHandler ss.EditingControl.PreviewKeyDown, AddressOf ssKumi_PreviewKeyDown
    End Sub
    ''' <summary>
    ''' This holds the most recent combo editor, set in ssKumi_EditModeOn.
    ''' </summary>
    Private WithEvents Combo As FarPoint.Win.FpCombo
    Private Sub Combo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combo.KeyDown
        ' The flag records whether the key just pressed was Enter. It depends on KeyDown firing
        ' before DropDown.
        bEnterKey = (e.KeyCode = Keys.Enter)
    End Sub
    '    はっきりした動きがわからないのだけど、ドロップダウンリストがアクティブになっているときにＥｎｔｅｒキーを押すと　ｶｰｿﾙが動かないんだよね・・・

    '（仕様どおりでした）　SendKey関数を使って　ＴＡＢキーを送る事で解決！
    Private Sub Combo_DropDown(ByVal sender As System.Object, ByVal e As FarPoint.Win.DropDownEventArgs) Handles Combo.DropDown
        ' The drop-down is cancelled only when the Enter flag is set. The flag is cleared on every
        ' drop-down, so it applies to one opening only.
        e.Cancel = bEnterKey
        If bEnterKey Then
            SendKeys.Send("{Tab}")
        End If
        bEnterKey = False
    End Sub
    Private Sub ssKumi_ButtonClicked(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles ssKumi_5.ButtonClicked, ssKumi_4.ButtonClicked, ssKumi_3.ButtonClicked, ssKumi_2.ButtonClicked, ssKumi_1.ButtonClicked, ssKumi_0.ButtonClicked
        Dim sr As Integer 'スプレッド上の行
        Dim row As Integer
        Dim col As Integer
        Dim buf As Object
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))

        If Index = 5 Then
            With ssKumi_5
                ' sr ends as the 1-based last row of the leading block of filled rows, with row 1
                ' always counted. With rows 1 to 4 filled and row 5 empty, sr is 4; if every row
                ' is filled, sr is RowCount.
                sr = 1
                For row = 1 To ssKumi_5.ActiveSheet.RowCount
                    For col = 3 To ssKumi_5.ActiveSheet.ColumnCount

                        buf = ssKumi_5.ActiveSheet.GetText(row - 1, col - 1)

                        If buf <> "" Then
                            sr = row
                            Exit For
                        End If
                    Next
                    If sr <> row Then Exit For
                Next row

                ' The deletion runs only if the clicked row has text from column index 2 onward.
                ' Exit For makes sure it runs at most once.
                For col = 3 To ssKumi_5.ActiveSheet.ColumnCount

                    buf = ssKumi_5.ActiveSheet.GetText(e.Row, col - 1)

                    If Trim(buf) <> "" Then


                        .SuspendLayout()

                        '↓3行削除処理
                        .ActiveSheet.ClearRange(e.Row, 2, 1, .ActiveSheet.ColumnCount, True)

                        ' Rows below are copied up one place, and then everything from row index
                        ' sr - 1 is cleared, which drops the duplicate last row. With rows 0 to 3
                        ' filled and row 1 clicked, rows 2 and 3 move to 1 and 2, and row 3 is
                        ' cleared. A click on the sheet's last row is only cleared.
                        If e.Row + 1 < .ActiveSheet.RowCount Then
                            .ActiveSheet.CopyRange(e.Row + 1, 2, e.Row, 2, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                            .ActiveSheet.ClearRange(sr - 1, 2, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        End If

                        '↑3行削除処理
                        .ResumeLayout()

                        ' After a deletion, grid 5 is re-validated and then cmdChk_Click is run
                        ' with a new EventArgs.
                        Call ChkInput(Index)
                        Call cmdChk_Click(cmdChk, New System.EventArgs())
                        Exit For
                    End If
                Next
            End With

        End If

    End Sub

#End Region
End Class
