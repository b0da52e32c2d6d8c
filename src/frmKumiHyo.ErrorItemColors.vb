' Colours cells in up to six grid controls, ssKumi_0 to ssKumi_5, whose cell at the same position
' in the paired ssSeqKumi grid holds an item number listed under an error record. ki_GetSsItemNo
' first resets colours and clears the ssErrCntKumi count grids, then runs one of two modes. Mode 0
' colours the items of the single error at i_lngIdx and records a target cell in the kj_lngTarget
' fields. Mode 1 walks every qualifying error, tallies hits per cell in the count grids and
' recolours the highest-count cells. A miss stops the run with False and the unmatched number.
Option Strict Off
Option Explicit On

Imports System.Text

Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when each searched item number was found in at least one grid cell. It returns
    ''' False when an item matches nothing, with that item's number in o_strErrNo, or when a runtime
    ''' error occurs. i_lngDispType selects the mode, and i_lngMaxSs is the highest grid index to
    ''' process. i_lngUserType is a 1-based character position read from Err_Knd and Err_Lbl.
    ''' i_objInfo supplies the error records and i_objItemInfo the item numbers per error.
    ''' </summary>
    Private Function ki_GetSsItemNo(ByRef i_lngDispType As Integer, ByRef i_lngIdx As Integer, ByRef i_lngUserType As Integer, ByRef i_lngMaxSs As Integer, ByRef io_objSSList() As FarPoint.Win.Spread.FpSpread, ByRef io_objSSErrCnt() As FarPoint.Win.Spread.FpSpread, ByRef i_objSSSeq() As FarPoint.Win.Spread.FpSpread, ByRef o_strErrNo As String, ByRef i_objInfo As kj_HFVariable_v08.TBL_ERRMSG_INFO, ByRef i_objItemInfo As kj_HFVariable_v08.TBL_ERRMSG_ITEM_INFO) As Boolean

        ' Highest per-cell hit count seen in mode 1. It starts at 0 and decides which cells get
        ' the final highlight.
        Dim lngErrMax As Integer

        ' Set when the current item number matched at least one cell in any grid. It is cleared
        ' again before the next item, so each item is judged on its own.
        Dim blnErrFlg As Boolean

        'カーソル用ワーク変数
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        ' Item index within one error record in mode 1, used with j to address the two-dimensional
        ' item table.
        Dim ixj As Integer
        ' Holds cell text and, in mode 1, the count read back from a count grid. As an Object it
        ' is compared with strings and numbers by late binding, which relies on Option Strict Off.
        Dim m As Object
        ' Keeps the most recently decoded item number, so that on a miss it names the item that
        ' was not found. If no grid has any cell, it keeps its earlier value.
        Dim strItemNo As String

        strItemNo = ""
        ' Any runtime error jumps to PROC_ERR, which logs it and resumes layout on all six grids
        ' before returning False.
        On Error GoTo PROC_ERR
        ' False is the default result, so every exit through PROC_ERR, including the deliberate
        ' jump on a missing item, reports failure.
        ki_GetSsItemNo = False

        ' Cleared up front so that only the not-found branches below can leave a value here.
        o_strErrNo = ""

        '追加2014.1月 ADD START
        kj_lngTargetSs = 0
        kj_lngTargetCol = 0
        kj_lngTargetRow = 0
        '追加2014.1月 ADD END

        For i = 0 To i_lngMaxSs

            Select Case i
                Case 0
                    With ssKumi_0
                        ' Layout is suspended while many cell colours change. ResumeLayout is
                        ' called for all six grids on both exit paths.
                        .SuspendLayout()

                        ' The whole sheet goes back to white before new highlights are applied.
                        ' Each call therefore shows only the current search.
                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White

                        ' The last argument clears data only, so the count grid loses its previous
                        ' tallies but keeps its formatting. Mode 1 then counts from a clean grid.
                        ssErrCntKumi_0.ActiveSheet.ClearRange(0, 0, ssErrCntKumi_0.ActiveSheet.RowCount, ssErrCntKumi_0.ActiveSheet.ColumnCount, True)
                    End With

                ' Grid pair 1 gets the same full white reset and count clearing as grid 0.
                Case 1
                    With ssKumi_1
                        .SuspendLayout()

                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White

                        ssErrCntKumi_1.ActiveSheet.ClearRange(0, 0, ssErrCntKumi_1.ActiveSheet.RowCount, ssErrCntKumi_1.ActiveSheet.ColumnCount, True)
                    End With

                ' Grid pair 2, reset the same way.
                Case 2
                    With ssKumi_2
                        .SuspendLayout()

                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White

                        ssErrCntKumi_2.ActiveSheet.ClearRange(0, 0, ssErrCntKumi_2.ActiveSheet.RowCount, ssErrCntKumi_2.ActiveSheet.ColumnCount, True)
                    End With

                ' Grid pair 3, reset the same way.
                Case 3
                    With ssKumi_3
                        .SuspendLayout()

                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White

                        ssErrCntKumi_3.ActiveSheet.ClearRange(0, 0, ssErrCntKumi_3.ActiveSheet.RowCount, ssErrCntKumi_3.ActiveSheet.ColumnCount, True)
                    End With

                ' Grid pair 4, reset the same way.
                Case 4
                    With ssKumi_4
                        .SuspendLayout()

                        .ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = Color.White

                        ssErrCntKumi_4.ActiveSheet.ClearRange(0, 0, ssErrCntKumi_4.ActiveSheet.RowCount, ssErrCntKumi_4.ActiveSheet.ColumnCount, True)
                    End With

                ' Grid 5 is not reset uniformly. Column 0 is left alone, column 1 and the last
                ' column below row 0 are set to the system control colour, and the remaining inner
                ' columns are set to white.
                Case 5
                    With ssKumi_5
                        .SuspendLayout()

                        ' Column 1 over every row takes the control colour.
                        .ActiveSheet.Cells(0, 1, .ActiveSheet.RowCount - 1, 1).BackColor = SystemColors.Control
                        ' The last column from row 1 downward takes the control colour, while its
                        ' row-0 cell is made white on the next line.
                        .ActiveSheet.Cells(1, .ActiveSheet.ColumnCount - 1, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 1).BackColor = SystemColors.Control
                        .ActiveSheet.Cells(0, .ActiveSheet.ColumnCount - 1, 0, .ActiveSheet.ColumnCount - 1).BackColor = Color.White
                        ' Columns 2 through ColumnCount-2 form the white working area of grid 5.
                        .ActiveSheet.Cells(0, 2, .ActiveSheet.RowCount - 1, .ActiveSheet.ColumnCount - 2).BackColor = Color.White

                        ssErrCntKumi_5.ActiveSheet.ClearRange(0, 0, ssErrCntKumi_5.ActiveSheet.RowCount, ssErrCntKumi_5.ActiveSheet.ColumnCount, True)
                    End With
            End Select
        Next

        ' Mode 0 checks only the error record at i_lngIdx. Each of its items must appear somewhere
        ' in the scanned grids.
        If i_lngDispType = 0 Then
            '複合チェック
            For j = 0 To i_objInfo.Err_Renamed(i_lngIdx).Item_num - 1

                For i = 0 To i_lngMaxSs
                    Select Case i
                        Case 0
                            ' k and l run from 1 so that they can be stored as 1-based target
                            ' coordinates. Cell access therefore subtracts one.
                            For k = 1 To ssSeqKumi_0.ActiveSheet.RowCount
                                For l = 1 To ssSeqKumi_0.ActiveSheet.ColumnCount
                                    ' The sequence grid holds the item numbers. The display grid
                                    ' ssKumi_0 is coloured at the same row and column.
                                    m = ssSeqKumi_0.ActiveSheet.GetText(k - 1, l - 1)
                                    ' The item number is stored as a byte field in code page 932
                                    ' (Shift-JIS). It is decoded, cut before the first null
                                    ' character and trimmed. The field must contain a null byte:
                                    ' without one, InStr returns 0 and Left receives -1, which
                                    ' raises an error handled at PROC_ERR.
                                    strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), vbNullChar) - 1))
                                    ' This is a text comparison of the cell content with the
                                    ' decoded item number. An empty cell never matches a non-empty
                                    ' number.
                                    If m = strItemNo Then
                                        ' The character of Err_Knd at position i_lngUserType picks
                                        ' the colour. For example, with Err_Knd "0101" and user
                                        ' type 2, Mid gives "1" and the &H8080FF colour is used. A
                                        ' position past the end gives "" and falls to the other
                                        ' colour.
                                        If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                            ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                        Else
                                            ' &H8080FF has precedence. A cell already given it by
                                            ' an earlier item in this call is not downgraded to
                                            ' &H80FFFF.
                                            If ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                            End If
                                        End If

                                        '追加2014.1月 ADD START
                                        If kj_lngTargetSs = 0 Then
                                            kj_lngTargetSs = i
                                            kj_lngTargetCol = l
                                            kj_lngTargetRow = k
                                        End If
                                        '追加2014.1月 ADD END

                                        blnErrFlg = True
                                    End If
                                Next
                            Next

                        ' Grid 1 is scanned with the same matching, colouring and target logic as
                        ' grid 0.
                        Case 1
                            For k = 1 To ssSeqKumi_1.ActiveSheet.RowCount
                                For l = 1 To ssSeqKumi_1.ActiveSheet.ColumnCount
                                    m = ssSeqKumi_1.ActiveSheet.GetText(k - 1, l - 1)
                                    strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), vbNullChar) - 1))
                                    If m = strItemNo Then
                                        If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                            ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                        Else
                                            If ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                            End If
                                        End If

                                        '追加2014.1月 ADD START
                                        If kj_lngTargetSs = 0 Then
                                            kj_lngTargetSs = i
                                            kj_lngTargetCol = l
                                            kj_lngTargetRow = k
                                        End If
                                        '追加2014.1月 ADD END

                                        blnErrFlg = True
                                    End If
                                Next
                            Next

                        ' Grid 2, same scan.
                        Case 2
                            For k = 1 To ssSeqKumi_2.ActiveSheet.RowCount
                                For l = 1 To ssSeqKumi_2.ActiveSheet.ColumnCount
                                    m = ssSeqKumi_2.ActiveSheet.GetText(k - 1, l - 1)
                                    strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), vbNullChar) - 1))
                                    If m = strItemNo Then
                                        If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                            ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                        Else
                                            If ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                            End If
                                        End If

                                        '追加2014.1月 ADD START
                                        If kj_lngTargetSs = 0 Then
                                            kj_lngTargetSs = i
                                            kj_lngTargetCol = l
                                            kj_lngTargetRow = k
                                        End If
                                        '追加2014.1月 ADD END

                                        blnErrFlg = True
                                    End If
                                Next
                            Next

                        ' Grid 3, same scan.
                        Case 3
                            For k = 1 To ssSeqKumi_3.ActiveSheet.RowCount
                                For l = 1 To ssSeqKumi_3.ActiveSheet.ColumnCount
                                    m = ssSeqKumi_3.ActiveSheet.GetText(k - 1, l - 1)
                                    strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), vbNullChar) - 1))
                                    If m = strItemNo Then
                                        If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                            ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                        Else
                                            If ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                            End If
                                        End If

                                        '追加2014.1月 ADD START
                                        If kj_lngTargetSs = 0 Then
                                            kj_lngTargetSs = i
                                            kj_lngTargetCol = l
                                            kj_lngTargetRow = k
                                        End If
                                        '追加2014.1月 ADD END

                                        blnErrFlg = True
                                    End If
                                Next
                            Next

                        ' Grid 4, same scan.
                        Case 4
                            For k = 1 To ssSeqKumi_4.ActiveSheet.RowCount
                                For l = 1 To ssSeqKumi_4.ActiveSheet.ColumnCount
                                    m = ssSeqKumi_4.ActiveSheet.GetText(k - 1, l - 1)
                                    strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), vbNullChar) - 1))
                                    If m = strItemNo Then
                                        If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                            ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                        Else
                                            If ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                            End If
                                        End If

                                        '追加2014.1月 ADD START
                                        If kj_lngTargetSs = 0 Then
                                            kj_lngTargetSs = i
                                            kj_lngTargetCol = l
                                            kj_lngTargetRow = k
                                        End If
                                        '追加2014.1月 ADD END

                                        blnErrFlg = True
                                    End If
                                Next
                            Next

                        ' Grid 5, same scan. Its framing columns can also match and be recoloured.
                        Case 5
                            For k = 1 To ssSeqKumi_5.ActiveSheet.RowCount
                                For l = 1 To ssSeqKumi_5.ActiveSheet.ColumnCount
                                    m = ssSeqKumi_5.ActiveSheet.GetText(k - 1, l - 1)
                                    strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, j).Item_no), vbNullChar) - 1))
                                    If m = strItemNo Then
                                        If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                            ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                        Else
                                            If ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                            End If
                                        End If

                                        '追加2014.1月 ADD START
                                        If kj_lngTargetSs = 0 Then
                                            kj_lngTargetSs = i
                                            kj_lngTargetCol = l
                                            kj_lngTargetRow = k
                                        End If
                                        '追加2014.1月 ADD END

                                        blnErrFlg = True
                                    End If
                                Next
                            Next
                    End Select
                Next

                ' An item found in no grid ends the call at once. Colours applied so far stay,
                ' layout is resumed at PROC_ERR, and no log entry is written because no runtime
                ' error is set.
                If Not blnErrFlg Then
                    o_strErrNo = strItemNo
                    GoTo PROC_ERR
                End If
                ' Cleared so that the next item must find its own match.
                blnErrFlg = False
            Next
        ElseIf i_lngDispType = 1 Then
            '日付チェック
            'カウンターセット

            For j = 0 To i_objInfo.Err_num - 1
                ' An error record is used only when three conditions hold: its Err_Flg text is not
                ' "0", its Err_Lbl character at i_lngUserType is "1", and its Err_Knd text is
                ' numeric. And does not short-circuit, so all three fields are decoded each time,
                ' and a field without a null byte raises an error even if an earlier test failed.
                If Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Flg), vbNullChar) - 1)) <> "0" And
                   Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Lbl), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Lbl), vbNullChar) - 1)), i_lngUserType, 1) = "1" And
                   IsNumeric(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1))) Then

                    ' Each item of a qualifying error is searched across all grids. Items of
                    ' skipped errors are never checked, so they cannot cause a miss.
                    For ixj = 0 To i_objInfo.Err_Renamed(j).Item_num - 1

                        For i = 0 To i_lngMaxSs
                            Select Case i
                                Case 0
                                    For k = 1 To ssSeqKumi_0.ActiveSheet.RowCount
                                        For l = 1 To ssSeqKumi_0.ActiveSheet.ColumnCount
                                            m = ssSeqKumi_0.ActiveSheet.GetText(k - 1, l - 1)
                                            ' Here the item table is indexed by error j and item
                                            ' ixj, rather than by the fixed i_lngIdx used in mode
                                            ' 0.
                                            strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), vbNullChar) - 1))
                                            If m = strItemNo Then
                                                ' The colour choice per cell follows the same
                                                ' Err_Knd rule as mode 0, with &H8080FF kept over
                                                ' &H80FFFF.
                                                If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                                    ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                                Else
                                                    If ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                        ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                                    End If
                                                End If

                                                ' The count grid shares coordinates with the
                                                ' sequence grid. A cell gains one for every
                                                ' qualifying error item that matches it. For
                                                ' example, a cell matched by items of three errors
                                                ' ends at 3.
                                                m = ssErrCntKumi_0.ActiveSheet.GetText(k - 1, l - 1)
                                                ssErrCntKumi_0.ActiveSheet.SetText(k - 1, l - 1, m + 1)
                                                ' The running maximum over all count grids is
                                                ' updated here for the final highlight pass.
                                                If lngErrMax < m + 1 Then
                                                    lngErrMax = m + 1
                                                End If
                                                blnErrFlg = True
                                            End If
                                        Next
                                    Next

                                ' Grid 1 is scanned with the same colouring and counting as grid
                                ' 0.
                                Case 1
                                    For k = 1 To ssSeqKumi_1.ActiveSheet.RowCount
                                        For l = 1 To ssSeqKumi_1.ActiveSheet.ColumnCount
                                            m = ssSeqKumi_1.ActiveSheet.GetText(k - 1, l - 1)
                                            strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), vbNullChar) - 1))
                                            If m = strItemNo Then
                                                If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                                    ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                                Else
                                                    If ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                        ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                                    End If
                                                End If

                                                m = ssErrCntKumi_1.ActiveSheet.GetText(k - 1, l - 1)
                                                ssErrCntKumi_1.ActiveSheet.SetText(k - 1, l - 1, m + 1)
                                                If lngErrMax < m + 1 Then
                                                    lngErrMax = m + 1
                                                End If
                                                blnErrFlg = True
                                            End If
                                        Next
                                    Next

                                ' Grid 2, same scan and count.
                                Case 2
                                    For k = 1 To ssSeqKumi_2.ActiveSheet.RowCount
                                        For l = 1 To ssSeqKumi_2.ActiveSheet.ColumnCount
                                            m = ssSeqKumi_2.ActiveSheet.GetText(k - 1, l - 1)
                                            strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), vbNullChar) - 1))
                                            If m = strItemNo Then
                                                If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                                    ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                                Else
                                                    If ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                        ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                                    End If
                                                End If

                                                m = ssErrCntKumi_2.ActiveSheet.GetText(k - 1, l - 1)
                                                ssErrCntKumi_2.ActiveSheet.SetText(k - 1, l - 1, m + 1)
                                                If lngErrMax < m + 1 Then
                                                    lngErrMax = m + 1
                                                End If
                                                blnErrFlg = True
                                            End If
                                        Next
                                    Next

                                ' Grid 3, same scan and count.
                                Case 3
                                    For k = 1 To ssSeqKumi_3.ActiveSheet.RowCount
                                        For l = 1 To ssSeqKumi_3.ActiveSheet.ColumnCount
                                            m = ssSeqKumi_3.ActiveSheet.GetText(k - 1, l - 1)
                                            strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), vbNullChar) - 1))
                                            If m = strItemNo Then
                                                If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                                    ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                                Else
                                                    If ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                        ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                                    End If
                                                End If

                                                m = ssErrCntKumi_3.ActiveSheet.GetText(k - 1, l - 1)
                                                ssErrCntKumi_3.ActiveSheet.SetText(k - 1, l - 1, m + 1)
                                                If lngErrMax < m + 1 Then
                                                    lngErrMax = m + 1
                                                End If
                                                blnErrFlg = True
                                            End If
                                        Next
                                    Next

                                ' Grid 4, same scan and count.
                                Case 4
                                    For k = 1 To ssSeqKumi_4.ActiveSheet.RowCount
                                        For l = 1 To ssSeqKumi_4.ActiveSheet.ColumnCount
                                            m = ssSeqKumi_4.ActiveSheet.GetText(k - 1, l - 1)
                                            strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), vbNullChar) - 1))
                                            If m = strItemNo Then
                                                If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                                    ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                                Else
                                                    If ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                        ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                                    End If
                                                End If

                                                m = ssErrCntKumi_4.ActiveSheet.GetText(k - 1, l - 1)
                                                ssErrCntKumi_4.ActiveSheet.SetText(k - 1, l - 1, m + 1)
                                                If lngErrMax < m + 1 Then
                                                    lngErrMax = m + 1
                                                End If
                                                blnErrFlg = True
                                            End If
                                        Next
                                    Next

                                ' Grid 5, same scan and count.
                                Case 5
                                    For k = 1 To ssSeqKumi_5.ActiveSheet.RowCount
                                        For l = 1 To ssSeqKumi_5.ActiveSheet.ColumnCount
                                            m = ssSeqKumi_5.ActiveSheet.GetText(k - 1, l - 1)
                                            strItemNo = Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(j, ixj).Item_no), vbNullChar) - 1))
                                            If m = strItemNo Then
                                                If Mid(Trim(Strings.Left(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(j).Err_Knd), vbNullChar) - 1)), i_lngUserType, 1) = "1" Then
                                                    ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H8080FF)
                                                Else
                                                    If ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor <> ColorTranslator.FromOle(&H8080FF) Then
                                                        ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&H80FFFF)
                                                    End If
                                                End If

                                                m = ssErrCntKumi_5.ActiveSheet.GetText(k - 1, l - 1)
                                                ssErrCntKumi_5.ActiveSheet.SetText(k - 1, l - 1, m + 1)
                                                If lngErrMax < m + 1 Then
                                                    lngErrMax = m + 1
                                                End If
                                                blnErrFlg = True
                                            End If
                                        Next
                                    Next
                            End Select
                        Next

                        ' As in mode 0, an unmatched item stops the run and returns False with its
                        ' number. The final highlight pass is then skipped.
                        If Not blnErrFlg Then
                            o_strErrNo = strItemNo
                            GoTo PROC_ERR
                        End If
                        blnErrFlg = False
                    Next

                End If
            Next
        End If

        ' After all errors are counted, the cells hit most often are recoloured. This happens only
        ' in mode 1.
        If i_lngDispType = 1 Then
            ' The highlight applies only when some cell was hit more than once. If every matched
            ' cell has a count of 1, the earlier colours stay.
            If lngErrMax > 1 Then
                For i = 0 To i_lngMaxSs
                    Select Case i
                        Case 0
                            With ssErrCntKumi_0
                                For k = 1 To .ActiveSheet.RowCount
                                    For l = 1 To .ActiveSheet.ColumnCount
                                        m = .ActiveSheet.GetText(k - 1, l - 1)
                                        ' Blank count cells were never matched and are skipped
                                        ' before the numeric comparison.
                                        If Trim(m) <> "" Then
                                            ' The count text is compared with lngErrMax through
                                            ' late-bound conversion. Every cell that ties for the
                                            ' maximum is highlighted, in any grid.
                                            If m = lngErrMax Then
                                                ' &HFFFF00 overrides whichever error colour the cell
                                                ' had from the counting pass.
                                                ssKumi_0.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&HFFFF00)
                                            End If
                                        End If
                                    Next
                                Next
                            End With

                        ' Count grid 1 drives the highlight of display grid 1.
                        Case 1
                            With ssErrCntKumi_1
                                For k = 1 To .ActiveSheet.RowCount
                                    For l = 1 To .ActiveSheet.ColumnCount
                                        m = .ActiveSheet.GetText(k - 1, l - 1)
                                        If Trim(m) <> "" Then
                                            If m = lngErrMax Then
                                                ssKumi_1.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&HFFFF00)
                                            End If
                                        End If
                                    Next
                                Next
                            End With

                        ' Count grid 2 drives display grid 2.
                        Case 2
                            With ssErrCntKumi_2
                                For k = 1 To .ActiveSheet.RowCount
                                    For l = 1 To .ActiveSheet.ColumnCount
                                        m = .ActiveSheet.GetText(k - 1, l - 1)
                                        If Trim(m) <> "" Then
                                            If m = lngErrMax Then
                                                ssKumi_2.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&HFFFF00)
                                            End If
                                        End If
                                    Next
                                Next
                            End With

                        ' Count grid 3 drives display grid 3.
                        Case 3
                            With ssErrCntKumi_3
                                For k = 1 To .ActiveSheet.RowCount
                                    For l = 1 To .ActiveSheet.ColumnCount
                                        m = .ActiveSheet.GetText(k - 1, l - 1)
                                        If Trim(m) <> "" Then
                                            If m = lngErrMax Then
                                                ssKumi_3.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&HFFFF00)
                                            End If
                                        End If
                                    Next
                                Next

                            End With

                        ' Count grid 4 drives display grid 4.
                        Case 4
                            With ssErrCntKumi_4
                                For k = 1 To .ActiveSheet.RowCount
                                    For l = 1 To .ActiveSheet.ColumnCount
                                        m = .ActiveSheet.GetText(k - 1, l - 1)
                                        If Trim(m) <> "" Then
                                            If m = lngErrMax Then
                                                ssKumi_4.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&HFFFF00)
                                            End If
                                        End If
                                    Next
                                Next
                            End With

                        ' Count grid 5 drives display grid 5.
                        Case 5
                            With ssErrCntKumi_5
                                For k = 1 To .ActiveSheet.RowCount
                                    For l = 1 To .ActiveSheet.ColumnCount
                                        m = .ActiveSheet.GetText(k - 1, l - 1)
                                        If Trim(m) <> "" Then
                                            If m = lngErrMax Then
                                                ssKumi_5.ActiveSheet.Cells(k - 1, l - 1).BackColor = ColorTranslator.FromOle(&HFFFF00)
                                            End If
                                        End If
                                    Next
                                Next
                            End With
                    End Select
                Next

            End If
        End If

        ' On the success path all six grids resume layout so that the new colours are drawn.
        ssKumi_0.ResumeLayout()
        ssKumi_1.ResumeLayout()
        ssKumi_2.ResumeLayout()
        ssKumi_3.ResumeLayout()
        ssKumi_4.ResumeLayout()
        ssKumi_5.ResumeLayout()

        ' Reached only when every searched item was found and no runtime error occurred.
        ki_GetSsItemNo = True
        Exit Function

' Reached both from runtime errors and from the deliberate jumps on a missing item. The result
' stays False in both cases.
PROC_ERR:
        ' Only a real runtime error is logged. The not-found jumps leave Err.Number at 0 and just
        ' return False.
        If Err.Number <> 0 Then
            ' The log call passes the program name, the log file path built from directory and
            ' file name, the method name, two Japanese labels for the operation and the error
            ' details.
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.ki_GetSsItemNo", "関連番号表示", "該当する関連番号ｾﾙの背面色を変更", Err.Number, Err.Description)
        End If

        ' Layout is resumed on all six grids on this path too, so a failed or partial run still
        ' repaints its colours.
        ssKumi_0.ResumeLayout()
        ssKumi_1.ResumeLayout()
        ssKumi_2.ResumeLayout()
        ssKumi_3.ResumeLayout()
        ssKumi_4.ResumeLayout()
        ssKumi_5.ResumeLayout()
    End Function

End Class
