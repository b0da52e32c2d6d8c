' Moves keyboard focus across six grid controls, ssKumi_0 through ssKumi_5, as if they were one
' continuous entry area, and moves it out to the form's buttons at either end. The handler runs
' when a grid raises Advance, which happens when Tab or Enter would leave the grid. Forward moves
' go from a grid's trigger cell to the first entry cell of the next grid, or to cmdChk after the
' last grid. Backward moves go from a grid's first entry cell to the last cell of the previous
' grid, or to cmdErrALL or cmdCancel before the first grid. After each grid-to-grid move,
' ssKumi_LeaveCell is called by hand on the grid that received focus.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Partial Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all six grids. The sender tells it which grid raised the event, and
    ''' e.AdvanceNext tells it the direction, True for forward and False for backward.
    ''' </summary>
    Private Sub ssKumi_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles ssKumi_5.Advance, ssKumi_4.Advance, ssKumi_3.Advance, ssKumi_2.Advance, ssKumi_1.Advance, ssKumi_0.Advance

        ' Takes the grid number from the character at index 7 of the control's Name, which is the
        ' digit after "ssKumi_". For example, "ssKumi_3" gives 3. The conversion fails if a
        ' control with a different naming pattern is wired to this handler.
        Dim ii As Short = CShort(CType(sender, FarPoint.Win.Spread.FpSpread).Name.Substring(7, 1))

        ' nextY is a 1-based row number and DataLen is a column count. Together they pick the cell
        ' (nextY - 1, DataLen - 1) from which a forward move leaves the grid.
        Dim nextY As Integer
        Dim DataLen As Integer
        ' wkX is the 1-based column of the first entry cell in row 0. A backward move from that
        ' cell leaves the grid.
        Dim wkX As Integer
        Dim i As Integer
        Dim j As Integer

        ' The two branches differ only in how the forward trigger row of ssKumi_5 is found. The
        ' rules for grids 0 to 4 and the backward rules are the same in both branches.
        If kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then

            If ii = 5 Then
                ' Scans ssKumi_5 from the top, row by row, and stops at the first row whose cells
                ' from column index 2 onward all have empty text.
                nextY = 1
                For i = 1 To ssKumi_5.ActiveSheet.RowCount
                    For j = 3 To ssKumi_5.ActiveSheet.ColumnCount
                        ' i and j are 1-based, so GetText is read at (i - 1, j - 1). The scan
                        ' starts at j = 3, which skips the first two columns.
                        Dim objWk As Object = ssKumi_5.ActiveSheet.GetText(i - 1, j - 1)
                        If objWk <> "" Then
                            nextY = i
                            Exit For
                        End If
                    Next
                    ' A row with any text sets nextY to i, so nextY falling behind i marks the
                    ' first row with no text. Exiting here leaves i on that row.
                    If nextY <> i Then  '7/20
                        Exit For
                    End If
                Next
                ' For example, if rows 1 to 3 have text and row 4 is empty, the loop exits with i
                ' = 4, so nextY becomes 4 and the trigger row is index 3. When the scan ends with
                ' nextY at 13, nextY stays 13 and the trigger is on row index 12.
                If nextY = 13 Then
                    nextY = 13
                Else
                    nextY = i
                End If

                ' For example, with 10 columns DataLen is 8, so the forward trigger in ssKumi_5 is
                ' column index 7 and not the last column.
                DataLen = ssKumi_5.ActiveSheet.ColumnCount - 2
            Else
                ' Grids 0 to 4 always use their bottom-right cell as the forward trigger.
                Select Case ii
                    Case 0
                        nextY = ssKumi_0.ActiveSheet.RowCount
                        DataLen = ssKumi_0.ActiveSheet.ColumnCount
                    Case 1
                        nextY = ssKumi_1.ActiveSheet.RowCount
                        DataLen = ssKumi_1.ActiveSheet.ColumnCount
                    Case 2
                        nextY = ssKumi_2.ActiveSheet.RowCount
                        DataLen = ssKumi_2.ActiveSheet.ColumnCount
                    Case 3
                        nextY = ssKumi_3.ActiveSheet.RowCount
                        DataLen = ssKumi_3.ActiveSheet.ColumnCount
                    Case 4
                        nextY = ssKumi_4.ActiveSheet.RowCount
                        DataLen = ssKumi_4.ActiveSheet.ColumnCount
                End Select

            End If

            ' Only a forward move from exactly the trigger cell changes focus. Tab or Enter from
            ' any other cell is left to the grid's default behaviour.
            Select Case ii
                Case 0
                    If ssKumi_0.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_0.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ' Entry into grids 1 to 4 starts at their top-left cell (0, 0).
                        ssKumi_1.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_1.Focus()
                        ' Passes -1, -1 as the cell being left, because focus came from another
                        ' control, plus the newly set active cell. This way whatever
                        ' ssKumi_LeaveCell does for a cell change also runs for this move made in
                        ' code.
                        ssKumi_LeaveCell(ssKumi_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_1), -1, -1, ssKumi_1.ActiveSheet.ActiveRowIndex, ssKumi_1.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 1
                    If ssKumi_1.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_1.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_2.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_2.Focus()
                        ssKumi_LeaveCell(ssKumi_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_2), -1, -1, ssKumi_2.ActiveSheet.ActiveRowIndex, ssKumi_2.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 2
                    If ssKumi_2.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_2.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_3.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_3.Focus()
                        ssKumi_LeaveCell(ssKumi_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_3), -1, -1, ssKumi_3.ActiveSheet.ActiveRowIndex, ssKumi_3.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 3
                    If ssKumi_3.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_3.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_4.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_4.Focus()
                        ssKumi_LeaveCell(ssKumi_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_4), -1, -1, ssKumi_4.ActiveSheet.ActiveRowIndex, ssKumi_4.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 4
                    If ssKumi_4.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_4.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ' Entry into ssKumi_5 starts at column index 2. This matches the scan
                        ' above, which ignores the first two columns.
                        ssKumi_5.ActiveSheet.SetActiveCell(0, 2)
                        ssKumi_5.Focus()
                        ssKumi_LeaveCell(ssKumi_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_5), -1, -1, ssKumi_5.ActiveSheet.ActiveRowIndex, ssKumi_5.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 5
                    If ssKumi_5.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_5.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ' Forward past the last grid moves focus to cmdChk.
                        cmdChk.Focus()
                    End If
            End Select

            ' The first entry column differs per grid: column index 3 for ssKumi_0, index 2 for
            ' ssKumi_5, and index 0 for the rest. A backward move from row 0 at that column leaves
            ' the grid.
            If ii = 0 Then
                wkX = 4
            ElseIf ii = 5 Then
                wkX = 3
            Else
                wkX = 1
            End If

            ' This block requires Not e.AdvanceNext and the forward block requires e.AdvanceNext,
            ' so at most one of them acts per event. The forward block also changes only another
            ' grid's active cell, so this test on grid ii still sees the original position.
            Select Case ii
                Case 0
                    If ssKumi_0.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                           ssKumi_0.ActiveSheet.ActiveRowIndex = 0 And _
                          Not e.AdvanceNext Then
                        ' Backward from the first grid goes to cmdErrALL only when fraErr is
                        ' visible and cmdErrALL is enabled. Otherwise it goes to cmdCancel.
                        If fraErr.Visible Then
                            If cmdErrALL.Enabled Then
                                cmdErrALL.Focus()
                            Else
                                cmdCancel.Focus()
                            End If
                        Else
                            cmdCancel.Focus()
                        End If
                    End If
                Case 1
                    If ssKumi_1.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                           ssKumi_1.ActiveSheet.ActiveRowIndex = 0 And _
                          Not e.AdvanceNext Then

                        ' Backward entry into the previous grid lands on its bottom-right cell.
                        ' For ssKumi_0 to ssKumi_3 that cell is also the forward trigger.
                        ssKumi_0.ActiveSheet.SetActiveCell(ssKumi_0.ActiveSheet.RowCount - 1, ssKumi_0.ActiveSheet.ColumnCount - 1)
                        ssKumi_0.Focus()
                        ssKumi_LeaveCell(ssKumi_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_0), -1, -1, ssKumi_0.ActiveSheet.ActiveRowIndex, ssKumi_0.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 2
                    If ssKumi_2.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                           ssKumi_2.ActiveSheet.ActiveRowIndex = 0 And _
                          Not e.AdvanceNext Then

                        ssKumi_1.ActiveSheet.SetActiveCell(ssKumi_1.ActiveSheet.RowCount - 1, ssKumi_1.ActiveSheet.ColumnCount - 1)
                        ssKumi_1.Focus()
                        ssKumi_LeaveCell(ssKumi_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_1), -1, -1, ssKumi_1.ActiveSheet.ActiveRowIndex, ssKumi_1.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 3
                    If ssKumi_3.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                        ssKumi_3.ActiveSheet.ActiveRowIndex = 0 And _
                        Not e.AdvanceNext Then

                        ssKumi_2.ActiveSheet.SetActiveCell(ssKumi_2.ActiveSheet.RowCount - 1, ssKumi_2.ActiveSheet.ColumnCount - 1)
                        ssKumi_2.Focus()
                        ssKumi_LeaveCell(ssKumi_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_2), -1, -1, ssKumi_2.ActiveSheet.ActiveRowIndex, ssKumi_2.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 4
                    If ssKumi_4.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                       ssKumi_4.ActiveSheet.ActiveRowIndex = 0 And _
                       Not e.AdvanceNext Then

                        ssKumi_3.ActiveSheet.SetActiveCell(ssKumi_3.ActiveSheet.RowCount - 1, ssKumi_3.ActiveSheet.ColumnCount - 1)
                        ssKumi_3.Focus()
                        ssKumi_LeaveCell(ssKumi_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_3), -1, -1, ssKumi_3.ActiveSheet.ActiveRowIndex, ssKumi_3.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 5
                    If ssKumi_5.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                       ssKumi_5.ActiveSheet.ActiveRowIndex = 0 And _
                       Not e.AdvanceNext Then

                        ' ssKumi_4 is re-entered at its bottom-right cell, which is the same cell
                        ' its forward move starts from.
                        ssKumi_4.ActiveSheet.SetActiveCell(ssKumi_4.ActiveSheet.RowCount - 1, ssKumi_4.ActiveSheet.ColumnCount - 1)
                        ssKumi_4.Focus()
                        ssKumi_LeaveCell(ssKumi_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_4), -1, -1, ssKumi_4.ActiveSheet.ActiveRowIndex, ssKumi_4.ActiveSheet.ActiveColumnIndex))
                    End If
            End Select

        Else


            ' Sizes for grids 0 to 4 match the other branch. Only the ssKumi_5 case below differs.
            Select Case ii
                Case 0
                    DataLen = ssKumi_0.ActiveSheet.ColumnCount
                    nextY = ssKumi_0.ActiveSheet.RowCount
                Case 1
                    DataLen = ssKumi_1.ActiveSheet.ColumnCount
                    nextY = ssKumi_1.ActiveSheet.RowCount
                Case 2
                    DataLen = ssKumi_2.ActiveSheet.ColumnCount
                    nextY = ssKumi_2.ActiveSheet.RowCount
                Case 3
                    DataLen = ssKumi_3.ActiveSheet.ColumnCount
                    nextY = ssKumi_3.ActiveSheet.RowCount
                Case 4
                    DataLen = ssKumi_4.ActiveSheet.ColumnCount
                    nextY = ssKumi_4.ActiveSheet.RowCount
                Case 5

                    ' Here nextY counts the leading rows that hold real data, starting from 0, so
                    ' an empty grid can be told apart from a grid with one data row.
                    nextY = 0
                    ' 2014/05/23 (s) -----------
                    For i = 1 To ssKumi_5.ActiveSheet.RowCount
                        For j = 3 To ssKumi_5.ActiveSheet.ColumnCount
                            Dim objWk As Object = ssKumi_5.ActiveSheet.GetText(i - 1, j - 1)
                            ' A cell counts as data only when its text is neither empty nor "0",
                            ' so rows whose entry cells show only "0" end the scan.
                            If objWk <> "" And objWk <> "0" Then
                                nextY = i
                                Exit For
                            End If
                        Next
                        ' This stops at the first row without data. nextY is then the 1-based
                        ' number of the last data row above it.
                        If nextY <> i Then
                            Exit For
                        End If
                        ' 2014/05/23 (e) -----------
                    Next

                    ' Three outcomes are possible. If the scan ends with nextY at 13, the trigger
                    ' stays on row index 12. With no data rows, the trigger is the last column of
                    ' row 0. Otherwise the trigger is the row just below the data, at column index
                    ' ColumnCount - 3.
                    If nextY = 13 Then
                        nextY = 13
                        DataLen = ssKumi_5.ActiveSheet.ColumnCount - 2
                    ElseIf nextY = 0 Then
                        ' For example, if row 1 has no data, nextY goes from 0 to 1 and DataLen is
                        ' the full ColumnCount. Forward from the bottom-right cell of the first
                        ' row then reaches cmdChk.
                        nextY = 1
                        DataLen = ssKumi_5.ActiveSheet.ColumnCount
                    Else
                        ' For example, if rows 1 and 2 hold data and row 3 does not, nextY goes
                        ' from 2 to 3. With 10 columns the trigger is then the cell at row index
                        ' 2, column index 7.
                        nextY = nextY + 1
                        DataLen = ssKumi_5.ActiveSheet.ColumnCount - 2
                    End If

            End Select


            ' The forward moves repeat those of the other branch, using the nextY and DataLen
            ' worked out above.
            Select Case ii
                Case 0
                    If ssKumi_0.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_0.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_1.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_1.Focus()
                        ssKumi_LeaveCell(ssKumi_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_1), -1, -1, ssKumi_1.ActiveSheet.ActiveRowIndex, ssKumi_1.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 1
                    If ssKumi_1.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_1.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_2.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_2.Focus()
                        ssKumi_LeaveCell(ssKumi_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_2), -1, -1, ssKumi_2.ActiveSheet.ActiveRowIndex, ssKumi_2.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 2
                    If ssKumi_2.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_2.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_3.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_3.Focus()
                        ssKumi_LeaveCell(ssKumi_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_3), -1, -1, ssKumi_3.ActiveSheet.ActiveRowIndex, ssKumi_3.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 3
                    If ssKumi_3.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_3.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ssKumi_4.ActiveSheet.SetActiveCell(0, 0)
                        ssKumi_4.Focus()
                        ssKumi_LeaveCell(ssKumi_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_4), -1, -1, ssKumi_4.ActiveSheet.ActiveRowIndex, ssKumi_4.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 4
                    If ssKumi_4.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_4.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        ' ssKumi_5 is again entered at column index 2, past its first two columns.
                        ssKumi_5.ActiveSheet.SetActiveCell(0, 2)
                        ssKumi_5.Focus()
                        ssKumi_LeaveCell(ssKumi_5, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_5), -1, -1, ssKumi_5.ActiveSheet.ActiveRowIndex, ssKumi_5.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 5
                    If ssKumi_5.ActiveSheet.ActiveColumnIndex = DataLen - 1 And _
                        ssKumi_5.ActiveSheet.ActiveRowIndex = nextY - 1 And _
                        e.AdvanceNext Then

                        cmdChk.Focus()
                    End If
            End Select

            ' The same first entry columns as the other branch apply: index 3, 2 or 0 depending on
            ' the grid.
            If ii = 0 Then
                wkX = 4
            ElseIf ii = 5 Then
                wkX = 3
            Else
                wkX = 1
            End If

            ' This block and the forward block are exclusive through e.AdvanceNext, so overwriting
            ' DataLen and nextY below cannot affect the forward test.
            Select Case ii
                Case 0
                    If ssKumi_0.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                           ssKumi_0.ActiveSheet.ActiveRowIndex = 0 And _
                          Not e.AdvanceNext Then
                        ' The choice between cmdErrALL and cmdCancel is the same as in the other
                        ' branch.
                        If fraErr.Visible Then
                            If cmdErrALL.Enabled Then
                                cmdErrALL.Focus()
                            Else
                                cmdCancel.Focus()
                            End If
                        Else
                            cmdCancel.Focus()
                        End If
                    End If
                Case 1
                    If ssKumi_1.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                           ssKumi_1.ActiveSheet.ActiveRowIndex = 0 And _
                          Not e.AdvanceNext Then

                        ' DataLen and nextY are reused for the previous grid's size. The target is
                        ' still its bottom-right cell (RowCount - 1, ColumnCount - 1).
                        DataLen = ssKumi_0.ActiveSheet.ColumnCount
                        nextY = ssKumi_0.ActiveSheet.RowCount
                        ssKumi_0.ActiveSheet.SetActiveCell(nextY - 1, DataLen - 1)
                        ssKumi_0.Focus()
                        ssKumi_LeaveCell(ssKumi_0, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_0), -1, -1, ssKumi_0.ActiveSheet.ActiveRowIndex, ssKumi_0.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 2
                    If ssKumi_2.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                           ssKumi_2.ActiveSheet.ActiveRowIndex = 0 And _
                          Not e.AdvanceNext Then
                        DataLen = ssKumi_1.ActiveSheet.ColumnCount
                        nextY = ssKumi_1.ActiveSheet.RowCount
                        ssKumi_1.ActiveSheet.SetActiveCell(nextY - 1, DataLen - 1)
                        ssKumi_1.Focus()
                        ssKumi_LeaveCell(ssKumi_1, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_1), -1, -1, ssKumi_1.ActiveSheet.ActiveRowIndex, ssKumi_1.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 3
                    If ssKumi_3.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                        ssKumi_3.ActiveSheet.ActiveRowIndex = 0 And _
                        Not e.AdvanceNext Then

                        DataLen = ssKumi_2.ActiveSheet.ColumnCount
                        nextY = ssKumi_2.ActiveSheet.RowCount
                        ssKumi_2.ActiveSheet.SetActiveCell(nextY - 1, DataLen - 1)
                        ssKumi_2.Focus()
                        ssKumi_LeaveCell(ssKumi_2, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_2), -1, -1, ssKumi_2.ActiveSheet.ActiveRowIndex, ssKumi_2.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 4
                    If ssKumi_4.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                       ssKumi_4.ActiveSheet.ActiveRowIndex = 0 And _
                       Not e.AdvanceNext Then
                        DataLen = ssKumi_3.ActiveSheet.ColumnCount
                        nextY = ssKumi_3.ActiveSheet.RowCount
                        ssKumi_3.ActiveSheet.SetActiveCell(nextY - 1, DataLen - 1)
                        ssKumi_3.Focus()
                        ssKumi_LeaveCell(ssKumi_3, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_3), -1, -1, ssKumi_3.ActiveSheet.ActiveRowIndex, ssKumi_3.ActiveSheet.ActiveColumnIndex))
                    End If
                Case 5
                    If ssKumi_5.ActiveSheet.ActiveColumnIndex = wkX - 1 And _
                       ssKumi_5.ActiveSheet.ActiveRowIndex = 0 And _
                       Not e.AdvanceNext Then
                        ' The target in ssKumi_4 is its bottom-right cell. That is the same cell
                        ' its forward move to ssKumi_5 starts from, so Tab and Shift+Tab retrace
                        ' the same path.
                        DataLen = ssKumi_4.ActiveSheet.ColumnCount
                        nextY = ssKumi_4.ActiveSheet.RowCount
                        ssKumi_4.ActiveSheet.SetActiveCell(nextY - 1, DataLen - 1)
                        ssKumi_4.Focus()
                        ssKumi_LeaveCell(ssKumi_4, New FarPoint.Win.Spread.LeaveCellEventArgs(New FarPoint.Win.Spread.SpreadView(ssKumi_4), -1, -1, ssKumi_4.ActiveSheet.ActiveRowIndex, ssKumi_4.ActiveSheet.ActiveColumnIndex))
                    End If
            End Select
        End If

    End Sub


End Class
