' Builds the drop-down lists for the two spreads ssSetai_1 and ssSetai_5. For each item,
' kj_SetSsObject loads a code or calendar master list into a spread column. Where rows need
' different choices, the resulting ComboBoxCellType is cloned and trimmed per row. The target
' cells are then added to the selection and kj_SetComboBox is called. kj_strMsgCd is set before
' the first load and cleared only on success, and the shared handler uses it to tell a failed load
' from a runtime error.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Class frmSetai
    Inherits System.Windows.Forms.Form

#Region "コンボボックス初期表示"
    ''' <summary>
    ''' Returns True only when every list loads. Any failed load or runtime error reaches SetCmb_Err
    ''' and leaves the default False.
    ''' </summary>
    Private Function SetCmb() As Boolean

        ' Runtime errors jump to the same label as failed loads, and Err.Number is what tells the
        ' two apart there.
        On Error GoTo SetCmb_Err

        Dim objCombo1 As ComboBoxCellType
        Dim objCombo2 As ComboBoxCellType
        Dim objCombo3 As ComboBoxCellType
        Dim objCombo4 As ComboBoxCellType
        Dim objCombo5 As ComboBoxCellType
        Dim objCombo6 As ComboBoxCellType
        Dim r As Integer

        'ＭＳＧコード設定
        kj_strMsgCd = "B0010"
        '擬制機能初期表示

        If kj_SetSsObject("s_gl_mas_code_info_tbl", "hihokensya_kibo", "1", 1, ssSetai_1, 2, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            ' When a load fails, the item label is kept in kj_strMsgX for the handler. There, with
            ' Err.Number 0 and kj_strMsgCd still "B0010", kj_DispMsgBox is called and SetCmb
            ' returns False.
            kj_strMsgX = "群別"
            GoTo SetCmb_Err
        End If
        ' Both branches select the same cell first. They differ only in the first Boolean passed
        ' to kj_SetComboBox: True when kj_lngSagyouKbn is not 1, False when it is 1.
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ' The column number passed to kj_SetSsObject is one more than the zero-based column
            ' selected here (2 versus 1). The same offset holds for every item in both spreads.
            ssSetai_1.ActiveSheet.AddSelection(0, 1, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 1, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If

        '世帯主区分
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_gisei_setai_kbn", "1", 1, ssSetai_1, 4, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "擬制世帯主であるか"
            GoTo SetCmb_Err
        End If
        objCombo1 = ssSetai_1.ActiveSheet.Cells(0, 3).CellType
        ssSetai_1.ActiveSheet.Cells(0, 3).CellType = objCombo1
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 3, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 3, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If


        '市町村民税
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_city_tax_kbn", "1", 1, ssSetai_1, 5, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "市町村民税"
            GoTo SetCmb_Err
        End If
        objCombo2 = ssSetai_1.ActiveSheet.Cells(0, 4).CellType
        ssSetai_1.ActiveSheet.Cells(0, 4).CellType = objCombo2
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 4, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 4, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If

        '軽減世帯
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_keigen_setai_kbn2", "1", 1, ssSetai_1, 6, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "軽減世帯"
            GoTo SetCmb_Err
        End If
        objCombo3 = ssSetai_1.ActiveSheet.Cells(0, 5).CellType
        ssSetai_1.ActiveSheet.Cells(0, 5).CellType = objCombo3
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 5, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 5, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If

        ' Two columns, zero-based 8 and 9, are filled from the same s_work_kbn2 list. They differ
        ' in the eighth argument (True here, False for the second) and in the label used if the
        ' load fails.
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_work_kbn2", "1", 1, ssSetai_1, 9, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "世帯主の職業区分"
            GoTo SetCmb_Err
        End If
        objCombo5 = ssSetai_1.ActiveSheet.Cells(0, 8).CellType
        ssSetai_1.ActiveSheet.Cells(0, 8).CellType = objCombo5
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 8, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 8, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If

        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_work_kbn2", "1", 1, ssSetai_1, 10, 1, False, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "主たる所得者の職業区分"
            GoTo SetCmb_Err
        End If
        objCombo6 = ssSetai_1.ActiveSheet.Cells(0, 9).CellType
        ssSetai_1.ActiveSheet.Cells(0, 9).CellType = objCombo6
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 9, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 9, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If
        '短期被保険者証等交付状況
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_tanki_koufu_kbn", "1", 1, ssSetai_1, 17, 1, False, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "短期被保険者証等交付状況"
            GoTo SetCmb_Err
        End If
        objCombo1 = ssSetai_1.ActiveSheet.Cells(0, 16).CellType
        ssSetai_1.ActiveSheet.Cells(0, 16).CellType = objCombo1
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 16, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 16, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If
        '保険料（税）賦課特例措置
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_fuka_keika_kbn", "1", 1, ssSetai_1, 18, 1, False, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "保険料（税）賦課特例措置"
            GoTo SetCmb_Err
        End If
        objCombo1 = ssSetai_1.ActiveSheet.Cells(0, 17).CellType
        ssSetai_1.ActiveSheet.Cells(0, 17).CellType = objCombo1
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            ssSetai_1.ActiveSheet.AddSelection(0, 17, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, True, False, False, False)
        Else
            ssSetai_1.ActiveSheet.AddSelection(0, 17, 1, 1)
            kj_SetComboBox(ssSetai_1, 1, 1, False, False, False, False)
        End If

        '被保険者区分
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_hiho_kbn", "1", 1, ssSetai_5, 3, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "被保険者区分"
            GoTo SetCmb_Err
        End If

        Dim objComboCache1 As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim objCombo1_temp As FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' Rows 1 to RowCount-1 each get a copy of their own list without its last item, while row
        ' 0 keeps the full list. For example, with RowCount 5 and three items, row 0 shows three
        ' choices and rows 1–4 show two. Cloning first means RemoveItem changes only the new
        ' instance assigned back, not the one read from the cell, which other cells could hold.
        For r = 2 To ssSetai_5.ActiveSheet.RowCount
            objComboCache1 = Me.ssSetai_5.ActiveSheet.Cells(r - 1, 2).CellType
            objCombo1_temp = objComboCache1.Clone
            objCombo1_temp.RemoveItem(objCombo1_temp.Items.Length - 1)
            Me.ssSetai_5.ActiveSheet.Cells(r - 1, 2).CellType = objCombo1_temp
        Next

        ' MultiRange lets one range per row be added for the column. The loop runs r-1 from 0 to
        ' RowCount-2, so the last row is not added before kj_SetComboBox is called.
        ssSetai_5.ActiveSheet.SelectionPolicy = SelectionPolicy.MultiRange
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            ssSetai_5.ActiveSheet.AddSelection(r - 1, 2, 1, 1)
        Next

        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            kj_SetComboBox(ssSetai_5, 1, 1, True, False, False, False)
        Else
            kj_SetComboBox(ssSetai_5, 1, 1, False, False, False, False)
        End If


        '続柄区分
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_zoku_kbn", "0", 1, ssSetai_5, 4, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "世帯主との続柄"
            GoTo SetCmb_Err
        End If

        Dim objComboCache2 As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim objCombo2_temp As FarPoint.Win.Spread.CellType.ComboBoxCellType

        Dim objComboCache3 As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim objCombo3_temp As FarPoint.Win.Spread.CellType.ComboBoxCellType


        ' Rows 1 onward lose the first entry of the relationship list, while row 0 is then cut
        ' down to keep only that first entry.
        For r = 2 To ssSetai_5.ActiveSheet.RowCount
            objComboCache2 = Me.ssSetai_5.ActiveSheet.Cells(r - 1, 3).CellType
            objCombo2_temp = objComboCache2.Clone
            objCombo2_temp.RemoveItem(0)
            Me.ssSetai_5.ActiveSheet.Cells(r - 1, 3).CellType = objCombo2_temp
        Next
        objComboCache3 = Me.ssSetai_5.ActiveSheet.Cells(0, 3).CellType
        objCombo3_temp = objComboCache3.Clone
        ' The count comes from the untrimmed objComboCache3, so it stays fixed while the clone
        ' shrinks. Removing index 1 Items.Length-1 times leaves only item 0; four items, for
        ' example, give three removals and one remaining choice.
        For r = 1 To objComboCache3.Items.Length - 1
            objCombo3_temp.RemoveItem(1)
        Next
        Me.ssSetai_5.ActiveSheet.Cells(0, 3).CellType = objCombo3_temp


        ssSetai_5.ActiveSheet.SelectionPolicy = SelectionPolicy.MultiRange
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            ssSetai_5.ActiveSheet.AddSelection(r - 1, 3, 1, 1)
        Next

        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            kj_SetComboBox(ssSetai_5, 1, 1, True, False, False, False)
        Else
            kj_SetComboBox(ssSetai_5, 1, 1, False, False, False, False)
        End If

        '性別
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "sex", "1", 1, ssSetai_5, 5, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "性別"
            GoTo SetCmb_Err
        End If
        ' No clone is made here, so row 0's cell type instance is assigned to rows 0 to
        ' RowCount-2, and those cells share one list.
        objCombo4 = Me.ssSetai_5.ActiveSheet.Cells(0, 4).CellType
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            Me.ssSetai_5.ActiveSheet.Cells(r - 1, 4).CellType = objCombo4
        Next

        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            ssSetai_5.ActiveSheet.AddSelection(r - 1, 4, 1, 1)
        Next

        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            kj_SetComboBox(ssSetai_5, 1, 1, True, False, False, False)
        Else
            kj_SetComboBox(ssSetai_5, 1, 1, False, False, False, False)
        End If

        '生年月年号
        If kj_SetSsObject("s_gl_mas_calendar_info_tbl", " ", " ", 1, ssSetai_5, 6, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "生年月(年号)"
            GoTo SetCmb_Err
        End If
        objCombo5 = Me.ssSetai_5.ActiveSheet.Cells(0, 5).CellType
        Dim objComboCache4 As FarPoint.Win.Spread.CellType.ComboBoxCellType


        ' Each pass clones row 0's list afresh and removes index 0 twice, dropping the first two
        ' entries. Rows 1 to RowCount-2 get the trimmed copy, row 0 keeps every entry, and the
        ' last row is not reassigned. With RowCount 5, rows 1–3 are trimmed and row 4 is left as
        ' loaded.
        For r = 2 To ssSetai_5.ActiveSheet.RowCount - 1
            objComboCache4 = objCombo5.Clone
            objComboCache4.RemoveItem(0)
            objComboCache4.RemoveItem(0)
            Me.ssSetai_5.ActiveSheet.Cells(r - 1, 5).CellType = objComboCache4
        Next

        ssSetai_5.ActiveSheet.SelectionPolicy = SelectionPolicy.MultiRange
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            ssSetai_5.ActiveSheet.AddSelection(r - 1, 5, 1, 1)
        Next

        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            kj_SetComboBox(ssSetai_5, 1, 1, True, False, False, False)
        Else
            kj_SetComboBox(ssSetai_5, 1, 1, False, False, False, False)
        End If
        ' 所得の有無
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_syotoku_umu", "1", 1, ssSetai_5, 10, 1, True, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "所得の有無"
            GoTo SetCmb_Err
        End If
        ' The clone is assigned back unchanged, so each of rows 0 to RowCount-2 ends up with its
        ' own instance rather than the one read from the cell.
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            objComboCache1 = Me.ssSetai_5.ActiveSheet.Cells(r - 1, 9).CellType
            objCombo1_temp = objComboCache1.Clone
            Me.ssSetai_5.ActiveSheet.Cells(r - 1, 9).CellType = objCombo1_temp
        Next

        ssSetai_5.ActiveSheet.SelectionPolicy = SelectionPolicy.MultiRange
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            ssSetai_5.ActiveSheet.AddSelection(r - 1, 9, 1, 1)
        Next

        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            kj_SetComboBox(ssSetai_5, 1, 1, True, False, False, False)
        Else
            kj_SetComboBox(ssSetai_5, 1, 1, False, False, False, False)
        End If
        ' 所得の種類
        If kj_SetSsObject("s_gl_mas_code_info_tbl", "s_syotoku_kind_kbn", "01", 1, ssSetai_5, 11, 1, False, kj_strMsgY, kj_lngDllRtn) = False Then
            kj_strMsgX = "所得の種類"
            GoTo SetCmb_Err
        End If
        ' As with column 9, each of rows 0 to RowCount-2 gets its own unmodified copy of the
        ' column 10 list.
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            objComboCache3 = Me.ssSetai_5.ActiveSheet.Cells(r - 1, 10).CellType
            objCombo3_temp = objComboCache3.Clone
            Me.ssSetai_5.ActiveSheet.Cells(r - 1, 10).CellType = objCombo3_temp

        Next

        ssSetai_5.ActiveSheet.SelectionPolicy = SelectionPolicy.MultiRange
        For r = 1 To ssSetai_5.ActiveSheet.RowCount - 1
            ssSetai_5.ActiveSheet.AddSelection(r - 1, 10, 1, 1)
        Next

        ' Unlike every other call here, the second Boolean passed to kj_SetComboBox is True for
        ' this column, in both branches.
        If kj_lngSagyouKbn <> 1 Then '確認モードじゃないとき
            kj_SetComboBox(ssSetai_5, 1, 1, True, True, False, False)
        Else
            kj_SetComboBox(ssSetai_5, 1, 1, False, True, False, False)
        End If

        'ＭＳＧコード設定
        kj_strMsgCd = ""
        ' kj_strMsgCd is cleared just before this, so a successful run leaves no message code set.
        SetCmb = True
        Exit Function

' Reached with Err.Number 0 after a failed load and nonzero after a runtime error. SetCmb stays
' False on both paths.
SetCmb_Err:
        If Err.Number <> 0 Then
            ' Runtime errors are logged through gl_Com.VbErrorVB6 with the program name, a log
            ' path joined from kj_strIniLogDir and kj_strIniSysLog, and the error number and
            ' description. No message box is shown on this path.
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.SetCmb", "コンボボックス初期表示", "SetCmb", Err.Number, Err.Description)
        ElseIf kj_strMsgCd <> "" Then
            ' A failed load shows the message for kj_strMsgCd, with kj_strMsgX holding the label
            ' of the item that failed.
            Call kj_DispMsgBox()
        End If

    End Function
#End Region
End Class
