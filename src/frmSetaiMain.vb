' Handles events for the frmSetai form's error list, six spread sheets ssSetai_0 to ssSetai_5, and
' two scroll bars that move a frame and a label. Most handlers read the sheet number from the
' sender's name and pass cell movement to ssSetai_LeaveCell as built LeaveCellEventArgs, using
' -1,-1 when the old or new side lies outside the sheet. Sheet 5 gets extra handling: edits, combo
' close-ups, Delete and its button cells call ChkInput, and a button click compacts rows. The form
' fields kj_lngSagyouKbn, kj_lngTargetSs and lngChkForcus gate and steer the focus logic, and
' EditModeOn and EditModeOff attach and detach editor handlers in pairs.
Imports FarPoint.Win.Spread
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to the active combo editor in ssSetai_EditModeOn; because it is WithEvents, assigning it
    ''' moves the Combo_KeyDown and Combo_DropDown handlers onto that editor.
    ''' </summary>
    Private WithEvents Combo As FarPoint.Win.FpCombo

    Private Sub ssErrLst_TextTipFetch(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssErrLst.TextTipFetch

        ' Tips for column 2 of data cells with non-blank text are prefixed by the column-1 text of
        ' the same row and a line break; every other position, headers included, gets a fixed
        ' prompt. Trim$ sends whitespace-only tips to the prompt branch.
        If e.ColumnHeader = False And e.RowHeader = False And e.Column = 2 And Trim$(e.TipText) <> "" Then
            Dim strItemName As Object = ssErrLst.ActiveSheet.GetText(e.Row, 1)
            e.TipText = strItemName & "：" & vbCr & Trim$(e.TipText)
            e.ShowTip = True
        Else
            e.TipText = "エラーを選択します"
            e.ShowTip = True

        End If
        e.WrapText = True
    End Sub
    Private Sub hsbCyosa_Change(ByVal newScrollValue As Integer)
        ' Negating the scroll value slides the frame left as the bar moves right; with a
        ' 15225-unit scale over 1015 pixels, 15 units make one pixel, so a value of 1500 puts the
        ' frame at -100.
        fraSetai.Left = CInt(VB6.ToPixelsUserX(-newScrollValue, 0, 15225, 1015))
    End Sub
    Private Sub ssSetai_TextTipFetch(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles ssSetai_0.TextTipFetch, ssSetai_1.TextTipFetch, ssSetai_2.TextTipFetch, ssSetai_3.TextTipFetch, ssSetai_4.TextTipFetch, ssSetai_5.TextTipFetch
        ' The digit after ssSetai_ is character 8 of the control name, so ssSetai_3 gives 3; every
        ' handler here uses the same rule, and a name without a digit there would make CShort
        ' throw.
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        Dim strCellData As Object

        ' The tip shows the text at the same row and column of the matching ssSeqSetai sheet, not
        ' of the hovered sheet, so the two sheets must share a layout.
        If e.ColumnHeader = False And e.RowHeader = False And e.Row > -1 And e.Column > -1 Then
            Select Case Index
                Case 0
                    strCellData = ssSeqSetai_0.ActiveSheet.GetText(e.Row, e.Column)
                Case 1
                    strCellData = ssSeqSetai_1.ActiveSheet.GetText(e.Row, e.Column)
                Case 2
                    strCellData = ssSeqSetai_2.ActiveSheet.GetText(e.Row, e.Column)
                Case 3
                    strCellData = ssSeqSetai_3.ActiveSheet.GetText(e.Row, e.Column)
                Case 4
                    strCellData = ssSeqSetai_4.ActiveSheet.GetText(e.Row, e.Column)
                Case 5
                    strCellData = ssSeqSetai_5.ActiveSheet.GetText(e.Row, e.Column)
            End Select
            e.TipText = Trim$(strCellData)
            e.ShowTip = True
            e.WrapText = True
        Else
            e.TipText = ""
            e.ShowTip = False

        End If
    End Sub
    Private Sub vsbErrMsg_Change(ByVal newScrollValue As Integer)
        ' Same scrolling idea vertically: the label moves up by the scroll value converted to
        ' pixels.
        lblErrMsg2.Top = CInt(VB6.TwipsToPixelsY(-newScrollValue))
    End Sub
    Private Sub ssSetai_Enter(eventSender As Object, eventArgs As System.EventArgs) Handles ssSetai_0.Enter, ssSetai_1.Enter, ssSetai_2.Enter, ssSetai_3.Enter, ssSetai_4.Enter, ssSetai_5.Enter
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim strCellData As Object

        ' Entering sheet 0 never runs the focus logic or resets the shared target fields.
        If Index = 0 Then Exit Sub

        ' The whole block, including the reset of the shared target fields, runs only when
        ' kj_lngSagyouKbn is below 3.
        If kj_lngSagyouKbn < 3 Then
            Select Case Index
                Case 1
                    With ssSetai_1
                        If kj_lngTargetSs = 0 Then
                            ' With no active cell the indexes are negative, so the top-left cell
                            ' is activated to give the reported move a valid target.
                            If .ActiveSheet.ActiveColumnIndex < 0 Or .ActiveSheet.ActiveRowIndex < 0 Then
                                .ActiveSheet.SetActiveCell(0, 0)
                            End If
                            ' Old position -1,-1 tells ssSetai_LeaveCell that focus is arriving
                            ' from outside the sheet.
                            Call ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                        End If
                    End With

                Case 5
                    With ssSetai_5
                        If lngChkForcus = 9 Then
                            j = 1
                            ' Finds the last 1-based row among the first RowCount-1 rows with any
                            ' text from column index 2 on; Exit For only leaves the column loop,
                            ' so later rows keep overwriting j. With data in rows 0 and 2, j ends
                            ' at 3; with no data it stays 1.
                            For i = 1 To .ActiveSheet.RowCount - 1
                                For k = 3 To .ActiveSheet.ColumnCount
                                    strCellData = .ActiveSheet.GetText(i - 1, k - 1)
                                    If strCellData <> "" Then
                                        j = i
                                        Exit For
                                    End If
                                Next
                            Next
                            ' Focus lands on the last column of that last filled row.
                            .ActiveSheet.SetActiveCell(j - 1, .ActiveSheet.ColumnCount - 1)
                            Call ssSetai_LeaveCell(ssSetai_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_5), -1, -1, .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex))
                        End If
                    End With
            End Select

            ' Clearing these after every handled entry means a pending focus target is used at
            ' most once.
            lngChkForcus = 0

            kj_lngTargetSs = 0
            kj_lngTargetCol = 0
            kj_lngTargetRow = 0
        End If

    End Sub
    Private Sub ssSetai_Leave(eventSender As Object, eventArgs As System.EventArgs) Handles ssSetai_0.Leave, ssSetai_1.Leave, ssSetai_2.Leave, ssSetai_3.Leave, ssSetai_4.Leave, ssSetai_5.Leave
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        Dim frm As FarPoint.Win.Spread.FpSpread = CType(eventSender, FarPoint.Win.Spread.FpSpread)

        With frm
            ' Writing the cell's displayed text back as its value commits what the editor shows
            ' before the move is reported.
            .ActiveSheet.SetText(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .ActiveSheet.Cells(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Text)
            ' New position -1,-1 reports that focus has left the sheet entirely.
            Call ssSetai_LeaveCell(frm, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(frm), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, -1, -1))
        End With

    End Sub
    Private Sub ssSetai_ClickEvent(eventSender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles ssSetai_0.CellClick, ssSetai_1.CellClick, ssSetai_2.CellClick, ssSetai_3.CellClick, ssSetai_4.CellClick, ssSetai_5.CellClick
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))

        If kj_lngSagyouKbn < 3 Then


            Dim frm As FarPoint.Win.Spread.FpSpread = CType(eventSender, FarPoint.Win.Spread.FpSpread)

            With frm
                ' The current cell is committed and reported as left first, then a data-cell click
                ' is reported as a move from 0,0 to the clicked cell; header clicks stop after the
                ' first step.
                .ActiveSheet.SetText(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, .ActiveSheet.Cells(.ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex).Text)
                Call ssSetai_LeaveCell(frm, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(frm), .ActiveSheet.ActiveRowIndex, .ActiveSheet.ActiveColumnIndex, -1, -1))
            End With
            If e.ColumnHeader = False And e.RowHeader = False Then
                Select Case Index
                    Case 0
                        Call ssSetai_LeaveCell(ssSetai_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_0), 0, 0, e.Row, e.Column))
                    Case 1
                        Call ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), 0, 0, e.Row, e.Column))
                    Case 2
                        Call ssSetai_LeaveCell(ssSetai_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_2), 0, 0, e.Row, e.Column))
                    Case 3
                        Call ssSetai_LeaveCell(ssSetai_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_3), 0, 0, e.Row, e.Column))
                    Case 4
                        Call ssSetai_LeaveCell(ssSetai_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_4), 0, 0, e.Row, e.Column))
                    Case 5
                        Call ssSetai_LeaveCell(ssSetai_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_5), 0, 0, e.Row, e.Column))
                End Select

            End If
        End If
    End Sub

    Private Sub ssSetai_Change(eventSender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles ssSetai_0.Change, ssSetai_1.Change, ssSetai_2.Change, ssSetai_3.Change, ssSetai_4.Change, ssSetai_5.Change
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        ' Only sheet 5 rechecks input on change; combo close-up and the Delete key below follow
        ' the same rule.
        If (Index = 5) Then
            Call ChkInput(Index)
        End If
    End Sub

    Private Sub ssSetai_ComboCloseUp(eventSender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles ssSetai_0.ComboCloseUp, ssSetai_1.ComboCloseUp, ssSetai_2.ComboCloseUp, ssSetai_3.ComboCloseUp, ssSetai_4.ComboCloseUp, ssSetai_5.ComboCloseUp
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        If (Index = 5) Then
            Call ChkInput(Index)
        End If
    End Sub
    Private Sub ssSetai_KeyUpEvent(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles ssSetai_0.KeyUp, ssSetai_1.KeyUp, ssSetai_2.KeyUp, ssSetai_3.KeyUp, ssSetai_4.KeyUp, ssSetai_5.KeyUp
        Dim Index As Short
        ' The sender is either the spread or its editing control, attached in ssSetai_EditModeOn;
        ' for the editor, the sheet number comes from its parent spread.
        If (TypeOf eventSender Is FarPoint.Win.Spread.FpSpread) Then
            Index = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        Else
            Index = CShort(CType(eventSender.Parent, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        End If
        If eventArgs.KeyCode = Windows.Forms.Keys.Delete And Index = 5 Then
            Call ChkInput(Index)
        End If
    End Sub
    Private Sub ssSetai_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ssSetai_5.PreviewKeyDown
        ' Only button editors react; on Enter the handler fakes a button click at the active cell,
        ' then detaches itself from the current editing control so a repeated Enter is not handled
        ' again.
        If TypeOf sender IsNot FarPoint.Win.FpButton Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            Dim ss As FarPoint.Win.Spread.FpSpread = CType(CType(sender, FarPoint.Win.FpButton).Parent, FarPoint.Win.Spread.FpSpread)
            ssSetai_ButtonClicked(ss, New FarPoint.Win.Spread.EditorNotifyEventArgs(Nothing, Nothing, ss.ActiveSheet.ActiveRowIndex, ss.ActiveSheet.ActiveColumnIndex))
            RemoveHandler ss.EditingControl.PreviewKeyDown, AddressOf ssSetai_PreviewKeyDown
        End If
    End Sub
    Private Sub ssSetai_EditModeOn(sender As Object, e As System.EventArgs) Handles ssSetai_0.EditModeOn, ssSetai_1.EditModeOn, ssSetai_2.EditModeOn, ssSetai_4.EditModeOn, ssSetai_5.EditModeOn
        Dim ss As FarPoint.Win.Spread.FpSpread = CType(sender, FarPoint.Win.Spread.FpSpread)
        ' Each add here is undone in ssSetai_EditModeOff, which keeps repeated edits from stacking
        ' duplicate handlers on one editor and calling ChkInput several times per key.
        AddHandler ss.EditingControl.KeyUp, AddressOf ssSetai_KeyUpEvent
        AddHandler ss.EditingControl.PreviewKeyDown, AddressOf ssSetai_PreviewKeyDown
        ' Only combo cells replace Combo; for other cell types it keeps the last combo editor.
        If TypeOf ss.ActiveSheet.GetCellType(ss.ActiveSheet.ActiveRowIndex, ss.ActiveSheet.ActiveColumnIndex) Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then Combo = CType(ss.EditingControl, FarPoint.Win.FpCombo)
    End Sub
    Private Sub ssSetai_EditModeOff(sender As Object, e As System.EventArgs) Handles ssSetai_0.EditModeOff, ssSetai_1.EditModeOff, ssSetai_2.EditModeOff, ssSetai_4.EditModeOff, ssSetai_5.EditModeOff
        Dim ss As FarPoint.Win.Spread.FpSpread = CType(sender, FarPoint.Win.Spread.FpSpread)
        RemoveHandler ss.EditingControl.PreviewKeyDown, AddressOf ssSetai_PreviewKeyDown
        RemoveHandler ss.EditingControl.KeyUp, AddressOf ssSetai_KeyUpEvent
    End Sub

    Private Sub Combo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Combo.KeyDown
        ' Records whether the latest key in the combo was Enter, for Combo_DropDown to read.
        bEnterKey = (e.KeyCode = Keys.Enter)
    End Sub

    Private Sub Combo_DropDown(sender As Object, e As FarPoint.Win.DropDownEventArgs) Handles Combo.DropDown
        ' A drop-down opened by Enter is cancelled and turned into a Tab, moving to the next cell
        ' instead; the flag is cleared afterward so a later drop-down opens normally.
        e.Cancel = bEnterKey
        If bEnterKey Then
            SendKeys.Send("{Tab}")
        End If
        bEnterKey = False
    End Sub


    Private Sub ssSetai_ButtonClicked(ByVal eventSender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles ssSetai_0.ButtonClicked, ssSetai_1.ButtonClicked, ssSetai_2.ButtonClicked, ssSetai_3.ButtonClicked, ssSetai_4.ButtonClicked, ssSetai_5.ButtonClicked
        'ボタンが押された（存在しない行を入力）時、その行以降の行を詰める
        Dim Index As Short = CShort(CType(eventSender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1))
        If Index = 5 Then
            With ssSetai_5
                Dim i As Integer
                Dim j As Integer
                Dim k As Integer
                Dim strCellData As Object

                ' Same scan as in ssSetai_Enter: k becomes the 1-based number of the last filled
                ' row, or 1 when no row has data.
                k = 1
                For i = 1 To .ActiveSheet.RowCount - 1
                    For j = 3 To .ActiveSheet.ColumnCount
                        strCellData = .ActiveSheet.GetText(i - 1, j - 1)
                        If strCellData <> "" Then
                            k = i
                            Exit For
                        End If
                    Next
                Next
                ' Only rows at or above the last filled row are compacted; clicks below it change
                ' nothing.
                If e.Row <= (k - 1) Then
                    '存在しない行なら詰める
                    .SuspendLayout()
                    ' Clears the clicked row from column 2, shifts the rows below it up by one,
                    ' then blanks from the old last filled row down, since its content now also
                    ' sits one row higher. With data in rows 0 to 4 (k = 5) and a click on row 1,
                    ' rows 0 to 3 end up holding old rows 0, 2, 3 and 4, and row 4 is empty.
                    .ActiveSheet.ClearRange(e.Row, 2, 1, .ActiveSheet.ColumnCount, True)

                    ' When the clicked row is one of the last two rows, only the clear runs and
                    ' nothing is shifted.
                    If e.Row + 1 < .ActiveSheet.RowCount - 1 Then
                        .ActiveSheet.CopyRange(e.Row + 1, 2, e.Row, 2, .ActiveSheet.RowCount - 2, .ActiveSheet.ColumnCount - 1, True)

                        .ActiveSheet.ClearRange(k - 1, 2, .ActiveSheet.RowCount - 2, .ActiveSheet.ColumnCount, True)
                    End If
                    .ResumeLayout()

                    ' After compacting, ChkInput runs, then cmdChk's click handler as if the
                    ' button were pressed, then GetGoukei, in that order.
                    Call ChkInput(Index)

                    cmdChk_Click(cmdChk, New System.EventArgs())
                    Call GetGoukei()
                End If
            End With

        End If

    End Sub

End Class
