' Moves keyboard focus along the chain of spreads ssSetai_1 to ssSetai_5 when cell navigation runs
' past the edge of a sheet, going forward past the effective last cell and backward past the first
' editable cell. The handler finds the spread that raised the event, works out that spread's
' effective last row and column, and compares them with the active cell and e.AdvanceNext.
' kj_HFVariable_v08.kj_lngSagyouKbn selects one of two row-limit layouts, with value 2 using full
' sheets for spreads 1 to 4. Each jump sets the target cell, focuses the target spread and then
' calls ssSetai_LeaveCell directly for the new cell. Past either end of the chain, focus leaves
' the spreads for cmdChk forward, or for cmdErrALL or cmdCancel backward.
Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで必要です。"
#End Region

#Region "Advanceイベント"

    Private Sub ssSetai_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles ssSetai_0.Advance, ssSetai_1.Advance, ssSetai_2.Advance, ssSetai_3.Advance, ssSetai_4.Advance, ssSetai_5.Advance

        ' Takes the spread number from the ninth character of the sender's Name, which is the
        ' digit after the eight-character "ssSetai_" prefix. A Name without a digit there would
        ' make the Int16 conversion throw.
        Dim ssnum As Int16 = CType(CType(sender, FarPoint.Win.Spread.FpSpread).Name.Substring(8, 1), Int16)
        ' ssSetai_0 is wired to this handler but never takes part in the chain, so its Advance
        ' events do nothing.
        If ssnum = 0 Then Exit Sub

        Dim Max_Clm As Integer 'スプレッドの最大列数
        Dim Max_Row As Integer 'スプレッドの最大行数

        'スプレッドのデータの有無を調べる為のもの
        Dim ii As Integer
        Dim jj As Integer
        Dim s_buf As Object
        ' Column of the first editable cell, plus one, in the sender's row 0. A backward advance
        ' from that column jumps to the previous spread. It is 1 for spreads 1 to 4 and 3 for
        ' spread 5, because the first two columns of spread 5 are skipped.
        Dim iJyuMax_Clm As Integer

        '**窓口がアクティブ時
        If kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then
            ' First the effective bounds are computed, and then two separate Select blocks act on
            ' them. The forward block needs AdvanceNext True and the backward block needs it
            ' False, so at most one of them moves focus.
            Select Case ssnum
                Case 5
                    Max_Row = 1
                    ' Scans spread 5 row by row (1-based jj, 0-based index jj-1), looking in
                    ' columns 3..ColumnCount (0-based 2 and up) for any non-empty text. A filled
                    ' row sets Max_Row to jj. The first unfilled row ends the scan. The last sheet
                    ' row is never examined.
                    For jj = 1 To ssSetai_5.ActiveSheet.RowCount - 1
                        For ii = 3 To ssSetai_5.ActiveSheet.ColumnCount
                            s_buf = ssSetai_5.ActiveSheet.GetText(jj - 1, ii - 1)
                            If s_buf <> "" Then
                                Max_Row = jj
                                Exit For
                            End If
                        Next
                        ' Max_Row starts at 1, so an empty row 1 does not end the scan here. For
                        ' example, rows 1 to 3 filled and row 4 empty gives Max_Row 3. An
                        ' all-empty sheet gives Max_Row 1, because the scan stops at jj 2.
                        If Max_Row <> jj Then
                            Exit For
                        End If
                    Next jj
                    '行数が無い場合は、１行目を設定
                    If Max_Row = 13 Then
                        Max_Row = 13
                    Else
                        ' The forward exit row is one past the last filled row, so the user can
                        ' type into the first blank row before leaving. Rows 1 to 3 filled gives
                        ' Max_Row 4, which is 0-based row 3. An all-empty sheet gives 2 in this
                        ' branch. A value of 13 is kept as it is instead of being incremented.
                        Max_Row = Max_Row + 1
                    End If
                    Max_Clm = ssSetai_5.ActiveSheet.ColumnCount
                Case 1
                    Max_Row = ssSetai_1.ActiveSheet.RowCount
                    Max_Clm = ssSetai_1.ActiveSheet.ColumnCount
                Case 2
                    Max_Row = ssSetai_2.ActiveSheet.RowCount
                    Max_Clm = ssSetai_2.ActiveSheet.ColumnCount
                Case 3
                    Max_Row = ssSetai_3.ActiveSheet.RowCount
                    Max_Clm = ssSetai_3.ActiveSheet.ColumnCount
                Case 4
                    Max_Row = ssSetai_4.ActiveSheet.RowCount
                    Max_Clm = ssSetai_4.ActiveSheet.ColumnCount
            End Select

            Select Case ssnum
                Case 1
                    ' Forward exit happens only on the last column of row Max_Row-1 with
                    ' AdvanceNext True. For spreads 1 to 4 in this branch, that cell is the last
                    ' cell of the sheet. And is the non-short-circuit operator, so every
                    ' comparison is evaluated.
                    If (ssSetai_1.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_1.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ssSetai_2.ActiveSheet.SetActiveCell(0, 0)
                        ssSetai_2.Focus()
                        ' Focus changes made in code are followed by an explicit ssSetai_LeaveCell
                        ' call. The previous row and column are passed as -1, -1, and the new row
                        ' and column are the cell just activated. The handler's per-cell
                        ' processing therefore runs for the entered cell.
                        ssSetai_LeaveCell(ssSetai_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_2), -1, -1, ssSetai_2.ActiveSheet.ActiveRowIndex, ssSetai_2.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 2
                    If (ssSetai_2.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_2.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ssSetai_3.ActiveSheet.SetActiveCell(0, 0)
                        ssSetai_3.Focus()
                        ssSetai_LeaveCell(ssSetai_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_3), -1, -1, ssSetai_3.ActiveSheet.ActiveRowIndex, ssSetai_3.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 3
                    If (ssSetai_3.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_3.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ssSetai_4.ActiveSheet.SetActiveCell(0, 0)
                        ssSetai_4.Focus()
                        ssSetai_LeaveCell(ssSetai_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_4), -1, -1, ssSetai_4.ActiveSheet.ActiveRowIndex, ssSetai_4.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 4
                    If (ssSetai_4.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_4.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ' Spread 5 is entered at column index 2, matching the scan and iJyuMax_Clm
                        ' 3, which both skip its first two columns.
                        ssSetai_5.ActiveSheet.SetActiveCell(0, 2)
                        ssSetai_5.Focus()
                        ssSetai_LeaveCell(ssSetai_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_5), -1, -1, ssSetai_5.ActiveSheet.ActiveRowIndex, ssSetai_5.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 5
                    If (ssSetai_5.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_5.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ' Spread 5 is the end of the chain, so a forward advance from its exit
                        ' cell leaves the spreads for cmdChk.
                        cmdChk.Focus()
                    End If
            End Select


            Select Case ssnum
                Case 1
                    iJyuMax_Clm = 1
                    ' Backward exit from spread 1 at cell (0,0) leaves the chain. Focus goes to
                    ' cmdErrALL only while fraErr is shown and cmdErrALL is enabled, and to
                    ' cmdCancel otherwise.
                    If ssSetai_1.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_1.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                        If fraErr.Visible = True Then
                            If cmdErrALL.Enabled Then
                                cmdErrALL.Focus()
                            Else
                                cmdCancel.Focus()
                            End If
                        Else
                            cmdCancel.Focus()
                        End If
                    End If
                Case 2
                    iJyuMax_Clm = 1
                    If ssSetai_2.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_2.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                        ' In this branch a backward jump lands on the true last cell of the
                        ' previous sheet, which is (RowCount-1, ColumnCount-1).
                        ssSetai_1.ActiveSheet.SetActiveCell(ssSetai_1.ActiveSheet.RowCount - 1, ssSetai_1.ActiveSheet.ColumnCount - 1)
                        ssSetai_1.Focus()
                        ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, ssSetai_1.ActiveSheet.ActiveRowIndex, ssSetai_1.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 3
                    iJyuMax_Clm = 1
                    If ssSetai_3.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_3.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                        ssSetai_2.ActiveSheet.SetActiveCell(ssSetai_2.ActiveSheet.RowCount - 1, ssSetai_2.ActiveSheet.ColumnCount - 1)
                        ssSetai_2.Focus()
                        ssSetai_LeaveCell(ssSetai_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_2), -1, -1, ssSetai_2.ActiveSheet.ActiveRowIndex, ssSetai_2.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 4
                    iJyuMax_Clm = 1
                    If ssSetai_4.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_4.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                        ssSetai_3.ActiveSheet.SetActiveCell(ssSetai_3.ActiveSheet.RowCount - 1, ssSetai_3.ActiveSheet.ColumnCount - 1)
                        ssSetai_3.Focus()
                        ssSetai_LeaveCell(ssSetai_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_3), -1, -1, ssSetai_3.ActiveSheet.ActiveRowIndex, ssSetai_3.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 5
                    ' Backward exit from spread 5 is checked at (0,2), the same cell that a
                    ' forward entry lands on.
                    iJyuMax_Clm = 3
                    If ssSetai_5.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_5.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                        ssSetai_4.ActiveSheet.SetActiveCell(ssSetai_4.ActiveSheet.RowCount - 1, ssSetai_4.ActiveSheet.ColumnCount - 1)
                        ssSetai_4.Focus()
                        ssSetai_LeaveCell(ssSetai_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_4), -1, -1, ssSetai_4.ActiveSheet.ActiveRowIndex, ssSetai_4.ActiveSheet.ActiveColumnIndex))
                    End If
            End Select

        Else
            '**レセ作成時

            '列番号格納
            Select Case ssnum
                Case 1
                    Max_Clm = ssSetai_1.ActiveSheet.ColumnCount
                    Max_Row = ssSetai_1.ActiveSheet.RowCount
                Case 2
                    Max_Clm = ssSetai_2.ActiveSheet.ColumnCount
                    ' In this branch, spreads 2 to 4 treat their last sheet row as outside the
                    ' navigable range. With RowCount 5, the forward exit row is 0-based row 3.
                    ' Spread 1 keeps its full RowCount here.
                    Max_Row = ssSetai_2.ActiveSheet.RowCount - 1
                Case 3
                    Max_Clm = ssSetai_3.ActiveSheet.ColumnCount
                    Max_Row = ssSetai_3.ActiveSheet.RowCount - 1
                Case 4
                    Max_Clm = ssSetai_4.ActiveSheet.ColumnCount
                    Max_Row = ssSetai_4.ActiveSheet.RowCount - 1
                Case 5
                    ' Max_Row starts at 0 in this branch. An empty row 1 ends the scan
                    ' immediately, and the all-empty case is mapped to 1 below.
                    Max_Row = 0

                    For jj = 1 To ssSetai_5.ActiveSheet.RowCount - 1
                        For ii = 3 To ssSetai_5.ActiveSheet.ColumnCount
                            s_buf = ssSetai_5.ActiveSheet.GetText(jj - 1, ii - 1)
                            ' Text of "0" counts as empty here as well as "", so zero-filled rows
                            ' do not extend the range.
                            If s_buf <> "" And s_buf <> "0" Then
                                Max_Row = jj
                                Exit For
                            End If
                        Next
                        If Max_Row <> jj Then
                            Exit For
                        End If
                    Next jj
                    '行数が無い場合は、１行目を設定
                    If Max_Row = 13 Then
                        Max_Row = 13
                    ElseIf Max_Row = 0 Then
                        ' No filled row gives an exit row of 1, which is 0-based row 0. Otherwise
                        ' the calculation is the same as in the other branch: last filled row plus
                        ' one, with 13 kept as it is.
                        Max_Row = 1
                    Else
                        Max_Row = Max_Row + 1
                    End If
                    Max_Clm = ssSetai_5.ActiveSheet.ColumnCount
            End Select

            ' In this branch, each backward check sits in the Else of its forward check, so it is
            ' skipped when the forward condition matched.
            Select Case ssnum
                Case 1
                    If (ssSetai_1.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_1.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ssSetai_2.ActiveSheet.SetActiveCell(0, 0)
                        ssSetai_2.Focus()
                        ssSetai_LeaveCell(ssSetai_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_2), -1, -1, ssSetai_2.ActiveSheet.ActiveRowIndex, ssSetai_2.ActiveSheet.ActiveColumnIndex))
                    Else
                        ' The first editable column of spread 1 depends on the text at row 0,
                        ' column 1. Text starting with "5" makes column 0 the backward exit.
                        ' Anything else, including empty text, makes it column 2.
                        s_buf = ssSetai_1.ActiveSheet.GetText(0, 1)
                        If Strings.Left(s_buf, 1) = "5" Then
                            iJyuMax_Clm = 1
                        Else
                            iJyuMax_Clm = 3
                        End If
                        ' A backward advance from that cell in row 0 leaves spread 1 for cmdErrALL
                        ' or cmdCancel, using the same rule as the other branch.
                        If ssSetai_1.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_1.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                            If fraErr.Visible = True Then
                                If cmdErrALL.Enabled Then
                                    cmdErrALL.Focus()
                                Else
                                    cmdCancel.Focus()
                                End If
                            Else
                                cmdCancel.Focus()
                            End If
                        End If
                    End If
                Case 2
                    If (ssSetai_2.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_2.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ssSetai_3.ActiveSheet.SetActiveCell(0, 0)
                        ssSetai_3.Focus()
                        ssSetai_LeaveCell(ssSetai_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_3), -1, -1, ssSetai_3.ActiveSheet.ActiveRowIndex, ssSetai_3.ActiveSheet.ActiveColumnIndex))
                    Else
                        iJyuMax_Clm = 1
                        If ssSetai_2.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_2.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                            ' The bounds are recomputed for the previous spread, excluding its
                            ' last row. With RowCount 5 and ColumnCount 4, the cell activated is
                            ' (3, 3).
                            Max_Clm = ssSetai_1.ActiveSheet.ColumnCount
                            Max_Row = ssSetai_1.ActiveSheet.RowCount - 1
                            ssSetai_1.ActiveSheet.SetActiveCell(Max_Row - 1, Max_Clm - 1)
                            ssSetai_1.Focus()
                            ssSetai_LeaveCell(ssSetai_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_1), -1, -1, ssSetai_1.ActiveSheet.ActiveRowIndex, ssSetai_1.ActiveSheet.ActiveColumnIndex))
                        End If
                    End If
                Case 3
                    If (ssSetai_3.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_3.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ssSetai_4.ActiveSheet.SetActiveCell(0, 0)
                        ssSetai_4.Focus()
                        ssSetai_LeaveCell(ssSetai_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_4), -1, -1, ssSetai_4.ActiveSheet.ActiveRowIndex, ssSetai_4.ActiveSheet.ActiveColumnIndex))
                    Else
                        iJyuMax_Clm = 1
                        If ssSetai_3.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_3.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                            Max_Clm = ssSetai_2.ActiveSheet.ColumnCount
                            Max_Row = ssSetai_2.ActiveSheet.RowCount - 1
                            ssSetai_2.ActiveSheet.SetActiveCell(Max_Row - 1, Max_Clm - 1)
                            ssSetai_2.Focus()
                            ssSetai_LeaveCell(ssSetai_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_2), -1, -1, ssSetai_2.ActiveSheet.ActiveRowIndex, ssSetai_2.ActiveSheet.ActiveColumnIndex))
                        End If
                    End If
                Case 4
                    If (ssSetai_4.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_4.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        ' Forward entry into spread 5 uses column index 2 in both branches.
                        ssSetai_5.ActiveSheet.SetActiveCell(0, 2)
                        ssSetai_5.Focus()
                        ssSetai_LeaveCell(ssSetai_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_5), -1, -1, ssSetai_5.ActiveSheet.ActiveRowIndex, ssSetai_5.ActiveSheet.ActiveColumnIndex))
                    Else
                        iJyuMax_Clm = 1
                        If ssSetai_4.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_4.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                            Max_Clm = ssSetai_3.ActiveSheet.ColumnCount
                            Max_Row = ssSetai_3.ActiveSheet.RowCount - 1
                            ssSetai_3.ActiveSheet.SetActiveCell(Max_Row - 1, Max_Clm - 1)
                            ssSetai_3.Focus()
                            ssSetai_LeaveCell(ssSetai_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_3), -1, -1, ssSetai_3.ActiveSheet.ActiveRowIndex, ssSetai_3.ActiveSheet.ActiveColumnIndex))
                        End If
                    End If
                Case 5
                    ' Max_Row here comes from the data scan, so the forward exit follows the
                    ' filled rows rather than the sheet size.
                    If (ssSetai_5.ActiveSheet.ActiveColumnIndex = Max_Clm - 1 And ssSetai_5.ActiveSheet.ActiveRowIndex = Max_Row - 1) And e.AdvanceNext = True Then
                        cmdChk.Focus()
                    Else
                        ' The backward exit from spread 5 is at (0,2). Like the other backward
                        ' jumps in this branch, it lands on the previous spread's second-to-last
                        ' row.
                        iJyuMax_Clm = 3
                        If ssSetai_5.ActiveSheet.ActiveColumnIndex = iJyuMax_Clm - 1 And ssSetai_5.ActiveSheet.ActiveRowIndex = 0 And e.AdvanceNext = False Then
                            Max_Clm = ssSetai_4.ActiveSheet.ColumnCount
                            Max_Row = ssSetai_4.ActiveSheet.RowCount - 1
                            ' The target is (RowCount-2, ColumnCount-1) of spread 4.
                            ' ssSetai_LeaveCell is then called with that cell as the new position.
                            ssSetai_4.ActiveSheet.SetActiveCell(Max_Row - 1, Max_Clm - 1)
                            ssSetai_4.Focus()
                            ssSetai_LeaveCell(ssSetai_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssSetai_4), -1, -1, ssSetai_4.ActiveSheet.ActiveRowIndex, ssSetai_4.ActiveSheet.ActiveColumnIndex))
                        End If
                    End If
            End Select

        End If

    End Sub

#End Region

End Class
