Option Strict Off
Option Explicit On

Imports System.Text

Imports jp.co.calbetor.common
Imports jp.co.calbetor.common.[const]
Imports jp.co.calbetor.common.dataaccess
Imports jp.co.calbetor.common.files
Imports jp.co.calbetor.common.report
Imports jp.co.calbetor.common.controls
Imports jp.co.calbetor.common.dtm

Partial Module kj_DataChkCommon

    '------------------------------------------------------------------------------
    ' 機能：整合性チェック処理
    '
    ' 戻り： True  - チェックＯＫ
    '        False - チェックＮＧ
    '
    ' 機能説明
    '   入力された明細レコードの整合性をチェックする
    '
    ' 備考
    '   なし
    '------------------------------------------------------------------------------
    Public Function SE_chkSetaiSecond() As Boolean

        ' Any runtime error in the checks, such as a CDec that overflows Decimal, jumps to
        ' SE_chkSetaiSecond_Error. Checks after that point do not run, and their err_no fields
        ' keep whatever they held before.
        On Error GoTo SE_chkSetaiSecond_Error

        ' インストラクション

        SE_chkSetaiSecond = True

        ' One Decimal scratch value serves every sum below. Each check resets it to 0 first, so no
        ' check depends on the previous result. Decimal keeps amounts exact, so the exact zero
        ' test for row totals is not upset by rounding.
        Dim i As Decimal

        ' Every C_xx below is a field of kj_se_details_rec. Each test trims the field first, so
        ' surrounding spaces never decide a result.
        With kj_HFVariable_v08.kj_se_details_rec

            ' Reset to "0" before the test, so a value that now passes clears a failure left by an
            ' earlier run. Error numbers 089 to 104 follow the field order C_01, C_21, C_02, C_22
            ' through C_09, C_29.
            datacheck_se_errors.err_no_089 = "0"
            ' Blank is allowed, and because of Trim a field of spaces alone counts as blank.
            If Trim(.C_01) = "" Then
            ElseIf IsNumeric(Trim(.C_01)) AndAlso 0 <= CDec(Trim(.C_01)) Then
            Else
                ' Reached for text such as "abc" and for a negative value such as "-5". AndAlso
                ' stops at a False IsNumeric, so CDec never runs on text it cannot convert, and
                ' bad text lands here instead of in the error handler. By contrast " 12 " trims to
                ' "12" and passes.
                datacheck_se_errors.err_no_089 = "1"
                ' Item codes are stored as code page 932 bytes: the code, a NUL, then NUL padding
                ' to 8 characters. For example, "C01" becomes 3 ASCII bytes followed by 5 zero
                ' bytes. The first index is the error number and the second the item slot.
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(89, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C01" & vbNullChar).PadRight(8, ChrW(0)))
                ' Err_Flg is the character "1" plus a NUL, which is 2 bytes in code page 932.
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(89).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ' A failure does not exit. Later checks still run, so every failing item is
                ' flagged in one pass.
                SE_chkSetaiSecond = False
            End If

            ' C_21 gets the same blank-or-non-negative rule as C_01, recorded under error 90. Only
            ' err_no_090 is reset here. The Item_no and Err_Flg entries for 90 are written on
            ' failure and are left unchanged when the value passes.
            datacheck_se_errors.err_no_090 = "0"
            ' The empty Then branch is the blank case. Nothing is written, so err_no_090 keeps the
            ' "0" set just above. A value of "0" also passes, because the lower bound 0 <= is
            ' inclusive.
            If Trim(.C_21) = "" Then
            ElseIf IsNumeric(Trim(.C_21)) AndAlso 0 <= CDec(Trim(.C_21)) Then
            Else
                ' A single-field failure names one item, always in slot 0 of its row, so this
                ' check never writes slots 1 to 4 of row 90.
                datacheck_se_errors.err_no_090 = "1"
                ' Item codes drop the underscore of the field name, so field C_21 is reported as
                ' "C21". The same holds for every Item_no written in this function, and each code
                ' is 3 characters, well inside the 8-character padding.
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(90, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C21" & vbNullChar).PadRight(8, ChrW(0)))
                ' Err_Renamed is indexed by the same number as the err_no field, 90 here, so an
                ' error number doubles as the array position in both kj_errmsg structures.
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(90).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                ' The return value only ever moves from True to False in this function. It
                ' therefore ends False whenever one or more checks failed, whatever their order.
                SE_chkSetaiSecond = False
            End If

            ' C_02 takes 91 and C_22 takes 92. Each number appears as a literal in three places
            ' per check: the err_no field name, the Item row and the Err_Renamed index. All three
            ' must change together if a check is renumbered.
            datacheck_se_errors.err_no_091 = "0"
            ' Only the sign is tested, so nothing here requires a whole number. A value with a
            ' fractional part passes as long as it is 0 or more.
            If Trim(.C_02) = "" Then
            ElseIf IsNumeric(Trim(.C_02)) AndAlso 0 <= CDec(Trim(.C_02)) Then
            Else
                datacheck_se_errors.err_no_091 = "1"
                ' Row 91 of kj_errmsg_item_info_se pairs with err_no_091. The array index is the
                ' plain integer, without the zero padding used in the field name.
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(91, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C02" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(91).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_22 is checked under 92. Trim runs on each use, so a field such as "  300" is
            ' tested as "300" by both IsNumeric and CDec.
            datacheck_se_errors.err_no_092 = "0"
            If Trim(.C_22) = "" Then
            ElseIf IsNumeric(Trim(.C_22)) AndAlso 0 <= CDec(Trim(.C_22)) Then
            Else
                datacheck_se_errors.err_no_092 = "1"
                ' Each check writes only its own row, so failures in 91 and 92 leave separate
                ' entries and never overwrite one another.
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(92, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C22" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(92).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_03 is checked under 93. Its partner C_23, which the row check 107 adds to it,
            ' follows at 94.
            datacheck_se_errors.err_no_093 = "0"
            If Trim(.C_03) = "" Then
            ElseIf IsNumeric(Trim(.C_03)) AndAlso 0 <= CDec(Trim(.C_03)) Then
            Else
                datacheck_se_errors.err_no_093 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(93, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C03" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(93).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_23 is checked under 94. A negative C_23 fails here, but the row check 107 still
            ' adds it into its sum, because that check does not test signs.
            datacheck_se_errors.err_no_094 = "0"
            If Trim(.C_23) = "" Then
            ElseIf IsNumeric(Trim(.C_23)) AndAlso 0 <= CDec(Trim(.C_23)) Then
            Else
                datacheck_se_errors.err_no_094 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(94, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C23" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(94).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_04 is checked under 95. It and C_24 at 96 are the last fields of the groups that
            ' the column checks 114 and 115 add up.
            datacheck_se_errors.err_no_095 = "0"
            If Trim(.C_04) = "" Then
            ElseIf IsNumeric(Trim(.C_04)) AndAlso 0 <= CDec(Trim(.C_04)) Then
            Else
                datacheck_se_errors.err_no_095 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(95, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C04" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(95).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            datacheck_se_errors.err_no_096 = "0"
            If Trim(.C_24) = "" Then
            ElseIf IsNumeric(Trim(.C_24)) AndAlso 0 <= CDec(Trim(.C_24)) Then
            Else
                datacheck_se_errors.err_no_096 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(96, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C24" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(96).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_05 and C_25 get no single-field check, so numbering goes from C_24 at 96 straight
            ' to C_06 at 97. Those two fields are tested only by the row check 109 and the column
            ' checks 114, 115, 117 and 118.
            datacheck_se_errors.err_no_097 = "0"
            If Trim(.C_06) = "" Then
            ElseIf IsNumeric(Trim(.C_06)) AndAlso 0 <= CDec(Trim(.C_06)) Then
            Else
                datacheck_se_errors.err_no_097 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(97, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C06" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(97).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_26 is checked under 98. C_06 and C_26 are the first deductions in the column
            ' checks 117 and 118.
            datacheck_se_errors.err_no_098 = "0"
            If Trim(.C_26) = "" Then
            ElseIf IsNumeric(Trim(.C_26)) AndAlso 0 <= CDec(Trim(.C_26)) Then
            Else
                datacheck_se_errors.err_no_098 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(98, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C26" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(98).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_07 is checked under 99. It is the second deduction in the column check 117,
            ' subtracted after C_06.
            datacheck_se_errors.err_no_099 = "0"
            If Trim(.C_07) = "" Then
            ElseIf IsNumeric(Trim(.C_07)) AndAlso 0 <= CDec(Trim(.C_07)) Then
            Else
                datacheck_se_errors.err_no_099 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(99, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C07" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(99).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' From 100 onwards the err_no field names need no zero padding, while the array
            ' indexes stay the plain integer, 100 here.
            datacheck_se_errors.err_no_100 = "0"
            If Trim(.C_27) = "" Then
            ElseIf IsNumeric(Trim(.C_27)) AndAlso 0 <= CDec(Trim(.C_27)) Then
            Else
                datacheck_se_errors.err_no_100 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(100, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C27" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(100).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_08 is checked under 101 and is the last deduction in the column check 117.
            datacheck_se_errors.err_no_101 = "0"
            If Trim(.C_08) = "" Then
            ElseIf IsNumeric(Trim(.C_08)) AndAlso 0 <= CDec(Trim(.C_08)) Then
            Else
                datacheck_se_errors.err_no_101 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(101, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C08" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(101).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_28 is checked under 102 and is the last deduction in the column check 118.
            datacheck_se_errors.err_no_102 = "0"
            If Trim(.C_28) = "" Then
            ElseIf IsNumeric(Trim(.C_28)) AndAlso 0 <= CDec(Trim(.C_28)) Then
            Else
                datacheck_se_errors.err_no_102 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(102, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C28" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(102).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_09 is checked under 103. It is also the result field compared in the column check
            ' 117, so one C_09 value can raise both 103 and 117.
            datacheck_se_errors.err_no_103 = "0"
            If Trim(.C_09) = "" Then
            ElseIf IsNumeric(Trim(.C_09)) AndAlso 0 <= CDec(Trim(.C_09)) Then
            Else
                datacheck_se_errors.err_no_103 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(103, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C09" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(103).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' C_29 under 104 is the last single-field check. From here on the checks compare
            ' fields with each other, and a value rejected above, such as a negative one, still
            ' enters those sums if it is numeric.
            datacheck_se_errors.err_no_104 = "0"
            If Trim(.C_29) = "" Then
            ElseIf IsNumeric(Trim(.C_29)) AndAlso 0 <= CDec(Trim(.C_29)) Then
            Else
                datacheck_se_errors.err_no_104 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(104, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C29" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(104).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' Row total check: C_41 = C_01 + C_21. All three blank passes, a part present with
            ' C_41 blank fails, and otherwise the sum is compared. Here "blank" means not numeric,
            ' since IsNumeric fails on an empty or space-only field. err_no_105 is set in every
            ' branch, so it needs no reset line.
            If Not IsNumeric(Trim(.C_01)) And Not IsNumeric(Trim(.C_21)) And Not IsNumeric(Trim(.C_41)) Then
                ' An empty row passes with nothing written to the item arrays. For example, C_01 =
                ' "", C_21 = "  " and C_41 = "" all fail IsNumeric after Trim and land here.
                datacheck_se_errors.err_no_105 = "0"
            ElseIf (IsNumeric(Trim(.C_01)) Or IsNumeric(Trim(.C_21))) And Not IsNumeric(Trim(.C_41)) Then
                ' For example, C_01 = "1200" with C_21 and C_41 blank fails here without any
                ' arithmetic. The total C41 goes in slot 0 and the two parts in slots 1 and 2.
                datacheck_se_errors.err_no_105 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(105, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C41" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(105, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C01" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(105, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C21" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(105).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                ' Blank parts add nothing. i starts at 0, and the first part replaces it rather
                ' than adding to it.
                If IsNumeric(Trim(.C_01)) Then
                    i = CDec(Trim(.C_01))
                End If
                If IsNumeric(Trim(.C_21)) Then
                    ' With C_01 blank and C_21 = 300, i is 0 + 300 = 300 at this point.
                    i = i + CDec(Trim(.C_21))
                End If
                If IsNumeric(Trim(.C_41)) Then
                    ' Subtracting the total turns i into a signed gap. For example, 1200 + 300 −
                    ' 1400 leaves 100, which fails because this check allows no gap at all.
                    i = i - CDec(Trim(.C_41))
                End If
                ' Passes only when C_41 is numeric and C_01 + C_21 − C_41 is exactly 0. For
                ' example, 1200 + 300 − 1500 = 0. Blank parts count as 0, and no tolerance
                ' applies, unlike the column checks below.
                If IsNumeric(Trim(.C_41)) And i = 0 Or Not IsNumeric(Trim(.C_41)) And i = -1 Then
                    datacheck_se_errors.err_no_105 = "0"
                Else
                    ' This failure writes the same three items as the blank-total branch above, so
                    ' the recorded items do not show which of the two branches raised error 105.
                    datacheck_se_errors.err_no_105 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(105, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C41" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(105, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C01" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(105, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C21" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(105).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule as err_no_105, for C_42 = C_02 + C_22.
            If Not IsNumeric(Trim(.C_02)) And Not IsNumeric(Trim(.C_22)) And Not IsNumeric(Trim(.C_42)) Then
                ' Error 106 is the second row check, for the C_02 and C_22 pair against C_42.
                datacheck_se_errors.err_no_106 = "0"
            ElseIf (IsNumeric(Trim(.C_02)) Or IsNumeric(Trim(.C_22))) And Not IsNumeric(Trim(.C_42)) Then
                ' The slot order matches error 105: the total C42 in slot 0, and the parts C02 and
                ' C22 in slots 1 and 2.
                datacheck_se_errors.err_no_106 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(106, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C42" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(106, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C02" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(106, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C22" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(106).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_02)) Then
                    i = CDec(Trim(.C_02))
                End If
                If IsNumeric(Trim(.C_22)) Then
                    i = i + CDec(Trim(.C_22))
                End If
                If IsNumeric(Trim(.C_42)) Then
                    i = i - CDec(Trim(.C_42))
                End If
                ' A total whose parts are both blank is compared with 0. C_42 = "0" gives 0 − 0 =
                ' 0 and passes, while C_42 = "50" gives −50 and fails.
                If IsNumeric(Trim(.C_42)) And i = 0 Or Not IsNumeric(Trim(.C_42)) And i = -1 Then
                    datacheck_se_errors.err_no_106 = "0"
                Else
                    datacheck_se_errors.err_no_106 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(106, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C42" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(106, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C02" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(106, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C22" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(106).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_43 = C_03 + C_23.
            If Not IsNumeric(Trim(.C_03)) And Not IsNumeric(Trim(.C_23)) And Not IsNumeric(Trim(.C_43)) Then
                ' Error 107 is for the C_03 and C_23 pair. Row checks do not test signs, so C_03 =
                ' −100, C_23 = 100 and C_43 = 0 pass here, even though C_03 fails 93 above.
                datacheck_se_errors.err_no_107 = "0"
            ElseIf (IsNumeric(Trim(.C_03)) Or IsNumeric(Trim(.C_23))) And Not IsNumeric(Trim(.C_43)) Then
                datacheck_se_errors.err_no_107 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(107, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C43" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(107, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C03" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(107, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C23" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(107).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_03)) Then
                    i = CDec(Trim(.C_03))
                End If
                If IsNumeric(Trim(.C_23)) Then
                    i = i + CDec(Trim(.C_23))
                End If
                If IsNumeric(Trim(.C_43)) Then
                    i = i - CDec(Trim(.C_43))
                End If
                If IsNumeric(Trim(.C_43)) And i = 0 Or Not IsNumeric(Trim(.C_43)) And i = -1 Then
                    datacheck_se_errors.err_no_107 = "0"
                Else
                    datacheck_se_errors.err_no_107 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(107, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C43" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(107, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C03" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(107, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C23" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(107).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_44 = C_04 + C_24.
            If Not IsNumeric(Trim(.C_04)) And Not IsNumeric(Trim(.C_24)) And Not IsNumeric(Trim(.C_44)) Then
                ' Error 108 is for the C_04 and C_24 pair, the last pair whose parts also feed the
                ' column checks 114 and 115.
                datacheck_se_errors.err_no_108 = "0"
            ElseIf (IsNumeric(Trim(.C_04)) Or IsNumeric(Trim(.C_24))) And Not IsNumeric(Trim(.C_44)) Then
                datacheck_se_errors.err_no_108 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(108, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C44" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(108, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C04" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(108, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C24" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(108).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_04)) Then
                    i = CDec(Trim(.C_04))
                End If
                If IsNumeric(Trim(.C_24)) Then
                    i = i + CDec(Trim(.C_24))
                End If
                If IsNumeric(Trim(.C_44)) Then
                    i = i - CDec(Trim(.C_44))
                End If
                ' For example, C_04 = 250, C_24 = 250 and C_44 = 500 give 250 + 250 − 500 = 0,
                ' which passes.
                If IsNumeric(Trim(.C_44)) And i = 0 Or Not IsNumeric(Trim(.C_44)) And i = -1 Then
                    datacheck_se_errors.err_no_108 = "0"
                Else
                    datacheck_se_errors.err_no_108 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(108, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C44" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(108, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C04" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(108, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C24" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(108).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_45 = C_05 + C_25.
            If Not IsNumeric(Trim(.C_05)) And Not IsNumeric(Trim(.C_25)) And Not IsNumeric(Trim(.C_45)) Then
                ' Error 109 is for C_45 = C_05 + C_25. Neither part has a single-field check, so
                ' text such as "abc" in either counts as blank here rather than raising an error
                ' of its own.
                datacheck_se_errors.err_no_109 = "0"
            ElseIf (IsNumeric(Trim(.C_05)) Or IsNumeric(Trim(.C_25))) And Not IsNumeric(Trim(.C_45)) Then
                datacheck_se_errors.err_no_109 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(109, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(109, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(109, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(109).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_05)) Then
                    i = CDec(Trim(.C_05))
                End If
                If IsNumeric(Trim(.C_25)) Then
                    i = i + CDec(Trim(.C_25))
                End If
                If IsNumeric(Trim(.C_45)) Then
                    i = i - CDec(Trim(.C_45))
                End If
                ' Gaps smaller than one unit still fail, because Decimal keeps fractions. C_05 =
                ' 100.5 with C_25 blank against C_45 = 100 leaves 0.5, not 0.
                If IsNumeric(Trim(.C_45)) And i = 0 Or Not IsNumeric(Trim(.C_45)) And i = -1 Then
                    datacheck_se_errors.err_no_109 = "0"
                Else
                    datacheck_se_errors.err_no_109 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(109, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(109, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(109, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(109).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_46 = C_06 + C_26.
            If Not IsNumeric(Trim(.C_06)) And Not IsNumeric(Trim(.C_26)) And Not IsNumeric(Trim(.C_46)) Then
                ' Error 110 is for the C_06 and C_26 pair. Its total C_46 is the first deduction
                ' in the column check 119.
                datacheck_se_errors.err_no_110 = "0"
            ElseIf (IsNumeric(Trim(.C_06)) Or IsNumeric(Trim(.C_26))) And Not IsNumeric(Trim(.C_46)) Then
                datacheck_se_errors.err_no_110 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(110, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C46" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(110, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C06" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(110, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C26" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(110).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_06)) Then
                    i = CDec(Trim(.C_06))
                End If
                If IsNumeric(Trim(.C_26)) Then
                    i = i + CDec(Trim(.C_26))
                End If
                If IsNumeric(Trim(.C_46)) Then
                    i = i - CDec(Trim(.C_46))
                End If
                ' Here, as in every row check, only exact equality passes. C_06 = 10, C_26 = 5 and
                ' C_46 = 16 leave −1, which fails.
                If IsNumeric(Trim(.C_46)) And i = 0 Or Not IsNumeric(Trim(.C_46)) And i = -1 Then
                    datacheck_se_errors.err_no_110 = "0"
                Else
                    datacheck_se_errors.err_no_110 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(110, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C46" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(110, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C06" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(110, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C26" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(110).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_47 = C_07 + C_27.
            If Not IsNumeric(Trim(.C_07)) And Not IsNumeric(Trim(.C_27)) And Not IsNumeric(Trim(.C_47)) Then
                ' Error 111 is for the C_07 and C_27 pair. Its total C_47 is the second deduction
                ' in the column check 119.
                datacheck_se_errors.err_no_111 = "0"
            ElseIf (IsNumeric(Trim(.C_07)) Or IsNumeric(Trim(.C_27))) And Not IsNumeric(Trim(.C_47)) Then
                datacheck_se_errors.err_no_111 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(111, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C47" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(111, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C07" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(111, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C27" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(111).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_07)) Then
                    i = CDec(Trim(.C_07))
                End If
                If IsNumeric(Trim(.C_27)) Then
                    i = i + CDec(Trim(.C_27))
                End If
                If IsNumeric(Trim(.C_47)) Then
                    i = i - CDec(Trim(.C_47))
                End If
                If IsNumeric(Trim(.C_47)) And i = 0 Or Not IsNumeric(Trim(.C_47)) And i = -1 Then
                    datacheck_se_errors.err_no_111 = "0"
                Else
                    datacheck_se_errors.err_no_111 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(111, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C47" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(111, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C07" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(111, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C27" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(111).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_48 = C_08 + C_28.
            If Not IsNumeric(Trim(.C_08)) And Not IsNumeric(Trim(.C_28)) And Not IsNumeric(Trim(.C_48)) Then
                ' Error 112 is for the C_08 and C_28 pair. Its total C_48 is the last deduction in
                ' the column check 119.
                datacheck_se_errors.err_no_112 = "0"
            ElseIf (IsNumeric(Trim(.C_08)) Or IsNumeric(Trim(.C_28))) And Not IsNumeric(Trim(.C_48)) Then
                datacheck_se_errors.err_no_112 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(112, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C48" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(112, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C08" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(112, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C28" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(112).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_08)) Then
                    i = CDec(Trim(.C_08))
                End If
                If IsNumeric(Trim(.C_28)) Then
                    i = i + CDec(Trim(.C_28))
                End If
                If IsNumeric(Trim(.C_48)) Then
                    i = i - CDec(Trim(.C_48))
                End If
                If IsNumeric(Trim(.C_48)) And i = 0 Or Not IsNumeric(Trim(.C_48)) And i = -1 Then
                    datacheck_se_errors.err_no_112 = "0"
                Else
                    datacheck_se_errors.err_no_112 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(112, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C48" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(112, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C08" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(112, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C28" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(112).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Same rule, for C_49 = C_09 + C_29.
            If Not IsNumeric(Trim(.C_09)) And Not IsNumeric(Trim(.C_29)) And Not IsNumeric(Trim(.C_49)) Then
                ' Error 113 is the last row check, for C_49 = C_09 + C_29. C_49 is tested again by
                ' 119, 120 and 121, so one wrong C_49 can appear under several errors.
                datacheck_se_errors.err_no_113 = "0"
            ElseIf (IsNumeric(Trim(.C_09)) Or IsNumeric(Trim(.C_29))) And Not IsNumeric(Trim(.C_49)) Then
                datacheck_se_errors.err_no_113 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(113, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C49" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(113, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C09" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(113, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C29" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(113).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            Else
                i = 0
                If IsNumeric(Trim(.C_09)) Then
                    i = CDec(Trim(.C_09))
                End If
                If IsNumeric(Trim(.C_29)) Then
                    i = i + CDec(Trim(.C_29))
                End If
                If IsNumeric(Trim(.C_49)) Then
                    i = i - CDec(Trim(.C_49))
                End If
                ' For example, C_09 = 640 and C_29 = 60 need C_49 = 700 exactly. That same C_49 is
                ' then compared with the C_45 chain in 119.
                If IsNumeric(Trim(.C_49)) And i = 0 Or Not IsNumeric(Trim(.C_49)) And i = -1 Then
                    datacheck_se_errors.err_no_113 = "0"
                Else
                    datacheck_se_errors.err_no_113 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(113, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C49" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(113, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C09" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(113, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C29" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(113).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Column check: C_05 should equal C_01 + C_02 + C_03 + C_04 within 100. err_no_114 is
            ' set in both branches.
            i = 0
            ' The parts are read straight from the record, not from the outcome of the row checks.
            ' This check therefore runs even when errors 105 to 113 have already failed.
            If IsNumeric(Trim(.C_01)) Then
                i = CDec(Trim(.C_01))
            End If
            ' Each addition has its own guard, so one blank part among numeric ones adds nothing
            ' and does not stop the others from being summed.
            If IsNumeric(Trim(.C_02)) Then
                i = i + CDec(Trim(.C_02))
            End If
            If IsNumeric(Trim(.C_03)) Then
                i = i + CDec(Trim(.C_03))
            End If
            If IsNumeric(Trim(.C_04)) Then
                i = i + CDec(Trim(.C_04))
            End If
            ' A C_05 holding text such as "abc" fails IsNumeric and is treated like a blank one,
            ' so i stays the sum of the parts.
            If IsNumeric(Trim(.C_05)) Then
                ' The sum becomes a difference only when C_05 is numeric. This line must come
                ' after the four additions, because it needs the full sum of the parts.
                i = CDec(Trim(.C_05)) - i
            End If
            ' i is C_05 minus the sum of C_01..C_04, and the bounds are strict. Parts 500 + 300 +
            ' 150 + 50 = 1000 with C_05 = 1060 give 60 and pass; C_05 = 1100 gives 100 and fails.
            ' If C_05 is blank, i stays the plain sum of the parts, which must then be less than
            ' 100.
            If -100 < i And i < 100 Then
                ' In the blank-total case, parts 40 + 30 with C_03, C_04 and C_05 blank leave i =
                ' 70, which passes. An entirely empty column gives 0 and passes as well.
                datacheck_se_errors.err_no_114 = "0"
            Else
                ' Five items are recorded: the four parts in slots 0 to 3 and the total C05 in
                ' slot 4.
                datacheck_se_errors.err_no_114 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(114, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C01" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(114, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C02" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(114, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C03" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(114, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("C04" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(114, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(114).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' Same as err_no_114, for C_21..C_24 against C_25 with a bound of 100.
            i = 0
            ' Error 115 compares C_25 with C_21 + C_22 + C_23 + C_24, using the same strict bound
            ' of 100.
            If IsNumeric(Trim(.C_21)) Then
                i = CDec(Trim(.C_21))
            End If
            If IsNumeric(Trim(.C_22)) Then
                i = i + CDec(Trim(.C_22))
            End If
            If IsNumeric(Trim(.C_23)) Then
                i = i + CDec(Trim(.C_23))
            End If
            If IsNumeric(Trim(.C_24)) Then
                i = i + CDec(Trim(.C_24))
            End If
            If IsNumeric(Trim(.C_25)) Then
                ' When C_25 is blank, i stays the sum of C_21 to C_24, so those parts alone must
                ' stay strictly between −100 and 100.
                i = CDec(Trim(.C_25)) - i
            End If
            ' For example, C_25 = 2000 with parts summing to 1950 gives 50 and passes. Parts
            ' summing to 2100 give −100, which fails because the lower bound is also strict.
            If -100 < i And i < 100 Then
                datacheck_se_errors.err_no_115 = "0"
            Else
                datacheck_se_errors.err_no_115 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(115, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C21" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(115, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C22" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(115, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C23" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(115, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("C24" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(115, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(115).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' Same as err_no_114, for C_41..C_44 against C_45.
            i = 0
            ' Error 116 adds the row totals C_41 to C_44, which 105 to 108 checked, and compares
            ' them with C_45, the row total that 109 checked.
            If IsNumeric(Trim(.C_41)) Then
                i = CDec(Trim(.C_41))
            End If
            If IsNumeric(Trim(.C_42)) Then
                i = i + CDec(Trim(.C_42))
            End If
            If IsNumeric(Trim(.C_43)) Then
                i = i + CDec(Trim(.C_43))
            End If
            If IsNumeric(Trim(.C_44)) Then
                i = i + CDec(Trim(.C_44))
            End If
            If IsNumeric(Trim(.C_45)) Then
                ' Only a numeric C_45 turns the sum into a gap. With C_45 blank, the four row
                ' totals alone must stay strictly between −200 and 200.
                i = CDec(Trim(.C_45)) - i
            End If
            ' The bound here is 200 and still strict, so a gap of exactly 200 fails.
            If -200 < i And i < 200 Then
                ' For example, C_45 = 3000 with C_41 to C_44 summing to 2850 gives 150 and passes,
                ' while a sum of 2800 gives exactly 200 and fails.
                datacheck_se_errors.err_no_116 = "0"
            Else
                ' Slots 0 to 3 name the four row totals and slot 4 names C45, the same layout as
                ' 114 and 115.
                datacheck_se_errors.err_no_116 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(116, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C41" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(116, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C42" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(116, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C43" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(116, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("C44" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(116, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(116).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' Second column check: C_09 should equal C_05 − C_06 − C_07 − C_08 within 100.
            i = 0
            ' This chain starts from C_05 and subtracts. A blank C_05 therefore starts from 0, and
            ' the deductions alone push i below zero: C_06 = 150 with every other field blank
            ' leaves −150, which fails.
            If IsNumeric(Trim(.C_05)) Then
                i = CDec(Trim(.C_05))
            End If
            If IsNumeric(Trim(.C_06)) Then
                i = i - CDec(Trim(.C_06))
            End If
            If IsNumeric(Trim(.C_07)) Then
                i = i - CDec(Trim(.C_07))
            End If
            If IsNumeric(Trim(.C_08)) Then
                i = i - CDec(Trim(.C_08))
            End If
            If IsNumeric(Trim(.C_09)) Then
                ' As in the first chain, the remainder becomes C_09 minus the remainder, and only
                ' when C_09 is numeric.
                i = CDec(Trim(.C_09)) - i
            End If
            ' i is C_09 − (C_05 − C_06 − C_07 − C_08). For example, 1000 − 200 − 100 − 50 = 650,
            ' and C_09 = 640 gives −10, which passes. If C_09 is blank, that remainder itself must
            ' lie strictly between −100 and 100.
            If -100 < i And i < 100 Then
                datacheck_se_errors.err_no_117 = "0"
            Else
                ' Slot 0 names the starting value C05, slots 1 to 3 the deductions, and slot 4 the
                ' result C09.
                datacheck_se_errors.err_no_117 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(117, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(117, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C06" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(117, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C07" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(117, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("C08" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(117, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("C09" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(117).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' Same as err_no_117, for C_25 − C_26 − C_27 − C_28 against C_29.
            i = 0
            ' Error 118 runs the same subtraction chain on the second group, starting from C_25.
            If IsNumeric(Trim(.C_25)) Then
                i = CDec(Trim(.C_25))
            End If
            If IsNumeric(Trim(.C_26)) Then
                i = i - CDec(Trim(.C_26))
            End If
            If IsNumeric(Trim(.C_27)) Then
                i = i - CDec(Trim(.C_27))
            End If
            If IsNumeric(Trim(.C_28)) Then
                i = i - CDec(Trim(.C_28))
            End If
            If IsNumeric(Trim(.C_29)) Then
                i = CDec(Trim(.C_29)) - i
            End If
            ' For example, C_25 = 800, C_26 = 300, and C_27 and C_28 blank leave 500. C_29 = 450
            ' then gives −50 and passes, while C_29 = 380 gives −120 and fails.
            If -100 < i And i < 100 Then
                datacheck_se_errors.err_no_118 = "0"
            Else
                datacheck_se_errors.err_no_118 = "1"
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(118, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(118, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C26" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(118, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C27" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(118, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("C28" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(118, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("C29" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(118).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' Same as err_no_117, for C_45 − C_46 − C_47 − C_48 against C_49, with a strict bound
            ' of 200.
            i = 0
            ' Error 119 runs the chain on the row totals, starting from C_45 and deducting C_46,
            ' C_47 and C_48.
            If IsNumeric(Trim(.C_45)) Then
                i = CDec(Trim(.C_45))
            End If
            If IsNumeric(Trim(.C_46)) Then
                i = i - CDec(Trim(.C_46))
            End If
            If IsNumeric(Trim(.C_47)) Then
                i = i - CDec(Trim(.C_47))
            End If
            If IsNumeric(Trim(.C_48)) Then
                i = i - CDec(Trim(.C_48))
            End If
            If IsNumeric(Trim(.C_49)) Then
                ' With C_49 blank, the remainder itself must stay strictly between −200 and 200,
                ' so a C_45 of 300 with no deductions fails.
                i = CDec(Trim(.C_49)) - i
            End If
            ' For example, C_45 = 5000 with deductions summing to 1000 leaves 4000. C_49 = 3801
            ' gives −199 and passes, while 3800 gives −200 and fails.
            If -200 < i And i < 200 Then
                datacheck_se_errors.err_no_119 = "0"
            Else
                datacheck_se_errors.err_no_119 = "1"
                ' In this check C45 goes in the last slot, after C46 to C49.
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(119, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C46" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(119, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C47" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(119, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("C48" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(119, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("C49" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_item_info_se.Item(119, 4).Item_no = Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, ChrW(0)))
                kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(119).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiSecond = False
            End If

            ' This check has paths that set err_no_120 in neither branch, a blank C_49 among them.
            ' The reset here is what gives it a value on those paths.
            datacheck_se_errors.err_no_120 = "0"
            ' A blank or non-numeric C_49 skips this range check and leaves err_no_120 at "0".
            If IsNumeric(Trim(.C_49)) Then
                ' Both bounds are inclusive, so 0 and the configured limit itself pass. CDec of
                ' kj_strIniValKaigoFuka raises if that setting is not numeric. Control then goes
                ' to the error handler and err_no_120 is never flagged.
                If 0 <= CDec(Trim(.C_49)) And CDec(Trim(.C_49)) <= CDec(kj_HFVariable_v08.kj_strIniValKaigoFuka) Then
                Else
                    ' With a configured limit of, say, 1000, C_49 = 1000 passes, while 1001 fails
                    ' and so does −1. VB's And evaluates both sides, so the setting goes through
                    ' CDec for every numeric C_49, even one that already failed the lower bound.
                    datacheck_se_errors.err_no_120 = "1"
                    kj_HFVariable_v08.kj_errmsg_item_info_se.Item(120, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C49" & vbNullChar).PadRight(8, ChrW(0)))
                    kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(120).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiSecond = False
                End If
            End If

            ' Runs only when both fields are numeric and C_45 is above 0. A C_45 of 0 or less
            ' never triggers it.
            datacheck_se_errors.err_no_121 = "0"
            ' Both operands are IsNumeric calls, so the And, which evaluates both sides, raises
            ' nothing. The CDec calls below run only after both fields are known to be numeric.
            If IsNumeric(Trim(.C_45)) And IsNumeric(Trim(.C_49)) Then
                ' For example, C_45 = "0" or "-20" skips the inner test, so a negative C_49 then
                ' raises only error 120.
                If 0 < CDec(Trim(.C_45)) Then
                    ' A negative C_49 has already failed err_no_120 above, so the same value
                    ' raises both errors when C_45 is positive.
                    If 0 > CDec(Trim(.C_49)) Then
                        ' For example, C_45 = 100 and C_49 = −1 reach this line, and the same
                        ' values have already set err_no_120 to "1".
                        datacheck_se_errors.err_no_121 = "1"
                        ' The tested value C49 is named in slot 0 and the condition field C45 in
                        ' slot 1.
                        kj_HFVariable_v08.kj_errmsg_item_info_se.Item(121, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("C49" & vbNullChar).PadRight(8, ChrW(0)))
                        kj_HFVariable_v08.kj_errmsg_item_info_se.Item(121, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, ChrW(0)))
                        ' This check writes flag "2", while every other check writes "1".
                        kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(121).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiSecond = False
                    End If
                End If
            End If

        End With

        ' Keeps the normal path from falling into the handler, which would set err_no_000 and
        ' return False.
        Exit Function

'エラー時の処理
SE_chkSetaiSecond_Error:
        ' err_no_000 and slot 0 mark that the check run itself stopped, not that a field failed.
        ' Flags set before the error stay as they were.
        datacheck_se_errors.err_no_000 = "1"
        ' Row 0 gets the same two-byte flag format as the field checks, but no Item_no is written
        ' for it, so the item slots of row 0 keep whatever they held.
        kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(0).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
        ' A run that hits an error always returns False, even if no field check had failed yet.
        SE_chkSetaiSecond = False

    End Function


End Module
