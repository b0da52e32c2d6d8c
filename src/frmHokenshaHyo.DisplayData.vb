' Fills the insurer table form from the record structures in kj_HFVariable_v08: header labels for
' prefecture, insurer name, error category, creation date and serial number, plus three spread
' grids. Code values are turned into names through kj_HFCommon_v08.kj_GetCodeName, and an asterisk
' placeholder is shown when a lookup fails. Grid redraw is suspended while cells are written and
' resumed at the end, on both the success path and the error path. The details and header records
' must be loaded before DispData is called, because it only reads them.
Option Strict Off
Option Explicit On

Imports GrapeCity.Spreadsheet.Data
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Imports System

Partial Friend Class frmHokenshaHyo
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Returns True only when every label and cell has been written; any runtime error leaves it
	''' False.
	''' </summary>
	Function DispData() As Boolean
		
        ' Receives each looked-up name and is reused by every lookup, so each call overwrites the
        ' previous result. A failed lookup's branch never reads it.
        Dim sREFA As String = ""
        Dim outErrCode As String = ""
		
		' Any runtime error from here on jumps to DspErr, skipping the remaining cells, so the
		' grids may be partly filled.
		On Error GoTo DspErr
        
        ' Set explicitly so the error path returns False.
        DispData = False
		
		' Grid drawing is suspended while cells are filled and is resumed after the last cell
		' is set, or in the error handler.
		Call SSReDraw(False)
		
		' The final True clears data only and keeps cell formatting. ssHokensha_0 is not cleared
		' because all three of its displayed cells are overwritten below.
		ssHokensha_1.ActiveSheet.ClearRange(0, 0, ssHokensha_1.ActiveSheet.RowCount, ssHokensha_1.ActiveSheet.ColumnCount, True)
		ssHokensha_2.ActiveSheet.ClearRange(0, 0, ssHokensha_1.ActiveSheet.RowCount, ssHokensha_1.ActiveSheet.ColumnCount, True)
		
		'都道府県名称取得
        If kj_HFCommon_v08.kj_GetCodeName("s_gl_mas_code_info_tbl", "todoufuken_cd", kj_HFVariable_v08.kj_hs_details_rec.H_01, 2, sREFA, outErrCode, kj_HFVariable_v08.kj_lngDllRtn) = False Then
            lblPrefecture.Text = "＊＊＊"
        Else
            lblPrefecture.Text = sREFA
        End If
        ' For user category "1", a record whose prefecture and insurer numbers match the ini
        ' values takes the configured name without a file lookup. VB's And evaluates both
        ' comparisons.
        If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
            If kj_HFVariable_v08.kj_hs_details_rec.H_01 = kj_HFVariable_v08.kj_strIniValTodoufukenNo And kj_HFVariable_v08.kj_hs_details_rec.H_02 = kj_HFVariable_v08.kj_strIniValHokensyaNo Then
                lblAssoc.Text = kj_HFVariable_v08.kj_strIniValHokensyaName
            Else
                '保険者名称取得
                If Not kj_HFCommon_v08.kj_GetCodeName("kj_hkn_info.txt", " ", kj_HFVariable_v08.kj_hs_details_rec.H_01 & kj_HFVariable_v08.kj_hs_details_rec.H_02, 1, sREFA, outErrCode, kj_HFVariable_v08.kj_lngDllRtn) Then
                    lblAssoc.Text = "＊＊＊＊"
                Else
                    lblAssoc.Text = sREFA
                End If
            End If
        Else
            ' Other user categories still compare H_01 with the ini prefecture, but they compare
            ' H_02 with the key insurer number and use the key insurer name.
            If kj_HFVariable_v08.kj_hs_details_rec.H_01 = kj_HFVariable_v08.kj_strIniValTodoufukenNo And kj_HFVariable_v08.kj_hs_details_rec.H_02 = kj_HFVariable_v08.kj_strKeyHokensyaNo Then
                lblAssoc.Text = kj_HFVariable_v08.kj_strKeyHokensyaName
            Else
                '保険者名称取得
                If Not kj_HFCommon_v08.kj_GetCodeName("kj_hkn_info.txt", " ", kj_HFVariable_v08.kj_hs_details_rec.H_01 & kj_HFVariable_v08.kj_hs_details_rec.H_02, 1, sREFA, outErrCode, kj_HFVariable_v08.kj_lngDllRtn) Then
                    lblAssoc.Text = "＊＊＊＊"
                Else
                    lblAssoc.Text = sREFA
                End If
            End If
        End If
        
        
        'エラー区分の名称取得
        If kj_HFCommon_v08.kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", kj_HFVariable_v08.kj_header_rec.H_Err_Flg, 2, sREFA, outErrCode, kj_HFVariable_v08.kj_lngDllRtn) = False Then
            lblErrKbn.Text = ""
        Else
            lblErrKbn.Text = sREFA
        End If

        'エラー区分に応じて、色を設定
        Select Case kj_HFVariable_v08.kj_header_rec.H_Err_Flg
            Case "1"
                lblErrKbn.BackColor = System.Drawing.Color.Red
                lblErrKbn.ForeColor = System.Drawing.Color.White
            Case "2"
                lblErrKbn.BackColor = System.Drawing.Color.Yellow
                lblErrKbn.ForeColor = System.Drawing.Color.Black
            Case Else
                lblErrKbn.BackColor = System.Drawing.SystemColors.Control
                lblErrKbn.ForeColor = System.Drawing.Color.Black
        End Select
        
        With kj_HFVariable_v08.kj_header_rec
            '作成日時取得
            If Trim(.H_Make_date) = "" Then
                lblUpdate.Text = ""
            Else
                lblUpdate.Text = VB6.Format(.H_Make_date, "@@@@/@@/@@")
            End If
            
            '通し番号取得
            lblBango.Text = .H_Record
            
        End With
        
		
		
		With kj_HFVariable_v08.kj_hs_details_rec
			' Row 0 holds the raw prefecture and insurer codes in columns 0 and 1, and the insurer
			' category name in column 2.
			ssHokensha_0.ActiveSheet.SetText(0, 0, .H_01)
			ssHokensha_0.ActiveSheet.SetText(0, 1, .H_02)
			
			' When the category code is unknown, the code stays visible followed by asterisks
			' instead of being replaced.
			If Not kj_HFCommon_v08.kj_GetCodeName("s_gl_mas_code_info_tbl", "s_hokensya_kbn", .H_03, 1, sREFA, outErrCode, kj_HFVariable_v08.kj_lngDllRtn) Then
				ssHokensha_0.ActiveSheet.SetText(0, 2, .H_03 & " ＊＊＊")
			Else
				ssHokensha_0.ActiveSheet.SetText(0, 2, sREFA)
			End If
			
			' Column 0 takes K_01 to K_20 in rows 0 to 19, each passed through kj_SetFormat before
			' display.
			ssHokensha_1.ActiveSheet.SetText(0, 0, kj_HFCommon_v08.kj_SetFormat(.K_01))
			ssHokensha_1.ActiveSheet.SetText(1, 0, kj_HFCommon_v08.kj_SetFormat(.K_02))
			ssHokensha_1.ActiveSheet.SetText(2, 0, kj_HFCommon_v08.kj_SetFormat(.K_03))
			ssHokensha_1.ActiveSheet.SetText(3, 0, kj_HFCommon_v08.kj_SetFormat(.K_04))
			ssHokensha_1.ActiveSheet.SetText(4, 0, kj_HFCommon_v08.kj_SetFormat(.K_05))
			ssHokensha_1.ActiveSheet.SetText(5, 0, kj_HFCommon_v08.kj_SetFormat(.K_06))
			ssHokensha_1.ActiveSheet.SetText(6, 0, kj_HFCommon_v08.kj_SetFormat(.K_07))
			ssHokensha_1.ActiveSheet.SetText(7, 0, kj_HFCommon_v08.kj_SetFormat(.K_08))
			ssHokensha_1.ActiveSheet.SetText(8, 0, kj_HFCommon_v08.kj_SetFormat(.K_09))
			ssHokensha_1.ActiveSheet.SetText(9, 0, kj_HFCommon_v08.kj_SetFormat(.K_10))
			ssHokensha_1.ActiveSheet.SetText(10, 0, kj_HFCommon_v08.kj_SetFormat(.K_11))
			ssHokensha_1.ActiveSheet.SetText(11, 0, kj_HFCommon_v08.kj_SetFormat(.K_12))
			ssHokensha_1.ActiveSheet.SetText(12, 0, kj_HFCommon_v08.kj_SetFormat(.K_13))
			ssHokensha_1.ActiveSheet.SetText(13, 0, kj_HFCommon_v08.kj_SetFormat(.K_14))
			ssHokensha_1.ActiveSheet.SetText(14, 0, kj_HFCommon_v08.kj_SetFormat(.K_15))
			ssHokensha_1.ActiveSheet.SetText(15, 0, kj_HFCommon_v08.kj_SetFormat(.K_16))
			ssHokensha_1.ActiveSheet.SetText(16, 0, kj_HFCommon_v08.kj_SetFormat(.K_17))
			ssHokensha_1.ActiveSheet.SetText(17, 0, kj_HFCommon_v08.kj_SetFormat(.K_18))
			ssHokensha_1.ActiveSheet.SetText(18, 0, kj_HFCommon_v08.kj_SetFormat(.K_19))
			ssHokensha_1.ActiveSheet.SetText(19, 0, kj_HFCommon_v08.kj_SetFormat(.K_20))
			
			' Column 1 takes I_01 to I_16 in rows 0 to 15, so rows 16 to 19 of this column stay
			' empty after the clear.
			ssHokensha_1.ActiveSheet.SetText(0, 1, kj_HFCommon_v08.kj_SetFormat(.I_01))
			ssHokensha_1.ActiveSheet.SetText(1, 1, kj_HFCommon_v08.kj_SetFormat(.I_02))
			ssHokensha_1.ActiveSheet.SetText(2, 1, kj_HFCommon_v08.kj_SetFormat(.I_03))
			ssHokensha_1.ActiveSheet.SetText(3, 1, kj_HFCommon_v08.kj_SetFormat(.I_04))
			ssHokensha_1.ActiveSheet.SetText(4, 1, kj_HFCommon_v08.kj_SetFormat(.I_05))
			ssHokensha_1.ActiveSheet.SetText(5, 1, kj_HFCommon_v08.kj_SetFormat(.I_06))
			ssHokensha_1.ActiveSheet.SetText(6, 1, kj_HFCommon_v08.kj_SetFormat(.I_07))
			ssHokensha_1.ActiveSheet.SetText(7, 1, kj_HFCommon_v08.kj_SetFormat(.I_08))
			ssHokensha_1.ActiveSheet.SetText(8, 1, kj_HFCommon_v08.kj_SetFormat(.I_09))
			ssHokensha_1.ActiveSheet.SetText(9, 1, kj_HFCommon_v08.kj_SetFormat(.I_10))
			ssHokensha_1.ActiveSheet.SetText(10, 1, kj_HFCommon_v08.kj_SetFormat(.I_11))
			ssHokensha_1.ActiveSheet.SetText(11, 1, kj_HFCommon_v08.kj_SetFormat(.I_12))
			ssHokensha_1.ActiveSheet.SetText(12, 1, kj_HFCommon_v08.kj_SetFormat(.I_13))
			ssHokensha_1.ActiveSheet.SetText(13, 1, kj_HFCommon_v08.kj_SetFormat(.I_14))
			ssHokensha_1.ActiveSheet.SetText(14, 1, kj_HFCommon_v08.kj_SetFormat(.I_15))
			ssHokensha_1.ActiveSheet.SetText(15, 1, kj_HFCommon_v08.kj_SetFormat(.I_16))
			
			' Column 2 takes T_01 to T_14 in rows 0 to 13 and T_16 in row 15. Rows 14 and 16 to 19
			' are never written here and keep the cleared state.
			ssHokensha_1.ActiveSheet.SetText(0, 2, kj_HFCommon_v08.kj_SetFormat(.T_01))
			ssHokensha_1.ActiveSheet.SetText(1, 2, kj_HFCommon_v08.kj_SetFormat(.T_02))
			ssHokensha_1.ActiveSheet.SetText(2, 2, kj_HFCommon_v08.kj_SetFormat(.T_03))
			ssHokensha_1.ActiveSheet.SetText(3, 2, kj_HFCommon_v08.kj_SetFormat(.T_04))
			ssHokensha_1.ActiveSheet.SetText(4, 2, kj_HFCommon_v08.kj_SetFormat(.T_05))
			ssHokensha_1.ActiveSheet.SetText(5, 2, kj_HFCommon_v08.kj_SetFormat(.T_06))
			ssHokensha_1.ActiveSheet.SetText(6, 2, kj_HFCommon_v08.kj_SetFormat(.T_07))
			ssHokensha_1.ActiveSheet.SetText(7, 2, kj_HFCommon_v08.kj_SetFormat(.T_08))
			ssHokensha_1.ActiveSheet.SetText(8, 2, kj_HFCommon_v08.kj_SetFormat(.T_09))
			ssHokensha_1.ActiveSheet.SetText(9, 2, kj_HFCommon_v08.kj_SetFormat(.T_10))
			ssHokensha_1.ActiveSheet.SetText(10, 2, kj_HFCommon_v08.kj_SetFormat(.T_11))
			ssHokensha_1.ActiveSheet.SetText(11, 2, kj_HFCommon_v08.kj_SetFormat(.T_12))
			ssHokensha_1.ActiveSheet.SetText(12, 2, kj_HFCommon_v08.kj_SetFormat(.T_13))
			ssHokensha_1.ActiveSheet.SetText(13, 2, kj_HFCommon_v08.kj_SetFormat(.T_14))
			ssHokensha_1.ActiveSheet.SetText(15, 2, kj_HFCommon_v08.kj_SetFormat(.T_16))
			
			' The second grid uses a single row, with H_04 to H_07 in columns 0 to 3.
			ssHokensha_2.ActiveSheet.SetText(0, 0, kj_HFCommon_v08.kj_SetFormat(.H_04))
			ssHokensha_2.ActiveSheet.SetText(0, 1, kj_HFCommon_v08.kj_SetFormat(.H_05))
			ssHokensha_2.ActiveSheet.SetText(0, 2, kj_HFCommon_v08.kj_SetFormat(.H_06))
			ssHokensha_2.ActiveSheet.SetText(0, 3, kj_HFCommon_v08.kj_SetFormat(.H_07))
			
		End With
		
		' Redraw is resumed before DispData is set to True, so the grids repaint with all the new
		' values at once.
		Call SSReDraw(True)
		
		DispData = True
		Exit Function
' Logs the error with the program name, the log file path built from kj_strIniLogDir and
' kj_strIniSysLog, location labels, and Err's number and description. Redraw is then resumed so
' the grids are not left frozen. The handler has no Resume, so the function ends here with
' DispData still False.
DspErr: 
		Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokenshaHyo.DispData", "データ表示", "DispData", Err.Number, Err.Description)
		Call SSReDraw(True)
		
	End Function
End Class
