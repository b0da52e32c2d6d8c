' Sets up two FarPoint Spread grids on the form for entering whole-number amounts, and keeps the
' status bar date and time current. LockHokenshaSpread picks grid 1 or grid 2 by pIndex. Only when
' kj_HFVariable_v08.kj_lngSagyouKbn equals 1 does it give cells a currency type with comma
' separators and no symbol, add row and column total formulas, and lock the computed cells so
' users edit only the input cells. Timer1_Tick writes today's date and the HH:mm time into two
' status bar panels on every tick of Timer1.
Imports FarPoint.Win.Spread

Partial Friend Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pIndex is never assigned here, so passing it ByRef has no effect on the caller; any value
    ''' other than 1 or 2 leaves both grids untouched.
    ''' </summary>
    Private Sub LockHokenshaSpread(ByRef pIndex As Short)
        Dim i As Short
        With Me

            Select Case pIndex
                Case 1

                    With ssHokensha_1

                        '医療介護別
                        If (kj_HFVariable_v08.kj_lngSagyouKbn) = 1 Then

                            ' Rows 0 to 14 of column A hold per-row totals; this currency type is
                            ' replaced by the configured one a few lines below.
                            .ActiveSheet.Cells(0, 0, 14, 0).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(0, 0, 14, 0).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(0, 0, 14, 0).VerticalAlignment = CellVerticalAlignment.Center

                            ' Allows whole numbers from 0 to 9,999,999 with a comma separator and
                            ' no currency symbol.
                            Dim t As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t.MinimumValue = CDec("0")
                            t.MaximumValue = CDec("9999999")
                            t.ShowSeparator = True
                            t.ShowCurrencySymbol = False
                            t.DecimalPlaces = 0
                            t.Separator = ","
                            t.EnableSubEditor = False

                            .ActiveSheet.Cells(0, 0, 14, 0).CellType = t
                            ' With protection on, locking rows 0 to 14 of column A keeps users
                            ' from overwriting the row totals set by the loop below.
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = False
                            .ActiveSheet.Cells(0, 0, 14, 0).Locked = True

                            For i = 1 To 15
                                ' Spreadsheet row numbers start at 1 while cell indexes start at
                                ' 0, hence i - 1. For i = 3, row index 2 of column A gets
                                ' IF(OR(B3<>"",C3<>""),SUM(B3:C3),""), so a row stays blank rather
                                ' than showing 0 until B or C has a value.
                                .ActiveSheet.Cells(i - 1, 0).Formula = "IF(OR(B" & i & "<>""""," & "C" & i & "<>"""")," & "SUM(B" & i & ":C" & i & ")," & """"")"
                            Next

                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = True

                            ' Unlocks every row from column B onward for input; the two total
                            ' cells in row 15 are locked again further down, and that later lock
                            ' must stay after this line or the totals become editable.
                            .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = False
                            .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center

                            Dim t1 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t1.MinimumValue = CDec("0")
                            t1.MaximumValue = CDec("9999999")
                            t1.ShowSeparator = True
                            t1.ShowCurrencySymbol = False
                            t1.DecimalPlaces = 0
                            t1.Separator = ","
                            t1.EnableSubEditor = False

                            ' Input cells in columns B onward get the same 0 to 9,999,999
                            ' whole-number rule as the row totals.
                            .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = t1

                            ' Row 15 of column A is the grand total of the fifteen row totals, and
                            ' it stays blank while all of A1 to A15 are blank.
                            .ActiveSheet.Cells(15, 0, 15, 0).Formula = "IF(OR(A1<>""""," & "A2<>""""," & "A3<>""""," & "A4<>""""," & "A5<>""""," & "A6<>""""," & "A7<>""""," & "A8<>""""," & "A9<>""""," & "A10<>""""," & "A11<>""""," & "A12<>""""," & "A13<>""""," & "A14<>""""," & "A15<>"""")," & "SUM(A1:A15)," & """"")"
                            .ActiveSheet.Cells(15, 0, 15, 0).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(15, 0, 15, 0).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(15, 0, 15, 0).VerticalAlignment = CellVerticalAlignment.Center

                            ' Unlike the other formats, this one sets no minimum, maximum or
                            ' decimal places.
                            Dim t2 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t2.ShowSeparator = True
                            t2.ShowCurrencySymbol = False
                            t2.Separator = ","
                            t2.EnableSubEditor = False

                            .ActiveSheet.Cells(15, 0, 15, 0).CellType = t2
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = False			'・予定保険者名は入力可

                            .ActiveSheet.Cells(15, 0, 15, 0).Locked = True


                            .ActiveSheet.Cells(16, 0, .ActiveSheet.RowCount - 1, 0).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(16, 0, .ActiveSheet.RowCount - 1, 0).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(16, 0, .ActiveSheet.RowCount - 1, 0).VerticalAlignment = CellVerticalAlignment.Center

                            Dim t4 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t4.MinimumValue = CDec("0")
                            t4.MaximumValue = CDec("9999999")
                            t4.ShowSeparator = True
                            t4.ShowCurrencySymbol = False
                            t4.DecimalPlaces = 0
                            t4.Separator = ","
                            t4.EnableSubEditor = False

                            .ActiveSheet.Cells(16, 0, .ActiveSheet.RowCount - 1, 0).CellType = t4
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = True
                            .ActiveSheet.Cells(16, 0, .ActiveSheet.RowCount - 1, 0).Locked = False

                            ' Column B total in row 15, blank until any of B1 to B15 has a value,
                            ' and locked against input.
                            .ActiveSheet.Cells(15, 1, 15, 1).Formula = "IF(OR(B1<>""""," & "B2<>""""," & "B3<>""""," & "B4<>""""," & "B5<>""""," & "B6<>""""," & "B7<>""""," & "B8<>""""," & "B9<>""""," & "B10<>""""," & "B11<>""""," & "B12<>""""," & "B13<>""""," & "B14<>""""," & "B15<>"""")," & "SUM(B1:B15)," & """"")"
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = False
                            .ActiveSheet.Cells(15, 1, 15, 1).Locked = True

                            ' Same total for column C. Since this is the last change to
                            ' DefaultStyle.Locked in this branch, the sheet default ends up
                            ' unlocked; cells given their own Locked value keep it.
                            .ActiveSheet.Cells(15, 2, 15, 2).Formula = "IF(OR(C1<>""""," & "C2<>""""," & "C3<>""""," & "C4<>""""," & "C5<>""""," & "C6<>""""," & "C7<>""""," & "C8<>""""," & "C9<>""""," & "C10<>""""," & "C11<>""""," & "C12<>""""," & "C13<>""""," & "C14<>""""," & "C15<>"""")," & "SUM(C1:C15)," & """"")"
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = False
                            .ActiveSheet.Cells(15, 2, 15, 2).Locked = True
                        End If
                        ' Runs for grid 1 whatever kj_lngSagyouKbn holds, so the headers and
                        ' corner never inherit the lock.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False
                    End With

                Case 2

                    With ssHokensha_2
                        '医療介護別
                        If (kj_HFVariable_v08.kj_lngSagyouKbn) = 1 Then

                            ' On grid 2, row 0 columns A and B are input cells up to
                            ' 999,999,999,999, and column D uses the same limit.
                            .ActiveSheet.Cells(0, 0, 0, 1).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(0, 0, 0, 1).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(0, 0, 0, 1).VerticalAlignment = CellVerticalAlignment.Center

                            Dim t As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t.MinimumValue = CDec("0")
                            t.MaximumValue = 999999999999
                            t.ShowSeparator = True
                            t.ShowCurrencySymbol = False
                            t.DecimalPlaces = 0
                            t.Separator = ","
                            t.EnableSubEditor = False

                            .ActiveSheet.Cells(0, 0, 0, 1).CellType = t
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = True
                            .ActiveSheet.Cells(0, 0, 0, 1).Locked = False


                            .ActiveSheet.Cells(0, 3, 0, 3).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(0, 3, 0, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(0, 3, 0, 3).VerticalAlignment = CellVerticalAlignment.Center

                            Dim t3 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t3.MinimumValue = CDec("0")
                            t3.MaximumValue = 999999999999
                            t3.ShowSeparator = True
                            t3.ShowCurrencySymbol = False
                            t3.DecimalPlaces = 0
                            t3.Separator = ","
                            t3.EnableSubEditor = False

                            .ActiveSheet.Cells(0, 3, 0, 3).CellType = t3
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = True
                            .ActiveSheet.Cells(0, 3, 0, 3).Locked = False

                            .ActiveSheet.Cells(0, 2, 0, 2).CellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
                            .ActiveSheet.Cells(0, 2, 0, 2).HorizontalAlignment = CellHorizontalAlignment.Right
                            .ActiveSheet.Cells(0, 2, 0, 2).VerticalAlignment = CellVerticalAlignment.Center

                            ' Column C format; unlike the other formats here, it leaves
                            ' EnableSubEditor at its default.
                            Dim t2 As New FarPoint.Win.Spread.CellType.CurrencyCellType
                            t2.MinimumValue = CDec("0")
                            t2.MaximumValue = 999999999999
                            t2.ShowSeparator = True
                            t2.ShowCurrencySymbol = False
                            t2.DecimalPlaces = 0
                            t2.Separator = ","

                            .ActiveSheet.Cells(0, 2, 0, 2).CellType = t2
                            .ActiveSheet.Cells(0, 2, 0, 2).Formula = "IF(OR(A1<>""""," & "B1<>"""")," & "SUM(A1:B1)," & """"")"
                            .ActiveSheet.Protect = True
                            .ActiveSheet.DefaultStyle.Locked = False
                            .ActiveSheet.Cells(0, 2, 0, 2).Locked = True
                        End If
                        ' As with grid 1, the headers are unlocked even when kj_lngSagyouKbn is
                        ' not 1.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False
                    End With
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Today is converted to text in the current culture's date format, and the time uses a 24-hour
    ''' clock, so a new minute shows only at the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '日付
        _StatusBar1_Panel2.Text = Today
        '時刻
        _StatusBar1_Panel3.Text = Format(Now, "HH:mm")

    End Sub
End Class
