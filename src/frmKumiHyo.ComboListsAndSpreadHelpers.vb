' Sets up the combo-box lists on the ssKumi_5 grid, pauses and resumes layout on the six ssKumi
' grids, snapshots the shared work records, and limits which ssKumi_5 rows can be edited. SetCmb
' loads each combo column through kj_SetSsObject, then clones and trims the cell types row by row,
' and calls kj_SetComboBox with the selected cells. It reports failure through kj_strMsgCd and
' kj_strMsgX in kj_HFVariable_v08 and returns False. ClearType and ChkInput also work only on
' module-level state and the form's grids.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Spreadsheet.Win

Partial Friend Class frmKumiHyo
	Inherits System.Windows.Forms.Form

#Region "コンボボックス初期表示処理"
	Private Function SetCmb() As Boolean

		' Any runtime error and any explicit GoTo from a failed master load end up at the same
		' handler, which tells them apart by Err.Number.
		On Error GoTo Err_Renamed
		
		
		' Stays False unless every section below succeeds.
		SetCmb = False

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'ssKumi_5
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        kj_HFVariable_v08.kj_strMsgCd = "B0010"

        Dim i As Integer
        With ssKumi_5
            Dim cmb As ComboBoxCellType
            Dim c_cmb As ComboBoxCellType

            ' Loads the relationship codes into the cells that are then trimmed at 0-based column
            ' 2.
            If kj_HFCommon_v08.kj_SetSsObject("s_gl_mas_code_info_tbl", "k_zoku_kbn", "0", 1, ssKumi_5, 3, 1, True, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                kj_HFVariable_v08.kj_strMsgX = "組合員との続柄"
                GoTo Err_Renamed
            End If

            '２行目の<<======を削除 
            For i = 2 To .ActiveSheet.RowCount
                ' Each row gets its own clone before items are removed, so trimming one row's list
                ' does not alter the cell type still held by other cells.
                cmb = .ActiveSheet.Cells(i - 1, 2).CellType
                c_cmb = cmb.Clone
                c_cmb.RemoveItem(0)
                .ActiveSheet.Cells(i - 1, 2).CellType = c_cmb
            Next i

            cmb = .ActiveSheet.Cells(0, 2).CellType
            c_cmb = cmb.Clone
            ' Removes index 1 repeatedly so that row 0 keeps only the first entry; with 5 items,
            ' four removals leave item 0 alone.
            For i = 1 To cmb.Items.Length - 1
                c_cmb.RemoveItem(1)
            Next

            .ActiveSheet.Cells(0, 2).CellType = c_cmb
            .ActiveSheet.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange

            ' Every row's column-2 cell is added to a multi-range selection before kj_SetComboBox
            ' is called.
            For i = 1 To .ActiveSheet.RowCount
                .ActiveSheet.AddSelection(i - 1, 2, 1, 1)

            Next i

            ' Any work category other than 1 passes True as the fourth argument.
            If kj_HFVariable_v08.kj_lngSagyouKbn <> 1 Then
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, True, False, False, False)
            Else
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, False, False, False, False)
            End If


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'ssKumi_5
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If kj_HFCommon_v08.kj_SetSsObject("s_gl_mas_code_info_tbl", "sex", "1", 1, ssKumi_5, 4, 1, True, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                kj_HFVariable_v08.kj_strMsgX = "性別"
                GoTo Err_Renamed
            End If

            cmb = .ActiveSheet.Cells(0, 3).CellType
            ' Every row gets a separate clone of row 0's sex list, so the rows share the items but
            ' not the instance.
            For i = 1 To .ActiveSheet.RowCount
                c_cmb = cmb.Clone
                .ActiveSheet.Cells(i - 1, 3).CellType = c_cmb
            Next i

            .ActiveSheet.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
            For i = 1 To .ActiveSheet.RowCount
                .ActiveSheet.AddSelection(i - 1, 3, 1, 1)
            Next i

            If kj_HFVariable_v08.kj_lngSagyouKbn <> 1 Then
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, True, False, False, False)
            Else
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, False, False, False, False)
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'ssKumi_5
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If kj_HFCommon_v08.kj_SetSsObject("s_gl_mas_calendar_info_tbl", " ", " ", 1, ssKumi_5, 5, 1, True, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                kj_HFVariable_v08.kj_strMsgX = "生年月(年号)"
                GoTo Err_Renamed
            End If

            '２行目の和と不詳を削除 
            For i = 2 To .ActiveSheet.RowCount
                ' Removing index 0 twice drops the first two entries from every row after the
                ' first, as the comment above says.
                cmb = .ActiveSheet.Cells(i - 1, 4).CellType
                c_cmb = cmb.Clone
                c_cmb.RemoveItem(0)
                c_cmb.RemoveItem(0)
                .ActiveSheet.Cells(i - 1, 4).CellType = c_cmb
            Next i

            .ActiveSheet.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
            For i = 1 To .ActiveSheet.RowCount
                .ActiveSheet.AddSelection(i - 1, 4, 1, 1)
            Next i

            If kj_HFVariable_v08.kj_lngSagyouKbn <> 1 Then
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, True, False, False, False)
            Else
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, False, False, False, False)
            End If

            If kj_HFCommon_v08.kj_SetSsObject("s_gl_mas_code_info_tbl", "k_hihokensya_kbn", "1", 1, ssKumi_5, 9, 1, True, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
                kj_HFVariable_v08.kj_strMsgX = "当該当組合の国保被保険者"
                GoTo Err_Renamed
            End If

            .ActiveSheet.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
            ' Only row 0 of 0-based column 8 is selected for this list.
            .ActiveSheet.AddSelection(0, 8, 1, 1)

            If kj_HFVariable_v08.kj_lngSagyouKbn <> 1 Then
                ' This call is the one that passes True as the last argument, and only when the
                ' work category is not 1.
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, True, False, False, True)
            Else
                kj_HFCommon_v08.kj_SetComboBox(ssKumi_5, 1, 1, False, False, False, False)
            End If

            ' Leaves the cursor on the top-left cell after all the selections made above.
            .ActiveSheet.SetActiveCell(0, 0)
        End With

		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 正常終了 
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		SetCmb = True
		
		' Cleared on success so the "B0010" code set at the start is not shown later.
		kj_HFVariable_v08.kj_strMsgCd = ""
		
		Exit Function
		
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		' エラー処理 
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
Err_Renamed: 
		
		' A nonzero Err.Number means a runtime error, which is written to the system log.
		' Otherwise the jump came from a failed master load, and the pending message code is
		' displayed.
		If Err.Number <> 0 Then
			' Basic Error データ退避 
			kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmKumiHyo.SetCmb", "コンボボックス初期表示", "SetCmb", Err.Number, Err.Description)
		Else
			If kj_HFVariable_v08.kj_strMsgCd <> "" Then
				kj_HFCommon_v08.kj_DispMsgBox()
			End If
		End If
		
	End Function
