' Runs eight consistency checks, numbered 243 to 250, on the current record in the module-level
' kj_se_details_rec, reading header values from kj_header_rec, per-row values from
' kj_se_private_rec and settings from frmConfig, all of which must be filled before the call. Each
' check first resets its datacheck_se_errors flag to "0". On failure it sets that flag to "1",
' writes the involved item names into its row of kj_errmsg_item_info_se, sets Err_Flg "2" in
' kj_errmsg_info_se and makes the result False, then moves on to the next check. Item names are
' encoded as code page 932 (Shift-JIS) bytes, null-padded to 8 characters. Any runtime error goes
' to ErrorHandler, which raises the general error 0 instead.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module kj_DataChkCommon
	
	''' <summary>
	''' Returns True only when every check passes. A failed check does not stop the later ones, so
	''' all failing checks are flagged in one call.
	''' </summary>
	Public Function SE_chkSetaiSeventh() As Boolean
		' Receives the age as text from kj_GetAge for each row in check 250. A "?" result is
		' skipped rather than parsed.
		Dim wkAge As String
		
		Dim i As Integer
		' Reused accumulator for day counts and amounts. Each check that relies on it clears it
		' before use, because leftover values from an earlier check would distort the totals.
		Dim no As Decimal
		Dim sum As Decimal
		' First two trimmed characters of the prefecture combo box, compared with the first two
		' characters of each code in the insurer table.
		Dim wkTodoufukenNo As String
		Dim wkHokensyaNo_Head As String
		Dim wkHokensyaNo As String
		Dim wkHokenGunNo As String
		' Row index into kj_se_private_rec, running up to the count in D_00.
		Dim k As Short
		Dim sum_ As Decimal
		' The three differences (B, E and C blocks) that check 244 requires to stay strictly
		' inside plus or minus 100.
		Dim sjudan As Double
		Dim hjudan As Double
		Dim krtn As Double
		' Ratio applied to the day counts in check 244. It is 1/2 when A_08 is "8", otherwise
		' CNum(A_08) divided by 10.
		Dim wriritu As Double
		
		On Error GoTo ErrorHandler
		
		' Starts as True and is only ever set to False below, so the result stays True when no
		' check fails.
		SE_chkSetaiSeventh = True
		
		With kj_se_details_rec
			
			'都道府県コードの取得
			wkTodoufukenNo = VB.Trim(VB.Left(frmConfig.cmbTodoufuken.Text, 2))
			
			'レセプトの保険者番号の取得
			If VB.Trim(VB.Left(frmConfig.cmbUser.Text, 2)) = "1" Then 'windows認証
				' When the trimmed first two characters of the user combo are "1", the number
				' comes from the text box. Otherwise kj_strKeyHokensyaNo is used.
				wkHokensyaNo_Head = VB.Trim(frmConfig.txtHokensyaNo.Text)
			Else
				wkHokensyaNo_Head = kj_strKeyHokensyaNo
			End If
			
			'対象レセプトの保険者[郡番号]の取得
			With kj_hoken_tbl_rec
				' Scans the insurer table for the first entry whose decoded code starts with the
				' prefecture code and whose remainder matches the insurer number. The remainder
				' runs from character 3 up to the first null. For example, a code decoded as
				' "13ABCD" followed by nulls yields "ABCD". If the code holds no null, InStr
				' returns 0 and Left gets -1, which raises an error that leads to ErrorHandler.
				For i = 0 To .hoken_num - 1
					If wkTodoufukenNo = VB.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(i).hoken_cod), 2) Then '都道府県NOが同じ
						wkHokensyaNo = VB.Mid(VB.Trim(VB.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(i).hoken_cod), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(i).hoken_cod), vbNullChar) - 1)), 3)
						If wkHokensyaNo_Head = wkHokensyaNo Then '保険者番号が同じ
							' Only the first match is used, because of Exit For. With no match
							' wkHokenGunNo stays Nothing.
							wkHokenGunNo = .dat(i).gun_no
							Exit For
						End If
					End If
				Next i
			End With
			
			' Check 243 compares the first character of A_04 with the group number. VB treats
			' Nothing as equal to "", so with no table match this check passes only when A_04 is
			' empty.
			If VB.Left(.A_04, 1) = wkHokenGunNo Then '点検対象レセプトの保険者番号に含む保険者と診断実施機関の認可保険者とが一致する場合
				datacheck_se_errors.err_no_243 = "0"
			Else
				datacheck_se_errors.err_no_243 = "1"
				kj_errmsg_item_info_se.Item(571, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A04").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
				kj_errmsg_info_se.Err_Renamed(571).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
				SE_chkSetaiSeventh = False
			End If
			
			' Clears all the working totals before check 244, so the differences start from zero.
			sum = 0
			sum_ = 0
			wriritu = 0
			sjudan = 0
			hjudan = 0
			krtn = 0
			datacheck_se_errors.err_no_244 = "0"
			' A plain string range test: the text must sort between "2" and "8". A value with a
			' leading space sorts below "2" and skips check 244 entirely.
			If .A_08 >= "2" And .A_08 <= "8" Then
				If Trim(.A_08) = "8" Then
					wriritu = 1 / 2 '割合
				Else
					wriritu = CNum(.A_08) / 10
				End If
				' The B block's days are B_43 plus B_44, and sjudan is those days times the ratio
				' minus B_46. For example, 10 + 4 days with A_08 "8" gives 14 × 0.5 = 7, and a
				' B_46 of 7 leaves 0. If B_46 is not numeric, sjudan stays 0 and this block cannot
				' fail.
				If IsNumeric(Trim(.B_43)) = True Then            '「公費3分子診療実日数」
					no = Trim(.B_43)
				End If
				If IsNumeric(Trim(.B_44)) = True Then            '｢公費3分子療養の日数」
					no = no + CDec(Trim(.B_44))
				End If
				If IsNumeric(Trim(.B_46)) = True Then            '「一部負担金」
					sjudan = no * wriritu - CDec(Trim(.B_46))
				End If
				' Clears the day total so the B block's days do not leak into the E block's
				' difference.
				no = 0
				If IsNumeric(Trim(.E_43)) = True Then           '「公費4分子診療実日数」
					no = Trim(.E_43)
				End If
				If IsNumeric(Trim(.E_44)) = True Then           '「公費4分子療養の日数」
					no = no + CDec(Trim(.E_44))
				End If
				If IsNumeric(Trim(.E_46)) = True Then           '「一部負担金」
					hjudan = no * wriritu - CDec(Trim(.E_46))
				End If
				' Same calculation for the C block's fields 43, 44 and 46, giving krtn.
				no = 0
				If IsNumeric(Trim(.C_43)) = True Then           '「公費4分子診療実日数」
					no = Trim(.C_43)
				End If
				If IsNumeric(Trim(.C_44)) = True Then           '「公費4分子療養の日数」
					no = no + CDec(Trim(.C_44))
				End If
				If IsNumeric(Trim(.C_46)) = True Then           '「一部負担金」
					krtn = no * wriritu - CDec(Trim(.C_46))
				End If
				' All three differences must lie strictly between -100 and 100. For example, 99.5
				' passes and exactly 100 fails.
				If -100 < sjudan And sjudan < 100 And -100 < hjudan And hjudan < 100 And -100 < krtn And krtn < 100 Then
					datacheck_se_errors.err_no_244 = "0"
				Else
					datacheck_se_errors.err_no_244 = "1"
					' Ten item slots, 0 to 9, name A08 and the fields used in all three blocks,
					' whichever one went out of range.
					kj_errmsg_item_info_se.Item(572, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B43").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B44").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B46").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E43").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 5).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E44").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 6).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E46").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 7).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C43").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 8).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C44").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(572, 9).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C46").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_info_se.Err_Renamed(572).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
					SE_chkSetaiSeventh = False
				End If
			End If
			
			datacheck_se_errors.err_no_245 = "0"
			' Check 245 fails only when A_21 is numeric and equals 8. A blank or non-numeric A_21
			' passes.
			If IsNumeric(Trim(.A_21)) = True Then            '「当月中の死亡者」
				If CDec(Trim(.A_21)) = 8 Then
					datacheck_se_errors.err_no_245 = "1"
					kj_errmsg_item_info_se.Item(573, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_info_se.Err_Renamed(573).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
					SE_chkSetaiSeventh = False
				End If
			End If
			datacheck_se_errors.err_no_246 = "0"
			' Check 246 fails when the header's A_22 is numeric and zero. When A_22 is not
			' numeric, it fails only if A_22 is blank and A_08 is not "1"; non-blank, non-numeric
			' text passes.
			If IsNumeric(Trim(kj_header_rec.A_22)) = True Then        '「公費単価」
				If CDec(Trim(kj_header_rec.A_22)) = 0 Then
					datacheck_se_errors.err_no_246 = "1"
					kj_errmsg_item_info_se.Item(574, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(574, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A22").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_info_se.Err_Renamed(574).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
					SE_chkSetaiSeventh = False
				End If
			Else
				If .A_08 <> "1" And VB.Trim(kj_header_rec.A_22) = "" Then
					datacheck_se_errors.err_no_246 = "1"
					kj_errmsg_item_info_se.Item(574, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_item_info_se.Item(574, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A22").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
					kj_errmsg_info_se.Err_Renamed(574).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
					SE_chkSetaiSeventh = False
				End If
			End If
			datacheck_se_errors.err_no_247 = "0"
			' Check 247 fails when A_23 is numeric and at most 330000, unless A_08 is "6", "7" or
			' "8". The empty Then branch is the passing case.
			If IsNumeric(Trim(kj_header_rec.A_23)) = True Then        '「公費請求点数」
				If CDec(Trim(kj_header_rec.A_23)) <= 330000 Then     '「公費請求点数」
					If .A_08 = "6" Or .A_08 = "7" Or .A_08 = "8" Then
					Else
						datacheck_se_errors.err_no_247 = "1"
						kj_errmsg_item_info_se.Item(575, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(575, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A23").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_info_se.Err_Renamed(575).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
						SE_chkSetaiSeventh = False
					End If
				End If
			End If
			
			' Check 248 adds up D_16 over the rows. Row 0 counts only when its D_02 is not "4",
			' while rows 1 onward always count. The check then compares B_41 with that total.
			datacheck_se_errors.err_no_248 = "0"
			no = 0
			sum = 0
			If IsNumeric(Trim(.D_00)) = True Then              '「種別数」
				If CDec(Trim(.D_00)) >= 1 Then                       '「種別数」、「入院回数」
					If kj_se_private_rec(0).D_02 <> "4" Then    '「種別１」
						If IsNumeric(Trim(kj_se_private_rec(0).D_16)) = True Then        '「療養給付」
							no = Trim(kj_se_private_rec(0).D_16)
						End If
					End If
					' CShort rounds a fractional count; for example, "2.5" becomes 2 under
					' banker's rounding. A count of 1 skips this loop, leaving only row 0.
					For k = 1 To CShort(Trim(.D_00)) - 1
						If IsNumeric(Trim(kj_se_private_rec(k).D_16)) = True Then     '「食事療養」
							no = no + CDec(Trim(kj_se_private_rec(k).D_16))
						End If
					Next k
					If IsNumeric(Trim(.B_41)) = True Then           '「一部負担金」
						sum = Trim(.B_41)
					End If
					' Skips the ratio when the total is zero or negative, which also avoids
					' dividing by zero.
					If no > 0 Then
						' Fails at 30 percent or more. For example, B_41 of 30 against a total of
						' 100 gives 30 and fails, while 29 passes.
						If sum / no * 100 >= 30 Then
							datacheck_se_errors.err_no_248 = "1"
							kj_errmsg_item_info_se.Item(576, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B41").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							' The item list always names rows 0 to 12, whatever the actual row
							' count is.
							kj_errmsg_item_info_se.Item(576, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-0").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-0").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-1").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-2").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 5).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-3").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 6).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-4").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 7).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-5").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 8).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-6").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 9).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-7").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 10).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-8").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 11).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-9").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 12).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-10").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 13).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-11").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_item_info_se.Item(576, 14).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-12").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
							kj_errmsg_info_se.Err_Renamed(576).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
							SE_chkSetaiSeventh = False
						End If
					End If
				End If
			End If
			
			' Check 249 sums D_08 and D_13 over all rows, row 0 included, and subtracts both sums
			' from the header's A_23.
			datacheck_se_errors.err_no_249 = "0"
			no = 0
			sum = 0
			sum_ = 0
			If IsNumeric(Trim(.D_00)) = True Then             '「種別数」
				If CDec(Trim(.D_00)) >= 1 Then                      '「種別数」、「入院回数」
					For k = 0 To CShort(Trim(.D_00)) - 1
						If IsNumeric(Trim(kj_se_private_rec(k).D_08)) = True Then        '「食事療養」
							no = no + CDec(Trim(kj_se_private_rec(k).D_08))
						End If
						If IsNumeric(Trim(kj_se_private_rec(k).D_13)) = True Then           '「一部負担金」
							sum = sum + CDec(Trim(kj_se_private_rec(k).D_13))
						End If
					Next k
					If IsNumeric(Trim(kj_header_rec.A_23)) = True Then        '「公費請求点数」  2004.02.13 MOD
						' If A_23 is not numeric, sum_ stays 0, so the difference is just the
						' negative of the row totals.
						sum_ = Trim(kj_header_rec.A_23)
					End If
					' Fails at a difference of 20,000,000 or more in either direction. For
					' example, an A_23 of 25,000,000 with D_08 totalling 3,000,000 and D_13
					' totalling 1,000,000 leaves 21,000,000 and fails.
					If sum_ - no - sum <= -20000000 Or sum_ - no - sum >= 20000000 Then    '「公費請求点数」
						datacheck_se_errors.err_no_249 = "1"
						kj_errmsg_item_info_se.Item(577, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A23").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-0").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-1").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-2").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-3").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 5).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-4").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 6).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-5").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 7).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-6").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 8).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-7").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 9).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-8").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 10).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-9").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 11).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-10").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 12).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-11").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 13).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-12").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 14).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-0").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 15).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-1").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 16).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-2").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 17).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-3").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 18).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-4").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 19).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-5").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 20).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-6").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 21).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-7").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 22).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-8").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 23).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-9").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 24).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-10").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 25).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-11").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(577, 26).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-12").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_info_se.Err_Renamed(577).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
						SE_chkSetaiSeventh = False
					End If
				End If
			End If
			
			' Check 250 flags the record when any row yields an age under 15 together with a
			' positive D_08.
			datacheck_se_errors.err_no_250 = "0"
			no = 0
			If IsNumeric(Trim(.D_00)) = True Then              '「種別数」
				If CDec(Trim(.D_00)) >= 1 Then
					For k = 0 To CShort(Trim(.D_00)) - 1
						' Clears the age for each row so a value from the previous row cannot be
						' reused when kj_GetAge does not set it.
						wkAge = ""
						' Passes D_05 with "01" appended, and a date built from kj_strIniValNengo,
						' a two-digit kj_strIniValNendoW, characters 5 and 6 of
						' kj_strIniValUsedYear, and "30". A row is tested only when the call
						' returns True.
						If kj_GetAge(kj_se_private_rec(k).D_05 & "01", kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30", wkAge) = True Then
							If wkAge = "?" Or Trim(kj_se_private_rec(k).D_08) = "" Then
							Else
								If IsNumeric(Trim(kj_se_private_rec(k).D_08)) = True Then    '「食事療養」
									' A non-numeric age other than "?" makes CShort raise an
									' error, which leads to ErrorHandler.
									If CShort(wkAge) < 15 And CDec(Trim(kj_se_private_rec(k).D_08)) > 0 Then      '「年齢」
										' The first matching row is enough, so the loop stops
										' there.
										no = 1
										Exit For
									End If
								End If
							End If
						End If
					Next k
					If no = 1 Then
						datacheck_se_errors.err_no_250 = "1"
						kj_errmsg_item_info_se.Item(578, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-0").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-1").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-2").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-3").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-4").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 5).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-5").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 6).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-6").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 7).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-7").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 8).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-8").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 9).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-9").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 10).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-10").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 11).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-11").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 12).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-12").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 13).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-0").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 14).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-1").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 15).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-2").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 16).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-3").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 17).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-4").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 18).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-5").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 19).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-6").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 20).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-7").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 21).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-8").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 22).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-9").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 23).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-10").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 24).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-11").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_item_info_se.Item(578, 25).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-12").PadRight(8, Microsoft.VisualBasic.ChrW(0))) '項目NO列に項目名（半角）
						kj_errmsg_info_se.Err_Renamed(578).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
						SE_chkSetaiSeventh = False
						' This is the last check, so exiting here has the same effect as falling
						' through to the end.
						Exit Function
					End If
				End If
			End If
			
		End With
		
		' Keeps the normal path from running into ErrorHandler.
		Exit Function
		
' Reached on any runtime error in any check. Flags set by earlier checks stay as they were, and
' Err_Flg "1" here differs from the "2" that each check writes.
ErrorHandler:
		'エラー時の処理
		datacheck_se_errors.err_no_000 = "1" '補正
		kj_errmsg_info_se.Err_Renamed(0).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar) 'エラーフラグ（GAV)
		SE_chkSetaiSeventh = False
		
	End Function
End Module
