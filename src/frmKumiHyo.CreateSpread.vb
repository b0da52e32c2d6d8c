' Resets the group-entry screen of frmKumiHyo to its starting state. It clears the status and
' error labels and empties the error-list grid. It then walks the six entry grids ssKumi_0 to
' ssKumi_5, clearing their data, restoring colors and assigning cell types and lock flags
' according to kj_lngSagyouKbn. When kj_lngSagyouKbn is 1, it also fills the first grid and the
' shared kj_ki_* records and arrays from the kj_strIniVal* values and copies them into the
' matching *_ini variables, so a working set and an initial set exist side by side. Finally the
' four title grids get header labels built from the era name and the year in kj_strIniValNendoW,
' and any runtime error is routed to a handler that logs it.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once the grids and, for kj_lngSagyouKbn 1, the records have been reset, and
    ''' stays False if an error is raised before that point. i_blnSSAllClear is passed ByRef but
    ''' only read here: True also blanks the prefecture and association labels.
    ''' </summary>
    Public Function CreateSpread(ByRef i_blnSSAllClear As Boolean) As Boolean

        ' j drives both the six-pass grid loop and, later, the loops over the 12-element record
        ' arrays.
        Dim j As Integer
        Dim lngYear As Integer
        ' Declared once, but a new instance is created for each of ssKumi_1 to ssKumi_4, so each
        ' of those sheets is given its own cell type object.
        Dim cCurrencyCellType As FarPoint.Win.Spread.CellType.CurrencyCellType

        ' Any runtime error from here on jumps to ERR_PROC, which logs it and leaves the function
        ' with whatever value the result holds at that moment.
        On Error GoTo ERR_PROC

        ' Starting from False means that an error raised before the grid and record setup is
        ' complete returns False to the caller.
        CreateSpread = False

        '画面上のラベル初期化
        lblUpdate.Text = ""
        lblBango.Text = ""
        lblErrMsg1.Text = ""
        lblErrMsg2.Text = ""
        ' lblErrCnt is indexed as a control array; both elements go back to black text on white,
        ' while lblErrKbn returns to black on the system control color.
        lblErrCnt(0).Text = ""
        lblErrCnt(0).ForeColor = System.Drawing.Color.Black
        lblErrCnt(0).BackColor = System.Drawing.Color.White
        lblErrCnt(1).Text = ""
        lblErrCnt(1).ForeColor = System.Drawing.Color.Black
        lblErrCnt(1).BackColor = System.Drawing.Color.White
        lblErrKbn.Text = ""
        lblErrKbn.ForeColor = System.Drawing.Color.Black
        lblErrKbn.BackColor = System.Drawing.SystemColors.Control

        ' The prefecture and association labels are blanked only on a full clear; otherwise their
        ' text is kept, although the kj_lngSagyouKbn 1 path further down overwrites them anyway.
        If i_blnSSAllClear Then
            '画面上のラベル初期化
            lblPrefecture.Text = ""
            lblAssoc.Text = ""
        End If

        ' Scrolls the error message view to the top and then calls the change handler directly
        ' with that value, so whatever it shows for position 0 is recomputed now instead of
        ' depending on the assignment raising an event.
        vsbErrMsg.Value = 0
        Call vsbErrMsg_Change(vsbErrMsg.Value)

        'エラーリスト表示Spread初期化
        With ssErrLst
            ' Layout is suspended while rows are resized and cleared, so the grid is redrawn once
            ' at ResumeLayout rather than after each change.
            .SuspendLayout()

            ' Setting the row count first makes the clear and the color reset below cover exactly
            ' ERR_LIST_ROW_CNT rows, whatever row count earlier use left behind.
            .ActiveSheet.RowCount = ERR_LIST_ROW_CNT

            '全選択してクリア
            .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
            ' ClearRange takes row and column counts, while Cells takes inclusive end indices,
            ' hence RowCount versus RowCount - 1: with 10 rows both cover rows 0 to 9. ClearRange
            ' was called with dataOnly True, which leaves formatting in place, so the background
            ' is reset separately here.
            .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.SystemColors.Control

            .ResumeLayout()
            ' The header row is outside the cleared body range, so its color is set on its own
            ' after layout resumes.
            .ActiveSheet.ColumnHeader.Rows(0).BackColor = System.Drawing.SystemColors.Control
        End With

        ' Each pass handles one grid, with j 0 to 5 mapped onto ssKumi_0 to ssKumi_5 by the Select
        ' Case, so adding a grid means extending both the loop bound and the cases.
        For j = 0 To 5
            Select Case j
                Case 0
                    '組入力用Spread初期化
                    With ssKumi_0
                        ' For kj_lngSagyouKbn 3 and above the grid is skipped by Tab navigation;
                        ' for lower values it stays a tab stop. Every grid in this loop applies
                        ' the same rule.
                        If kj_lngSagyouKbn >= 3 Then
                            .TabStop = False
                        Else
                            .TabStop = True
                        End If


                        '全選択してクリア
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        ' After the data-only clear, the whole body is repainted white so that
                        ' colors from earlier use do not carry over.
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        ' Protection is switched on while lock flags are set and switched off
                        ' again at the end of the block, so the sheet is left unprotected whatever
                        ' kj_lngSagyouKbn is.
                        .ActiveSheet.Protect = True
                        ' For kj_lngSagyouKbn 3, 4 or 5 the sheet default becomes unlocked and
                        ' column 3 is flagged locked in every row; other values change no lock
                        ' flags here.
                        Select Case kj_lngSagyouKbn
                            Case 3, 4, 5
                                If j = 0 Then
                                    .ActiveSheet.Protect = True
                                    .ActiveSheet.DefaultStyle.Locked = False
                                    .ActiveSheet.Cells(0, 3, .ActiveSheet.RowCount - 1, 3).Locked = True
                                End If
                            Case Else

                        End Select

                        ' Row header, column header and sheet corner default styles are marked
                        ' unlocked, as is also done on ssKumi_5.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False
                        .ActiveSheet.Protect = False
                    End With
                Case 1
                    '組入力用Spread初期化
                    With ssKumi_1
                        If kj_lngSagyouKbn >= 3 Then
                            .TabStop = False
                        Else
                            .TabStop = True
                        End If


                        '全選択してクリア
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ActiveSheet.Protect = True
                        ' A new currency cell type for this sheet; it is configured only when
                        ' kj_lngSagyouKbn is 1 or 3 to 5.
                        cCurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
                        ' Both handled branches make every cell a right-aligned, vertically
                        ' centered whole number from 0 to 999999999999, shown with comma grouping
                        ' and no currency symbol; only 3 to 5 also lock all cells. Any other value
                        ' assigns no cell type here.
                        Select Case kj_lngSagyouKbn
                            Case 1
                                ' The cell type is assigned to the range both before and after its
                                ' properties are set, so the range ends up holding the fully
                                ' configured instance.
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                            Case 3, 4, 5
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                ' The sheet default is unlocked and then every body cell is
                                ' flagged locked, so on this sheet only the column header default
                                ' style is explicitly unlocked afterwards.
                                .ActiveSheet.Protect = True
                                .ActiveSheet.DefaultStyle.Locked = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = True
                            Case Else

                        End Select
                        ' Only the column header default style is unlocked here; unlike ssKumi_0
                        ' and ssKumi_5, the row header and sheet corner styles are not touched.
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False

                        ' Protection is switched off before moving on to the next grid, as it is
                        ' for every grid.
                        .ActiveSheet.Protect = False
                    End With
                Case 2
                    '組入力用Spread初期化
                    With ssKumi_2
                        If kj_lngSagyouKbn >= 3 Then
                            .TabStop = False
                        Else
                            .TabStop = True
                        End If
                        '全選択してクリア
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ActiveSheet.Protect = True
                        ' ssKumi_2 follows the same rules as ssKumi_1: whole numbers from 0 to
                        ' 999999999999 for kj_lngSagyouKbn 1 and 3 to 5, with all cells locked
                        ' only for 3 to 5.
                        cCurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
                        Select Case kj_lngSagyouKbn
                            ' In this branch the cell type is assigned to the range before its
                            ' limits and formatting are set, and it is not assigned again
                            ' afterwards.
                            Case 1
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                            Case 3, 4, 5
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Protect = True
                                .ActiveSheet.DefaultStyle.Locked = False
                                ' As for ssKumi_1, the sheet default is unlocked and then every
                                ' body cell is flagged locked.
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = True
                            Case Else

                        End Select
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False

                        .ActiveSheet.Protect = False
                    End With
                Case 3
                    '組入力用Spread初期化
                    With ssKumi_3
                        If kj_lngSagyouKbn >= 3 Then
                            .TabStop = False
                        Else
                            .TabStop = True
                        End If

                        '全選択してクリア
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ActiveSheet.Protect = True
                        ' ssKumi_3 repeats the ssKumi_1 setup with its own freshly created cell
                        ' type instance.
                        cCurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
                        Select Case kj_lngSagyouKbn
                            Case 1
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                            Case 3, 4, 5
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Protect = True
                                .ActiveSheet.DefaultStyle.Locked = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = True
                            Case Else

                        End Select
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False

                        .ActiveSheet.Protect = False
                    End With
                Case 4
                    '組入力用Spread初期化
                    With ssKumi_4
                        If kj_lngSagyouKbn >= 3 Then
                            .TabStop = False
                        Else
                            .TabStop = True
                        End If

                        '全選択してクリア
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        .ActiveSheet.Protect = True
                        ' ssKumi_4 repeats the ssKumi_1 setup with its own freshly created cell
                        ' type instance.
                        cCurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
                        Select Case kj_lngSagyouKbn
                            Case 1
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType

                            Case 3, 4, 5
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType.MinimumValue = CDbl("0")
                                cCurrencyCellType.MaximumValue = CDbl("999999999999")
                                cCurrencyCellType.ShowSeparator = True
                                cCurrencyCellType.ShowCurrencySymbol = False
                                cCurrencyCellType.DecimalPlaces = 0
                                cCurrencyCellType.Separator = ","
                                cCurrencyCellType.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).CellType = cCurrencyCellType
                                .ActiveSheet.Protect = True
                                .ActiveSheet.DefaultStyle.Locked = False
                                .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = True
                            Case Else

                        End Select
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False

                        ' Protection is switched off before the final grid is handled.
                        .ActiveSheet.Protect = False
                    End With
                Case 5
                    '組入力用Spread初期化
                    With ssKumi_5
                        If kj_lngSagyouKbn >= 3 Then
                            .TabStop = False
                        Else
                            .TabStop = True
                        End If


                        '全選択してクリア
                        .ActiveSheet.ClearRange(0, 2, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                        ' ssKumi_5 keeps its first two columns: the clear starts at column 2 and
                        ' only columns from 2 onward are repainted white, so data in columns 0 and
                        ' 1 survives a reset.
                        .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        ' Column 1 is painted with the system control color in all rows, and
                        ' column 8 likewise from row 1 down; row 0 of column 8 keeps the white set
                        ' just above.
                        .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).BackColor = System.Drawing.SystemColors.Control
                        .ActiveSheet.Cells(1, 8, .ActiveSheet.RowCount - 1, 8).BackColor = System.Drawing.SystemColors.Control
                        ' Column 8 from row 1 down becomes a plain text cell and is flagged locked
                        ' below, while the sheet default stays unlocked.
                        .ActiveSheet.Cells(1, 8, .ActiveSheet.RowCount - 1, 8).CellType = New FarPoint.Win.Spread.CellType.TextCellType()

                        .ActiveSheet.Protect = True
                        .ActiveSheet.DefaultStyle.Locked = False
                        .ActiveSheet.Cells(1, 8, .ActiveSheet.RowCount - 1, 8).Locked = True
                        .ActiveSheet.Protect = True
                        ' For kj_lngSagyouKbn 1, rows from 2 down are locked across all columns
                        ' and columns 5 and 6 get bounded whole-number cell types. For 3 to 5,
                        ' only the vertical alignment of columns 5 and 6 is set, and other values
                        ' add nothing.
                        Select Case kj_lngSagyouKbn
                            Case 1
                                .ActiveSheet.Protect = True
                                .ActiveSheet.DefaultStyle.Locked = False
                                ' Example: with 10 rows this locks rows 2 to 9, leaving only rows
                                ' 0 and 1 with the unlocked default.
                                .ActiveSheet.Cells(2, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).Locked = True

                                Dim cCurrencyCellType1 As FarPoint.Win.Spread.CellType.CurrencyCellType
                                cCurrencyCellType1 = New FarPoint.Win.Spread.CellType.CurrencyCellType()
                                ' Column 5 accepts whole numbers from 1 to 64 with no decimals and
                                ' no currency symbol. A separate instance is used because column 6
                                ' needs a different range.
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = cCurrencyCellType1
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType1.MinimumValue = CDbl("1")
                                cCurrencyCellType1.MaximumValue = CDbl("64")
                                cCurrencyCellType1.ShowSeparator = True
                                cCurrencyCellType1.ShowCurrencySymbol = False
                                cCurrencyCellType1.DecimalPlaces = 0
                                cCurrencyCellType1.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).CellType = cCurrencyCellType1

                                Dim cCurrencyCellType2 As FarPoint.Win.Spread.CellType.CurrencyCellType
                                cCurrencyCellType2 = New FarPoint.Win.Spread.CellType.CurrencyCellType()
                                ' Column 6 gets its own instance limited to 1 to 12 with no
                                ' decimals; unlike column 5, it is assigned to the range only
                                ' once, after configuration.
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 1, 6).HorizontalAlignment = CellHorizontalAlignment.Right
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 1, 6).VerticalAlignment = CellVerticalAlignment.Center
                                cCurrencyCellType2.MinimumValue = CDbl("1")
                                cCurrencyCellType2.MaximumValue = CDbl("12")
                                cCurrencyCellType2.ShowSeparator = True
                                cCurrencyCellType2.ShowCurrencySymbol = False
                                cCurrencyCellType2.DecimalPlaces = 0
                                cCurrencyCellType2.EnableSubEditor = False
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 1, 6).CellType = cCurrencyCellType2
                            Case 3, 4, 5
                                ' This branch assigns no cell type to columns 5 and 6; only their
                                ' vertical alignment is set.
                                .ActiveSheet.Cells(0, 5, .ActiveSheet.RowCount - 1, 5).VerticalAlignment = CellVerticalAlignment.Center
                                .ActiveSheet.Cells(0, 6, .ActiveSheet.RowCount - 1, 6).VerticalAlignment = CellVerticalAlignment.Center
                            Case Else

                        End Select
                        ' As on ssKumi_0, the row header, column header and corner styles are
                        ' unlocked, and then protection is switched off before the loop ends.
                        .ActiveSheet.RowHeader.DefaultStyle.Locked = False
                        .ActiveSheet.ColumnHeader.DefaultStyle.Locked = False
                        .ActiveSheet.SheetCorner.DefaultStyle.Locked = False

                        .ActiveSheet.Protect = False
                    End With
            End Select
        Next j

        '情報Windowが常に上になるようにする
        fraKUMI.BringToFront()

        '新規作成の場合のみ保険者、都道府県データ読込み
        If kj_lngSagyouKbn = 1 Then
            '都道府県、県内支部連合会名のラベルをプロパティの値で初期化する
            lblPrefecture.Text = kj_strIniValTodoufukenName
            ' These labels take their text from kj_strIniVal* values, replacing whatever the
            ' i_blnSSAllClear branch left in them.
            lblAssoc.Text = kj_strIniValHokensyaName

            '選択された保険者の情報を組入れ用Sprに設定する
            ssKumi_0.ActiveSheet.SetText(0, 0, kj_strIniValTodoufukenNo)
            ' Row 0 of ssKumi_0 receives the prefecture number, the insurer number and
            ' kj_strIniValHihokensyaKibo in columns 0, 1 and 2. These are the same three values
            ' copied into K_01 to K_03 below.
            ssKumi_0.ActiveSheet.SetText(0, 1, kj_strIniValHokensyaNo)
            ssKumi_0.ActiveSheet.SetText(0, 2, kj_strIniValHihokensyaKibo)

            'カレント組順番号
            kj_lngNowIdx = 0

            '最大組合せ数
            kj_lngMaxSeq = 99

            ' K_01 to K_03 take the three initial values converted to character arrays of their
            ' own lengths. Every other field is filled with spaces at a fixed width: 5 for K_04,
            ' and 12, 12 and 9 for K_n1, K_n2 and K_n3 in each of the four groups. For example,
            ' K_13 becomes nine space characters.
            With kj_ki_details_rec
                .K_01 = CType(kj_strIniValTodoufukenNo, Char())
                .K_02 = CType(kj_strIniValHokensyaNo, Char())
                .K_03 = CType(kj_strIniValHihokensyaKibo, Char())
                .K_04 = Space(5).ToCharArray()
                .K_11 = Space(12).ToCharArray()
                .K_12 = Space(12).ToCharArray()
                .K_13 = Space(9).ToCharArray()
                .K_21 = Space(12).ToCharArray()
                .K_22 = Space(12).ToCharArray()
                .K_23 = Space(9).ToCharArray()
                .K_31 = Space(12).ToCharArray()
                .K_32 = Space(12).ToCharArray()
                .K_33 = Space(9).ToCharArray()
                .K_41 = Space(12).ToCharArray()
                .K_42 = Space(12).ToCharArray()
                .K_43 = Space(9).ToCharArray()


            End With

            ' K_51, K_52 and K_54 become one space each and K_53 five spaces; each element of
            ' kj_ki_private_rec2 below gets the same widths for K_51 to K_53.
            With kj_ki_private_rec
                .K_51 = " ".ToCharArray
                .K_52 = " ".ToCharArray
                .K_53 = Space(5).ToCharArray
                .K_54 = " ".ToCharArray
            End With

            ' ReDim without Preserve discards earlier contents. An upper bound of 11 gives 12
            ' elements, indexes 0 to 11, and kj_ki_Age is sized the same way so both arrays can be
            ' walked with one index.
            ReDim kj_ki_private_rec2(11)
            ReDim kj_ki_Age(11)
            ' Each of the 12 entries is reset: its age text becomes an empty string and its K_51
            ' to K_53 fields become spaces. K_54 is not set on these elements.
            For j = 0 To UBound(kj_ki_private_rec2)

                kj_ki_Age(j) = ""
                With kj_ki_private_rec2(j)
                    .K_51 = " ".ToCharArray
                    .K_52 = " ".ToCharArray
                    .K_53 = Space(5).ToCharArray
                End With

            Next j
            ' The history is cut back to a single entry whose PRIVATES and AGE arrays each hold
            ' one element. Its HEADER is read further down as the starting header.
            ReDim kj_ki_history_rec(0)

            ReDim kj_ki_history_rec(0).PRIVATES(0)
            ReDim kj_ki_history_rec(0).AGE(0)
            '初期値をコピー
            kj_ki_details_ini_rec = kj_ki_details_rec
            kj_ki_private_ini_rec = kj_ki_private_rec


            ' The ini arrays are sized to 12 like their sources and filled element by element;
            ' both loops depend on source and target sharing the upper bound 11.
            ReDim kj_ki_private_ini_rec2(11)
            ReDim kj_ki_Age_ini(11)
            For j = 0 To UBound(kj_ki_private_rec2)
                kj_ki_private_ini_rec2(j) = kj_ki_private_rec2(j)
            Next j
            For j = 0 To UBound(kj_ki_Age)
                kj_ki_Age_ini(j) = kj_ki_Age(j)
            Next j

            ' The working header and its initial copy are both taken from the single history entry
            ' created above.
            kj_header_ini_rec = kj_ki_history_rec(0).HEADER
            kj_header_rec = kj_ki_history_rec(0).HEADER

        End If

        ' Success is recorded here, before the title grids are set up.
        CreateSpread = True

        '各タイトル内容初期化
        lngYear = CInt(kj_strIniValNendoW)

        ' The label joins the era name from kj_strIniValNengoKanji, the year passed through CInt
        ' and back to text, and a fixed suffix. Because of that round trip, a value such as "07"
        ' appears as 7, and a non-numeric kj_strIniValNendoW makes CInt raise an error, which
        ' jumps to ERR_PROC.
        ssTitle_1.ActiveSheet.ColumnHeader.Columns(0).Label = kj_strIniValNengoKanji & CStr(lngYear) & "年度 保険料賦課状況(基礎賦課額)"
        ssTitle_1.ActiveSheet.ColumnHeader.Columns(0).Width = 600
        ssTitle_1.ActiveSheet.ColumnHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
        ' Each title grid gets a 600-wide header with the control color, block selection by cells
        ' and an arrow cursor in the normal state. The four title blocks differ only in the grid
        ' and the suffix text.
        ssTitle_1.SelectionBlockOptions = SelectionBlockOptions.Cells
        ssTitle_1.SetCursor(CursorType.Normal, System.Windows.Forms.Cursors.Arrow)

        ssTitle_2.ActiveSheet.ColumnHeader.Columns(0).Label = kj_strIniValNengoKanji & CStr(lngYear) & "年度 保険料賦課状況(後期高齢者支援金賦課額)"
        ssTitle_2.ActiveSheet.ColumnHeader.Columns(0).Width = 600
        ssTitle_2.ActiveSheet.ColumnHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
        ssTitle_2.SelectionBlockOptions = SelectionBlockOptions.Cells
        ssTitle_2.SetCursor(CursorType.Normal, System.Windows.Forms.Cursors.Arrow)

        ssTitle_3.ActiveSheet.ColumnHeader.Columns(0).Label = kj_strIniValNengoKanji & CStr(lngYear) & "年度 保険料賦課状況(介護納付金賦課額)"
        ssTitle_3.ActiveSheet.ColumnHeader.Columns(0).Width = 600
        ssTitle_3.ActiveSheet.ColumnHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
        ssTitle_3.SelectionBlockOptions = SelectionBlockOptions.Cells
        ssTitle_3.SetCursor(CursorType.Normal, System.Windows.Forms.Cursors.Arrow)

        ' The fourth title reuses the same year value, which is computed once for all four labels.
        ssTitle_4.ActiveSheet.ColumnHeader.Columns(0).Label = kj_strIniValNengoKanji & CStr(lngYear) & "年度 保険料賦課状況(後期高齢者賦課額)"
        ssTitle_4.ActiveSheet.ColumnHeader.Columns(0).Width = 600
        ssTitle_4.ActiveSheet.ColumnHeader.Columns(0).BackColor = System.Drawing.SystemColors.Control
        ssTitle_4.SelectionBlockOptions = SelectionBlockOptions.Cells
        ssTitle_4.SetCursor(CursorType.Normal, System.Windows.Forms.Cursors.Arrow)

        ' Exit Function keeps the normal path from falling through into the error handler below.
        Exit Function
ERR_PROC:
        ' Logs through gl_Com.VbErrorVB6, passing the program name, a log path joined as
        ' directory, backslash and file name, the method name, two fixed message texts, and
        ' Err.Number and Err.Description. The function then ends, returning the result as it stood
        ' when the error occurred.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.CreateSpread", "未入力ﾁｪｯｸ", "未入力が存在するかﾁｪｯｸを行う", Err.Number, Err.Description) 'ﾒｯｾｰｼﾞ出力
    End Function
End Class
