' Validates one insurer detail record held in kj_hs_details_rec and records every rule it breaks,
' without stopping at the first failure. HS_chkHokensyaCU first resets the error flags in
' kj_errmsg_info_hs, then runs 49 numbered checks in a fixed order. Check N reports "0" or "1" in
' the err_no_0NN member of datachk_hs_errors; on failure it sets flag N-1 and fills row N-1 of
' kj_errmsg_item_info_hs with the codes of the fields involved. Field values are read as text: an
' amount counts only when its trimmed value passes IsNumeric and is converted with CDec, so a
' blank field is skipped in sums and comparisons. The Boolean result is False when any check
' failed, and callers read the details from the shared structures afterwards.
Option Strict Off
Option Explicit On

Imports System.Text

Partial Module kj_DataChkCommon

    '「チェック確認画面」呼出し時のチェック処理(保険者)
    Public Function HS_chkHokensyaCU() As Boolean

        ' Starts True and is only ever set to False by a failing check, so it ends True only when
        ' no check failed; it becomes the function result.
        Dim ChkAllOK As Boolean                 '全体のチェック処理結果(正=True,誤=False)
        Dim ret As Boolean

        ' Short index used only by the flag-clearing loop, bounded by kj_errmsg_info_hs.Err_num.
        Dim idx As Short                        'エラー情報のインデックス
        ' Decimal accumulators that are reused across checks; each check resets the ones it uses
        ' before summing, because a value left over from the previous check would otherwise leak
        ' into the next total. Decimal keeps fractional amounts exact, so equality tests such as
        ' sum = total are not thrown off by binary rounding: 0.1 + 0.2 compares equal to 0.3 here.
        Dim i As Decimal
        Dim j As Decimal
        Dim k As Decimal
        Dim l As Decimal
        Dim flag As Boolean

        '全体のチェック結果・OK
        ChkAllOK = True

        'エラーフラグ・クリア
        For idx = 0 To kj_errmsg_info_hs.Err_num - 1

            ' Each flag becomes the two bytes of "0" followed by a null character in code page
            ' 932. The reset runs before any check so that a flag set by an earlier call cannot
            ' survive into this one. The Item_no rows are not cleared here; a row is rewritten
            ' only when its own check fails. When Err_num is 0 the loop does not run.
            kj_errmsg_info_hs.Err_Renamed(idx).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)

        Next idx

        '-----------------------------------------------------------------------------
        '--データチェック(保険者)--

        With kj_hs_details_rec

            'H01:都道府県番号 チェック回数=1
            ret = kj_ChkTodoufuken(.H_01)
            ' Check 1 leaves the test itself to kj_ChkTodoufuken and only records its Boolean
            ' result. Every check below follows the same indexing: check N writes err_no_0NN, sets
            ' flag N-1 and fills item row N-1. The flag and item arrays therefore need at least 49
            ' entries, or a failing late check would index past their end.
            If ret = True Then
                datachk_hs_errors.err_no_001 = "0" 'valtest
            Else
                datachk_hs_errors.err_no_001 = "1" 'valtest
                ' Each field code is stored as 8 bytes: the three-letter code, a null terminator,
                ' and nulls padding the text to 8 characters, all encoded in code page 932, where
                ' each of these characters takes one byte.
                kj_errmsg_item_info_hs.Item(0, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H01" & vbNullChar).PadRight(8, vbNullChar))

                ' Only the flag and the overall result change here; the checks that follow still
                ' run, so a single call can report many failures together.
                kj_errmsg_info_hs.Err_Renamed(0).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'H02:保険者番号 チェック回数=2
            If Len(CStr(.H_02)) = 3 And "001" <= CStr(.H_02) And "999" >= CStr(.H_02) Then

                ' Passes only when the text form of H_02 is exactly three characters long and lies
                ' between "001" and "999" in ordinal string order: "050" passes, while "000" and
                ' "50" fail.
                datachk_hs_errors.err_no_002 = "0" 'valtest

            Else

                datachk_hs_errors.err_no_002 = "1" 'valtest

                ' Row 1 holds one code, so a failure of check 2 points at the single field H02.
                kj_errmsg_item_info_hs.Item(1, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H02" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(1).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'H03:保険者種別  チェック回数=3
            ret = kj_ChkHokensyaKbn(.H_03)

            ' Check 3 delegates to kj_ChkHokensyaKbn. Later checks branch on the same H_03 text
            ' whether or not this check passed, so they still run against whatever H_03 holds.
            If ret = True Then

                datachk_hs_errors.err_no_003 = "0" 'valtest

            Else

                datachk_hs_errors.err_no_003 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(2, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H03" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(2).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            '勘定・計上科目チェック

            '科目１～１５の値を加算 チェック回数=4
            i = 0

            ' Checks 4 and 6 both total K01 through K15. A field is added only when its trimmed
            ' text passes IsNumeric, so blank or non-numeric fields count as zero: K01 "100", K02
            ' blank, K03 "-30" gives 70.
            If IsNumeric(Trim(.K_01)) Then
                ' Plain assignment gives the same result as adding, because i was just set to 0.
                i = CDec(Trim(.K_01))
            End If

            If IsNumeric(Trim(.K_02)) Then
                i = i + CDec(Trim(.K_02))
            End If

            If IsNumeric(Trim(.K_03)) Then
                i = i + CDec(Trim(.K_03))
            End If

            If IsNumeric(Trim(.K_04)) Then
                i = i + CDec(Trim(.K_04))
            End If

            If IsNumeric(Trim(.K_05)) Then
                i = i + CDec(Trim(.K_05))
            End If

            If IsNumeric(Trim(.K_06)) Then
                i = i + CDec(Trim(.K_06))
            End If

            If IsNumeric(Trim(.K_07)) Then
                i = i + CDec(Trim(.K_07))
            End If

            If IsNumeric(Trim(.K_08)) Then
                i = i + CDec(Trim(.K_08))
            End If

            If IsNumeric(Trim(.K_09)) Then
                i = i + CDec(Trim(.K_09))
            End If

            If IsNumeric(Trim(.K_10)) Then
                i = i + CDec(Trim(.K_10))
            End If

            If IsNumeric(Trim(.K_11)) Then
                i = i + CDec(Trim(.K_11))
            End If

            If IsNumeric(Trim(.K_12)) Then
                i = i + CDec(Trim(.K_12))
            End If

            If IsNumeric(Trim(.K_13)) Then
                i = i + CDec(Trim(.K_13))
            End If

            If IsNumeric(Trim(.K_14)) Then
                i = i + CDec(Trim(.K_14))
            End If

            If IsNumeric(Trim(.K_15)) Then
                i = i + CDec(Trim(.K_15))
            End If

            '値加算１～１５が0以上であることをチェック

            If i >= 0 Then

                ' Only the total has to be zero or more, so a single negative field is accepted
                ' when the others outweigh it: K01 = -20 and K02 = 50 give 30 and pass.
                datachk_hs_errors.err_no_004 = "0"

            Else

                datachk_hs_errors.err_no_004 = "1" 'valtest

                ' On failure all fifteen K codes go into columns 0 to 14 of row 3, because a
                ' negative total cannot be traced to one field; the row therefore needs at least
                ' 15 columns.
                kj_errmsg_item_info_hs.Item(3, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("K02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("K03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("K04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("K05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("K06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("K07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("K08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("K09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("K10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("K11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("K12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("K13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("K14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(3, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("K15" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(3).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K16:自動仕訳パターン コード チェック回数=5
            '0以上であること
            If IsNumeric(Trim(.K_16)) Then

                ' Runs only when K16 parses as a number; otherwise this call writes neither
                ' err_no_005 nor flag 4 beyond the reset at the top. Zero is allowed, and a
                ' negative value such as -1 fails.
                If CDec(Trim(.K_16)) >= 0 Then

                    datachk_hs_errors.err_no_005 = "0"

                Else

                    datachk_hs_errors.err_no_005 = "1" 'valtest

                    ' Row 4 holds the single field K16.
                    kj_errmsg_item_info_hs.Item(4, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(4).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K01～K15=K16であることをチェック チェック回数=6
            i = 0

            ' i is rebuilt from zero with the same skip rules as check 4, so this total matches
            ' the one check 4 tested.
            If IsNumeric(Trim(.K_01)) Then
                i = i + CDec(Trim(.K_01))
            End If
            If IsNumeric(Trim(.K_02)) Then
                i = i + CDec(Trim(.K_02))
            End If
            If IsNumeric(Trim(.K_03)) Then
                i = i + CDec(Trim(.K_03))
            End If
            If IsNumeric(Trim(.K_04)) Then
                i = i + CDec(Trim(.K_04))
            End If
            If IsNumeric(Trim(.K_05)) Then
                i = i + CDec(Trim(.K_05))
            End If
            If IsNumeric(Trim(.K_06)) Then
                i = i + CDec(Trim(.K_06))
            End If
            If IsNumeric(Trim(.K_07)) Then
                i = i + CDec(Trim(.K_07))
            End If
            If IsNumeric(Trim(.K_08)) Then
                i = i + CDec(Trim(.K_08))
            End If
            If IsNumeric(Trim(.K_09)) Then
                i = i + CDec(Trim(.K_09))
            End If
            If IsNumeric(Trim(.K_10)) Then
                i = i + CDec(Trim(.K_10))
            End If
            If IsNumeric(Trim(.K_11)) Then
                i = i + CDec(Trim(.K_11))
            End If
            If IsNumeric(Trim(.K_12)) Then
                i = i + CDec(Trim(.K_12))
            End If
            If IsNumeric(Trim(.K_13)) Then
                i = i + CDec(Trim(.K_13))
            End If
            If IsNumeric(Trim(.K_14)) Then
                i = i + CDec(Trim(.K_14))
            End If
            If IsNumeric(Trim(.K_15)) Then
                i = i + CDec(Trim(.K_15))
            End If

            If IsNumeric(Trim(.K_16)) Then

                ' Exact Decimal equality between the K01 to K15 total and K16: K01 = 100 and K02 =
                ' 50.5 pass against a K16 of 150.5 but fail against 150. When K16 is blank or not
                ' numeric neither branch runs, and err_no_006 keeps whatever value it held before.
                If i = CDec(Trim(.K_16)) Then           '値加算１～１５=K16であることをチェック

                    datachk_hs_errors.err_no_006 = "0"

                Else

                    datachk_hs_errors.err_no_006 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(5, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K01" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("K02" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("K03" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("K04" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("K05" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("K06" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("K07" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("K08" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("K09" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("K10" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("K11" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("K12" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("K13" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("K14" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(5, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("K15" & vbNullChar).PadRight(8, vbNullChar))
                    ' Row 5 needs 16 columns: the fifteen parts in columns 0 to 14 and the total
                    ' K16 in column 15.
                    kj_errmsg_item_info_hs.Item(5, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(5).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K17:貸方科目1繰入額(決算額) 0以上であること チェック回数=7
            datachk_hs_errors.err_no_007 = "0" 'valtest

            ' Checks 7 to 13 preset their result to "0" before testing, so a blank or non-numeric
            ' field passes. The success branch is empty and the failure is handled in Else; a K17
            ' of -5 fails, while 0 passes.
            If IsNumeric(Trim(.K_17)) Then

                If CDec(Trim(.K_17)) >= 0 Then

                Else

                    datachk_hs_errors.err_no_007 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(6, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K17" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(6).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K17＜＝K16 であること チェック回数=8
            datachk_hs_errors.err_no_008 = "0" 'valtest

            ' Runs only when both K17 and K16 parse. K17 = 80 with K16 = 100 passes; K17 = 120
            ' fails, and row 7 lists K17 first and K16 second.
            If IsNumeric(Trim(.K_17)) And IsNumeric(Trim(.K_16)) Then  'K17とK16の値がともに数値

                If CDec(Trim(.K_17)) <= CDec(Trim(.K_16)) Then

                Else

                    datachk_hs_errors.err_no_008 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(7, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K17" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(7, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(7).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K18:貸方科目２繰入額(決算額) 0以上であること チェック回数=9
            datachk_hs_errors.err_no_009 = "0" 'valtest

            ' Same non-negative rule as check 7, applied to K18 and reported through flag and row
            ' 8.
            If IsNumeric(Trim(.K_18)) Then

                If CDec(Trim(.K_18)) >= 0 Then

                Else

                    datachk_hs_errors.err_no_009 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(8, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K18" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(8).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K18＜＝K16 であること チェック回数=10
            datachk_hs_errors.err_no_010 = "0" 'valtest

            ' K18 is bounded by K16 just as K17 is in check 8; both fields must parse before the
            ' comparison is made.
            If IsNumeric(Trim(.K_18)) And IsNumeric(Trim(.K_16)) Then  'K18とK16の値がともに数値

                If CDec(Trim(.K_18)) <= CDec(Trim(.K_16)) Then

                Else

                    datachk_hs_errors.err_no_010 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(9, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K18" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(9, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(9).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K19:貸方科目３繰入額(決算額) 0以上であること チェック回数=11
            datachk_hs_errors.err_no_011 = "0" 'valtest

            ' Check 11 applies the non-negative rule to K19, reported through flag and row 10.
            If IsNumeric(Trim(.K_19)) Then

                If CDec(Trim(.K_19)) >= 0 Then

                Else

                    datachk_hs_errors.err_no_011 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(10, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K19" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(10).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K20:貸方科目4繰入額(決算額) 0以上であること チェック回数=12
            datachk_hs_errors.err_no_012 = "0" 'valtest

            ' Check 12 applies the non-negative rule to K20, reported through flag and row 11.
            If IsNumeric(Trim(.K_20)) Then

                If CDec(Trim(.K_20)) >= 0 Then

                Else

                    datachk_hs_errors.err_no_012 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(11, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K20" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(11).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'K20＜＝K19 であること チェック回数=13
            datachk_hs_errors.err_no_013 = "0" 'valtest

            ' Unlike checks 8 and 10, K20 is bounded by K19 rather than by K16: K19 = 50 with K20
            ' = 60 fails, even when K16 is larger than both.
            If IsNumeric(Trim(.K_20)) And IsNumeric(Trim(.K_19)) Then  'K20とK19の値がともに数値

                If CDec(Trim(.K_20)) <= CDec(Trim(.K_19)) Then

                Else

                    datachk_hs_errors.err_no_013 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(12, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K20" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(12, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("K19" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(12).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            '計上科目１～１５の値を加算 チェック回数=14
            i = 0

            ' Checks 14 and 16 total I01 through I15 by the same skip rules as the K total: blank
            ' or non-numeric fields add nothing.
            If IsNumeric(Trim(.I_01)) Then
                i = i + CDec(Trim(.I_01))
            End If

            If IsNumeric(Trim(.I_02)) Then
                i = i + CDec(Trim(.I_02))
            End If

            If IsNumeric(Trim(.I_03)) Then
                i = i + CDec(Trim(.I_03))
            End If

            If IsNumeric(Trim(.I_04)) Then
                i = i + CDec(Trim(.I_04))
            End If

            If IsNumeric(Trim(.I_05)) Then
                i = i + CDec(Trim(.I_05))
            End If

            If IsNumeric(Trim(.I_06)) Then
                i = i + CDec(Trim(.I_06))
            End If

            If IsNumeric(Trim(.I_07)) Then
                i = i + CDec(Trim(.I_07))
            End If

            If IsNumeric(Trim(.I_08)) Then
                i = i + CDec(Trim(.I_08))
            End If

            If IsNumeric(Trim(.I_09)) Then
                i = i + CDec(Trim(.I_09))
            End If

            If IsNumeric(Trim(.I_10)) Then
                i = i + CDec(Trim(.I_10))
            End If

            If IsNumeric(Trim(.I_11)) Then
                i = i + CDec(Trim(.I_11))
            End If

            If IsNumeric(Trim(.I_12)) Then
                i = i + CDec(Trim(.I_12))
            End If

            If IsNumeric(Trim(.I_13)) Then
                i = i + CDec(Trim(.I_13))
            End If

            If IsNumeric(Trim(.I_14)) Then
                i = i + CDec(Trim(.I_14))
            End If

            If IsNumeric(Trim(.I_15)) Then
                i = i + CDec(Trim(.I_15))
            End If

            '値加算１～１５が0以上であることをチェック

            If i >= 0 Then

                datachk_hs_errors.err_no_014 = "0"

            Else

                datachk_hs_errors.err_no_014 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(13, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("I01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("I03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("I04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("I05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("I06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("I07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("I08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("I09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("I10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("I11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("I12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("I13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("I14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(13, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("I15" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(13).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'I16 0以上であること チェック回数=15

            If IsNumeric(Trim(.I_16)) Then

                ' Runs only when I16 parses; zero passes and any negative value fails, reported
                ' through flag and row 14.
                If CDec(Trim(.I_16)) >= 0 Then

                    datachk_hs_errors.err_no_015 = "0"

                Else

                    datachk_hs_errors.err_no_015 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(14, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("I16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(14).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'I01～I15=I16であることをチェック チェック回数=16
            i = 0

            If IsNumeric(Trim(.I_01)) Then
                i = i + CDec(Trim(.I_01))
            End If
            If IsNumeric(Trim(.I_02)) Then
                i = i + CDec(Trim(.I_02))
            End If
            If IsNumeric(Trim(.I_03)) Then
                i = i + CDec(Trim(.I_03))
            End If
            If IsNumeric(Trim(.I_04)) Then
                i = i + CDec(Trim(.I_04))
            End If
            If IsNumeric(Trim(.I_05)) Then
                i = i + CDec(Trim(.I_05))
            End If
            If IsNumeric(Trim(.I_06)) Then
                i = i + CDec(Trim(.I_06))
            End If
            If IsNumeric(Trim(.I_07)) Then
                i = i + CDec(Trim(.I_07))
            End If
            If IsNumeric(Trim(.I_08)) Then
                i = i + CDec(Trim(.I_08))
            End If
            If IsNumeric(Trim(.I_09)) Then
                i = i + CDec(Trim(.I_09))
            End If
            If IsNumeric(Trim(.I_10)) Then
                i = i + CDec(Trim(.I_10))
            End If
            If IsNumeric(Trim(.I_11)) Then
                i = i + CDec(Trim(.I_11))
            End If
            If IsNumeric(Trim(.I_12)) Then
                i = i + CDec(Trim(.I_12))
            End If
            If IsNumeric(Trim(.I_13)) Then
                i = i + CDec(Trim(.I_13))
            End If
            If IsNumeric(Trim(.I_14)) Then
                i = i + CDec(Trim(.I_14))
            End If
            If IsNumeric(Trim(.I_15)) Then
                i = i + CDec(Trim(.I_15))
            End If

            If IsNumeric(Trim(.I_16)) Then

                ' Exact equality of the I01 to I15 total with I16: I01 = 300 and I02 = 200 need an
                ' I16 of exactly 500. When I16 is not numeric, err_no_016 is not written in this
                ' call.
                If i = CDec(Trim(.I_16)) Then           '値加算１～１５=I16であることをチェック

                    datachk_hs_errors.err_no_016 = "0"

                Else

                    datachk_hs_errors.err_no_016 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(15, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("I01" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I02" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("I03" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("I04" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("I05" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("I06" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("I07" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("I08" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("I09" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("I10" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("I11" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("I12" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("I13" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("I14" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(15, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("I15" & vbNullChar).PadRight(8, vbNullChar))
                    ' Row 15 needs 16 columns, with the total I16 placed last at column 15.
                    kj_errmsg_item_info_hs.Item(15, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("I16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(15).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            ''--仕訳パターン保険者負担関連項目--''

            'H03:保険者種別が"05" "06" "07"の場合は判定しない
            'それ以外の場合 T01～T14の合計が0以上であることをチェック チェック回数=17
            flag = False
            ' Matches the untrimmed H_03 text exactly against the listed codes, so a value such as
            ' "05 " with a trailing space is not one of them and falls into Case Else.
            Select Case .H_03

                Case "05", "06", "07"

                    ' For codes 05 to 07 the T total is not evaluated at all, and check 17 passes.
                    datachk_hs_errors.err_no_017 = "0" 'valtest

                Case Else

                    ' Sums T01 through T14 only; no T15 field takes part in any T total in this
                    ' function.
                    i = 0

                    If IsNumeric(Trim(.T_01)) Then
                        i = i + CDec(Trim(.T_01))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_02)) Then
                        i = i + CDec(Trim(.T_02))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_03)) Then
                        i = i + CDec(Trim(.T_03))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_04)) Then
                        i = i + CDec(Trim(.T_04))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_05)) Then
                        i = i + CDec(Trim(.T_05))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_06)) Then
                        i = i + CDec(Trim(.T_06))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_07)) Then
                        i = i + CDec(Trim(.T_07))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_08)) Then
                        i = i + CDec(Trim(.T_08))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_09)) Then
                        i = i + CDec(Trim(.T_09))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_10)) Then
                        i = i + CDec(Trim(.T_10))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_11)) Then
                        i = i + CDec(Trim(.T_11))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_12)) Then
                        i = i + CDec(Trim(.T_12))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_13)) Then
                        i = i + CDec(Trim(.T_13))
                        flag = True
                    End If

                    If IsNumeric(Trim(.T_14)) Then
                        i = i + CDec(Trim(.T_14))
                        flag = True
                    End If

                    ' A zero or positive T total passes; T01 = -10 and T02 = 30 give 20 and pass.
                    If i >= 0 Then                                       'チェック回数=17

                        datachk_hs_errors.err_no_017 = "0"

                    Else

                        datachk_hs_errors.err_no_017 = "1" 'valtest

                        ' Row 16 needs 14 columns, for T01 through T14.
                        kj_errmsg_item_info_hs.Item(16, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("T01" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("T02" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T03" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("T04" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("T05" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("T06" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("T07" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("T08" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("T09" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("T10" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("T11" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("T12" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("T13" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(16, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("T14" & vbNullChar).PadRight(8, vbNullChar))

                        kj_errmsg_info_hs.Err_Renamed(16).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        ChkAllOK = False
                    End If

            End Select

            'T16 H03が"01"～"04"の場合は1以上、"05"～"07"の場合は0以上であること チェック回数=18
            datachk_hs_errors.err_no_018 = "0" 'valtest

            ' Check 18 is preset to pass and is tested only when T16 parses. It uses different
            ' lower bounds for the two H_03 ranges, and a code outside both ranges leaves the
            ' preset "0".
            If IsNumeric(Trim(.T_16)) Then

                ' Ordinal string comparison: "03" falls in this range, but "4" does not, because
                ' "4" sorts after "04".
                If "01" <= .H_03 And .H_03 <= "04" Then
                    ' For codes 01 to 04, T16 must be at least 1, so 0 and 0.5 both fail.
                    If CDec(Trim(.T_16)) >= 1 Then

                    Else

                        datachk_hs_errors.err_no_018 = "1" 'valtest

                        kj_errmsg_item_info_hs.Item(17, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))

                        ' This check writes the flag value "2" rather than "1", as checks 46 to 49
                        ' also do, so a reader of the flags can tell these checks apart from the
                        ' others.
                        kj_errmsg_info_hs.Err_Renamed(17).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    End If
                ElseIf "05" <= .H_03 And .H_03 <= "07" Then

                    ' For codes 05 to 07, zero is accepted and only a negative T16 fails; the
                    ' failure is recorded in the same row and with the same "2" flag as the other
                    ' branch.
                    If CDec(Trim(.T_16)) >= 0 Then

                    Else

                        datachk_hs_errors.err_no_018 = "1" 'valtest

                        kj_errmsg_item_info_hs.Item(17, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))

                        kj_errmsg_info_hs.Err_Renamed(17).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    End If

                End If

            End If

            'T01～T14の値を加算し T16 と一致すること チェック回数=19
            i = 0

            ' Check 19 runs for every H_03 value, including 05 to 07, where check 17 skipped the T
            ' total. The total is rebuilt from zero, because i was not summed in check 17 for
            ' those codes.
            If IsNumeric(Trim(.T_01)) Then
                i = i + CDec(Trim(.T_01))
            End If

            If IsNumeric(Trim(.T_02)) Then
                i = i + CDec(Trim(.T_02))
            End If

            If IsNumeric(Trim(.T_03)) Then
                i = i + CDec(Trim(.T_03))
            End If

            If IsNumeric(Trim(.T_04)) Then
                i = i + CDec(Trim(.T_04))
            End If

            If IsNumeric(Trim(.T_05)) Then
                i = i + CDec(Trim(.T_05))
            End If

            If IsNumeric(Trim(.T_06)) Then
                i = i + CDec(Trim(.T_06))
            End If

            If IsNumeric(Trim(.T_07)) Then
                i = i + CDec(Trim(.T_07))
            End If

            If IsNumeric(Trim(.T_08)) Then
                i = i + CDec(Trim(.T_08))
            End If

            If IsNumeric(Trim(.T_09)) Then
                i = i + CDec(Trim(.T_09))
            End If

            If IsNumeric(Trim(.T_10)) Then
                i = i + CDec(Trim(.T_10))
            End If

            If IsNumeric(Trim(.T_11)) Then
                i = i + CDec(Trim(.T_11))
            End If

            If IsNumeric(Trim(.T_12)) Then
                i = i + CDec(Trim(.T_12))
            End If

            If IsNumeric(Trim(.T_13)) Then
                i = i + CDec(Trim(.T_13))
            End If

            If IsNumeric(Trim(.T_14)) Then
                i = i + CDec(Trim(.T_14))
            End If

            If IsNumeric(Trim(.T_16)) Then

                ' T01 = 40 and T02 = 60 need a T16 of exactly 100. When T16 is not numeric,
                ' neither branch writes err_no_019.
                If i = CDec(Trim(.T_16)) Then

                    datachk_hs_errors.err_no_019 = "0" 'valtest

                Else

                    datachk_hs_errors.err_no_019 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(18, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("T01" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("T02" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T03" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("T04" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("T05" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("T06" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("T07" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("T08" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("T09" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("T10" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("T11" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("T12" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("T13" & vbNullChar).PadRight(8, vbNullChar))
                    kj_errmsg_item_info_hs.Item(18, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("T14" & vbNullChar).PadRight(8, vbNullChar))
                    ' Row 18 lists T01 to T14 in columns 0 to 13 and T16 in column 14.
                    kj_errmsg_item_info_hs.Item(18, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(18).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'VALチェック Kxx ＝ Ixx ＋ Txx

            'K01とI01、T01の値を加算
            i = 0
            j = 0
            If IsNumeric(Trim(.K_01)) Then
                i = i + CDec(Trim(.K_01))
            End If

            If IsNumeric(Trim(.I_01)) Then
                j = j + CDec(Trim(.I_01))
            End If

            If IsNumeric(Trim(.T_01)) Then
                j = j + CDec(Trim(.T_01))
            End If

            ' There is no IsNumeric precondition on the comparison itself, so each of these checks
            ' always writes its err_no result.
            If i = j Then

                datachk_hs_errors.err_no_020 = "0"

            Else

                datachk_hs_errors.err_no_020 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(19, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(19, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(19, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T01" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(19).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K02とI02、T02の値を加算
            i = 0
            ' Check 21 (err_no_021, flag and row 20) applies the same K = I + T rule to the 02
            ' fields.
            j = 0
            If IsNumeric(Trim(.K_02)) Then
                i = i + CDec(Trim(.K_02))
            End If

            If IsNumeric(Trim(.I_02)) Then
                j = j + CDec(Trim(.I_02))
            End If

            If IsNumeric(Trim(.T_02)) Then
                j = j + CDec(Trim(.T_02))
            End If

            If i = j Then

                datachk_hs_errors.err_no_021 = "0"

            Else

                datachk_hs_errors.err_no_021 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(20, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(20, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(20, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T02" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(20).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K03とI03、T03の値を加算
            i = 0
            ' Check 22 (err_no_022, flag and row 21) applies the rule to the 03 fields.
            j = 0
            If IsNumeric(Trim(.K_03)) Then
                i = i + CDec(Trim(.K_03))
            End If

            If IsNumeric(Trim(.I_03)) Then
                j = j + CDec(Trim(.I_03))
            End If

            If IsNumeric(Trim(.T_03)) Then
                j = j + CDec(Trim(.T_03))
            End If

            If i = j Then

                datachk_hs_errors.err_no_022 = "0"

            Else

                datachk_hs_errors.err_no_022 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(21, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(21, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(21, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T03" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(21).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K04とI04、T04の値を加算
            i = 0
            ' Check 23 (err_no_023, flag and row 22) applies the rule to the 04 fields.
            j = 0
            If IsNumeric(Trim(.K_04)) Then
                i = i + CDec(Trim(.K_04))
            End If

            If IsNumeric(Trim(.I_04)) Then
                j = j + CDec(Trim(.I_04))
            End If

            If IsNumeric(Trim(.T_04)) Then
                j = j + CDec(Trim(.T_04))
            End If

            If i = j Then

                datachk_hs_errors.err_no_023 = "0"

            Else

                datachk_hs_errors.err_no_023 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(22, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(22, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(22, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T04" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(22).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K05とI05、T05の値を加算
            i = 0
            ' Check 24 (err_no_024, flag and row 23) applies the rule to the 05 fields.
            j = 0
            If IsNumeric(Trim(.K_05)) Then
                i = i + CDec(Trim(.K_05))
            End If

            If IsNumeric(Trim(.I_05)) Then
                j = j + CDec(Trim(.I_05))
            End If

            If IsNumeric(Trim(.T_05)) Then
                j = j + CDec(Trim(.T_05))
            End If

            If i = j Then

                datachk_hs_errors.err_no_024 = "0"

            Else

                datachk_hs_errors.err_no_024 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(23, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(23, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(23, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T05" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(23).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K06とI06、T06の値を加算
            i = 0
            ' Check 25 (err_no_025, flag and row 24) applies the rule to the 06 fields.
            j = 0
            If IsNumeric(Trim(.K_06)) Then
                i = i + CDec(Trim(.K_06))
            End If

            If IsNumeric(Trim(.I_06)) Then
                j = j + CDec(Trim(.I_06))
            End If

            If IsNumeric(Trim(.T_06)) Then
                j = j + CDec(Trim(.T_06))
            End If

            If i = j Then

                datachk_hs_errors.err_no_025 = "0"

            Else

                datachk_hs_errors.err_no_025 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(24, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(24, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(24, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T06" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(24).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K07とI07、T07の値を加算
            i = 0
            ' Check 26 (err_no_026, flag and row 25) applies the rule to the 07 fields.
            j = 0
            If IsNumeric(Trim(.K_07)) Then
                i = i + CDec(Trim(.K_07))
            End If

            If IsNumeric(Trim(.I_07)) Then
                j = j + CDec(Trim(.I_07))
            End If

            If IsNumeric(Trim(.T_07)) Then
                j = j + CDec(Trim(.T_07))
            End If

            If i = j Then

                datachk_hs_errors.err_no_026 = "0"

            Else

                datachk_hs_errors.err_no_026 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(25, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(25, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(25, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T07" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(25).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K08とI08、T08の値を加算
            i = 0
            ' Check 27 (err_no_027, flag and row 26) applies the rule to the 08 fields.
            j = 0
            If IsNumeric(Trim(.K_08)) Then
                i = i + CDec(Trim(.K_08))
            End If

            If IsNumeric(Trim(.I_08)) Then
                j = j + CDec(Trim(.I_08))
            End If

            If IsNumeric(Trim(.T_08)) Then
                j = j + CDec(Trim(.T_08))
            End If

            If i = j Then

                datachk_hs_errors.err_no_027 = "0"

            Else

                datachk_hs_errors.err_no_027 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(26, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(26, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(26, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T08" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(26).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K09とI09、T09の値を加算
            i = 0
            ' Check 28 (err_no_028, flag and row 27) applies the rule to the 09 fields.
            j = 0
            If IsNumeric(Trim(.K_09)) Then
                i = i + CDec(Trim(.K_09))
            End If

            If IsNumeric(Trim(.I_09)) Then
                j = j + CDec(Trim(.I_09))
            End If

            If IsNumeric(Trim(.T_09)) Then
                j = j + CDec(Trim(.T_09))
            End If

            If i = j Then

                datachk_hs_errors.err_no_028 = "0"

            Else

                datachk_hs_errors.err_no_028 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(27, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(27, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(27, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T09" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(27).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K10とI10、T10の値を加算
            i = 0
            ' Check 29 (err_no_029, flag and row 28) applies the rule to the 10 fields.
            j = 0
            If IsNumeric(Trim(.K_10)) Then
                i = i + CDec(Trim(.K_10))
            End If

            If IsNumeric(Trim(.I_10)) Then
                j = j + CDec(Trim(.I_10))
            End If

            If IsNumeric(Trim(.T_10)) Then
                j = j + CDec(Trim(.T_10))
            End If

            If i = j Then

                datachk_hs_errors.err_no_029 = "0"

            Else

                datachk_hs_errors.err_no_029 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(28, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(28, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(28, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T10" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(28).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K11とI11、T11の値を加算
            i = 0
            ' Check 30 (err_no_030, flag and row 29) applies the rule to the 11 fields.
            j = 0
            If IsNumeric(Trim(.K_11)) Then
                i = i + CDec(Trim(.K_11))
            End If

            If IsNumeric(Trim(.I_11)) Then
                j = j + CDec(Trim(.I_11))
            End If

            If IsNumeric(Trim(.T_11)) Then
                j = j + CDec(Trim(.T_11))
            End If

            If i = j Then

                datachk_hs_errors.err_no_030 = "0"

            Else

                datachk_hs_errors.err_no_030 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(29, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(29, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(29, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T11" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(29).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K12とI12、T12の値を加算
            i = 0
            ' Check 31 (err_no_031, flag and row 30) applies the rule to the 12 fields.
            j = 0
            If IsNumeric(Trim(.K_12)) Then
                i = i + CDec(Trim(.K_12))
            End If

            If IsNumeric(Trim(.I_12)) Then
                j = j + CDec(Trim(.I_12))
            End If

            If IsNumeric(Trim(.T_12)) Then
                j = j + CDec(Trim(.T_12))
            End If

            If i = j Then

                datachk_hs_errors.err_no_031 = "0"

            Else

                datachk_hs_errors.err_no_031 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(30, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(30, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(30, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T12" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(30).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K13とI13、T13の値を加算
            i = 0
            ' Check 32 (err_no_032, flag and row 31) applies the rule to the 13 fields.
            j = 0
            If IsNumeric(Trim(.K_13)) Then
                i = i + CDec(Trim(.K_13))
            End If

            If IsNumeric(Trim(.I_13)) Then
                j = j + CDec(Trim(.I_13))
            End If

            If IsNumeric(Trim(.T_13)) Then
                j = j + CDec(Trim(.T_13))
            End If

            If i = j Then

                datachk_hs_errors.err_no_032 = "0"

            Else

                datachk_hs_errors.err_no_032 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(31, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(31, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(31, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T13" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(31).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K14とI14、T14の値を加算
            i = 0
            ' Check 33 (err_no_033, flag and row 32) applies the rule to the 14 fields.
            j = 0
            If IsNumeric(Trim(.K_14)) Then
                i = i + CDec(Trim(.K_14))
            End If

            If IsNumeric(Trim(.I_14)) Then
                j = j + CDec(Trim(.I_14))
            End If

            If IsNumeric(Trim(.T_14)) Then
                j = j + CDec(Trim(.T_14))
            End If

            If i = j Then

                datachk_hs_errors.err_no_033 = "0"

            Else

                datachk_hs_errors.err_no_033 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(32, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(32, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(32, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T14" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(32).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K15とI15の値を加算
            i = 0
            ' Check 34 compares only two fields: K15 must equal I15, because there is no T side to
            ' add. K15 = 70 with I15 = 70 passes, and row 33 holds just the two codes.
            j = 0
            If IsNumeric(Trim(.K_15)) Then
                i = i + CDec(Trim(.K_15))
            End If

            If IsNumeric(Trim(.I_15)) Then
                j = j + CDec(Trim(.I_15))
            End If

            If i = j Then

                datachk_hs_errors.err_no_034 = "0"

            Else

                datachk_hs_errors.err_no_034 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(33, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K15" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(33, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I15" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(33).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'K16とI16、T16の値を加算
            i = 0
            ' Check 35 ties the three totals together: K16 must equal I16 + T16. K16 = 1000 with
            ' I16 = 600 and T16 = 400 passes. Blanks count as zero here too, so a blank T16
            ' requires K16 to equal I16.
            j = 0
            If IsNumeric(Trim(.K_16)) Then
                i = i + CDec(Trim(.K_16))
            End If

            If IsNumeric(Trim(.I_16)) Then
                j = j + CDec(Trim(.I_16))
            End If

            If IsNumeric(Trim(.T_16)) Then
                j = j + CDec(Trim(.T_16))
            End If

            If i = j Then

                datachk_hs_errors.err_no_035 = "0"

            Else

                datachk_hs_errors.err_no_035 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(34, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(34, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("I16" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(34, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(34).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'VALチェック(勘定・計上科目チェック) チェック回数=36
            '保険者種別（H03）が[01]～[04] の場合
            'K17 + K18 ＋ K19 ＋ K20 が0でない場合はエラー

            Select Case .H_03

                ' Check 36 applies to codes 01 to 04 only: K17 + K18 + K19 + K20 must come to
                ' exactly 0, with blanks counting as zero. All four blank passes, while K17 = 0
                ' and K18 = 5 give 5 and fail.
                Case "01", "02", "03", "04"

                    i = 0

                    If IsNumeric(Trim(.K_17)) Then
                        i = i + CDec(Trim(.K_17))
                    End If

                    If IsNumeric(Trim(.K_18)) Then
                        i = i + CDec(Trim(.K_18))
                    End If

                    If IsNumeric(Trim(.K_19)) Then
                        i = i + CDec(Trim(.K_19))
                    End If

                    If IsNumeric(Trim(.K_20)) Then
                        i = i + CDec(Trim(.K_20))
                    End If

                    If i = 0 Then

                        datachk_hs_errors.err_no_036 = "0"

                    Else

                        datachk_hs_errors.err_no_036 = "1" 'valtest

                        ' Row 35 lists H03 first, followed by the four K fields, so the failure
                        ' points at the insurer type as well as the amounts.
                        kj_errmsg_item_info_hs.Item(35, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H03" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(35, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("K17" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(35, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("K18" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(35, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("K19" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(35, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("K20" & vbNullChar).PadRight(8, vbNullChar))

                        kj_errmsg_info_hs.Err_Renamed(35).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        ChkAllOK = False
                    End If

                ' Every other H_03 value passes check 36, including a value that check 3 rejected.
                Case Else

                    datachk_hs_errors.err_no_036 = "0"

            End Select

            'VALチェック(勘定・計上科目チェック) チェック回数=37
            'H03:保険者種別が05,06,07の場合
            'T01～T14 と T16 の合計が0でない場合はエラー

            Select Case .H_03

                ' Check 37 applies to codes 05 to 07 only: T01 to T14 plus T16 must total exactly
                ' 0. All blank passes, and T16 = 5 with every other T field blank fails.
                Case "05", "06", "07"

                    i = 0

                    If IsNumeric(Trim(.T_01)) Then
                        i = i + CDec(Trim(.T_01))
                    End If

                    If IsNumeric(Trim(.T_02)) Then
                        i = i + CDec(Trim(.T_02))
                    End If

                    If IsNumeric(Trim(.T_03)) Then
                        i = i + CDec(Trim(.T_03))
                    End If

                    If IsNumeric(Trim(.T_04)) Then
                        i = i + CDec(Trim(.T_04))
                    End If

                    If IsNumeric(Trim(.T_05)) Then
                        i = i + CDec(Trim(.T_05))
                    End If

                    If IsNumeric(Trim(.T_06)) Then
                        i = i + CDec(Trim(.T_06))
                    End If

                    If IsNumeric(Trim(.T_07)) Then
                        i = i + CDec(Trim(.T_07))
                    End If

                    If IsNumeric(Trim(.T_08)) Then
                        i = i + CDec(Trim(.T_08))
                    End If

                    If IsNumeric(Trim(.T_09)) Then
                        i = i + CDec(Trim(.T_09))
                    End If

                    If IsNumeric(Trim(.T_10)) Then
                        i = i + CDec(Trim(.T_10))
                    End If

                    If IsNumeric(Trim(.T_11)) Then
                        i = i + CDec(Trim(.T_11))
                    End If

                    If IsNumeric(Trim(.T_12)) Then
                        i = i + CDec(Trim(.T_12))
                    End If

                    If IsNumeric(Trim(.T_13)) Then
                        i = i + CDec(Trim(.T_13))
                    End If

                    If IsNumeric(Trim(.T_14)) Then
                        i = i + CDec(Trim(.T_14))
                    End If

                    If IsNumeric(Trim(.T_16)) Then
                        i = i + CDec(Trim(.T_16))
                    End If

                    If i = 0 Then

                        datachk_hs_errors.err_no_037 = "0"

                    Else

                        datachk_hs_errors.err_no_037 = "1" 'valtest

                        kj_errmsg_item_info_hs.Item(36, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H03" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("T01" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("T02" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("T03" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("T04" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("T05" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("T06" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("T07" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("T08" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("T09" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("T10" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("T11" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("T12" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("T13" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(36, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("T14" & vbNullChar).PadRight(8, vbNullChar))
                        ' Row 36 needs 16 columns: H03 at column 0, T01 to T14 at columns 1 to 14,
                        ' and T16 at column 15.
                        kj_errmsg_item_info_hs.Item(36, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))

                        kj_errmsg_info_hs.Err_Renamed(36).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        ChkAllOK = False
                    End If

                Case Else

                    datachk_hs_errors.err_no_037 = "0"

            End Select

            'H04:需給率 0以上であること チェック回数=38
            If IsNumeric(Trim(.H_04)) Then
                ' Checks 38 to 40 test H04, H05 and H06 for being zero or more, and only when the
                ' field parses; a blank or non-numeric field leaves the matching err_no unwritten.
                If CDec(Trim(.H_04)) >= 0 Then

                    datachk_hs_errors.err_no_038 = "0"

                Else

                    datachk_hs_errors.err_no_038 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(37, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H04" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(37).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'H05:需給率(選択的) 0以上であること チェック回数=39
            If IsNumeric(Trim(.H_05)) Then
                ' H05 follows the same rule, reported through flag and row 38.
                If CDec(Trim(.H_05)) >= 0 Then

                    datachk_hs_errors.err_no_039 = "0"

                Else

                    datachk_hs_errors.err_no_039 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(38, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H05" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(38).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'H06:総需給額 0以上であること チェック回数=40
            If IsNumeric(Trim(.H_06)) Then
                ' H06 follows the same rule, reported through flag and row 39.
                If CDec(Trim(.H_06)) >= 0 Then

                    datachk_hs_errors.err_no_040 = "0"

                Else

                    datachk_hs_errors.err_no_040 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(39, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(39).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'VALチェック(総需給額) チェック回数=41
            'H06:総需給額 = H04:需給率 + H05:需給率(選択的)
            i = 0
            ' Check 41 requires H06 to equal H04 + H05, with i taking H06 and j the sum; blanks
            ' count as zero. H04 = 120 and H05 = 30 need an H06 of exactly 150.
            j = 0

            If IsNumeric(Trim(.H_06)) Then
                i = CDec(Trim(.H_06))
            End If

            If IsNumeric(Trim(.H_04)) Then
                j = CDec(Trim(.H_04))
            End If

            If IsNumeric(Trim(.H_05)) Then
                j = j + CDec(Trim(.H_05))
            End If

            ' Like checks 20 to 35, this comparison has no numeric precondition, so err_no_041 is
            ' always written.
            If i = j Then

                datachk_hs_errors.err_no_041 = "0"

            Else

                datachk_hs_errors.err_no_041 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(40, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(40, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(40, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(40).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'H07:限度需給額 0以上であること チェック回数=42
            If IsNumeric(Trim(.H_07)) Then
                ' Check 42 applies the non-negative rule to H07 when it parses, reported through
                ' flag and row 41.
                If CDec(Trim(.H_07)) >= 0 Then

                    datachk_hs_errors.err_no_042 = "0"

                Else

                    datachk_hs_errors.err_no_042 = "1" 'valtest

                    kj_errmsg_item_info_hs.Item(41, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H07" & vbNullChar).PadRight(8, vbNullChar))

                    kj_errmsg_info_hs.Err_Renamed(41).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    ChkAllOK = False
                End If
            End If

            'VALチェック(限度需給額) チェック回数=43
            'H06:総需給額 >= H07:限度需給額
            i = 0
            ' Check 43 requires H06 to be at least H07, with blanks counting as zero. H06 = 150
            ' passes against a blank H07, while a blank H06 fails against H07 = 10, because 0 is
            ' less than 10.
            j = 0

            If IsNumeric(Trim(.H_06)) Then
                i = CDec(Trim(.H_06))
            End If

            If IsNumeric(Trim(.H_07)) Then
                j = CDec(Trim(.H_07))
            End If

            If i >= j Then

                datachk_hs_errors.err_no_043 = "0"

            Else

                datachk_hs_errors.err_no_043 = "1" 'valtest

                kj_errmsg_item_info_hs.Item(42, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(42, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))

                kj_errmsg_info_hs.Err_Renamed(42).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'VALチェック チェック回数=44
            'H03が"05"～"07"の場合 K16:自動仕訳パターン コード = K17 + K18 であること
            datachk_hs_errors.err_no_044 = "0"
            ' Check 44 is preset to pass. The sum K17 + K18 is built whenever K16 parses, but it
            ' is compared only for codes 05 to 07; K19 and K20 take no part. K17 = 40 and K18 = 60
            ' need a K16 of exactly 100.
            If IsNumeric(Trim(.K_16)) Then 'K16が数値の場合
                i = 0
                If IsNumeric(Trim(.K_17)) Then 'K17
                    i = CDec(Trim(.K_17))
                End If
                If IsNumeric(Trim(.K_18)) Then 'K18
                    i = i + CDec(Trim(.K_18))
                End If

                If "05" <= .H_03 And .H_03 <= "07" Then 'H03が"05"～"07"の場合
                    If CDec(Trim(.K_16)) = i Then

                    Else

                        datachk_hs_errors.err_no_044 = "1" 'valtest

                        ' Row 43 holds only H03, so the failure of check 44 points at the insurer
                        ' type rather than the K fields.
                        kj_errmsg_item_info_hs.Item(43, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H03" & vbNullChar).PadRight(8, vbNullChar))

                        kj_errmsg_info_hs.Err_Renamed(43).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        ChkAllOK = False
                    End If
                End If
            End If

            'VALチェック チェック回数=45
            '全項目の小数点チェック(kj_ChkPeriod)で一つでもNGがあればエラー
            datachk_hs_errors.err_no_045 = "0"
            ' VB's Or does not short-circuit, so all 58 kj_ChkPeriod calls run even after one
            ' returns False. The condition fails on any single False result, and the fields are
            ' tested in the same order as the codes in row 44.
            If Not kj_ChkPeriod(Trim(.H_01)) Or Not kj_ChkPeriod(Trim(.H_02)) Or Not kj_ChkPeriod(Trim(.H_03)) Or _
               Not kj_ChkPeriod(Trim(.K_01)) Or Not kj_ChkPeriod(Trim(.K_02)) Or Not kj_ChkPeriod(Trim(.K_03)) Or Not kj_ChkPeriod(Trim(.K_04)) Or Not kj_ChkPeriod(Trim(.K_05)) Or _
               Not kj_ChkPeriod(Trim(.K_06)) Or Not kj_ChkPeriod(Trim(.K_07)) Or Not kj_ChkPeriod(Trim(.K_08)) Or Not kj_ChkPeriod(Trim(.K_09)) Or Not kj_ChkPeriod(Trim(.K_10)) Or _
               Not kj_ChkPeriod(Trim(.K_11)) Or Not kj_ChkPeriod(Trim(.K_12)) Or Not kj_ChkPeriod(Trim(.K_13)) Or Not kj_ChkPeriod(Trim(.K_14)) Or Not kj_ChkPeriod(Trim(.K_15)) Or _
               Not kj_ChkPeriod(Trim(.K_16)) Or Not kj_ChkPeriod(Trim(.K_17)) Or Not kj_ChkPeriod(Trim(.K_18)) Or Not kj_ChkPeriod(Trim(.K_19)) Or Not kj_ChkPeriod(Trim(.K_20)) Or _
               Not kj_ChkPeriod(Trim(.I_01)) Or Not kj_ChkPeriod(Trim(.I_02)) Or Not kj_ChkPeriod(Trim(.I_03)) Or Not kj_ChkPeriod(Trim(.I_04)) Or Not kj_ChkPeriod(Trim(.I_05)) Or _
               Not kj_ChkPeriod(Trim(.I_06)) Or Not kj_ChkPeriod(Trim(.I_07)) Or Not kj_ChkPeriod(Trim(.I_08)) Or Not kj_ChkPeriod(Trim(.I_09)) Or Not kj_ChkPeriod(Trim(.I_10)) Or _
               Not kj_ChkPeriod(Trim(.I_11)) Or Not kj_ChkPeriod(Trim(.I_12)) Or Not kj_ChkPeriod(Trim(.I_13)) Or Not kj_ChkPeriod(Trim(.I_14)) Or Not kj_ChkPeriod(Trim(.I_15)) Or _
               Not kj_ChkPeriod(Trim(.I_16)) Or _
               Not kj_ChkPeriod(Trim(.T_01)) Or Not kj_ChkPeriod(Trim(.T_02)) Or Not kj_ChkPeriod(Trim(.T_03)) Or Not kj_ChkPeriod(Trim(.T_04)) Or Not kj_ChkPeriod(Trim(.T_05)) Or _
               Not kj_ChkPeriod(Trim(.T_06)) Or Not kj_ChkPeriod(Trim(.T_07)) Or Not kj_ChkPeriod(Trim(.T_08)) Or Not kj_ChkPeriod(Trim(.T_09)) Or Not kj_ChkPeriod(Trim(.T_10)) Or _
               Not kj_ChkPeriod(Trim(.T_11)) Or Not kj_ChkPeriod(Trim(.T_12)) Or Not kj_ChkPeriod(Trim(.T_13)) Or Not kj_ChkPeriod(Trim(.T_14)) Or Not kj_ChkPeriod(Trim(.T_16)) Or _
               Not kj_ChkPeriod(Trim(.H_04)) Or Not kj_ChkPeriod(Trim(.H_05)) Or Not kj_ChkPeriod(Trim(.H_06)) Or Not kj_ChkPeriod(Trim(.H_07)) Then
                datachk_hs_errors.err_no_045 = "1" 'valtest
                ' Row 44 needs 58 columns (0 to 57) because every checked field is listed in the
                ' same order as the condition above, whichever field actually failed.
                kj_errmsg_item_info_hs.Item(44, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("H03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("K01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("K02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 5).Item_no = Encoding.GetEncoding(932).GetBytes(("K03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 6).Item_no = Encoding.GetEncoding(932).GetBytes(("K04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 7).Item_no = Encoding.GetEncoding(932).GetBytes(("K05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 8).Item_no = Encoding.GetEncoding(932).GetBytes(("K06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 9).Item_no = Encoding.GetEncoding(932).GetBytes(("K07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 10).Item_no = Encoding.GetEncoding(932).GetBytes(("K08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 11).Item_no = Encoding.GetEncoding(932).GetBytes(("K09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 12).Item_no = Encoding.GetEncoding(932).GetBytes(("K10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 13).Item_no = Encoding.GetEncoding(932).GetBytes(("K11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 14).Item_no = Encoding.GetEncoding(932).GetBytes(("K12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 15).Item_no = Encoding.GetEncoding(932).GetBytes(("K13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 16).Item_no = Encoding.GetEncoding(932).GetBytes(("K14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 17).Item_no = Encoding.GetEncoding(932).GetBytes(("K15" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 18).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 19).Item_no = Encoding.GetEncoding(932).GetBytes(("K17" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 20).Item_no = Encoding.GetEncoding(932).GetBytes(("K18" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 21).Item_no = Encoding.GetEncoding(932).GetBytes(("K19" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 22).Item_no = Encoding.GetEncoding(932).GetBytes(("K20" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 23).Item_no = Encoding.GetEncoding(932).GetBytes(("I01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 24).Item_no = Encoding.GetEncoding(932).GetBytes(("I02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 25).Item_no = Encoding.GetEncoding(932).GetBytes(("I03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 26).Item_no = Encoding.GetEncoding(932).GetBytes(("I04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 27).Item_no = Encoding.GetEncoding(932).GetBytes(("I05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 28).Item_no = Encoding.GetEncoding(932).GetBytes(("I06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 29).Item_no = Encoding.GetEncoding(932).GetBytes(("I07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 30).Item_no = Encoding.GetEncoding(932).GetBytes(("I08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 31).Item_no = Encoding.GetEncoding(932).GetBytes(("I09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 32).Item_no = Encoding.GetEncoding(932).GetBytes(("I10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 33).Item_no = Encoding.GetEncoding(932).GetBytes(("I11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 34).Item_no = Encoding.GetEncoding(932).GetBytes(("I12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 35).Item_no = Encoding.GetEncoding(932).GetBytes(("I13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 36).Item_no = Encoding.GetEncoding(932).GetBytes(("I14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 37).Item_no = Encoding.GetEncoding(932).GetBytes(("I15" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 38).Item_no = Encoding.GetEncoding(932).GetBytes(("I16" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 39).Item_no = Encoding.GetEncoding(932).GetBytes(("T01" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 40).Item_no = Encoding.GetEncoding(932).GetBytes(("T02" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 41).Item_no = Encoding.GetEncoding(932).GetBytes(("T03" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 42).Item_no = Encoding.GetEncoding(932).GetBytes(("T04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 43).Item_no = Encoding.GetEncoding(932).GetBytes(("T05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 44).Item_no = Encoding.GetEncoding(932).GetBytes(("T06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 45).Item_no = Encoding.GetEncoding(932).GetBytes(("T07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 46).Item_no = Encoding.GetEncoding(932).GetBytes(("T08" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 47).Item_no = Encoding.GetEncoding(932).GetBytes(("T09" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 48).Item_no = Encoding.GetEncoding(932).GetBytes(("T10" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 49).Item_no = Encoding.GetEncoding(932).GetBytes(("T11" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 50).Item_no = Encoding.GetEncoding(932).GetBytes(("T12" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 51).Item_no = Encoding.GetEncoding(932).GetBytes(("T13" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 52).Item_no = Encoding.GetEncoding(932).GetBytes(("T14" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 53).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 54).Item_no = Encoding.GetEncoding(932).GetBytes(("H04" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 55).Item_no = Encoding.GetEncoding(932).GetBytes(("H05" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 56).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_item_info_hs.Item(44, 57).Item_no = Encoding.GetEncoding(932).GetBytes(("H07" & vbNullChar).PadRight(8, vbNullChar))
                kj_errmsg_info_hs.Err_Renamed(44).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ChkAllOK = False
            End If

            'H06:総需給額 ÷ K16:自動仕訳パターン コード が4000より大きい場合、200未満の場合はエラー
            'チェック回数=46,47
            i = 0
            j = 0
            ' Both results are preset to pass; they change only when the ratio is actually
            ' computed and falls out of range.
            datachk_hs_errors.err_no_046 = "0"
            datachk_hs_errors.err_no_047 = "0"
            If IsNumeric(Trim(.K_16)) Then
                i = CDec(Trim(.K_16))
            End If

            If IsNumeric(Trim(.H_06)) Then
                j = CDec(Trim(.H_06))
            End If

            ' Exemption shared by checks 46, 47 and 48 (check 49 repeats it): H_02 must be numeric
            ' and at least 300, and at least one of K17 to K20 must be non-blank after trimming.
            ' AndAlso keeps CDec from running on a non-numeric H_02. H_02 = "305" with K17 = "10"
            ' is exempt; "305" with all four fields blank is not; "120" never is.
            If (IsNumeric(Trim(.H_02)) AndAlso CDec(Trim(.H_02)) >= 300) And (Trim(.K_17) <> "" Or Trim(.K_18) <> "" Or Trim(.K_19) <> "" Or Trim(.K_20) <> "") Then
                'H02:保険者番号=300番以降　パターンコードが入力されている
            Else
                ' The i > 0 guard keeps the divisions below from dividing by zero. A blank, zero
                ' or negative K16 skips both ratio tests, so both results stay "0".
                If i > 0 Then 'K16:自動仕訳パターン コード
                    ' The ratio is H06 / K16. With H06 = 600000, K16 = 200 gives 3000, which
                    ' passes; K16 = 100 gives 6000, which exceeds 4000 and fails check 46 with
                    ' flag "2".
                    If (j / i) > 4000 Then 'H06:総需給額 ÷ K16:自動仕訳パターン コード

                        datachk_hs_errors.err_no_046 = "1"
                        kj_errmsg_item_info_hs.Item(45, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(45, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_info_hs.Err_Renamed(45).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    Else
                        datachk_hs_errors.err_no_046 = "0"
                    End If
                    ' The lower bound is tested independently of the upper one. Since 200 is below
                    ' 4000, a single ratio can fail at most one of the two: K16 = 5000 gives 120
                    ' and fails check 47.
                    If (j / i) < 200 Then 'H06:総需給額 ÷ K16:自動仕訳パターン コード

                        datachk_hs_errors.err_no_047 = "1"
                        kj_errmsg_item_info_hs.Item(46, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("K16" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(46, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_info_hs.Err_Renamed(46).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    Else
                        datachk_hs_errors.err_no_047 = "0"
                    End If
                End If
            End If

            '(H05 ÷ T16) ÷ (H04 ÷ I16) × 100 が45未満、222より大きい場合はエラー チェック回数=48
            'T16:保険者負担能動的
            'H05:需給率(選択的)
            'I16:計算能動的負担額結果
            'H04:需給率

            i = 0
            ' k and l are used only by check 48.
            j = 0
            k = 0
            l = 0
            datachk_hs_errors.err_no_048 = "0"
            If IsNumeric(Trim(.T_16)) Then
                i = CDec(Trim(.T_16))
            End If

            If IsNumeric(Trim(.H_05)) Then
                j = CDec(Trim(.H_05))
            End If

            If IsNumeric(Trim(.I_16)) Then
                k = CDec(Trim(.I_16))
            End If

            If IsNumeric(Trim(.H_04)) Then
                l = CDec(Trim(.H_04))
            End If

            If (IsNumeric(Trim(.H_02)) AndAlso CDec(Trim(.H_02)) >= 300) And (Trim(.K_17) <> "" Or Trim(.K_18) <> "" Or Trim(.K_19) <> "" Or Trim(.K_20) <> "") Then
                'H02:保険者番号=300番以降　パターンコードが入力されている
            Else
                ' All three divisors (T16, I16, H04) must be above zero or the check is skipped.
                ' H05 may be zero, which makes the ratio 0 and fails the lower bound of 45.
                If (i > 0 And k > 0 And l > 0) Then
                    ' The ratio is ((H05 / T16) / (H04 / I16)) × 100, computed once for each
                    ' bound. With H05 = 30, T16 = 10, H04 = 120 and I16 = 60 it is (3 / 2) × 100 =
                    ' 150 and passes; with H05 = 5 it is (0.5 / 2) × 100 = 25 and fails.
                    If (((j / i) / (l / k)) * 100) < 45 Or (((j / i) / (l / k)) * 100) > 222 Then
                        datachk_hs_errors.err_no_048 = "1"
                        kj_errmsg_item_info_hs.Item(47, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("T16" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(47, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H05" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(47, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("I16" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(47, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("H04" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_info_hs.Err_Renamed(47).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    Else
                        datachk_hs_errors.err_no_048 = "0"
                    End If
                End If
            End If

            'H07:限度需給額　H06:総需給額 チェック回数=49
            i = 0
            j = 0

            ' Check 49 is preset to pass and uses the same exemption as checks 46 to 48.
            datachk_hs_errors.err_no_049 = "0"

            If IsNumeric(Trim(.H_06)) Then
                i = CDec(Trim(.H_06))
            End If

            If IsNumeric(Trim(.H_07)) Then
                j = CDec(Trim(.H_07))
            End If

            If (IsNumeric(Trim(.H_02)) AndAlso CDec(Trim(.H_02)) >= 300) And (Trim(.K_17) <> "" Or Trim(.K_18) <> "" Or Trim(.K_19) <> "" Or Trim(.K_20) <> "") Then
                'H02:保険者番号=300番以降　パターンコードが入力されている
            Else
                ' Runs only when H07 is not blank. A non-blank H07 that IsNumeric rejects leaves j
                ' at 0 and so takes the first failure branch.
                If Trim(.H_07) <> "" Then
                    ' A zero H07 is reported as a failure before any division, which also keeps i
                    ' / j from dividing by zero.
                    If j = 0 Then
                        datachk_hs_errors.err_no_049 = "1"                      'NG
                        kj_errmsg_item_info_hs.Item(48, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(48, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H07" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_info_hs.Err_Renamed(48).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    ElseIf i / j >= 4 Then    'H06:総需給額を H07:限度需給額　で割って、4以上の場合はNG
                        ' Fails when H06 / H07 reaches 4 or more: H06 = 400 with H07 = 100 gives
                        ' exactly 4 and fails, while H07 = 101 gives about 3.96 and passes.
                        datachk_hs_errors.err_no_049 = "1"                      'NG
                        kj_errmsg_item_info_hs.Item(48, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("H06" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_item_info_hs.Item(48, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("H07" & vbNullChar).PadRight(8, vbNullChar))
                        kj_errmsg_info_hs.Err_Renamed(48).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        ChkAllOK = False
                    Else
                        datachk_hs_errors.err_no_049 = "0"
                    End If
                End If
            End If

        End With

        '-----------------------------------------------------------------------------

        HS_chkHokensyaCU = ChkAllOK

    End Function

End Module