#End Region
	
	''' <summary>
	''' False suspends layout on all six grids, and any other value resumes it. Calls should be
	''' paired so each suspend is matched.
	''' </summary>
	Public Sub SSReDraw(ByRef i_blnReDraw As Boolean)
		
		Select Case i_blnReDraw
			
			Case False
				
				ssKumi_0.SuspendLayout()
				ssKumi_1.SuspendLayout()
				ssKumi_2.SuspendLayout()
				ssKumi_3.SuspendLayout()
				ssKumi_4.SuspendLayout()
				ssKumi_5.SuspendLayout()
				
			Case Else
				
				ssKumi_0.ResumeLayout()
				ssKumi_1.ResumeLayout()
				ssKumi_2.ResumeLayout()
				ssKumi_3.ResumeLayout()
				ssKumi_4.ResumeLayout()
				ssKumi_5.ResumeLayout()
				
		End Select
		
	End Sub

#Region "タイプクリア処理"
	Public Function ClearType() As Boolean

		Dim i As Integer
		
		ClearType = False
		
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 各フォームの情報を退避 
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		kj_HFVariable_v08.kj_lngNowIdx = 0
		' Resets the current index and sets the sequence limit to 99 along with the snapshots
		' below.
		kj_HFVariable_v08.kj_lngMaxSeq = 99
        kj_HFVariable_v08.kj_header_ini_rec = kj_HFVariable_v08.kj_header_rec
        kj_HFVariable_v08.kj_ki_details_ini_rec = kj_HFVariable_v08.kj_ki_details_rec
        kj_HFVariable_v08.kj_ki_private_ini_rec = kj_HFVariable_v08.kj_ki_private_rec

        ' The snapshot arrays hold indices 0 to 11. The copy loop runs over the bounds of
        ' kj_ki_private_rec2, so that array and kj_ki_Age must fit within those 12 slots.
        kj_HFVariable_v08.kj_ki_private_ini_rec2 = New ki_private_format2(11) {}
        kj_HFVariable_v08.kj_ki_Age_ini = New String(11) {}
        For i = LBound(kj_HFVariable_v08.kj_ki_private_rec2) To UBound(kj_HFVariable_v08.kj_ki_private_rec2)
            kj_HFVariable_v08.kj_ki_private_ini_rec2(i) = kj_HFVariable_v08.kj_ki_private_rec2(i)
            kj_HFVariable_v08.kj_ki_Age_ini(i) = kj_HFVariable_v08.kj_ki_Age(i)
        Next

        ' Replaces the history with a single element whose PRIVATES and AGE arrays each have one
        ' slot.
        kj_HFVariable_v08.kj_ki_history_rec = New ki_history_format(0) {}
        ReDim kj_HFVariable_v08.kj_ki_history_rec(0).PRIVATES(0)
        ReDim kj_HFVariable_v08.kj_ki_history_rec(0).AGE(0)

		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 正常終了 
		'''''''''''''''''''''''''''''''''''''''''''''''''''''
		ClearType = True
		
		
	End Function
#End Region
	
	''' <summary>
	''' Only index 5 (ssKumi_5) is handled; other values do nothing.
	''' </summary>
	Public Sub ChkInput(ByRef i_intIndex As Short)
		
		Select Case i_intIndex
			
			Case 5
				
				With ssKumi_5
					
					.SuspendLayout()
					
					.ActiveSheet.Protect = True
                    CType(.ActiveSheet.DefaultStyle, BaseStyleInfo).Locked = True

                    Dim i As Integer
					Dim j As Integer
					Dim strRep As Object
					Dim lngInputRow As Integer
					
					' Starts with columns 0 to 8 of every row unlocked, while the rest of the
					' sheet stays locked by the protected default style.
					.ActiveSheet.Cells(0, 0, .ActiveSheet.RowCount - 1, 8).Locked = False
					
					lngInputRow = 0
					''行
					For i = 1 To .ActiveSheet.RowCount
						''列
						For j = 3 To .ActiveSheet.ColumnCount
							' Scans 0-based columns 2 onward. lngInputRow ends as the 1-based
							' number of the last row with any non-blank text, or 0 if none.
							strRep = .ActiveSheet.GetText(i - 1, j - 1)
							If Trim(strRep) <> "" And lngInputRow <> i Then lngInputRow = i
						Next 
					Next 
					
					' Locking only happens when at least two rows follow the last filled one. With
					' 6 rows and row 2 last filled, 0-based row 2 stays open and rows 3 to 5 are
					' locked.
					If Not (lngInputRow + 2 > .ActiveSheet.RowCount) Then
						.ActiveSheet.Protect = True
						' The default style is unlocked here, so cells not explicitly locked
						' become editable.
						CType(.ActiveSheet.DefaultStyle, BaseStyleInfo).Locked = False
						.ActiveSheet.Cells(lngInputRow + 1, 0, .ActiveSheet.RowCount - 1, 8).Locked = True
					End If
					
					.ResumeLayout()
					
				End With
				
		End Select
		
	End Sub
End Class
