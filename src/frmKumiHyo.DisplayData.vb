' Fills the form's labels and spread grids for one record from shared module-level records:
' kj_header_rec, kj_ki_details_rec, kj_ki_private_rec, and the kj_ki_private_rec2 array. It first
' clears the grids. It then resolves codes to names with KJ_GetCodeName and colours the error
' label. Plain fields are written as cell text, and combo cells are selected by matching each
' item's first character against the record's code. A runtime error jumps to a handler that logs
' the error and restores redraw, so the function returns False and leaves the grids partly filled.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Color
Imports System.Drawing.SystemColors

Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every grid and label has been written; any error path leaves the
    ''' initial False.
    ''' </summary>
    Function DispData() As Boolean

        Dim i, j, k As Integer

        ' One buffer is shared by every KJ_GetCodeName call in this method. A failed lookup never
        ' shows it and writes a fixed placeholder instead, so a stale name from an earlier lookup
        ' cannot leak onto a label.
        Dim strKanaCode As String = ""    'CD→名称変換後の名称を返すバッファ
        Dim StrKanaSei As String = ""     '姓名区分を返すバッファ

        ' Every failure below, including spread or lookup errors, lands at DISPDATA_ERR instead of
        ' propagating to the caller.
        On Error GoTo DISPDATA_ERR

        DispData = False
        ' Redraw stays off while all grids are filled and is turned back on at the end of both the
        ' normal path and the error path.
        Call SSReDraw(False)

        'spreadの内容をクリア
        For i = 1 To 5
            Select Case i
                Case 1
                    With ssKumi_1
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With
                Case 2
                    With ssKumi_2
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With
                Case 3
                    With ssKumi_3
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With
                Case 4
                    With ssKumi_4
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With
                ' Case 5 To 5 is the same as Case 5. Only ssKumi_5 is cleared from column 2
                ' onward, so whatever its columns 0 and 1 hold survives.
                Case 5 To 5
                    With ssKumi_5
                        .ActiveSheet.ClearRange(0, 2, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With
            End Select
        Next i

        '都道府県名の表示
        If Not KJ_GetCodeName("s_gl_mas_code_info_tbl", "todoufuken_cd", kj_ki_details_rec.K_01, 2, strKanaCode, StrKanaSei, kj_lngDllRtn) Then
            ' The asterisk placeholder marks a failed prefecture lookup while still letting the
            ' rest of the record display.
            lblPrefecture.Text = "＊＊＊"
        Else
            lblPrefecture.Text = strKanaCode
        End If

        ' In both branches the insurer name comes from configured values when K_01 and K_02 match
        ' the configured prefecture and insurer number. User class "1" compares against
        ' kj_strIniValHokensyaNo, and any other class compares against kj_strKeyHokensyaNo.
        ' Otherwise the name is looked up in the info file keyed by K_01 concatenated with K_02.
        If kj_strIniValUserKbn = "1" Then
            If kj_ki_details_rec.K_01 = kj_strIniValTodoufukenNo And kj_ki_details_rec.K_02 = kj_strIniValHokensyaNo Then
                lblAssoc.Text = kj_strIniValHokensyaName
            Else
                '保険者名の表示
                If Not KJ_GetCodeName("kj_hkn_info.txt", " ", kj_ki_details_rec.K_01 & kj_ki_details_rec.K_02, 1, strKanaCode, StrKanaSei, kj_lngDllRtn) Then
                    lblAssoc.Text = "＊＊＊＊"
                Else
                    lblAssoc.Text = strKanaCode
                End If
            End If
        Else
            If kj_ki_details_rec.K_01 = kj_strIniValTodoufukenNo And kj_ki_details_rec.K_02 = kj_strKeyHokensyaNo Then
                lblAssoc.Text = kj_strKeyHokensyaName
            Else
                '保険者名の表示
                If Not KJ_GetCodeName("kj_hkn_info.txt", " ", kj_ki_details_rec.K_01 & kj_ki_details_rec.K_02, 1, strKanaCode, StrKanaSei, kj_lngDllRtn) Then
                    lblAssoc.Text = "＊＊＊＊"
                Else
                    lblAssoc.Text = strKanaCode
                End If
            End If
        End If

        'エラー区分のコード変換
        With kj_header_rec
            ' A failed error-class lookup blanks the label, but the colour rules below still apply
            ' to the raw flag.
            If Not KJ_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", .H_Err_Flg, 2, strKanaCode, StrKanaSei, kj_lngDllRtn) Then
                lblErrKbn.Text = ""
            Else
                lblErrKbn.Text = strKanaCode
            End If

            'エラー区分の表示
            If .H_Err_Flg = "1" Then
                lblErrKbn.BackColor = Color.Red
                lblErrKbn.ForeColor = Color.White
            ElseIf .H_Err_Flg = "2" Then
                lblErrKbn.BackColor = Color.Yellow
                lblErrKbn.ForeColor = Color.Black
            Else
                lblErrKbn.BackColor = System.Drawing.SystemColors.Control
                lblErrKbn.ForeColor = Color.Black
            End If

            '過誤・再審査内容がある場合
            If VB.Trim(.H_Make_date) = "" Then
                lblUpdate.Text = ""
            Else
                ' The @ pattern inserts slashes between fixed character positions, so "12345678"
                ' displays as "1234/56/78".
                lblUpdate.Text = VB6.Format(CStr(.H_Make_date), "@@@@/@@/@@")
            End If

            'レコード番号の表示
            lblBango.Text = .H_Record
            '頁数の表示
            lblPage.Text = CStr(kj_lngRow + 1) & "/" & CStr(kj_lngRow_All)
        End With

        '基本情報の表示
        With kj_ki_details_rec
            ' ssKumi_0 is not in the clearing loop above, but these four cells are overwritten on
            ' every call.
            ssKumi_0.ActiveSheet.SetText(0, 0, .K_01)
            ssKumi_0.ActiveSheet.SetText(0, 1, .K_02)
            ssKumi_0.ActiveSheet.SetText(0, 2, .K_03)
            ssKumi_0.ActiveSheet.SetText(0, 3, .K_04)
        End With

        '個人情報の表示
        With kj_ki_details_rec
            ssKumi_1.ActiveSheet.SetText(0, 0, kj_SetFormat(.K_11))
            ssKumi_1.ActiveSheet.SetText(0, 1, kj_SetFormat(.K_12))

            ssKumi_1.ActiveSheet.SetText(0, 2, kj_SetFormat(.K_13))

        End With

        '個人番号の表示
        With kj_ki_details_rec
            ssKumi_2.ActiveSheet.SetText(0, 0, kj_SetFormat(.K_21))
            ssKumi_2.ActiveSheet.SetText(0, 1, kj_SetFormat(.K_22))

            ssKumi_2.ActiveSheet.SetText(0, 2, kj_SetFormat(.K_23))

        End With

        '事業所名の表示
        With kj_ki_details_rec
            ssKumi_3.ActiveSheet.SetText(0, 0, kj_SetFormat(.K_31))
            ssKumi_3.ActiveSheet.SetText(0, 1, kj_SetFormat(.K_32))

            ssKumi_3.ActiveSheet.SetText(0, 2, kj_SetFormat(.K_33))

        End With

        '区分番号の表示
        With kj_ki_details_rec
            ssKumi_4.ActiveSheet.SetText(0, 0, kj_SetFormat(.K_41))
            ssKumi_4.ActiveSheet.SetText(0, 1, kj_SetFormat(.K_42))
            ssKumi_4.ActiveSheet.SetText(0, 2, kj_SetFormat(.K_43))
        End With

        '請求情報の表示
        With kj_ki_private_rec
            ' When all four fields are blank, the empty Then branch leaves row 0 as the clearing
            ' loop left it.
            If VB.Trim(.K_51) = "" And
                VB.Trim(.K_52) = "" And
                VB.Trim(.K_53) = "" And
                VB.Trim(.K_54) = "" Then
            Else
                ' The new instance is replaced at once by the cell's own CellType. Setting
                ' EditorValue to Index makes the cell's Value an item index, so assigning Value
                ' changes which item's text the cell shows.
                Dim oCBT As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT = ssKumi_5.ActiveSheet.Cells(0, 2).CellType
                oCBT.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                If Trim(.K_51) = "" Then
                    ' Index -1 selects no item.
                    ssKumi_5.ActiveSheet.Cells(0, 2).Value = -1
                Else
                    ' Each index is tried in turn until the displayed text's first character
                    ' matches. If nothing matches, the cell keeps the last index tried; if the
                    ' list is empty, the cell stays cleared.
                    For i = 0 To oCBT.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(0, 2).Value = i
                        ' The whole of K_51 is compared with one character, so a match needs K_51
                        ' to be exactly that character. K_53 and K_54 compare only their first
                        ' character.
                        If (VB.Left(ssKumi_5.ActiveSheet.Cells(0, 2).Text, 1)) = .K_51 Then
                            Exit For
                        End If
                    Next
                End If

                Dim oCBT1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT1 = ssKumi_5.ActiveSheet.Cells(0, 3).CellType
                oCBT1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                If Trim(.K_52) = "" Then
                    ssKumi_5.ActiveSheet.Cells(0, 3).Value = -1
                Else
                    For i = 0 To oCBT1.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(0, 3).Value = i
                        If (VB.Left(ssKumi_5.ActiveSheet.Cells(0, 3).Text, 1)) = .K_52 Then
                            Exit For
                        End If
                    Next
                End If

                Dim oCBT2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT2 = ssKumi_5.ActiveSheet.Cells(0, 4).CellType
                oCBT2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                If VB.Trim(.K_53) = "" Then
                    ssKumi_5.ActiveSheet.Cells(0, 4).Value = -1
                Else
                    For i = 0 To oCBT2.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(0, 4).Value = i
                        ' K_53 is packed: its first character picks the combo item, characters 2–3
                        ' go to column 5, and its last two go to column 6. For "A0512" that gives
                        ' item "A…", "05" and "12"; for a three-character "A12" both columns show
                        ' "12".
                        If VB.Left(ssKumi_5.ActiveSheet.Cells(0, 4).Text, 1) = VB.Left(.K_53, 1) Then
                            Exit For
                        End If
                    Next
                End If

                ssKumi_5.ActiveSheet.SetText(0, 5, VB.Trim(VB.Mid(.K_53, 2, 2)))
                ssKumi_5.ActiveSheet.SetText(0, 6, VB.Trim(VB.Right(.K_53, 2)))

                ' Column 7 holds the age, taken here from kj_ki_Age_Honnin rather than from the
                ' record.
                ssKumi_5.ActiveSheet.SetText(0, 7, kj_ki_Age_Honnin)

                '療養の給付の表示
                Dim oCBT3 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT3 = ssKumi_5.ActiveSheet.Cells(0, 8).CellType
                oCBT3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                ' Column 8 is filled only for this first row, from K_54.
                If Trim(.K_54) = "" Then
                    ssKumi_5.ActiveSheet.Cells(0, 8).Value = -1
                Else
                    For i = 0 To oCBT3.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(0, 8).Value = i
                        If VB.Left(ssKumi_5.ActiveSheet.Cells(0, 8).Text, 1) = VB.Left(.K_54, 1) Then
                            Exit For
                        End If
                    Next
                End If
            End If
        End With

        '請求2情報
        For k = 0 To 11
            j = k + 2
            With kj_ki_private_rec2(k)
                If VB.Trim(.K_51) = "" And
                    VB.Trim(.K_52) = "" And
                    VB.Trim(.K_53) = "" Then Exit For

                ' Each column uses the same index-scan selection as row 0, with -1 for a blank
                ' code.
                Dim oCBT1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT1 = ssKumi_5.ActiveSheet.Cells(j - 1, 2).CellType
                oCBT1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                If Trim(.K_51) = "" Then
                    ssKumi_5.ActiveSheet.Cells(j - 1, 2).Value = -1
                Else
                    For i = 0 To oCBT1.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(j - 1, 2).Value = i
                        If (VB.Left(ssKumi_5.ActiveSheet.Cells(j - 1, 2).Text, 1)) = .K_51 Then
                            Exit For
                        End If
                    Next
                End If

                Dim oCBT2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT2 = ssKumi_5.ActiveSheet.Cells(j - 1, 3).CellType
                oCBT2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                If Trim(.K_52) = "" Then
                    ssKumi_5.ActiveSheet.Cells(j - 1, 3).Value = -1
                Else
                    For i = 0 To oCBT2.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(j - 1, 3).Value = i
                        If (VB.Left(ssKumi_5.ActiveSheet.Cells(j - 1, 3).Text, 1)) = .K_52 Then
                            Exit For
                        End If
                    Next
                End If

                Dim oCBT3 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                oCBT3 = ssKumi_5.ActiveSheet.Cells(j - 1, 4).CellType
                oCBT3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                If VB.Trim(.K_53) = "" Then
                    ssKumi_5.ActiveSheet.Cells(j - 1, 4).Value = -1
                Else
                    For i = 0 To oCBT3.Items.Length - 1
                        ssKumi_5.ActiveSheet.Cells(j - 1, 4).Value = i
                        If VB.Left(ssKumi_5.ActiveSheet.Cells(j - 1, 4).Text, 1) = VB.Left(.K_53, 1) Then
                            Exit For
                        End If
                    Next
                End If

                ' The same K_53 split as row 0 applies here.
                ssKumi_5.ActiveSheet.SetText(j - 1, 5, VB.Trim(VB.Mid(.K_53, 2, 2)))
                ssKumi_5.ActiveSheet.SetText(j - 1, 6, VB.Trim(VB.Right(.K_53, 2)))

                ' kj_ki_Age is indexed in parallel with kj_ki_private_rec2, so entry k's age comes
                ' from kj_ki_Age(k).
                ssKumi_5.ActiveSheet.SetText(j - 1, 7, kj_ki_Age(k))
            End With

        Next k


        ' Redraw comes back on only after every grid is filled, so the user sees one repaint.
        Call SSReDraw(True)

        DispData = True

        Exit Function

' The handler logs through gl_Com.VbErrorVB6 with the program name, the log path built from the
' configured directory and file name, and this method's name. It then re-enables redraw so the
' form does not stay frozen, and it returns False.
DISPDATA_ERR:
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.DispData", "データ表示", "DispData", Err.Number, Err.Description)
        Call SSReDraw(True)

    End Function
End Class
