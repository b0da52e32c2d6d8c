Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module kj_DataChkCommon
    ''' <summary>
    ''' Runs every rule against kj_se_details_rec and returns True only when none of them fails.
    ''' Rule n writes datacheck_se_errors.err_no_0nn as "0" for pass or "1" for fail. On failure it
    ''' also marks Err_Renamed(n).Err_Flg and lists the item codes involved in Item(n, 0) to Item(n,
    ''' 4). A failing rule does not stop the run, so a single call records every failing rule,
    ''' unless a runtime error cuts it short. Row 0 belongs to the system error set by the handler
    ''' at the end.
    ''' </summary>
    Public Function SE_chkSetaiFirst() As Boolean

        ' Any runtime error in the body jumps to SE_chkSetaiFirst_Err and skips every rule after
        ' that point. This includes a CShort or CDec conversion that fails, a setting that CDec
        ' cannot read, and an error raised out of a kj_Chk helper.
        On Error GoTo SE_chkSetaiFirst_Err

        ' Starts as passed. Each failing rule sets False and nothing sets it back, so the result
        ' is the AND of all rules.
        SE_chkSetaiFirst = True

        ' Loop counter for the reset loop only. No rule below reads it.
        Dim i As Short
        ' Scratch total shared by every sum check below. Each check sets it to 0 first because its
        ' first assignment is conditional. Without that reset, a first field that is not numeric
        ' would leave the previous check's total in place and feed it into the next rule.
        Dim w_juugyousyadata As Decimal

        ' Every field written with a leading dot is read from kj_se_details_rec, and nothing in
        ' the record is changed. The results go to three structures held outside this function:
        ' the err_no fields of datacheck_se_errors, the Err_Flg marks in kj_errmsg_info_se, and
        ' the item codes in kj_errmsg_item_info_se.
        With kj_se_details_rec

            'エラーの初期化
            For i = 0 To kj_errmsg_info_se.Err_num - 1
                ' Clears the failure mark of every rule row, including row 0. Each flag is two
                ' code page 932 (Shift_JIS) bytes: the digit and a NUL. An Err_num of 0 makes the
                ' loop do nothing.
                kj_errmsg_info_se.Err_Renamed(i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                ' Only item slot 0 of each row is blanked, as eight NUL bytes. Slots 1 to 4 are
                ' written only by the failing rules below.
                kj_errmsg_item_info_se.Item(i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("".PadRight(8, ControlChars.NullChar))
            Next

            ' The err_no fields are not part of the loop above. Only err_no_000 is reset here, and
            ' each rule below assigns its own field on every path it takes.
            datacheck_se_errors.err_no_000 = "0"     'システムエラー定義　ここから下

            '---------------------------------------- '-----------------------------------
            If kj_ChkTodoufuken(.A_01) = True Then
                ' A pass writes only the err_no field. Row 1's Err_Flg and item slot 0 keep the
                ' "0" and NUL bytes that the reset loop wrote, so the row stays in its reset
                ' state.
                datacheck_se_errors.err_no_001 = "0"
            Else
                ' A_01 passes only when kj_ChkTodoufuken returns True. On failure, "A01" goes into
                ' slot 0 of row 1.
                datacheck_se_errors.err_no_001 = "1"
                ' The item code is padded with NULs to eight characters. Its ASCII characters take
                ' one byte each in code page 932, so the field is always eight bytes. Every item
                ' code written below follows the same layout.
                kj_errmsg_item_info_se.Item(1, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A01".PadRight(8, ControlChars.NullChar))
                ' The mark is the digit 1 followed by a NUL, which replaces the "0" and NUL pair
                ' from the reset loop. The err_no field and this byte pair record the same pass or
                ' fail for the row in two forms.
                kj_errmsg_info_se.Err_Renamed(1).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If Len(.A_02) = 3 AndAlso IsNumeric(CStr(.A_02)) AndAlso (300 > CShort(CStr(.A_02)) Or 400 <= CShort(CStr(.A_02))) Then
                ' AndAlso stops at the first failed test. CShort therefore runs only after Len and
                ' IsNumeric succeed, and text such as "abc" fails without raising an error. A
                ' numeric value that is not a whole number still reaches CShort, which rounds it:
                ' "1.5" becomes 2 and passes. A signed value such as "-99" also has three
                ' characters and passes, because it is below 300.
                datacheck_se_errors.err_no_002 = "0"
            Else
                ' A_02 must be exactly three characters long, untrimmed, and its value must lie
                ' outside 300 to 399. "250" and "400" pass. "350" fails, and "0250" fails because
                ' Len counts four characters.
                datacheck_se_errors.err_no_002 = "1"
                ' A three-character value in exponent form, such as "9e9", passes Len and
                ' IsNumeric but does not fit in a Short. CShort then raises an error, control
                ' jumps to the handler instead of reaching this branch, and rules 3 onward are not
                ' run for that record.
                kj_errmsg_item_info_se.Item(2, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A02".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(2).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If kj_ChkGunNo(.A_04) = True Then
                ' A_04 is judged only by kj_ChkGunNo, and this function adds no length or blank
                ' test of its own. Whether a blank A_04 passes depends entirely on that helper.
                ' The field is passed untrimmed.
                datacheck_se_errors.err_no_003 = "0"
            Else
                datacheck_se_errors.err_no_003 = "1"
                ' Row numbers follow the rule sequence, not the field numbers. Rule 3 covers field
                ' A_04, so from here on the row index and the digits of the item code differ.
                kj_errmsg_item_info_se.Item(3, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A04".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(3).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If "1" <= CStr(.A_06) And CStr(.A_06) <= "2" Then
                ' The range test covers only A_06. A_07 gets its own identical test as rule 5, so
                ' the two fields are judged separately, and a record with both out of range marks
                ' rows 4 and 5.
                datacheck_se_errors.err_no_004 = "0"
            Else
                ' A_06 is compared as a string, not a number. "1" and "2" pass, while "" and "0"
                ' fail. Longer values that sort between them, such as "15", also pass.
                datacheck_se_errors.err_no_004 = "1"
                ' No Trim is applied before the string comparison. A_06 = " 1" with a leading
                ' space fails, because a space sorts before "1".
                kj_errmsg_item_info_se.Item(4, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A06".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(4).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If "1" <= CStr(.A_07) And CStr(.A_07) <= "2" Then
                datacheck_se_errors.err_no_005 = "0"
            Else
                ' Same string range rule as A_06, applied to A_07.
                datacheck_se_errors.err_no_005 = "1"
                ' Example: A_06 = "2" with A_07 = "0" marks only row 5, and that row names A07 in
                ' its slot 0.
                kj_errmsg_item_info_se.Item(5, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A07".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(5).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If kj_ChkKeigenSetai(.A_08) = True Then
                ' A_08 is handed to kj_ChkKeigenSetai exactly as stored. Any trimming or blank
                ' handling is up to that helper.
                datacheck_se_errors.err_no_006 = "0"
            Else
                ' A_08 passes only when kj_ChkKeigenSetai returns True.
                datacheck_se_errors.err_no_006 = "1"
                kj_errmsg_item_info_se.Item(6, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A08".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(6).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If kj_ChkWorkKbnNoSpace(.A_09) = True Then
                ' Rule 7 sends A_09 to kj_ChkWorkKbnNoSpace, and rule 8 sends A_11 to
                ' kj_ChkWorkKbn. The two fields go through different helpers, so they can accept
                ' different values. Both are passed untrimmed.
                datacheck_se_errors.err_no_007 = "0"
            Else
                ' A_09 passes only when kj_ChkWorkKbnNoSpace returns True.
                datacheck_se_errors.err_no_007 = "1"
                kj_errmsg_item_info_se.Item(7, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A09".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(7).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If kj_ChkWorkKbn(.A_11) = True Then
                ' An error raised inside kj_ChkWorkKbn goes to the handler at the end, and no
                ' err_no field from rule 8 onward is written in that call.
                datacheck_se_errors.err_no_008 = "0"
            Else
                ' A_11 passes only when kj_ChkWorkKbn returns True.
                datacheck_se_errors.err_no_008 = "1"
                kj_errmsg_item_info_se.Item(8, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A11".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(8).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If Trim(.A_13) = "" Then
                ' Trim removes only leading and trailing spaces. A field made of nothing but
                ' spaces counts as blank here and passes without any numeric test.
                datacheck_se_errors.err_no_009 = "0"
            Else
                ' Rule 9 accepts a blank A_13. A filled A_13 must be numeric and lie between 0 and
                ' kj_strIniValIryoFukaLast inclusive. That setting is converted with CDec on every
                ' call.
                If IsNumeric(Trim(.A_13)) AndAlso 0 <= CDec(Trim(.A_13)) AndAlso CDec(Trim(.A_13)) <= CDec(kj_strIniValIryoFukaLast) Then
                    ' Because of AndAlso, CDec runs on A_13 only after IsNumeric accepts it. The
                    ' setting kj_strIniValIryoFukaLast is read only for a filled A_13 that is
                    ' numeric and at least 0, so a setting that CDec cannot read stops the run
                    ' only for such records. Example with the setting at 100000: A_13 = 100000
                    ' passes, and 100001 or -1 fails.
                    datacheck_se_errors.err_no_009 = "0"
                Else
                    ' A negative A_13 fails here. The same value then passes rule 10, because its
                    ' text is neither blank nor "0", and it skips rule 11, because rule 11 needs
                    ' A_13 above zero.
                    datacheck_se_errors.err_no_009 = "1"
                    kj_errmsg_item_info_se.Item(9, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A13".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(9).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Trim(.A_13) = "" Or Trim(.A_13) = "0" Then
                ' Rule 10: when A_13 is blank or exactly "0", A_14 must also be blank or exactly
                ' "0". The test is on the text, so "00" or "0.0" in either field is not treated as
                ' zero here.
                If Trim(.A_14) = "" Or Trim(.A_14) = "0" Then
                    ' Example: A_13 blank with A_14 = "0" passes. A_13 = "0" with A_14 = "500"
                    ' fails, and the row names both A13 and A14.
                    datacheck_se_errors.err_no_010 = "0"
                Else
                    ' A_14 is not tested for being numeric in this rule. When A_13 is blank or
                    ' "0", any text in A_14 other than blank or "0", such as "x", fails here.
                    datacheck_se_errors.err_no_010 = "1"
                    kj_errmsg_item_info_se.Item(10, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A13".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(10, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A14".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(10).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            Else
                ' A non-zero A_13 passes rule 10 whatever A_14 holds. Rule 11 then checks A_14
                ' against it.
                datacheck_se_errors.err_no_010 = "0"
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_011 = "0"
            ' Rule 11 applies only when A_13 and A_14 are both numeric and A_13 is above zero.
            ' A_14 must then lie between 0 and A_13. Example: A_13 = 50000 with A_14 = 30000
            ' passes, while A_14 = 60000 or -1 fails. A blank field fails IsNumeric and skips the
            ' rule. err_no_011 is preset to "0" because the passing paths leave it untouched.
            If IsNumeric(Trim(.A_13)) And IsNumeric(Trim(.A_14)) Then
                ' A_13 of exactly zero or below ends the rule with a pass. For example, A_13 =
                ' "0.0" with A_14 = "500" passes rules 9 to 11: rule 10 sees non-zero text, and
                ' this test sees a value that is not above zero.
                If 0 < CDec(Trim(.A_13)) Then
                    ' Both CDec calls run on fields that passed IsNumeric, so And evaluating both
                    ' sides raises no format error. A value beyond the Decimal range, such as one
                    ' written with a large exponent, can still pass IsNumeric and raise an
                    ' overflow, which sends control to the handler.
                    If 0 <= CDec(Trim(.A_14)) And CDec(Trim(.A_14)) <= CDec(Trim(.A_13)) Then
                    Else
                        ' A13 goes in slot 0 and A14 in slot 1, the same order that rule 10 uses
                        ' for the same pair.
                        datacheck_se_errors.err_no_011 = "1"
                        kj_errmsg_item_info_se.Item(11, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A13".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(11, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A14".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(11).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Trim(.A_18) = "" Then
                ' A blank A_18 passes rule 12 outright. Rules 13 and 14 then decide what A_19 may
                ' hold.
                datacheck_se_errors.err_no_012 = "0"
            Else
                ' Rule 12 mirrors rule 9 for A_18, bounded by kj_strIniValKokiFukaLast.
                If IsNumeric(Trim(.A_18)) AndAlso 0 <= CDec(Trim(.A_18)) AndAlso CDec(Trim(.A_18)) <= CDec(kj_strIniValKokiFukaLast) Then
                    ' Example with kj_strIniValKokiFukaLast at 50000: A_18 = "50000" passes and
                    ' "50000.5" fails. "abc" fails at IsNumeric before any conversion.
                    datacheck_se_errors.err_no_012 = "0"
                Else
                    ' A_18 has its own limit setting, so a change to kj_strIniValIryoFukaLast or
                    ' kj_strIniValKaigoFukaLast has no effect on this rule.
                    datacheck_se_errors.err_no_012 = "1"
                    kj_errmsg_item_info_se.Item(12, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A18".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(12).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_013 = "0"
            ' Rule 13 mirrors rule 10 for A_18 and A_19. The flag is preset to "0", and only the
            ' failing path changes it.
            If Trim(.A_18) = "" Or Trim(.A_18) = "0" Then
                ' Example: A_18 blank with A_19 = "0" passes. A_18 = "0" with A_19 = "1200" fails,
                ' and the row lists A18 and A19.
                If Trim(.A_19) = "" Or Trim(.A_19) = "0" Then
                Else
                    ' A_19 is compared as trimmed text. " 0 " passes, but "0.00" counts as a
                    ' non-zero entry and fails when A_18 is blank or "0".
                    datacheck_se_errors.err_no_013 = "1"
                    kj_errmsg_item_info_se.Item(13, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A18".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(13, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A19".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(13).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_014 = "0"
            ' Rule 14 mirrors rule 11 for A_18 and A_19. It gates on both fields being numeric,
            ' so a blank field skips the rule.
            If IsNumeric(Trim(.A_18)) And IsNumeric(Trim(.A_19)) Then
                ' Example: A_18 = 8000 with A_19 = 8000 passes, because the upper bound is
                ' inclusive. A_19 = 8001 fails.
                If 0 < CDec(Trim(.A_18)) Then
                    If 0 <= CDec(Trim(.A_19)) And CDec(Trim(.A_19)) <= CDec(Trim(.A_18)) Then
                    Else
                        ' A negative A_19 with A_18 above zero also lands here, because the lower
                        ' bound 0 is tested together with the upper one.
                        datacheck_se_errors.err_no_014 = "1"
                        kj_errmsg_item_info_se.Item(14, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A18".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(14, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A19".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(14).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_015 = "0"
            ' The blank case here is an empty Then branch, and the preset on the line above
            ' carries the pass. Rules 9 and 12 instead write "0" explicitly. Both forms leave the
            ' flag at "0" for a blank field.
            If Trim(.A_15) = "" Then
            Else
                ' Rule 15 mirrors rule 9 for A_15, bounded by kj_strIniValKaigoFukaLast.
                If IsNumeric(Trim(.A_15)) AndAlso 0 <= CDec(Trim(.A_15)) AndAlso CDec(Trim(.A_15)) <= CDec(kj_strIniValKaigoFukaLast) Then
                Else
                    ' Example with kj_strIniValKaigoFukaLast at 30000: A_15 = "-1" fails here and
                    ' A_15 = "30000" passes.
                    datacheck_se_errors.err_no_015 = "1"
                    kj_errmsg_item_info_se.Item(15, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A15".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(15).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_016 = "0"
            ' Rule 16 mirrors rule 10 for A_15 and A_16.
            If Trim(.A_15) = "" Or Trim(.A_15) = "0" Then
                ' Example: A_15 = "0" with A_16 = "   " passes, because Trim turns the spaces into
                ' a blank. A_15 blank with A_16 = "100" fails.
                If Trim(.A_16) = "" Or Trim(.A_16) = "0" Then
                Else
                    ' A_16 has no standalone check in this function. Rules 16 and 17 are the only
                    ' ones that read it, just as A_14 is read only by rules 10 and 11, and A_19
                    ' only by rules 13 and 14.
                    datacheck_se_errors.err_no_016 = "1"
                    kj_errmsg_item_info_se.Item(16, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A15".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(16, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A16".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(16).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_017 = "0"
            ' Rule 17 mirrors rule 11 for A_15 and A_16: with A_15 above zero, A_16 must lie
            ' between 0 and A_15.
            If IsNumeric(Trim(.A_15)) And IsNumeric(Trim(.A_16)) Then
                ' Example: A_15 = 12000 with A_16 = 0 passes. A_15 = 12000 with A_16 = 12500
                ' fails, and the row lists A15 then A16.
                If 0 < CDec(Trim(.A_15)) Then
                    If 0 <= CDec(Trim(.A_16)) And CDec(Trim(.A_16)) <= CDec(Trim(.A_15)) Then
                    Else
                        ' Rules 15 and 17 are independent. An A_15 above its configured limit
                        ' still reaches this check, so one record can mark both rows.
                        datacheck_se_errors.err_no_017 = "1"
                        kj_errmsg_item_info_se.Item(17, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A15".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(17, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A16".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(17).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_018 = "0"
            ' A_20 passes only when kj_ChkTankiKofu returns True. Both branches assign err_no_018,
            ' overwriting the preset above.
            If kj_ChkTankiKofu(.A_20) = True Then
                ' A_20 goes to kj_ChkTankiKofu as stored. Rules 18 and 19 are the last in this
                ' function that call a helper, and every later rule uses only IsNumeric, CDec and
                ' arithmetic.
                datacheck_se_errors.err_no_018 = "0"
            Else
                datacheck_se_errors.err_no_018 = "1"
                kj_errmsg_item_info_se.Item(18, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A20".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(18).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            If kj_ChkKeikaSochi(.A_21) = True Then
                ' A_21 passes only when kj_ChkKeikaSochi returns True.
                datacheck_se_errors.err_no_019 = "0"
            Else
                ' No A field is checked after A_21. From rule 20 on, only the B and E fields are
                ' read.
                datacheck_se_errors.err_no_019 = "1"
                kj_errmsg_item_info_se.Item(19, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("A21".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(19).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_020 = "0"
            ' Rules 20 to 37 each cover one B field from B_01 to B_10 or B_21 to B_30, excluding
            ' B_05 and B_25. A blank field passes; otherwise it must be numeric and not negative.
            ' IsNumeric accepts fractions, so "1.5" passes.
            If Trim(.B_01) = "" Then
            Else
                ' Example: "0" and "250" pass, and "-1" fails. "12a" fails at IsNumeric, so CDec
                ' is never called on it.
                If IsNumeric(Trim(.B_01)) AndAlso 0 <= CDec(Trim(.B_01)) Then
                Else
                    ' A non-numeric B_01 is treated as absent by rule 38 and as 0 by rule 48, so
                    ' this row is the only place where such an entry is reported.
                    datacheck_se_errors.err_no_020 = "1"
                    kj_errmsg_item_info_se.Item(20, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B01".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(20).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_021 = "0"
            If Trim(.B_21) = "" Then
            Else
                ' B_21 gets the same blank-or-non-negative test. Rule 38 later adds it to B_01,
                ' and rule 49 adds it to B_22, B_23 and B_24.
                If IsNumeric(Trim(.B_21)) AndAlso 0 <= CDec(Trim(.B_21)) Then
                Else
                    ' This test is separate from the sum rules. Example: B_01 = 8, B_21 = -3 and
                    ' B_41 = 5 fail here, yet pass rule 38 because 8 - 3 - 5 is 0.
                    datacheck_se_errors.err_no_021 = "1"
                    kj_errmsg_item_info_se.Item(21, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B21".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(21).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_022 = "0"
            If Trim(.B_02) = "" Then
            Else
                ' B_02 is a part in rule 39 and one of the four parts that rule 48 compares with
                ' B_05.
                If IsNumeric(Trim(.B_02)) AndAlso 0 <= CDec(Trim(.B_02)) Then
                Else
                    ' Example: B_02 = "-0.5" fails here and "0.5" passes. A fraction is allowed as
                    ' long as it is not negative.
                    datacheck_se_errors.err_no_022 = "1"
                    kj_errmsg_item_info_se.Item(22, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B02".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(22).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_023 = "0"
            If Trim(.B_22) = "" Then
            Else
                ' B_22 is a part in rule 39 and one of the four parts that rule 49 compares with
                ' B_25.
                If IsNumeric(Trim(.B_22)) AndAlso 0 <= CDec(Trim(.B_22)) Then
                Else
                    ' The failing row names only B22. Any mismatch it causes in rule 39 or 49 is
                    ' reported in those rows separately.
                    datacheck_se_errors.err_no_023 = "1"
                    kj_errmsg_item_info_se.Item(23, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B22".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(23).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_024 = "0"
            If Trim(.B_03) = "" Then
            Else
                ' B_03 is a part in rule 40 and one of the parts of B_05 in rule 48.
                If IsNumeric(Trim(.B_03)) AndAlso 0 <= CDec(Trim(.B_03)) Then
                Else
                    datacheck_se_errors.err_no_024 = "1"
                    kj_errmsg_item_info_se.Item(24, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B03".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(24).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_025 = "0"
            If Trim(.B_23) = "" Then
            Else
                ' B_23 is a part in rule 40 and one of the parts of B_25 in rule 49.
                If IsNumeric(Trim(.B_23)) AndAlso 0 <= CDec(Trim(.B_23)) Then
                Else
                    datacheck_se_errors.err_no_025 = "1"
                    kj_errmsg_item_info_se.Item(25, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B23".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(25).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_026 = "0"
            If Trim(.B_04) = "" Then
            Else
                ' B_04 is a part in rule 41 and the last of the four parts of B_05 in rule 48.
                If IsNumeric(Trim(.B_04)) AndAlso 0 <= CDec(Trim(.B_04)) Then
                Else
                    datacheck_se_errors.err_no_026 = "1"
                    kj_errmsg_item_info_se.Item(26, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B04".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(26).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_027 = "0"
            If Trim(.B_24) = "" Then
            Else
                ' B_24 is a part in rule 41 and the last of the four parts of B_25 in rule 49.
                If IsNumeric(Trim(.B_24)) AndAlso 0 <= CDec(Trim(.B_24)) Then
                Else
                    datacheck_se_errors.err_no_027 = "1"
                    kj_errmsg_item_info_se.Item(27, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B24".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(27).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_028 = "0"
            If Trim(.B_06) = "" Then
            Else
                ' B_06 is a part in rule 43 and the first deduction from B_05 in rule 51.
                If IsNumeric(Trim(.B_06)) AndAlso 0 <= CDec(Trim(.B_06)) Then
                Else
                    datacheck_se_errors.err_no_028 = "1"
                    kj_errmsg_item_info_se.Item(28, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B06".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(28).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_029 = "0"
            If Trim(.B_26) = "" Then
            Else
                ' B_26 is a part in rule 43 and the first deduction from B_25 in rule 52.
                If IsNumeric(Trim(.B_26)) AndAlso 0 <= CDec(Trim(.B_26)) Then
                Else
                    datacheck_se_errors.err_no_029 = "1"
                    kj_errmsg_item_info_se.Item(29, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B26".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(29).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_030 = "0"
            If Trim(.B_07) = "" Then
            Else
                ' B_07 is a part in rule 44 and the second deduction from B_05 in rule 51.
                If IsNumeric(Trim(.B_07)) AndAlso 0 <= CDec(Trim(.B_07)) Then
                Else
                    datacheck_se_errors.err_no_030 = "1"
                    kj_errmsg_item_info_se.Item(30, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B07".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(30).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_031 = "0"
            If Trim(.B_27) = "" Then
            Else
                ' B_27 is a part in rule 44 and the second deduction from B_25 in rule 52.
                If IsNumeric(Trim(.B_27)) AndAlso 0 <= CDec(Trim(.B_27)) Then
                Else
                    datacheck_se_errors.err_no_031 = "1"
                    kj_errmsg_item_info_se.Item(31, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B27".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(31).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_032 = "0"
            If Trim(.B_08) = "" Then
            Else
                ' B_08 is a part in rule 45 and the third deduction from B_05 in rule 51.
                If IsNumeric(Trim(.B_08)) AndAlso 0 <= CDec(Trim(.B_08)) Then
                Else
                    datacheck_se_errors.err_no_032 = "1"
                    kj_errmsg_item_info_se.Item(32, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B08".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(32).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_033 = "0"
            If Trim(.B_28) = "" Then
            Else
                ' B_28 is a part in rule 45 and the third deduction from B_25 in rule 52.
                If IsNumeric(Trim(.B_28)) AndAlso 0 <= CDec(Trim(.B_28)) Then
                Else
                    datacheck_se_errors.err_no_033 = "1"
                    kj_errmsg_item_info_se.Item(33, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B28".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(33).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_034 = "0"
            If Trim(.B_09) = "" Then
            Else
                ' B_09 is a part in rule 46 and the value that rule 51 compares with the remainder
                ' of B_05.
                If IsNumeric(Trim(.B_09)) AndAlso 0 <= CDec(Trim(.B_09)) Then
                Else
                    datacheck_se_errors.err_no_034 = "1"
                    kj_errmsg_item_info_se.Item(34, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B09".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(34).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_035 = "0"
            If Trim(.B_29) = "" Then
            Else
                ' B_29 is a part in rule 46 and the value that rule 52 compares with the remainder
                ' of B_25.
                If IsNumeric(Trim(.B_29)) AndAlso 0 <= CDec(Trim(.B_29)) Then
                Else
                    datacheck_se_errors.err_no_035 = "1"
                    kj_errmsg_item_info_se.Item(35, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B29".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(35).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_036 = "0"
            If Trim(.B_10) = "" Then
            Else
                ' B_10 is used here and in rule 47 only. It never enters the tolerance rules 48 to
                ' 53, which stop at the 09, 29 and 49 fields.
                If IsNumeric(Trim(.B_10)) AndAlso 0 <= CDec(Trim(.B_10)) Then
                Else
                    datacheck_se_errors.err_no_036 = "1"
                    kj_errmsg_item_info_se.Item(36, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B10".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(36).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_037 = "0"
            If Trim(.B_30) = "" Then
            Else
                ' Like B_10, B_30 is used only here and as a part in rule 47.
                If IsNumeric(Trim(.B_30)) AndAlso 0 <= CDec(Trim(.B_30)) Then
                Else
                    datacheck_se_errors.err_no_037 = "1"
                    kj_errmsg_item_info_se.Item(37, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B30".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(37).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_01)) And Not IsNumeric(Trim(.B_21)) And Not IsNumeric(Trim(.B_41)) Then
                ' Rules 38 to 47 check that for each k from 01 to 10, B_k plus B_(k+20) equals
                ' B_(k+40). If none of the three is numeric, the rule passes. If a part is present
                ' but the total is not numeric, it fails without any arithmetic. Otherwise the
                ' present values are summed and compared.
                datacheck_se_errors.err_no_038 = "0"
            Else
                ' On failure the total's code goes into slot 0 and the two parts into slots 1 and
                ' 2. The later sum rules use the same order.
                If (IsNumeric(Trim(.B_01)) Or IsNumeric(Trim(.B_21))) And Not IsNumeric(Trim(.B_41)) Then
                    ' Example: B_01 = 3 with B_21 and B_41 blank ends here. The same happens when
                    ' B_41 holds text such as "abc", because a non-numeric total is treated as
                    ' missing.
                    datacheck_se_errors.err_no_038 = "1"
                    kj_errmsg_item_info_se.Item(38, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B41".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(38, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B01".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(38, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B21".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(38).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    ' This branch is reached only when B_41 is numeric. If B_41 were not numeric,
                    ' at least one part would be numeric and the branch above would have failed
                    ' the record. Blank parts count as zero, and the difference must be exactly 0,
                    ' with no tolerance. Example: B_01 = 3, B_21 = 2, B_41 = 5 gives 0 and passes.
                    ' B_41 = 6 gives -1 and fails. B_01 blank, B_21 = 4, B_41 = 4 passes.
                    w_juugyousyadata = 0
                    ' With Option Strict Off, the trimmed text is converted to Decimal implicitly.
                    ' The IsNumeric test guards that conversion.
                    If IsNumeric(Trim(.B_01)) Then w_juugyousyadata = Trim(.B_01)
                    ' CDec keeps the whole sum in Decimal, so fractional parts add exactly. 1.1
                    ' plus 2.2 gives 3.3, and B_41 = 3.3 passes.
                    If IsNumeric(Trim(.B_21)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_21))
                    ' This branch is also taken when both parts are blank or non-numeric and only
                    ' B_41 is numeric. The total is then compared with zero: B_41 = 5 leaves -5
                    ' and fails, while B_41 = 0 passes.
                    If IsNumeric(Trim(.B_41)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_41))

                    ' The comparison is exact. Example: B_01 = 10.5, B_21 = 4 and B_41 = 14 leave
                    ' 0.5, which fails.
                    If w_juugyousyadata = 0 Then
                        datacheck_se_errors.err_no_038 = "0"
                    Else
                        ' Both failing branches of rule 38 write the same three codes in the same
                        ' slots and the same "1". The items alone do not show whether B_41 was
                        ' missing or did not match.
                        datacheck_se_errors.err_no_038 = "1"
                        ' The totals B_41 to B_50 have no sign test of their own. Only B_49 gets a
                        ' range check, in rule 54.
                        kj_errmsg_item_info_se.Item(38, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B41".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(38, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B01".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(38, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B21".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(38).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_02)) And Not IsNumeric(Trim(.B_22)) And Not IsNumeric(Trim(.B_42)) Then
                ' Rule 39 requires B_02 + B_22 to equal B_42, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_039 = "0"
            Else
                ' Example: B_22 = 7 with B_02 and B_42 blank fails here. A present part needs a
                ' numeric total.
                If (IsNumeric(Trim(.B_02)) Or IsNumeric(Trim(.B_22))) And Not IsNumeric(Trim(.B_42)) Then
                    datacheck_se_errors.err_no_039 = "1"
                    kj_errmsg_item_info_se.Item(39, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B42".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(39, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B02".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(39, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B22".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(39).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    ' The reset matters here. Rule 38 may have left a non-zero difference in the
                    ' scratch total, and the next line replaces it only when B_02 is numeric.
                    w_juugyousyadata = 0
                    ' The first part is assigned, not added, so it replaces the start value. When
                    ' B_02 is not numeric, the 0 from the line above stays as the start.
                    If IsNumeric(Trim(.B_02)) Then w_juugyousyadata = Trim(.B_02)
                    If IsNumeric(Trim(.B_22)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_22))
                    If IsNumeric(Trim(.B_42)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_42))

                    ' B_42 is always numeric on this branch, so the record passes only when B_02 +
                    ' B_22 - B_42 is exactly 0. Example: 7 + 3 - 10 passes, and 7 + 3 - 11 fails.
                    If (IsNumeric(Trim(.B_42)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_42)) And w_juugyousyadata = (-1)) Then
                        ' Example: B_02, B_22 and B_42 all "0" pass. B_02 blank with B_22 = 12 and
                        ' B_42 = 12 also passes.
                        datacheck_se_errors.err_no_039 = "0"
                    Else
                        ' This failure writes the same three item codes as the branch that fails
                        ' for a missing B_42.
                        datacheck_se_errors.err_no_039 = "1"
                        kj_errmsg_item_info_se.Item(39, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B42".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(39, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B02".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(39, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B22".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(39).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_03)) And Not IsNumeric(Trim(.B_23)) And Not IsNumeric(Trim(.B_43)) Then
                ' Rule 40 requires B_03 + B_23 to equal B_43, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_040 = "0"
            Else
                ' A written zero counts as present. Example: B_03 blank, B_23 = "0" and B_43 blank
                ' fail here, because B_23 is numeric and the total is missing.
                If (IsNumeric(Trim(.B_03)) Or IsNumeric(Trim(.B_23))) And Not IsNumeric(Trim(.B_43)) Then
                    datacheck_se_errors.err_no_040 = "1"
                    kj_errmsg_item_info_se.Item(40, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B43".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(40, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B03".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(40, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B23".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(40).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    ' Reset before the sum so that rule 39's difference does not carry into this
                    ' one when B_03 is not numeric.
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_03)) Then w_juugyousyadata = Trim(.B_03)
                    If IsNumeric(Trim(.B_23)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_23))
                    If IsNumeric(Trim(.B_43)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_43))

                    ' Example: B_03 = 40, B_23 = 60 and B_43 = 100 pass. B_43 = 99 leaves 1 and
                    ' fails, because no tolerance applies.
                    If (IsNumeric(Trim(.B_43)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_43)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_040 = "0"
                    Else
                        datacheck_se_errors.err_no_040 = "1"
                        kj_errmsg_item_info_se.Item(40, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B43".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(40, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B03".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(40, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B23".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(40).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_04)) And Not IsNumeric(Trim(.B_24)) And Not IsNumeric(Trim(.B_44)) Then
                ' Rule 41 requires B_04 + B_24 to equal B_44, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_041 = "0"
            Else
                ' Example: B_04 = "x" with B_24 and B_44 blank has no numeric field, so rule 41
                ' passes and only rule 26 reports B_04.
                If (IsNumeric(Trim(.B_04)) Or IsNumeric(Trim(.B_24))) And Not IsNumeric(Trim(.B_44)) Then
                    datacheck_se_errors.err_no_041 = "1"
                    kj_errmsg_item_info_se.Item(41, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B44".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(41, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B04".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(41, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B24".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(41).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_04)) Then w_juugyousyadata = Trim(.B_04)
                    If IsNumeric(Trim(.B_24)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_24))
                    If IsNumeric(Trim(.B_44)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_44))

                    ' Example: B_04 = 0.25, B_24 = 0.75 and B_44 = 1 give exactly 0 and pass.
                    If (IsNumeric(Trim(.B_44)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_44)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_041 = "0"
                    Else
                        datacheck_se_errors.err_no_041 = "1"
                        kj_errmsg_item_info_se.Item(41, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B44".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(41, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B04".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(41, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B24".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(41).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_05)) And Not IsNumeric(Trim(.B_25)) And Not IsNumeric(Trim(.B_45)) Then
                ' Rule 42 requires B_05 + B_25 to equal B_45. B_05 and B_25 have no non-negative
                ' check of their own among rules 20 to 37.
                datacheck_se_errors.err_no_042 = "0"
            Else
                ' B_05 and B_25 have no sign test, so a negative entry can pass this rule.
                ' Example: B_05 = -2, B_25 = 5 and B_45 = 3 give 0 and pass.
                If (IsNumeric(Trim(.B_05)) Or IsNumeric(Trim(.B_25))) And Not IsNumeric(Trim(.B_45)) Then
                    datacheck_se_errors.err_no_042 = "1"
                    kj_errmsg_item_info_se.Item(42, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B45".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(42, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B05".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(42, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B25".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(42).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_05)) Then w_juugyousyadata = Trim(.B_05)
                    If IsNumeric(Trim(.B_25)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_25))
                    If IsNumeric(Trim(.B_45)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_45))

                    ' Example: B_05 = 500, B_25 = 300 and B_45 = 800 pass. B_45 = 790 leaves 10
                    ' and fails here, even though rule 50 would accept a gap of that size in its
                    ' own sum.
                    If (IsNumeric(Trim(.B_45)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_45)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_042 = "0"
                    Else
                        datacheck_se_errors.err_no_042 = "1"
                        kj_errmsg_item_info_se.Item(42, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B45".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(42, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B05".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(42, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B25".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(42).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_06)) And Not IsNumeric(Trim(.B_26)) And Not IsNumeric(Trim(.B_46)) Then
                ' Rule 43 requires B_06 + B_26 to equal B_46, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_043 = "0"
            Else
                ' Example: B_26 = 20 with B_06 and B_46 blank fails here without arithmetic, and
                ' the row names B46, B06 and B26.
                If (IsNumeric(Trim(.B_06)) Or IsNumeric(Trim(.B_26))) And Not IsNumeric(Trim(.B_46)) Then
                    datacheck_se_errors.err_no_043 = "1"
                    kj_errmsg_item_info_se.Item(43, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B46".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(43, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B06".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(43, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B26".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(43).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    ' Reset again so that rule 42's leftover difference cannot count as B_06 when
                    ' B_06 is not numeric.
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_06)) Then w_juugyousyadata = Trim(.B_06)
                    If IsNumeric(Trim(.B_26)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_26))
                    If IsNumeric(Trim(.B_46)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_46))

                    ' Example: B_06 = 100, B_26 = 50 and B_46 = 150 pass. B_46 = 149 leaves 1 and
                    ' fails.
                    If (IsNumeric(Trim(.B_46)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_46)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_043 = "0"
                    Else
                        datacheck_se_errors.err_no_043 = "1"
                        kj_errmsg_item_info_se.Item(43, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B46".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(43, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B06".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(43, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B26".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(43).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_07)) And Not IsNumeric(Trim(.B_27)) And Not IsNumeric(Trim(.B_47)) Then
                ' Rule 44 requires B_07 + B_27 to equal B_47, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_044 = "0"
            Else
                ' Example: B_07 = 0 with B_27 and B_47 blank fails. The written zero makes a part
                ' present, so a total is required.
                If (IsNumeric(Trim(.B_07)) Or IsNumeric(Trim(.B_27))) And Not IsNumeric(Trim(.B_47)) Then
                    datacheck_se_errors.err_no_044 = "1"
                    kj_errmsg_item_info_se.Item(44, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B47".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(44, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B07".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(44, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B27".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(44).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_07)) Then w_juugyousyadata = Trim(.B_07)
                    If IsNumeric(Trim(.B_27)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_27))
                    If IsNumeric(Trim(.B_47)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_47))

                    ' Example: B_07 blank, B_27 blank and B_47 = 0 pass, because the empty parts
                    ' sum to 0 and the total is 0.
                    If (IsNumeric(Trim(.B_47)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_47)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_044 = "0"
                    Else
                        datacheck_se_errors.err_no_044 = "1"
                        kj_errmsg_item_info_se.Item(44, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B47".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(44, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B07".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(44, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B27".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(44).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_08)) And Not IsNumeric(Trim(.B_28)) And Not IsNumeric(Trim(.B_48)) Then
                ' Rule 45 requires B_08 + B_28 to equal B_48, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_045 = "0"
            Else
                ' Example: B_08 = 5 with B_28 = 5 and B_48 blank fails here. The total's code goes
                ' first in the row.
                If (IsNumeric(Trim(.B_08)) Or IsNumeric(Trim(.B_28))) And Not IsNumeric(Trim(.B_48)) Then
                    datacheck_se_errors.err_no_045 = "1"
                    kj_errmsg_item_info_se.Item(45, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B48".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(45, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B08".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(45, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B28".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(45).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_08)) Then w_juugyousyadata = Trim(.B_08)
                    If IsNumeric(Trim(.B_28)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_28))
                    If IsNumeric(Trim(.B_48)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_48))

                    ' Example: B_08 = 5, B_28 = 5 and B_48 = 10 pass. B_48 = 10.01 leaves -0.01
                    ' and fails.
                    If (IsNumeric(Trim(.B_48)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_48)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_045 = "0"
                    Else
                        datacheck_se_errors.err_no_045 = "1"
                        kj_errmsg_item_info_se.Item(45, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B48".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(45, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B08".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(45, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B28".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(45).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_09)) And Not IsNumeric(Trim(.B_29)) And Not IsNumeric(Trim(.B_49)) Then
                ' Rule 46 requires B_09 + B_29 to equal B_49, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_046 = "0"
            Else
                ' Example: B_29 = 30 with B_09 blank and B_49 = "n/a" fails here, because the text
                ' in B_49 is not numeric.
                If (IsNumeric(Trim(.B_09)) Or IsNumeric(Trim(.B_29))) And Not IsNumeric(Trim(.B_49)) Then
                    datacheck_se_errors.err_no_046 = "1"
                    kj_errmsg_item_info_se.Item(46, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B49".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(46, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B09".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(46, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B29".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(46).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_09)) Then w_juugyousyadata = Trim(.B_09)
                    If IsNumeric(Trim(.B_29)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_29))
                    If IsNumeric(Trim(.B_49)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_49))

                    ' Example: B_09 = 70, B_29 = 30 and B_49 = 100 pass. The same B_49 is then
                    ' range-checked in rule 54 and compared with B_45 in rules 53 and 55.
                    If (IsNumeric(Trim(.B_49)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_49)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_046 = "0"
                    Else
                        datacheck_se_errors.err_no_046 = "1"
                        kj_errmsg_item_info_se.Item(46, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B49".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(46, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B09".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(46, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B29".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(46).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.B_10)) And Not IsNumeric(Trim(.B_30)) And Not IsNumeric(Trim(.B_50)) Then
                ' Rule 47 requires B_10 + B_30 to equal B_50, with the same presence rules as rule
                ' 38.
                datacheck_se_errors.err_no_047 = "0"
            Else
                ' This is the only sum rule that uses B_10, B_30 and B_50. Example: B_10 = 1 with
                ' B_50 blank fails here.
                If (IsNumeric(Trim(.B_10)) Or IsNumeric(Trim(.B_30))) And Not IsNumeric(Trim(.B_50)) Then
                    datacheck_se_errors.err_no_047 = "1"
                    kj_errmsg_item_info_se.Item(47, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B50".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(47, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B10".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(47, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B30".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(47).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.B_10)) Then w_juugyousyadata = Trim(.B_10)
                    If IsNumeric(Trim(.B_30)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_30))
                    If IsNumeric(Trim(.B_50)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_50))

                    ' Example: B_10 = 2, B_30 = 3 and B_50 = 5 pass. B_50 = 4 leaves 1 and fails.
                    If (IsNumeric(Trim(.B_50)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.B_50)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_047 = "0"
                    Else
                        datacheck_se_errors.err_no_047 = "1"
                        kj_errmsg_item_info_se.Item(47, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B50".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(47, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B10".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(47, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B30".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(47).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '*******************************************************************
            '---------------------------------------- '-----------------------------------
            w_juugyousyadata = 0
            ' Rule 48 requires B_05 to equal B_01 + B_02 + B_03 + B_04 within 100 either way,
            ' bounds included. Example: parts of 100, 200, 300 and 400 with B_05 = 1000 give 0 and
            ' pass. B_05 = 1101 gives 101 and fails. B_05 = 1100 gives exactly 100 and still
            ' passes.
            If IsNumeric(Trim(.B_01)) Then w_juugyousyadata = Trim(.B_01)
            ' Each part is added only when it is numeric, so a blank or text part counts as 0 in
            ' the sum.
            If IsNumeric(Trim(.B_02)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_02))
            If IsNumeric(Trim(.B_03)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_03))
            If IsNumeric(Trim(.B_04)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_04))
            ' The order is reversed here, so the tested value is B_05 minus the parts. If B_05 is
            ' not numeric, this step is skipped and the plain sum of B_01 to B_04 is tested
            ' instead. Such a record passes only when the parts add up to a value from -100 to
            ' 100.
            If IsNumeric(Trim(.B_05)) Then w_juugyousyadata = CDec(Trim(.B_05)) - w_juugyousyadata

            ' Example: B_01 to B_04 all blank with B_05 = 150 give 150 - 0 = 150 and fail. B_05 =
            ' 80 passes.
            If (-100 <= w_juugyousyadata) And (w_juugyousyadata <= 100) Then
                datacheck_se_errors.err_no_048 = "0"
            Else
                ' The row names all five fields: the parts fill slots 0 to 3 and the total goes in
                ' slot 4, so every item slot of the row is used.
                datacheck_se_errors.err_no_048 = "1"
                kj_errmsg_item_info_se.Item(48, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B01".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(48, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B02".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(48, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B03".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(48, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B04".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(48, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B05".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(48).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            w_juugyousyadata = 0
            ' Rule 49 is rule 48 for B_21 to B_25: B_25 must equal B_21 + B_22 + B_23 + B_24
            ' within 100, bounds included. A B_25 that is not numeric leaves the plain sum to be
            ' tested.
            If IsNumeric(Trim(.B_21)) Then w_juugyousyadata = Trim(.B_21)
            ' A non-numeric B_21 leaves the start at 0, and the other parts add onto it.
            If IsNumeric(Trim(.B_22)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_22))
            If IsNumeric(Trim(.B_23)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_23))
            If IsNumeric(Trim(.B_24)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_24))
            If IsNumeric(Trim(.B_25)) Then w_juugyousyadata = CDec(Trim(.B_25)) - w_juugyousyadata

            ' Example: B_21 = 500 and B_22 = 500 with the other parts blank and B_25 = 900 give
            ' -100, which is at the bound and passes. B_25 = 899 gives -101 and fails.
            If (-100 <= w_juugyousyadata) And (w_juugyousyadata <= 100) Then
                datacheck_se_errors.err_no_049 = "0"
            Else
                ' The row names B21 to B24 in slots 0 to 3 and B25 in slot 4, matching the layout
                ' of rule 48.
                datacheck_se_errors.err_no_049 = "1"
                kj_errmsg_item_info_se.Item(49, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B21".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(49, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B22".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(49, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B23".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(49, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B24".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(49, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B25".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(49).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '====================================
            w_juugyousyadata = 0
            ' Rule 50 is rule 48 for B_41 to B_45, with a tolerance of 200 either way, bounds
            ' included. Example: parts summing to 1000 with B_45 = 1200 pass, and B_45 = 1201
            ' fails.
            If IsNumeric(Trim(.B_41)) Then w_juugyousyadata = Trim(.B_41)
            ' A record with none of B_41 to B_45 filled leaves 0 and passes this rule.
            If IsNumeric(Trim(.B_42)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_42))
            If IsNumeric(Trim(.B_43)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_43))
            If IsNumeric(Trim(.B_44)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.B_44))
            If IsNumeric(Trim(.B_45)) Then w_juugyousyadata = CDec(Trim(.B_45)) - w_juugyousyadata

            ' Example: B_41 to B_44 blank with B_45 = 250 give 250 and fail. B_45 = 200 is exactly
            ' on the bound and passes.
            If (-200 <= w_juugyousyadata) And (w_juugyousyadata <= 200) Then
                datacheck_se_errors.err_no_050 = "0"
            Else
                ' Rule 50 lists the totals of the sum rules 38 to 41 as its parts, so a record can
                ' fail here even when each of those rules passes.
                datacheck_se_errors.err_no_050 = "1"
                kj_errmsg_item_info_se.Item(50, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B41".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(50, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B42".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(50, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B43".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(50, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B44".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(50, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B45".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(50).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If


            '====================================
            w_juugyousyadata = 0
            ' Rule 51 requires B_09 to equal B_05 - B_06 - B_07 - B_08 within 100 either way,
            ' bounds included. Example: B_05 = 1000, B_06 = 100, B_07 = 200 and B_08 = 50 leave
            ' 650. B_09 = 650 gives 0 and passes, and B_09 = 760 gives 110 and fails. If B_05 is
            ' not numeric, the remainder starts from 0 and becomes the negative of the deductions.
            If IsNumeric(Trim(.B_05)) Then w_juugyousyadata = Trim(.B_05)
            ' Subtraction starts from B_05, or from 0 when B_05 is not numeric, so each numeric
            ' deduction lowers the remainder.
            If IsNumeric(Trim(.B_06)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_06))
            If IsNumeric(Trim(.B_07)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_07))
            If IsNumeric(Trim(.B_08)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_08))
            ' The remainder is subtracted from B_09, so the sign is B_09 minus the remainder. If
            ' B_09 is not numeric, the remainder itself is tested against the range.
            If IsNumeric(Trim(.B_09)) Then w_juugyousyadata = CDec(Trim(.B_09)) - w_juugyousyadata

            ' Example: B_05 blank with B_06 = 150 and B_07 to B_09 blank leaves -150, which fails.
            ' With B_06 = 80 instead, -80 is tested and passes.
            If (-100 <= w_juugyousyadata) And (w_juugyousyadata <= 100) Then
                datacheck_se_errors.err_no_051 = "0"
            Else
                ' The row names B05 as the starting value, B06 to B08 as deductions, and B09 last.
                datacheck_se_errors.err_no_051 = "1"
                kj_errmsg_item_info_se.Item(51, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B05".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(51, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B06".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(51, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B07".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(51, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B08".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(51, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B09".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(51).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '====================================
            w_juugyousyadata = 0
            ' Rule 52 is rule 51 for B_25 to B_29: B_29 must equal B_25 - B_26 - B_27 - B_28
            ' within 100, bounds included.
            If IsNumeric(Trim(.B_25)) Then w_juugyousyadata = Trim(.B_25)
            ' Deductions apply only when numeric, so a blank B_26, B_27 or B_28 removes nothing
            ' from B_25.
            If IsNumeric(Trim(.B_26)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_26))
            If IsNumeric(Trim(.B_27)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_27))
            If IsNumeric(Trim(.B_28)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_28))
            If IsNumeric(Trim(.B_29)) Then w_juugyousyadata = CDec(Trim(.B_29)) - w_juugyousyadata

            ' Example: B_25 = 500 and B_26 = 100 leave 400. B_29 = 300 gives -100 and passes on
            ' the inclusive bound, while B_29 = 299 gives -101 and fails.
            If (-100 <= w_juugyousyadata) And (w_juugyousyadata <= 100) Then
                datacheck_se_errors.err_no_052 = "0"
            Else
                ' The layout matches rule 51: B25 first, the three deductions next, and B29 in
                ' slot 4.
                datacheck_se_errors.err_no_052 = "1"
                kj_errmsg_item_info_se.Item(52, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B25".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(52, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B26".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(52, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B27".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(52, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B28".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(52, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B29".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(52).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '====================================
            w_juugyousyadata = 0
            ' Rule 53 is rule 51 for B_45 to B_49, with a tolerance of 200 either way, bounds
            ' included.
            If IsNumeric(Trim(.B_45)) Then w_juugyousyadata = Trim(.B_45)
            ' B_45 is the same total that rule 50 checks against B_41 to B_44, so one value sits
            ' in both tolerance rules.
            If IsNumeric(Trim(.B_46)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_46))
            If IsNumeric(Trim(.B_47)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_47))
            If IsNumeric(Trim(.B_48)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.B_48))
            If IsNumeric(Trim(.B_49)) Then w_juugyousyadata = CDec(Trim(.B_49)) - w_juugyousyadata

            ' Example: B_45 = 2000, B_46 = 500, B_47 = 300 and B_48 = 200 leave 1000. B_49 = 1200
            ' gives 200 and passes, and B_49 = 1201 fails.
            If (-200 <= w_juugyousyadata) And (w_juugyousyadata <= 200) Then
                datacheck_se_errors.err_no_053 = "0"
            Else
                ' The row names B45 first and B49 last, the same order the calculation uses.
                datacheck_se_errors.err_no_053 = "1"
                kj_errmsg_item_info_se.Item(53, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B45".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(53, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B46".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(53, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B47".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(53, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B48".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(53, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B49".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(53).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_054 = "0"
            ' Rule 54 applies only when B_49 is numeric, so a blank B_49 passes. Its upper bound
            ' is kj_strIniValIryoFuka, a different setting from the kj_strIniValIryoFukaLast used
            ' for A_13.
            If IsNumeric(Trim(.B_49)) Then
                ' And evaluates both sides, so CDec(kj_strIniValIryoFuka) runs whenever B_49 is
                ' numeric, even when B_49 is already below 0. Example with the setting at 200000:
                ' B_49 = 200000 passes and 200001 fails.
                If 0 <= CDec(Trim(.B_49)) And CDec(Trim(.B_49)) <= CDec(kj_strIniValIryoFuka) Then
                Else
                    ' A B_49 that fails here can still pass rule 46, because the sum rule compares
                    ' it only with B_09 + B_29.
                    datacheck_se_errors.err_no_054 = "1"
                    kj_errmsg_item_info_se.Item(54, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B49".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(54).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_055 = "0"
            ' Rule 55 applies only when B_45 is numeric and above zero. A negative B_49 always
            ' fails rule 54 as well, so such a record raises both rules for the same value. This
            ' rule writes "2" into its Err_Flg where every other rule writes "1". It lists B_49
            ' before B_45.
            If IsNumeric(Trim(.B_45)) And IsNumeric(Trim(.B_49)) Then
                ' A B_45 of zero or below turns the rule off. Example: B_49 = -1 with B_45 = 0
                ' fails only rule 54, while B_49 = -1 with B_45 = 10 fails both 54 and 55.
                If 0 < CDec(Trim(.B_45)) Then
                    If 0 > CDec(Trim(.B_49)) Then
                        ' This branch is reached only for a negative B_49. When B_45 is blank or
                        ' text, rule 54 is the only rule that reports such a value.
                        datacheck_se_errors.err_no_055 = "1"
                        kj_errmsg_item_info_se.Item(55, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B49".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(55, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("B45".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(55).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_056 = "0"
            ' Rules 56 to 71 apply the blank-or-non-negative rule of rules 20 to 37 to E_01 to
            ' E_09 and E_21 to E_29, excluding E_05 and E_25.
            If Trim(.E_01) = "" Then
            Else
                ' E_01 is a part in rule 72 and one of the four parts of E_05 in rule 81.
                If IsNumeric(Trim(.E_01)) AndAlso 0 <= CDec(Trim(.E_01)) Then
                Else
                    ' Example: E_01 = "-5" fails here. The same value still counts as -5 in rules
                    ' 72 and 81.
                    datacheck_se_errors.err_no_056 = "1"
                    kj_errmsg_item_info_se.Item(56, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E01".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(56).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_057 = "0"
            If Trim(.E_21) = "" Then
            Else
                ' E_21 is a part in rule 72 and one of the four parts of E_25 in rule 82.
                If IsNumeric(Trim(.E_21)) AndAlso 0 <= CDec(Trim(.E_21)) Then
                Else
                    datacheck_se_errors.err_no_057 = "1"
                    kj_errmsg_item_info_se.Item(57, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E21".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(57).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_058 = "0"
            If Trim(.E_02) = "" Then
            Else
                ' E_02 is a part in rule 73 and one of the parts of E_05 in rule 81.
                If IsNumeric(Trim(.E_02)) AndAlso 0 <= CDec(Trim(.E_02)) Then
                Else
                    datacheck_se_errors.err_no_058 = "1"
                    kj_errmsg_item_info_se.Item(58, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E02".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(58).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_059 = "0"
            If Trim(.E_22) = "" Then
            Else
                ' E_22 is a part in rule 73 and one of the parts of E_25 in rule 82.
                If IsNumeric(Trim(.E_22)) AndAlso 0 <= CDec(Trim(.E_22)) Then
                Else
                    datacheck_se_errors.err_no_059 = "1"
                    kj_errmsg_item_info_se.Item(59, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E22".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(59).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_060 = "0"
            If Trim(.E_03) = "" Then
            Else
                ' E_03 is a part in rule 74 and one of the parts of E_05 in rule 81.
                If IsNumeric(Trim(.E_03)) AndAlso 0 <= CDec(Trim(.E_03)) Then
                Else
                    datacheck_se_errors.err_no_060 = "1"
                    kj_errmsg_item_info_se.Item(60, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E03".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(60).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_061 = "0"
            If Trim(.E_23) = "" Then
            Else
                ' E_23 is a part in rule 74 and one of the parts of E_25 in rule 82.
                If IsNumeric(Trim(.E_23)) AndAlso 0 <= CDec(Trim(.E_23)) Then
                Else
                    datacheck_se_errors.err_no_061 = "1"
                    kj_errmsg_item_info_se.Item(61, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E23".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(61).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_062 = "0"
            If Trim(.E_04) = "" Then
            Else
                ' E_04 is a part in rule 75 and the last part of E_05 in rule 81.
                If IsNumeric(Trim(.E_04)) AndAlso 0 <= CDec(Trim(.E_04)) Then
                Else
                    datacheck_se_errors.err_no_062 = "1"
                    kj_errmsg_item_info_se.Item(62, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E04".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(62).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_063 = "0"
            If Trim(.E_24) = "" Then
            Else
                ' E_24 is a part in rule 75 and the last part of E_25 in rule 82.
                If IsNumeric(Trim(.E_24)) AndAlso 0 <= CDec(Trim(.E_24)) Then
                Else
                    datacheck_se_errors.err_no_063 = "1"
                    kj_errmsg_item_info_se.Item(63, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E24".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(63).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_064 = "0"
            If Trim(.E_06) = "" Then
            Else
                ' E_06 is a part in rule 77 and the first deduction from E_05 in rule 84.
                If IsNumeric(Trim(.E_06)) AndAlso 0 <= CDec(Trim(.E_06)) Then
                Else
                    datacheck_se_errors.err_no_064 = "1"
                    kj_errmsg_item_info_se.Item(64, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E06".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(64).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_065 = "0"
            If Trim(.E_26) = "" Then
            Else
                ' E_26 is a part in rule 77 and the first deduction from E_25 in rule 85.
                If IsNumeric(Trim(.E_26)) AndAlso 0 <= CDec(Trim(.E_26)) Then
                Else
                    datacheck_se_errors.err_no_065 = "1"
                    kj_errmsg_item_info_se.Item(65, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E26".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(65).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_066 = "0"
            If Trim(.E_07) = "" Then
            Else
                ' E_07 is a part in rule 78 and the second deduction from E_05 in rule 84.
                If IsNumeric(Trim(.E_07)) AndAlso 0 <= CDec(Trim(.E_07)) Then
                Else
                    datacheck_se_errors.err_no_066 = "1"
                    kj_errmsg_item_info_se.Item(66, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E07".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(66).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_067 = "0"
            If Trim(.E_27) = "" Then
            Else
                ' E_27 is a part in rule 78 and the second deduction from E_25 in rule 85.
                If IsNumeric(Trim(.E_27)) AndAlso 0 <= CDec(Trim(.E_27)) Then
                Else
                    datacheck_se_errors.err_no_067 = "1"
                    kj_errmsg_item_info_se.Item(67, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E27".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(67).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_068 = "0"
            If Trim(.E_08) = "" Then
            Else
                ' E_08 is a part in rule 79 and the third deduction from E_05 in rule 84.
                If IsNumeric(Trim(.E_08)) AndAlso 0 <= CDec(Trim(.E_08)) Then
                Else
                    datacheck_se_errors.err_no_068 = "1"
                    kj_errmsg_item_info_se.Item(68, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E08".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(68).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_069 = "0"
            If Trim(.E_28) = "" Then
            Else
                ' E_28 is a part in rule 79 and the third deduction from E_25 in rule 85.
                If IsNumeric(Trim(.E_28)) AndAlso 0 <= CDec(Trim(.E_28)) Then
                Else
                    datacheck_se_errors.err_no_069 = "1"
                    kj_errmsg_item_info_se.Item(69, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E28".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(69).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_070 = "0"
            If Trim(.E_09) = "" Then
            Else
                ' E_09 is a part in rule 80 and the value that rule 84 compares with the remainder
                ' of E_05. There is no E_10 check in this function.
                If IsNumeric(Trim(.E_09)) AndAlso 0 <= CDec(Trim(.E_09)) Then
                Else
                    datacheck_se_errors.err_no_070 = "1"
                    kj_errmsg_item_info_se.Item(70, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E09".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(70).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_071 = "0"
            If Trim(.E_29) = "" Then
            Else
                ' E_29 is a part in rule 80 and the value that rule 85 compares with the remainder
                ' of E_25.
                If IsNumeric(Trim(.E_29)) AndAlso 0 <= CDec(Trim(.E_29)) Then
                Else
                    datacheck_se_errors.err_no_071 = "1"
                    kj_errmsg_item_info_se.Item(71, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E29".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(71).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_01)) And Not IsNumeric(Trim(.E_21)) And Not IsNumeric(Trim(.E_41)) Then
                ' Rules 72 to 80 apply the sum rule of rules 38 to 47 to the E fields: E_k plus
                ' E_(k+20) must equal E_(k+40).
                datacheck_se_errors.err_no_072 = "0"
            Else
                ' Example: E_01 = 4 with E_21 and E_41 blank fails here without arithmetic. The
                ' row names E41, E01 and E21.
                If (IsNumeric(Trim(.E_01)) Or IsNumeric(Trim(.E_21))) And Not IsNumeric(Trim(.E_41)) Then
                    datacheck_se_errors.err_no_072 = "1"
                    kj_errmsg_item_info_se.Item(72, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E41".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(72, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E01".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(72, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E21".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(72).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    ' As in rule 38, E_41 is always numeric on this branch. Blank parts count as
                    ' zero, and the difference must be exactly 0.
                    w_juugyousyadata = 0
                    ' Assignment replaces the 0 start. A non-numeric E_01 leaves the start at 0
                    ' for E_21 to add onto.
                    If IsNumeric(Trim(.E_01)) Then w_juugyousyadata = Trim(.E_01)
                    If IsNumeric(Trim(.E_21)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_21))
                    If IsNumeric(Trim(.E_41)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_41))

                    ' Example: E_01 = 2, E_21 = 3 and E_41 = 5 pass. E_41 = 5.5 leaves -0.5 and
                    ' fails.
                    If (IsNumeric(Trim(.E_41)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_41)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_072 = "0"
                    Else
                        datacheck_se_errors.err_no_072 = "1"
                        kj_errmsg_item_info_se.Item(72, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E41".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(72, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E01".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(72, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E21".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(72).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_02)) And Not IsNumeric(Trim(.E_22)) And Not IsNumeric(Trim(.E_42)) Then
                ' Rule 73 requires E_02 + E_22 to equal E_42, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_073 = "0"
            Else
                ' Example: E_02 blank, E_22 = "0" and E_42 blank fail, because a written zero
                ' makes the part present.
                If (IsNumeric(Trim(.E_02)) Or IsNumeric(Trim(.E_22))) And Not IsNumeric(Trim(.E_42)) Then
                    datacheck_se_errors.err_no_073 = "1"
                    kj_errmsg_item_info_se.Item(73, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E42".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(73, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E02".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(73, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E22".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(73).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_02)) Then w_juugyousyadata = Trim(.E_02)
                    If IsNumeric(Trim(.E_22)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_22))
                    If IsNumeric(Trim(.E_42)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_42))

                    ' Example: E_02 = 10, E_22 = 0 and E_42 = 10 pass. E_42 = 11 leaves -1 and
                    ' fails.
                    If (IsNumeric(Trim(.E_42)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_42)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_073 = "0"
                    Else
                        datacheck_se_errors.err_no_073 = "1"
                        kj_errmsg_item_info_se.Item(73, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E42".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(73, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E02".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(73, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E22".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(73).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_03)) And Not IsNumeric(Trim(.E_23)) And Not IsNumeric(Trim(.E_43)) Then
                ' Rule 74 requires E_03 + E_23 to equal E_43, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_074 = "0"
            Else
                ' Example: E_03 = "abc" with E_23 and E_43 blank has no numeric field and passes.
                ' Rule 60 reports E_03 on its own.
                If (IsNumeric(Trim(.E_03)) Or IsNumeric(Trim(.E_23))) And Not IsNumeric(Trim(.E_43)) Then
                    datacheck_se_errors.err_no_074 = "1"
                    kj_errmsg_item_info_se.Item(74, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E43".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(74, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E03".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(74, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E23".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(74).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_03)) Then w_juugyousyadata = Trim(.E_03)
                    If IsNumeric(Trim(.E_23)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_23))
                    If IsNumeric(Trim(.E_43)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_43))

                    ' Example: E_03 = 1.5, E_23 = 1.5 and E_43 = 3 give exactly 0 in Decimal and
                    ' pass.
                    If (IsNumeric(Trim(.E_43)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_43)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_074 = "0"
                    Else
                        datacheck_se_errors.err_no_074 = "1"
                        kj_errmsg_item_info_se.Item(74, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E43".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(74, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E03".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(74, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E23".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(74).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_04)) And Not IsNumeric(Trim(.E_24)) And Not IsNumeric(Trim(.E_44)) Then
                ' Rule 75 requires E_04 + E_24 to equal E_44, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_075 = "0"
            Else
                ' Example: E_24 = 8 with E_04 blank and E_44 blank fails here, and the row names
                ' E44 first.
                If (IsNumeric(Trim(.E_04)) Or IsNumeric(Trim(.E_24))) And Not IsNumeric(Trim(.E_44)) Then
                    datacheck_se_errors.err_no_075 = "1"
                    kj_errmsg_item_info_se.Item(75, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E44".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(75, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E04".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(75, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E24".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(75).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_04)) Then w_juugyousyadata = Trim(.E_04)
                    If IsNumeric(Trim(.E_24)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_24))
                    If IsNumeric(Trim(.E_44)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_44))

                    ' Example: E_04 = 6, E_24 = 2 and E_44 = 8 pass. E_44 = 9 leaves -1 and fails.
                    If (IsNumeric(Trim(.E_44)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_44)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_075 = "0"
                    Else
                        datacheck_se_errors.err_no_075 = "1"
                        kj_errmsg_item_info_se.Item(75, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E44".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(75, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E04".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(75, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E24".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(75).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_05)) And Not IsNumeric(Trim(.E_25)) And Not IsNumeric(Trim(.E_45)) Then
                ' Rule 76 requires E_05 + E_25 to equal E_45, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_076 = "0"
            Else
                ' E_05 and E_25 have no sign test of their own, so this rule accepts E_05 = -4,
                ' E_25 = 10 and E_45 = 6, which give 0.
                If (IsNumeric(Trim(.E_05)) Or IsNumeric(Trim(.E_25))) And Not IsNumeric(Trim(.E_45)) Then
                    datacheck_se_errors.err_no_076 = "1"
                    kj_errmsg_item_info_se.Item(76, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E45".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(76, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E05".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(76, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E25".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(76).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_05)) Then w_juugyousyadata = Trim(.E_05)
                    If IsNumeric(Trim(.E_25)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_25))
                    If IsNumeric(Trim(.E_45)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_45))

                    ' Example: E_05 = 400, E_25 = 100 and E_45 = 500 pass. E_45 = 499 leaves 1 and
                    ' fails.
                    If (IsNumeric(Trim(.E_45)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_45)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_076 = "0"
                    Else
                        datacheck_se_errors.err_no_076 = "1"
                        kj_errmsg_item_info_se.Item(76, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E45".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(76, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E05".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(76, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E25".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(76).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_06)) And Not IsNumeric(Trim(.E_26)) And Not IsNumeric(Trim(.E_46)) Then
                ' Rule 77 requires E_06 + E_26 to equal E_46, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_077 = "0"
            Else
                ' Example: E_26 = 15 with E_06 and E_46 blank fails here without any sum.
                If (IsNumeric(Trim(.E_06)) Or IsNumeric(Trim(.E_26))) And Not IsNumeric(Trim(.E_46)) Then
                    datacheck_se_errors.err_no_077 = "1"
                    kj_errmsg_item_info_se.Item(77, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E46".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(77, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E06".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(77, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E26".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(77).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_06)) Then w_juugyousyadata = Trim(.E_06)
                    If IsNumeric(Trim(.E_26)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_26))
                    If IsNumeric(Trim(.E_46)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_46))

                    ' Example: E_06 = 20, E_26 = 15 and E_46 = 35 pass. E_46 = 36 leaves -1 and
                    ' fails.
                    If (IsNumeric(Trim(.E_46)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_46)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_077 = "0"
                    Else
                        datacheck_se_errors.err_no_077 = "1"
                        kj_errmsg_item_info_se.Item(77, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E46".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(77, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E06".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(77, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E26".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(77).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_07)) And Not IsNumeric(Trim(.E_27)) And Not IsNumeric(Trim(.E_47)) Then
                ' Rule 78 requires E_07 + E_27 to equal E_47, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_078 = "0"
            Else
                ' Example: E_07 = 0 with E_27 blank and E_47 = "-" fails here, because "-" is not
                ' numeric.
                If (IsNumeric(Trim(.E_07)) Or IsNumeric(Trim(.E_27))) And Not IsNumeric(Trim(.E_47)) Then
                    datacheck_se_errors.err_no_078 = "1"
                    kj_errmsg_item_info_se.Item(78, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E47".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(78, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E07".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(78, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E27".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(78).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_07)) Then w_juugyousyadata = Trim(.E_07)
                    If IsNumeric(Trim(.E_27)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_27))
                    If IsNumeric(Trim(.E_47)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_47))

                    ' Example: E_07 = 0, E_27 blank and E_47 = 0 pass.
                    If (IsNumeric(Trim(.E_47)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_47)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_078 = "0"
                    Else
                        datacheck_se_errors.err_no_078 = "1"
                        kj_errmsg_item_info_se.Item(78, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E47".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(78, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E07".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(78, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E27".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(78).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_08)) And Not IsNumeric(Trim(.E_28)) And Not IsNumeric(Trim(.E_48)) Then
                ' Rule 79 requires E_08 + E_28 to equal E_48, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_079 = "0"
            Else
                ' Example: E_08 = 3 and E_28 = 4 with E_48 blank fail here, and the row lists E48,
                ' E08 and E28.
                If (IsNumeric(Trim(.E_08)) Or IsNumeric(Trim(.E_28))) And Not IsNumeric(Trim(.E_48)) Then
                    datacheck_se_errors.err_no_079 = "1"
                    kj_errmsg_item_info_se.Item(79, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E48".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(79, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E08".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(79, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E28".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(79).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_08)) Then w_juugyousyadata = Trim(.E_08)
                    If IsNumeric(Trim(.E_28)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_28))
                    If IsNumeric(Trim(.E_48)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_48))

                    ' Example: E_08 = 3, E_28 = 4 and E_48 = 7 pass. E_48 = 6 leaves 1 and fails.
                    If (IsNumeric(Trim(.E_48)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_48)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_079 = "0"
                    Else
                        datacheck_se_errors.err_no_079 = "1"
                        kj_errmsg_item_info_se.Item(79, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E48".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(79, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E08".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(79, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E28".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(79).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
            If Not IsNumeric(Trim(.E_09)) And Not IsNumeric(Trim(.E_29)) And Not IsNumeric(Trim(.E_49)) Then
                ' Rule 80 requires E_09 + E_29 to equal E_49, with the same presence rules as rule
                ' 72.
                datacheck_se_errors.err_no_080 = "0"
            Else
                ' This is the last E sum rule. E_10, E_30 and E_50 are not checked anywhere in
                ' this function.
                If (IsNumeric(Trim(.E_09)) Or IsNumeric(Trim(.E_29))) And Not IsNumeric(Trim(.E_49)) Then
                    datacheck_se_errors.err_no_080 = "1"
                    kj_errmsg_item_info_se.Item(80, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E49".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(80, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E09".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_item_info_se.Item(80, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E29".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(80).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                Else
                    w_juugyousyadata = 0
                    If IsNumeric(Trim(.E_09)) Then w_juugyousyadata = Trim(.E_09)
                    If IsNumeric(Trim(.E_29)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_29))
                    If IsNumeric(Trim(.E_49)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_49))

                    ' Example: E_09 = 90, E_29 = 10 and E_49 = 100 pass. The same E_49 is then
                    ' tested again in rules 86 to 88.
                    If (IsNumeric(Trim(.E_49)) And w_juugyousyadata = 0) Or (Not IsNumeric(Trim(.E_49)) And w_juugyousyadata = (-1)) Then
                        datacheck_se_errors.err_no_080 = "0"
                    Else
                        datacheck_se_errors.err_no_080 = "1"
                        kj_errmsg_item_info_se.Item(80, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E49".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(80, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E09".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(80, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E29".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(80).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFirst = False
                    End If
                End If
            End If

            '*******************************************************************
            '---------------------------------------- '-----------------------------------
            w_juugyousyadata = 0
            ' Rule 81 is rule 48 for E_01 to E_05, except that both bounds are strict. A
            ' difference of exactly 100 fails here, while the same difference passes rule 48.
            ' Example: parts of 100, 200, 300 and 400 with E_05 = 1100 give 100 and fail.
            If IsNumeric(Trim(.E_01)) Then w_juugyousyadata = Trim(.E_01)
            ' Parts are added only when numeric, so a blank E_02 adds nothing.
            If IsNumeric(Trim(.E_02)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_02))
            If IsNumeric(Trim(.E_03)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_03))
            If IsNumeric(Trim(.E_04)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_04))
            ' As in rule 48, the tested value is E_05 minus the parts. A non-numeric E_05 leaves
            ' the plain sum of E_01 to E_04 to be tested.
            If IsNumeric(Trim(.E_05)) Then w_juugyousyadata = CDec(Trim(.E_05)) - w_juugyousyadata

            ' Example: parts of 100, 200, 300 and 400 with E_05 = 901 give -99 and pass. E_05 =
            ' 900 gives -100 and fails, because the lower bound is strict too.
            If (-100 < w_juugyousyadata) And (w_juugyousyadata < 100) Then
                datacheck_se_errors.err_no_081 = "0"
            Else
                ' This row uses the same five-slot layout as rule 48: the parts in slots 0 to 3
                ' and E05 in slot 4.
                datacheck_se_errors.err_no_081 = "1"
                kj_errmsg_item_info_se.Item(81, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E01".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(81, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E02".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(81, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E03".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(81, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E04".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(81, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E05".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(81).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            '====================================
            w_juugyousyadata = 0
            ' Rule 82 is rule 81 for E_21 to E_25, with the strict bound of 100.
            If IsNumeric(Trim(.E_21)) Then w_juugyousyadata = Trim(.E_21)
            ' A non-numeric E_21 leaves the start at 0, and the remaining parts add onto it.
            If IsNumeric(Trim(.E_22)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_22))
            If IsNumeric(Trim(.E_23)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_23))
            If IsNumeric(Trim(.E_24)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_24))
            If IsNumeric(Trim(.E_25)) Then w_juugyousyadata = CDec(Trim(.E_25)) - w_juugyousyadata

            ' Example: E_21 = 300 with E_22 to E_25 blank fails, because the plain sum 300 is
            ' tested when E_25 is not numeric. E_21 = 99 alone passes.
            If (-100 < w_juugyousyadata) And (w_juugyousyadata < 100) Then
                datacheck_se_errors.err_no_082 = "0"
            Else
                ' The row lists E21 to E24 as parts and E25 in slot 4.
                datacheck_se_errors.err_no_082 = "1"
                kj_errmsg_item_info_se.Item(82, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E21".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(82, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E22".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(82, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E23".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(82, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E24".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(82, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E25".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(82).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            '====================================
            w_juugyousyadata = 0
            ' Rule 83 is rule 50 for E_41 to E_45, but strict: a difference of exactly 200 fails.
            If IsNumeric(Trim(.E_41)) Then w_juugyousyadata = Trim(.E_41)
            ' As in rule 50, a record with none of E_41 to E_45 filled leaves 0 and passes.
            If IsNumeric(Trim(.E_42)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_42))
            If IsNumeric(Trim(.E_43)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_43))
            If IsNumeric(Trim(.E_44)) Then w_juugyousyadata = w_juugyousyadata + CDec(Trim(.E_44))
            If IsNumeric(Trim(.E_45)) Then w_juugyousyadata = CDec(Trim(.E_45)) - w_juugyousyadata

            ' Example: E_41 to E_44 summing to 1000 with E_45 = 1199 give 199 and pass. E_45 =
            ' 1200 gives exactly 200 and fails.
            If (-200 < w_juugyousyadata) And (w_juugyousyadata < 200) Then
                datacheck_se_errors.err_no_083 = "0"
            Else
                ' E_41 to E_44 are the totals of rules 72 to 75, so this row can fail even when
                ' those rules pass.
                datacheck_se_errors.err_no_083 = "1"
                kj_errmsg_item_info_se.Item(83, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E41".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(83, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E42".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(83, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E43".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(83, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E44".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(83, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E45".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(83).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '====================================
            w_juugyousyadata = 0
            ' Rule 84 is rule 51 for E_05 to E_09, but strict: E_09 must be within 99.99... of
            ' E_05 - E_06 - E_07 - E_08. Example: E_05 = 1000, E_06 = 100, E_07 = 200 and E_08 =
            ' 50 leave 650, so E_09 = 750 fails here while the same B values pass rule 51.
            If IsNumeric(Trim(.E_05)) Then w_juugyousyadata = Trim(.E_05)
            ' Deductions apply only when numeric. A blank E_05 starts the remainder at 0.
            If IsNumeric(Trim(.E_06)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_06))
            If IsNumeric(Trim(.E_07)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_07))
            If IsNumeric(Trim(.E_08)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_08))
            If IsNumeric(Trim(.E_09)) Then w_juugyousyadata = CDec(Trim(.E_09)) - w_juugyousyadata

            ' Example: E_05 = 1000, E_06 = 100, E_07 = 200 and E_08 = 50 leave 650, and E_09 = 749
            ' gives 99 and passes.
            If (-100 < w_juugyousyadata) And (w_juugyousyadata < 100) Then
                datacheck_se_errors.err_no_084 = "0"
            Else
                ' The row names E05 first, the three deductions next, and E09 in slot 4.
                datacheck_se_errors.err_no_084 = "1"
                kj_errmsg_item_info_se.Item(84, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E05".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(84, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E06".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(84, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E07".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(84, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E08".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(84, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E09".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(84).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '====================================
            w_juugyousyadata = 0
            ' Rule 85 is rule 52 for E_25 to E_29, with the strict bound of 100.
            If IsNumeric(Trim(.E_25)) Then w_juugyousyadata = Trim(.E_25)
            ' A blank E_26, E_27 or E_28 removes nothing from E_25.
            If IsNumeric(Trim(.E_26)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_26))
            If IsNumeric(Trim(.E_27)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_27))
            If IsNumeric(Trim(.E_28)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_28))
            If IsNumeric(Trim(.E_29)) Then w_juugyousyadata = CDec(Trim(.E_29)) - w_juugyousyadata

            If (-100 < w_juugyousyadata) And (w_juugyousyadata < 100) Then
                ' Example: E_25 = 500 and E_26 = 100 leave 400. E_29 = 301 gives -99 and passes,
                ' while E_29 = 300 gives -100 and fails.
                datacheck_se_errors.err_no_085 = "0"
            Else
                datacheck_se_errors.err_no_085 = "1"
                ' The layout matches rule 52, with E25 first and E29 in slot 4.
                kj_errmsg_item_info_se.Item(85, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E25".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(85, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E26".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(85, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E27".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(85, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E28".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(85, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E29".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(85).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '====================================
            w_juugyousyadata = 0
            ' Rule 86 is rule 53 for E_45 to E_49, with the strict bound of 200.
            If IsNumeric(Trim(.E_45)) Then w_juugyousyadata = Trim(.E_45)
            ' E_45 is also the total in rule 83, so one value enters both strict tolerance rules.
            If IsNumeric(Trim(.E_46)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_46))
            If IsNumeric(Trim(.E_47)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_47))
            If IsNumeric(Trim(.E_48)) Then w_juugyousyadata = w_juugyousyadata - CDec(Trim(.E_48))
            If IsNumeric(Trim(.E_49)) Then w_juugyousyadata = CDec(Trim(.E_49)) - w_juugyousyadata

            ' Example: E_45 = 2000, E_46 = 500, E_47 = 300 and E_48 = 200 leave 1000. E_49 = 1199
            ' passes, and E_49 = 1200 gives exactly 200 and fails.
            If (-200 < w_juugyousyadata) And (w_juugyousyadata < 200) Then
                datacheck_se_errors.err_no_086 = "0"
            Else
                ' The row names E45 first and E49 last, the order the calculation uses.
                datacheck_se_errors.err_no_086 = "1"
                kj_errmsg_item_info_se.Item(86, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E45".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(86, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E46".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(86, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E47".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(86, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E48".PadRight(8, ControlChars.NullChar))
                kj_errmsg_item_info_se.Item(86, 4).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E49".PadRight(8, ControlChars.NullChar))
                kj_errmsg_info_se.Err_Renamed(86).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFirst = False
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_087 = "0"
            ' Rule 87 applies only when E_49 is numeric. Its upper bound is kj_strIniValKokiFuka,
            ' a different setting from the kj_strIniValKokiFukaLast used for A_18.
            If IsNumeric(Trim(.E_49)) Then
                ' And evaluates both sides, so the setting is converted whenever E_49 is numeric,
                ' even when E_49 is below 0. Example with kj_strIniValKokiFuka at 300000: E_49 =
                ' 300000 passes and 300001 fails.
                If 0 <= CDec(Trim(.E_49)) And CDec(Trim(.E_49)) <= CDec(kj_strIniValKokiFuka) Then
                Else
                    ' A failure here can coexist with a pass in rule 80, which compares E_49 only
                    ' with E_09 + E_29.
                    datacheck_se_errors.err_no_087 = "1"
                    kj_errmsg_item_info_se.Item(87, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E49".PadRight(8, ControlChars.NullChar))
                    kj_errmsg_info_se.Err_Renamed(87).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFirst = False
                End If
            End If

            '---------------------------------------- '-----------------------------------
            datacheck_se_errors.err_no_088 = "0"
            ' Rule 88 mirrors rule 55 for E_45 and E_49, with the same "2" in its Err_Flg. A
            ' negative E_49 always fails rule 87 as well.
            If IsNumeric(Trim(.E_45)) And IsNumeric(Trim(.E_49)) Then
                ' An E_45 of zero or below turns the rule off. Example: E_49 = -5 with E_45 = 0
                ' fails only rule 87, while with E_45 = 10 it fails both 87 and 88.
                If 0 < CDec(Trim(.E_45)) Then
                    If 0 > CDec(Trim(.E_49)) Then
                        datacheck_se_errors.err_no_088 = "1"
                        kj_errmsg_item_info_se.Item(88, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E49".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_item_info_se.Item(88, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes("E45".PadRight(8, ControlChars.NullChar))
                        kj_errmsg_info_se.Err_Renamed(88).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiFirst = False
                        ' Rule 88 is the last rule, so leaving here skips no other check and
                        ' returns the same result the normal exit below would.
                        Exit Function
                    End If
                End If
            End If

            '---------------------------------------- '-----------------------------------
        End With

        ' Ends the normal path before the handler label. Without this, every call would fall into
        ' the handler and report a system error.
        Exit Function
' The handler resets no other flag. Rules that already ran in this call keep the err_no values and
' Err_Flg marks they wrote before the error.
SE_chkSetaiFirst_Err:
        ' Reached only through On Error. Rules not yet reached in this call keep whatever err_no
        ' value an earlier call wrote. Their Err_Flg stays "0" if the reset loop had already run.
        datacheck_se_errors.err_no_000 = "1"     'システムエラー ここから下
        ' Item(0, 0) is not written here. If the reset loop completed, it remains the eight NUL
        ' bytes the loop wrote, so the system error names no item.
        kj_errmsg_info_se.Err_Renamed(0).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)    '共通エラー
        ' A system error and a rule failure both return False. A caller tells them apart only
        ' through err_no_000 or the Err_Flg of row 0.
        SE_chkSetaiFirst = False

    End Function
End Module
