Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module kj_DataChkCommon

    ''' <summary>
    ''' Runs every household rule against kj_se_details_rec (SeRec) and kj_se_private_rec. Index 0
    ''' of kj_se_private_rec is the head; indexes 1 to D_00 - 1 are the other members. Rules never
    ''' stop early, so one record can fail many of them. Each failure sets its err_no_ variable to
    ''' "1", writes an item code into kj_errmsg_item_info_se.Item(n, 0) and a flag into
    ''' Err_Renamed(n), and makes the result False. The per-member loops read up to index D_00 - 1,
    ''' so kj_se_private_rec must hold at least D_00 entries; otherwise the error handler ends the
    ''' check.
    ''' </summary>
    Function SE_chkSetaiThird() As Boolean
        ' Installed before any rule runs, so any failed CShort, CDec or out-of-range array index
        ' below is caught here rather than passed to the caller as an exception. The caller
        ' therefore always receives a Boolean. err_no_000 together with slot 0 is what tells a
        ' crash apart from an ordinary rule failure.
        On Error GoTo ChkData_SE_ChkSetaiThird_Err

        ' In VB.NET one As clause covers every name in the list, so both i and j are Short. Every
        ' loop bound is CShort of D_00, so a numeric count above 32767 cannot be converted. The
        ' overflow is then caught by the handler at the first loop that converts it.
        Dim i, j As Short

        ' Declared Decimal despite its prefix. It is reused as a member counter, a 0/1 found
        ' marker, a scaled money sum and a single amount such as B_05 or E_05. Each rule therefore
        ' assigns or resets it before reading it, except where a comment below says a value must
        ' carry over between blocks.
        Dim dblKojinCnt As Decimal
        ' Second scratch Decimal that changes meaning per rule. It holds a 0/1 marker, a scaled
        ' second sum, D_15, B_48 or a member count, depending on the block.
        Dim dblKojinSnkKaisuCnt As Decimal
        ' Third scratch Decimal. It holds the third sum in the ratio rules, D_13 or D_16 values in
        ' the per-member rules, and B_03, E_03 or B_04-style amounts in the household rules.
        Dim dblSetaiCnt As Decimal
        ' Fourth scratch Decimal. In the ratio rules it holds the stated amount being compared and
        ' is cleared between the three comparisons. In the A_08 limit rules it counts members aged
        ' 65 or over with a positive D_17.
        Dim dblKkolSetaiCnt As Decimal
        ' Receives the age text read back after each kj_GetAge call. Every age rule treats "?" as
        ' unknown and skips itself. Any other value goes through CShort or CDbl, so it must be a
        ' whole-number string, otherwise the conversion error goes to the handler.
        Dim formatNen As String
        ' Second age slot, used only where two ages are compared. The head's age goes into
        ' formatNen and the member's age goes here.
        Dim formatNen1 As String
        ' Birth value passed to kj_GetAge. It is normally a record's D_05 with day "01" appended,
        ' but a few rules pass D_05 on its own.
        Dim strdate1 As String
        ' Reference value passed to kj_GetAge. Each age rule rebuilds it from the same
        ' configuration globals rather than computing it once, so all rules use the same date as
        ' long as those globals stay unchanged during the call.
        Dim strdate2 As String

        ' Starts True. Every failing rule sets it to False and nothing sets it back, so True means
        ' no rule failed.
        SE_chkSetaiThird = True

        ' Short local name for the household record. Every rule below reads household fields
        ' through SeRec and none assigns to them, while member fields are read directly from
        ' kj_se_private_rec.
        Dim SeRec As se_details_format = kj_se_details_rec

        ' Each scalar err_no_ flag is set to "0" before its rule runs, so a "1" left by the
        ' previous record cannot survive a passing run. The message slots written on failure are
        ' never cleared by this function.
        datacheck_se_errors.err_no_122 = "0"
        ' A count of exactly "00" fails at once. Any other count requires the head record's
        ' SETAI_REC_NO, D_02 and D_03 to be non-blank.
        If SeRec.D_00 <> "00" Then
            ' Trim makes a field that holds only spaces count as blank. kj_se_private_rec(0) is
            ' read here even when D_00 is not numeric, so index 0 must exist for every record that
            ' reaches this check.
            If Trim(kj_se_private_rec(0).SETAI_REC_NO) <> "" And Trim(kj_se_private_rec(0).D_02) <> "" And Trim(kj_se_private_rec(0).D_03) <> "" Then
                'OK
            Else
                ' Both failure paths of this rule write the same flag, slot 122 and item code. The
                ' resulting message therefore cannot tell a "00" count apart from a blank head
                ' field.
                datacheck_se_errors.err_no_122 = "1"
                ' The item code is "D01-0" plus a NUL, padded with NULs to 8 characters. In code
                ' page 932 these ASCII characters take one byte each, giving 8 bytes. For members
                ' the index is appended: "D02-12" plus a NUL plus one pad NUL is 8 bytes, and an
                ' index of 100 fills all 8 with no padding.
                kj_errmsg_item_info_se.Item(122, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D01-0" & vbNullChar).PadRight(8, Chr(0)))
                ' The flag is "1" plus a NUL, 2 bytes. Some rules below write "2" in this position
                ' instead.
                kj_errmsg_info_se.Err_Renamed(122).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        Else
            ' Reached only for the exact text "00". A count written as "0" or " 0" takes the other
            ' branch and is judged by the head fields instead.
            datacheck_se_errors.err_no_122 = "1"
            kj_errmsg_item_info_se.Item(122, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D01-0" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(122).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiThird = False
        End If

        ' This runs even when the count is "00", so the head's D_02 is always checked.
        If kj_ChkHiHokensyaKbn(kj_se_private_rec(0).D_02) = True Then
            ' Unlike most rules, this one sets err_no_123 in both branches instead of resetting it
            ' first. The result is the same: the flag ends as "1" only when kj_ChkHiHokensyaKbn
            ' rejects the head's D_02.
            datacheck_se_errors.err_no_123 = "0"
        Else
            datacheck_se_errors.err_no_123 = "1"
            ' Slot 123 belongs to the head's D_02. Member slots for the same field start at 124,
            ' so the head and the members form one continuous run of slots.
            kj_errmsg_item_info_se.Item(123, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-0" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(123).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiThird = False
        End If

        ' Clears the per-member flags first so a "1" left from an earlier record does not carry
        ' into this one.
        For i = 0 To UBound(datacheck_se_errors.err_no_124) - 1
            ' This reset runs before the IsNumeric test on D_00. A record with a non-numeric count
            ' therefore still clears the flags left by the previous record, even though the rule
            ' itself is then skipped.
            datacheck_se_errors.err_no_124(i) = "0"
        Next
        ' Guards the CShort in the loop bound below. D_00 "3" loops over members 1 and 2. D_00 "1"
        ' gives an empty loop, because the head takes no part in this rule.
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            ' Starts at 1 so the head is skipped. Member i uses flag i - 1 and slot 123 + i.
            For i = 1 To CShort(CStr(SeRec.D_00)) - 1
                If IsNumeric(Trim(kj_se_private_rec(i).D_02)) = True Then
                    ' Members other than the head may only use D_02 "1" to "3".
                    If 1 <= CShort(Trim(kj_se_private_rec(i).D_02)) And CShort(Trim(kj_se_private_rec(i).D_02)) <= 3 Then
                        'OK
                    Else
                        ' For member 1 this writes flag entry 0, slot 124 and item code "D02-1".
                        ' For member 12 it writes entry 11, slot 135 and "D02-12".
                        datacheck_se_errors.err_no_124(i - 1) = "1"
                        kj_errmsg_item_info_se.Item(123 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(123 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                Else
                    ' A blank or non-numeric member D_02 fails here. The head's D_02 is judged
                    ' only by kj_ChkHiHokensyaKbn above.
                    datacheck_se_errors.err_no_124(i - 1) = "1"
                    kj_errmsg_item_info_se.Item(123 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-" & i & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(123 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            Next i
        End If

        ' The head's D_03 must be exactly "0" after trimming.
        If Trim(kj_se_private_rec(0).D_03) = "0" Then
            datacheck_se_errors.err_no_125 = "0"
        Else
            datacheck_se_errors.err_no_125 = "1"
            ' The head's D_03 uses slot 136. Member slots for D_03 start right after it, at 137.
            kj_errmsg_item_info_se.Item(136, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-0" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(136).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiThird = False
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_126) - 1
            datacheck_se_errors.err_no_126(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 1 To CShort(CStr(SeRec.D_00)) - 1
                ' A non-numeric member D_03, including a blank one, fails outright through the
                ' Else branch below.
                If IsNumeric(Trim(kj_se_private_rec(i).D_03)) = True Then
                    ' Members other than the head must have D_03 from 1 to 4, with flags at i - 1
                    ' and slots from 137.
                    If 1 <= CShort(Trim(kj_se_private_rec(i).D_03)) And CShort(Trim(kj_se_private_rec(i).D_03)) <= 4 Then
                        'OK
                    Else
                        ' Member 2, for example, writes flag entry 1, slot 138 and item code
                        ' "D03-2".
                        datacheck_se_errors.err_no_126(i - 1) = "1"
                        kj_errmsg_item_info_se.Item(136 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(136 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                Else
                    datacheck_se_errors.err_no_126(i - 1) = "1"
                    kj_errmsg_item_info_se.Item(136 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-" & i & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(136 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            Next i
        End If

        datacheck_se_errors.err_no_127 = "0"
        dblKojinCnt = 0
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            ' Only members 1 onward are counted, so the head's own D_03 never adds to the total
            ' even if it were "1".
            For i = 1 To CShort(Trim(SeRec.D_00)) - 1
                ' At most one member may have D_03 "1". The comparison is exact with no Trim, and
                ' going over writes slot 149.
                If kj_se_private_rec(i).D_03 = "1" Then
                    dblKojinCnt = dblKojinCnt + 1
                End If
            Next i
            ' Example: members 1 and 3 both holding D_03 "1" give a count of 2 and fail. Exactly
            ' one such member, or none, passes.
            If dblKojinCnt > 1 Then
                datacheck_se_errors.err_no_127 = "1"
                ' The item code is fixed at "D03-1" whichever members matched, so the message
                ' names member 1 even when the duplicates are elsewhere in the list.
                kj_errmsg_item_info_se.Item(149, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-1" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(149).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_129 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            ' Includes the head, unlike the D_02 and D_03 range checks.
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Exact comparison without Trim, as in the inner search. A D_02 of " 3" is
                ' therefore not counted.
                If kj_se_private_rec(i).D_02 = "3" Then
                    ' Set to 1 rather than incremented, so several D_02 "3" records weigh the same
                    ' as one in the subtraction below.
                    dblKojinCnt = 1
                    ' The inner search is repeated for every "3" found. Its answer depends only on
                    ' the array, not on i, so each repetition finds the same result.
                    For j = 0 To CShort(Trim(SeRec.D_00)) - 1
                        If kj_se_private_rec(j).D_02 = "2" Then
                            dblKojinSnkKaisuCnt = 1
                            ' Exit For leaves only the inner loop. The outer scan continues over
                            ' the remaining records.
                            Exit For
                        End If
                    Next
                End If
            Next i
            ' Each count is only a 0/1 marker. A D_02 "3" member without any D_02 "2" member gives
            ' 1 - 0 and fails. A "2" with no "3" is never tested, because the inner search runs
            ' only after a "3" is found.
            If dblKojinCnt - dblKojinSnkKaisuCnt = 0 Then
                'OK
            Else
                datacheck_se_errors.err_no_129 = "1"
                ' The item code always names the head's D_02, whichever record held "3".
                kj_errmsg_item_info_se.Item(151, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-0" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(151).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_130) - 1
            datacheck_se_errors.err_no_130(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Every record, the head included, must pass kj_ChkSex on D_04, with its flag at
                ' index i.
                If kj_ChkSex(kj_se_private_rec(i).D_04) = True Then
                    'OK
                Else
                    ' The flag index is i, not i - 1, because the head takes entry 0 here. Slot
                    ' 152 is the head's. Member 3 writes slot 155 and item code "D04-3".
                    datacheck_se_errors.err_no_130(i) = "1"
                    kj_errmsg_item_info_se.Item(152 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D04-" & i & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(152 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_131) - 1
            datacheck_se_errors.err_no_131(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Because the loop starts at 0, a head whose own D_03 is "1" is compared with
                ' itself. It matches and is flagged here as well as by the head D_03 rule.
                If kj_se_private_rec(i).D_03 = "1" Then
                    ' A D_03 "1" member must not share the head's D_04 value.
                    If kj_se_private_rec(0).D_04 <> kj_se_private_rec(i).D_04 Then
                        'OK
                    Else
                        ' Member 2 writes flag entry 2, slot 166 and item code "D04-2".
                        datacheck_se_errors.err_no_131(i) = "1"
                        kj_errmsg_item_info_se.Item(164 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D04-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(164 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        datacheck_se_errors.err_no_132 = "0"
        ' D_05 must be 5 characters after trimming. It is split at character 1, characters 2 and
        ' 3, and characters 4 and 5. The head is checked with kj_ChkBirth and the others with
        ' kj_ChkBirthSub below.
        If Len(Trim(kj_se_private_rec(0).D_05)) <> 5 Then
            ' A length failure skips kj_ChkBirth entirely. A value such as "1234" is reported
            ' without ever being split.
            datacheck_se_errors.err_no_132 = "1"
            kj_errmsg_item_info_se.Item(177, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-0" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(177).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiThird = False
        Else
            ' The split reads the untrimmed field, so the five characters must start at position
            ' 1. For "12345" the three arguments are "1", "23" and "45".
            If kj_ChkBirth(Left(kj_se_private_rec(0).D_05, 1), Mid(kj_se_private_rec(0).D_05, 2, 2), Mid(kj_se_private_rec(0).D_05, 4, 2)) = True Then
                'OK
            Else
                datacheck_se_errors.err_no_132 = "1"
                kj_errmsg_item_info_se.Item(177, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-0" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(177).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_133) - 1
            datacheck_se_errors.err_no_133(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 1 To CShort(Trim(SeRec.D_00)) - 1
                ' Members use the same length test. Slot 177 + i places member 1 at 178 with item
                ' code "D05-1".
                If Len(Trim(kj_se_private_rec(i).D_05)) <> 5 Then
                    datacheck_se_errors.err_no_133(i - 1) = "1"
                    kj_errmsg_item_info_se.Item(177 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-" & i & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(177 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                Else
                    ' Same three-way split as the head's check, but passed to kj_ChkBirthSub
                    ' instead of kj_ChkBirth.
                    If kj_ChkBirthSub(Left(kj_se_private_rec(i).D_05, 1), Mid(kj_se_private_rec(i).D_05, 2, 2), Mid(kj_se_private_rec(i).D_05, 4, 2)) = True Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_133(i - 1) = "1"
                        kj_errmsg_item_info_se.Item(177 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(177 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        datacheck_se_errors.err_no_134 = "0"
        ' Cleared before the call so that the value tested below can only have come from this
        ' rule's call.
        formatNen = ""
        With kj_se_private_rec(0)
            ' Exact comparison, unlike the trimmed head D_03 rule above. A head D_03 of " 0"
            ' passes that rule but skips these age rules.
            If .D_03 = "0" Then
                ' With D_05 "12345" this yields "1234501".
                strdate1 = .D_05 & "01"
                ' Reference date for ages: kj_strIniValNengo, kj_strIniValNendoW as two digits,
                ' characters 5 and 6 of kj_strIniValUsedYear as a two-digit month, and day "30".
                ' strdate1 is D_05 followed by day "01".
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                ' The age is read from formatNen after the call. A False return leaves both age
                ' conditions untested.
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    ' A "?" from kj_GetAge skips the rule, as do a False return from kj_GetAge and
                    ' a head whose D_03 is not "0".
                    If formatNen = "?" Then
                    Else
                        ' Two conditions share slot 190 with flag "2". One is a head with D_02
                        ' from "1" to "3" whose D_05 ends in "9" and who is exactly 75. The other
                        ' is any head younger than 15.
                        If "1" <= .D_02 And .D_02 <= "3" And Right(.D_05, 1) = "9" And CDbl(formatNen) = 75 Then
                            ' The two conditions are tested independently. A head that meets both
                            ' writes the same slot twice, and the message cannot say which
                            ' condition applied.
                            datacheck_se_errors.err_no_134 = "1"
                            kj_errmsg_item_info_se.Item(190, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-0" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(190).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                        ' CShort here, but CDbl in the 75 test above; both need a numeric age.
                        ' Example: 14 fails and 15 passes.
                        If 15 <= CShort(formatNen) Then
                            'OK
                        Else
                            datacheck_se_errors.err_no_134 = "1"
                            kj_errmsg_item_info_se.Item(190, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-0" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(190).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                End If
            End If
        End With

        For i = 0 To UBound(datacheck_se_errors.err_no_135) - 1
            datacheck_se_errors.err_no_135(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 1 To CShort(Trim(SeRec.D_00)) - 1
                ' Cleared for each member so an age test can only see the result computed for this
                ' member.
                formatNen = ""
                strdate1 = kj_se_private_rec(i).D_05 & "01"
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    ' Unlike the head rule, this one ignores D_02. Any member whose D_05 ends in
                    ' "9" and who is exactly 75 is flagged.
                    If formatNen = "?" Then
                    ElseIf Right(kj_se_private_rec(i).D_05, 1) = "9" And CShort(formatNen) = 75 Then
                        ' Member 1 writes flag entry 0, slot 191 and item code "D05-1". Slot 190
                        ' belongs to the head rule above.
                        datacheck_se_errors.err_no_135(i - 1) = "1"
                        kj_errmsg_item_info_se.Item(190 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(190 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_136) - 1
            datacheck_se_errors.err_no_136(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Members with D_03 "1" and D_04 "1" must be at least 18; the next rule requires
                ' at least 16 when D_04 is "2".
                If kj_se_private_rec(i).D_03 = "1" And kj_se_private_rec(i).D_04 = "1" Then
                    formatNen = ""
                    strdate1 = kj_se_private_rec(i).D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            ' 17 fails and 18 passes. Slot 202 + i follows the record index, so
                            ' the head would use 202.
                            If CShort(formatNen) < 18 Then
                                datacheck_se_errors.err_no_136(i) = "1"
                                kj_errmsg_item_info_se.Item(202 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-" & i & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(202 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                                SE_chkSetaiThird = False
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_137) - 1
            datacheck_se_errors.err_no_137(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_03 = "1" And kj_se_private_rec(i).D_04 = "2" Then
                    formatNen = ""
                    strdate1 = kj_se_private_rec(i).D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            ' 15 fails and 16 passes. Slots run from 214 for the head.
                            If CShort(formatNen) < 16 Then
                                datacheck_se_errors.err_no_137(i) = "1"
                                kj_errmsg_item_info_se.Item(214 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-" & i & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(214 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                                SE_chkSetaiThird = False
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_138) - 1
            datacheck_se_errors.err_no_138(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 1 To CShort(Trim(SeRec.D_00)) - 1
                ' Only members after the head can trigger this rule, and only when their D_03 is
                ' exactly "2".
                If kj_se_private_rec(i).D_03 = "2" Then
                    formatNen = ""
                    formatNen1 = ""
                    ' The head's age is recomputed for every matching member. If it cannot be
                    ' computed, the member's age is never computed either, and the rule is skipped
                    ' for that member.
                    strdate1 = kj_se_private_rec(0).D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        strdate1 = kj_se_private_rec(i).D_05 & "01"
                        strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                        If kj_GetAge(strdate1, strdate2, formatNen1) = True Then
                            If formatNen = "?" Or formatNen1 = "?" Then
                            Else
                                ' The head must be strictly older than a D_03 "2" member, so equal
                                ' ages fail: head 40 and member 40 are flagged. Either age being
                                ' "?" skips the rule.
                                If CShort(formatNen) <= CShort(formatNen1) Then
                                    datacheck_se_errors.err_no_138(i) = "1"
                                    ' The flag index is i rather than i - 1 here, so entry 0 of
                                    ' err_no_138 is only ever reset. Slot 226 + i gives member 1
                                    ' slot 227.
                                    kj_errmsg_item_info_se.Item(226 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-" & i & vbNullChar).PadRight(8, Chr(0)))
                                    kj_errmsg_info_se.Err_Renamed(226 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                    SE_chkSetaiThird = False
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_139) - 1
            datacheck_se_errors.err_no_139(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Includes the head, so a head with D_02 "2" is held to the same age band as any
                ' member.
                If kj_se_private_rec(i).D_02 = "2" Then
                    formatNen = ""
                    ' Same reference date taken one month earlier: a month of "04" becomes 4 - 1 =
                    ' 3 and is formatted as "03". D_05 is passed without the "01" day suffix that
                    ' the other age rules append.
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(CStr(CType(Mid(kj_strIniValUsedYear, 5, 2), Double) - 1), "00") & "30"
                    ' kj_GetAge receives the bare five-character D_05 here, while strdate2 still
                    ' ends in day "30".
                    If kj_GetAge(kj_se_private_rec(i).D_05, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            ' D_02 "2" requires an age from 55 up to 64 inclusive at the earlier
                            ' reference date; 65 fails.
                            If 55 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                                'OK
                            Else
                                ' The head writes slot 239. Member 4 writes 243 with item code
                                ' "D02-4".
                                datacheck_se_errors.err_no_139(i) = "1"
                                kj_errmsg_item_info_se.Item(239 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-" & i & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(239 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiThird = False
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_140) - 1
            datacheck_se_errors.err_no_140(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' D_02 "3" records, the head included, are aged against the earlier reference
                ' date.
                If kj_se_private_rec(i).D_02 = "3" Then
                    formatNen = ""
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(CStr(CType(Mid(kj_strIniValUsedYear, 5, 2), Double) - 1), "00") & "30"
                    If kj_GetAge(kj_se_private_rec(i).D_05, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            ' D_02 "3" requires an age below 65 at the earlier reference date.
                            If CShort(formatNen) < 65 Then
                                'OK
                            Else
                                datacheck_se_errors.err_no_140(i) = "1"
                                ' Slots start at 252 for the head. Member 2, for example, writes
                                ' 254.
                                kj_errmsg_item_info_se.Item(252 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-" & i & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(252 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiThird = False
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_141) - 1
            datacheck_se_errors.err_no_141(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' The two tests make D_06 in {"1", "4"} hold exactly when kj_ChkSyotokuKind
                ' accepts D_07. Both write the same flag and slot.
                If kj_se_private_rec(i).D_06 = "1" Or kj_se_private_rec(i).D_06 = "4" Then
                    ' At most one of the two tests can fail for a record. The first needs
                    ' kj_ChkSyotokuKind to reject D_07, and the second needs it to accept D_07.
                    If kj_ChkSyotokuKind(kj_se_private_rec(i).D_07) Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_141(i) = "1"
                        ' Both directions write slot 265 + i and item code "D07-i", so the message
                        ' does not show which direction failed.
                        kj_errmsg_item_info_se.Item(265 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D07-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(265 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
                ' Reverse direction: an accepted D_07 with D_06 outside "1" and "4" fails.
                ' kj_ChkSyotokuKind is called a second time on the same value.
                If kj_ChkSyotokuKind(kj_se_private_rec(i).D_07) = True Then
                    If kj_se_private_rec(i).D_06 = "1" Or kj_se_private_rec(i).D_06 = "4" Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_141(i) = "1"
                        kj_errmsg_item_info_se.Item(265 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D07-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(265 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_142) - 1
            datacheck_se_errors.err_no_142(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' D_06 "2" or "3" requires a blank D_07.
                If kj_se_private_rec(i).D_06 = "2" Or kj_se_private_rec(i).D_06 = "3" Then
                    ' A D_07 holding only spaces counts as blank and passes.
                    If Trim(kj_se_private_rec(i).D_07) = "" Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_142(i) = "1"
                        ' Slot 278 + i. The head uses 278.
                        kj_errmsg_item_info_se.Item(278 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D07-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(278 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_143) - 1
            datacheck_se_errors.err_no_143(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' D_12 is optional; when present it must be numeric and not negative. D_13 follows
                ' the same rule below.
                If Trim(kj_se_private_rec(i).D_12) <> "" Then
                    If IsNumeric(Trim(kj_se_private_rec(i).D_12)) = True And CDec(Trim(kj_se_private_rec(i).D_12)) >= 0 Then
                        'OK
                    Else
                        ' A value such as "-5" is numeric but negative, so it fails. Slot 291 + i.
                        datacheck_se_errors.err_no_143(i) = "1"
                        kj_errmsg_item_info_se.Item(291 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D12-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(291 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_144) - 1
            datacheck_se_errors.err_no_144(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If Trim(kj_se_private_rec(i).D_13) <> "" Then
                    If IsNumeric(Trim(kj_se_private_rec(i).D_13)) = True And CDec(Trim(kj_se_private_rec(i).D_13)) >= 0 Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_144(i) = "1"
                        ' Slot 304 + i. Member 1 writes 305 with item code "D13-1".
                        kj_errmsg_item_info_se.Item(304 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(304 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_145) - 1
            datacheck_se_errors.err_no_145(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                With kj_se_private_rec(i)
                    ' D_06 "1" needs at least one of D_08, D_12 and D_13 above zero. Blank or
                    ' non-numeric fields count as 0. Flag "2".
                    If .D_06 = "1" Then
                        ' Reset inside the D_06 test for each member, so a previous member's
                        ' amounts cannot satisfy this member's check.
                        dblKojinCnt = 0
                        dblKojinSnkKaisuCnt = 0
                        dblSetaiCnt = 0
                        If IsNumeric(Trim(.D_08)) = True Then
                            dblKojinCnt = CDec(Trim(.D_08))
                        End If
                        If IsNumeric(Trim(.D_12)) = True Then
                            dblKojinSnkKaisuCnt = CDec(Trim(.D_12))
                        End If
                        If IsNumeric(Trim(.D_13)) = True Then
                            dblSetaiCnt = CDec(Trim(.D_13))
                        End If
                        ' Example: D_08 "0", D_12 blank and D_13 "100" pass, because D_13 is above
                        ' zero. All three blank or zero fail.
                        If dblKojinCnt > 0 Or dblKojinSnkKaisuCnt > 0 Or dblSetaiCnt > 0 Then
                            'OK
                        Else
                            datacheck_se_errors.err_no_145(i) = "1"
                            ' Slot 317 + i with item code "D06-i".
                            kj_errmsg_item_info_se.Item(317 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D06-" & i & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(317 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                End With
            Next
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_146) - 1
            datacheck_se_errors.err_no_146(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                With kj_se_private_rec(i)
                    If .D_06 = "2" Or .D_06 = "3" Then
                        ' Same per-member reset as in the rule above.
                        dblKojinCnt = 0
                        dblKojinSnkKaisuCnt = 0
                        dblSetaiCnt = 0
                        If IsNumeric(Trim(.D_08)) = True Then
                            dblKojinCnt = CDec(Trim(.D_08))
                        End If
                        If IsNumeric(Trim(.D_12)) = True Then
                            dblKojinSnkKaisuCnt = CDec(Trim(.D_12))
                        End If
                        If IsNumeric(Trim(.D_13)) = True Then
                            dblSetaiCnt = CDec(Trim(.D_13))
                        End If
                        ' D_06 "2" or "3" needs D_08 below 1 and D_12 and D_13 exactly 0, so a
                        ' D_08 of 0.5 passes.
                        If dblKojinCnt < 1 And dblKojinSnkKaisuCnt = 0 And dblSetaiCnt = 0 Then
                            'OK
                        Else
                            ' Example: D_12 "1" fails even when D_08 and D_13 are 0. Slot 330 + i.
                            datacheck_se_errors.err_no_146(i) = "1"
                            kj_errmsg_item_info_se.Item(330 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D06-" & i & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(330 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                End With
            Next
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_147) - 1
            datacheck_se_errors.err_no_147(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If Trim(kj_se_private_rec(i).D_15) <> "" Then
                    If IsNumeric(Trim(kj_se_private_rec(i).D_15)) = True Then
                        ' A blank D_15 passes, and a non-blank non-numeric D_15 is not flagged
                        ' here. A numeric D_15 must be exactly 0 or 330,000.
                        If CDec(Trim(kj_se_private_rec(i).D_15)) = 0 Or CDec(Trim(kj_se_private_rec(i).D_15)) = 330000 Then
                            'OK
                        Else
                            ' Example: D_15 "100000" fails. Slot 343 + i.
                            datacheck_se_errors.err_no_147(i) = "1"
                            kj_errmsg_item_info_se.Item(343 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D15-" & i & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(343 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_148) - 1
            datacheck_se_errors.err_no_148(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Reset for every member so no total carries over to the next one.
                dblKojinCnt = 0
                dblKojinSnkKaisuCnt = 0
                dblSetaiCnt = 0
                With kj_se_private_rec(i)
                    If IsNumeric(Trim(.D_08)) = True Then
                        ' D_08 starts the per-member total, and D_12 and D_13 are added to it
                        ' below.
                        dblKojinCnt = CDec(Trim(.D_08))
                    End If
                    If IsNumeric(Trim(.D_12)) = True Then
                        dblKojinCnt = dblKojinCnt + CDec(Trim(.D_12))
                    End If
                    If IsNumeric(Trim(.D_13)) = True Then
                        dblKojinCnt = dblKojinCnt + CDec(Trim(.D_13))
                    End If
                    If IsNumeric(Trim(.D_15)) = True Then
                        ' D_15 is read only when numeric; otherwise the deduction is 0.
                        dblKojinSnkKaisuCnt = CDec(Trim(.D_15))
                    End If
                    If IsNumeric(Trim(.D_16)) = True Then
                        dblSetaiCnt = CDec(Trim(.D_16))
                    End If
                End With
                ' D_16 must equal D_08 + D_12 + D_13 minus D_15, or be 0 when that sum does not
                ' exceed D_15. Example: 1,000,000 + 0 + 200,000 with D_15 = 330,000 requires D_16
                ' = 870,000. A sum of 300,000 with D_15 = 330,000 requires D_16 = 0. Blank or
                ' non-numeric fields count as 0.
                If dblSetaiCnt = (dblKojinCnt - dblKojinSnkKaisuCnt) Or _
                    (dblSetaiCnt = 0 And dblKojinCnt <= dblKojinSnkKaisuCnt) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_148(i) = "1"
                    ' Failure example: a sum of 500,000 with D_15 330,000 and D_16 100,000 matches
                    ' neither 170,000 nor the zero case. Slot 356 + i.
                    kj_errmsg_item_info_se.Item(356 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16-" & i & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(356 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_149) - 1
            datacheck_se_errors.err_no_149(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If Trim(kj_se_private_rec(i).D_17) <> "" Then
                    If IsNumeric(Trim(kj_se_private_rec(i).D_17)) = True And CDec(Trim(kj_se_private_rec(i).D_17)) >= 0 Then
                        'OK
                    Else
                        ' Slot 369 + i. Member 1 writes 370.
                        datacheck_se_errors.err_no_149(i) = "1"
                        kj_errmsg_item_info_se.Item(369 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D17-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(369 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        datacheck_se_errors.err_no_150 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Every member with D_07 "07" needs a positive D_17. All members share the single
                ' err_no_150 flag but use their own slot, 448 + i.
                If kj_se_private_rec(i).D_07 = "07" Then
                    dblKojinCnt = 0
                    If IsNumeric(Trim(kj_se_private_rec(i).D_17)) = True Then
                        ' A blank or non-numeric D_17 stays 0 and fails the test below.
                        dblKojinCnt = CDec(Trim(kj_se_private_rec(i).D_17))
                    End If
                    If dblKojinCnt > 0 Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_150 = "1"
                        ' err_no_150 is a single value, so it only shows that at least one member
                        ' failed. Slot 448 + i shows which ones.
                        kj_errmsg_item_info_se.Item(448 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D17-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(448 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_151) - 1
            datacheck_se_errors.err_no_151(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If Trim(kj_se_private_rec(i).D_17) <> "" Then
                    ' D_17 must stay below 10,000,000; flag "2".
                    If IsNumeric(Trim(kj_se_private_rec(i).D_17)) = True And CDec(Trim(kj_se_private_rec(i).D_17)) < 10000000 Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_151(i) = "1"
                        ' Example: 10,000,000 fails and 9,999,999 passes. Slot 383 + i.
                        kj_errmsg_item_info_se.Item(383 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D17-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(383 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_152) - 1
            datacheck_se_errors.err_no_152(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' A blank, non-numeric, zero or negative D_17 skips the age test.
                If IsNumeric(Trim(kj_se_private_rec(i).D_17)) = True Then
                    If CDec(Trim(kj_se_private_rec(i).D_17)) > 0 Then
                        formatNen = ""
                        strdate1 = kj_se_private_rec(i).D_05 & "01"
                        strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                        If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                            If formatNen = "?" Then
                            Else
                                ' A positive D_17 requires the member to be at least 55.
                                If CShort(formatNen) < 55 Then
                                    datacheck_se_errors.err_no_152(i) = "1"
                                    ' 54 fails and 55 passes. Slot 396 + i.
                                    kj_errmsg_item_info_se.Item(396 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D17-" & i & vbNullChar).PadRight(8, Chr(0)))
                                    kj_errmsg_info_se.Err_Renamed(396 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                    SE_chkSetaiThird = False
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
        End If

        ' The B ratio block starts from zero. The scratch values may still hold amounts from the
        ' member rules above.
        datacheck_se_errors.err_no_153 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        dblKkolSetaiCnt = 0
        ' Non-numeric fields add nothing, so a blank B_04 leaves just B_03 in the first sum. B_23
        ' plus B_24 form the second sum, and B_43 plus B_44 the third.
        If IsNumeric(Trim(SeRec.B_03)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.B_03))
        End If
        If IsNumeric(Trim(SeRec.B_04)) = True Then
            dblKojinCnt = dblKojinCnt + CDec(Trim(SeRec.B_04))
        End If
        If IsNumeric(Trim(SeRec.B_23)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_23))
        End If
        If IsNumeric(Trim(SeRec.B_24)) = True Then
            dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt + CDec(Trim(SeRec.B_24))
        End If
        If IsNumeric(Trim(SeRec.B_43)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.B_43))
        End If
        If IsNumeric(Trim(SeRec.B_44)) = True Then
            dblSetaiCnt = dblSetaiCnt + CDec(Trim(SeRec.B_44))
        End If
        ' Scales the three sums by the ratio that A_08 selects: "2" gives 0.2 up to "7" giving
        ' 0.7, and "5" and "8" both give 0.5. Any other value leaves the sums unscaled, but the
        ' range test below then skips the comparison.
        Select Case SeRec.A_08
            ' A_08 is matched exactly, without Trim. A value of " 3" matches no Case, and it also
            ' lies below "2" in string order, so the comparisons below are skipped for it.
            Case "2"
                dblKojinCnt = dblKojinCnt * 0.2
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.2
                dblSetaiCnt = dblSetaiCnt * 0.2
            Case "3"
                dblKojinCnt = dblKojinCnt * 0.3
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.3
                dblSetaiCnt = dblSetaiCnt * 0.3
            Case "4"
                dblKojinCnt = dblKojinCnt * 0.4
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.4
                dblSetaiCnt = dblSetaiCnt * 0.4
            ' Two codes share the 0.5 ratio. Any change to this table needs the same change in the
            ' E and C tables for the three blocks to stay consistent.
            Case "5", "8"
                dblKojinCnt = dblKojinCnt * 0.5
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.5
                dblSetaiCnt = dblSetaiCnt * 0.5
            Case "6"
                dblKojinCnt = dblKojinCnt * 0.6
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.6
                dblSetaiCnt = dblSetaiCnt * 0.6
            Case "7"
                dblKojinCnt = dblKojinCnt * 0.7
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.7
                dblSetaiCnt = dblSetaiCnt * 0.7
        End Select
        ' The range test compares strings. All three comparisons in this block share err_no_153
        ' and slot 409, so any one of them failing trips it.
        If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
            ' This condition is False only when B_06 is not numeric and the scaled sum is
            ' negative. Such a record skips the comparison; every other combination is compared.
            If IsNumeric(Trim(SeRec.B_06)) = True Or (dblKojinCnt >= 0 And IsNumeric(Trim(SeRec.B_06)) = False) Then
                If IsNumeric(Trim(SeRec.B_06)) = True Then
                    ' A non-numeric B_06 leaves dblKkolSetaiCnt at the 0 set before the Select.
                    dblKkolSetaiCnt = CDec(Trim(SeRec.B_06))
                End If
                ' Both zero passes. Otherwise the scaled sum must lie strictly between 0.9 and 1.1
                ' times the stated amount. Example: A_08 "3" and B_03 + B_04 = 100,000 give
                ' 30,000, so B_06 must be above about 27,273 and below about 33,333. A B_06 that
                ' is zero or non-numeric counts as 0 and fails whenever the scaled sum is
                ' positive.
                If dblKojinCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblKojinCnt And dblKojinCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_153 = "1"
                    ' Item code "A08" is written for all three comparisons, because the ratio
                    ' comes from A_08.
                    kj_errmsg_item_info_se.Item(409, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(409).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If

            ' Cleared so a B_06 value cannot carry into the B_26 comparison when B_26 is not
            ' numeric.
            dblKkolSetaiCnt = 0

            ' Same entry test as for B_06, now for the second sum against B_26.
            If IsNumeric(Trim(SeRec.B_26)) = True Or (dblKojinSnkKaisuCnt >= 0 And IsNumeric(Trim(SeRec.B_26)) = False) Then
                If IsNumeric(Trim(SeRec.B_26)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.B_26))
                End If
                ' Example: B_23 + B_24 = 20,000 with A_08 "2" scales to 4,000. B_26 must then lie
                ' strictly between about 3,636 and about 4,444.
                If dblKojinSnkKaisuCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblKojinSnkKaisuCnt And dblKojinSnkKaisuCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_153 = "1"
                    kj_errmsg_item_info_se.Item(409, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(409).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If

            dblKkolSetaiCnt = 0

            ' Same entry test for the third sum against B_46.
            If IsNumeric(Trim(SeRec.B_46)) = True Or (dblSetaiCnt >= 0 And IsNumeric(Trim(SeRec.B_46)) = False) Then
                If IsNumeric(Trim(SeRec.B_46)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.B_46))
                End If
                ' Example: B_43 + B_44 = 10,000 with A_08 "5" gives 5,000. B_46 must then be above
                ' about 4,545 and below about 5,556.
                If dblSetaiCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblSetaiCnt And dblSetaiCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_153 = "1"
                    kj_errmsg_item_info_se.Item(409, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(409).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' The scratch values are reset again, because the B block left them holding scaled B sums.
        datacheck_se_errors.err_no_154 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        dblKkolSetaiCnt = 0
        If IsNumeric(Trim(SeRec.E_03)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.E_03))
        End If
        If IsNumeric(Trim(SeRec.E_04)) = True Then
            dblKojinCnt = dblKojinCnt + CDec(Trim(SeRec.E_04))
        End If
        If IsNumeric(Trim(SeRec.E_23)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.E_23))
        End If
        If IsNumeric(Trim(SeRec.E_24)) = True Then
            dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt + CDec(Trim(SeRec.E_24))
        End If
        If IsNumeric(Trim(SeRec.E_43)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.E_43))
        End If
        If IsNumeric(Trim(SeRec.E_44)) = True Then
            dblSetaiCnt = dblSetaiCnt + CDec(Trim(SeRec.E_44))
        End If
        ' Same ratio table as the B block.
        Select Case SeRec.A_08
            Case "2"
                dblKojinCnt = dblKojinCnt * 0.2
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.2
                dblSetaiCnt = dblSetaiCnt * 0.2
            Case "3"
                dblKojinCnt = dblKojinCnt * 0.3
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.3
                dblSetaiCnt = dblSetaiCnt * 0.3
            Case "4"
                dblKojinCnt = dblKojinCnt * 0.4
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.4
                dblSetaiCnt = dblSetaiCnt * 0.4
            Case "5", "8"
                dblKojinCnt = dblKojinCnt * 0.5
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.5
                dblSetaiCnt = dblSetaiCnt * 0.5
            Case "6"
                dblKojinCnt = dblKojinCnt * 0.6
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.6
                dblSetaiCnt = dblSetaiCnt * 0.6
            Case "7"
                dblKojinCnt = dblKojinCnt * 0.7
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.7
                dblSetaiCnt = dblSetaiCnt * 0.7
        End Select
        ' Same three ratio comparisons as the B block, for the E fields, sharing err_no_154 and
        ' slot 410.
        If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
            ' Same entry condition as in the B block: skipped only when E_06 is not numeric and
            ' the scaled sum is negative.
            If IsNumeric(Trim(SeRec.E_06)) = True Or (dblKojinCnt >= 0 And IsNumeric(Trim(SeRec.E_06)) = False) Then
                If IsNumeric(Trim(SeRec.E_06)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.E_06))
                End If
                If dblKojinCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblKojinCnt And dblKojinCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_154 = "1"
                    ' Slot 410 and item code "A08" for all three E comparisons.
                    kj_errmsg_item_info_se.Item(410, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(410).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If

            dblKkolSetaiCnt = 0

            If IsNumeric(Trim(SeRec.E_26)) = True Or (dblKojinSnkKaisuCnt >= 0 And IsNumeric(Trim(SeRec.E_26)) = False) Then
                If IsNumeric(Trim(SeRec.E_26)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.E_26))
                End If
                If dblKojinSnkKaisuCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblKojinSnkKaisuCnt And dblKojinSnkKaisuCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_154 = "1"
                    kj_errmsg_item_info_se.Item(410, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(410).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If

            dblKkolSetaiCnt = 0

            If IsNumeric(Trim(SeRec.E_46)) = True Or (dblSetaiCnt >= 0 And IsNumeric(Trim(SeRec.E_46)) = False) Then
                If IsNumeric(Trim(SeRec.E_46)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.E_46))
                End If
                If dblSetaiCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblSetaiCnt And dblSetaiCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_154 = "1"
                    kj_errmsg_item_info_se.Item(410, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(410).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_155 = "0"
        ' Reset for the C fields, replacing the scaled E sums.
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        dblKkolSetaiCnt = 0
        If IsNumeric(Trim(SeRec.C_03)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.C_03))
        End If
        If IsNumeric(Trim(SeRec.C_04)) = True Then
            dblKojinCnt = dblKojinCnt + CDec(Trim(SeRec.C_04))
        End If
        If IsNumeric(Trim(SeRec.C_23)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.C_23))
        End If
        If IsNumeric(Trim(SeRec.C_24)) = True Then
            dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt + CDec(Trim(SeRec.C_24))
        End If
        If IsNumeric(Trim(SeRec.C_43)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.C_43))
        End If
        If IsNumeric(Trim(SeRec.C_44)) = True Then
            dblSetaiCnt = dblSetaiCnt + CDec(Trim(SeRec.C_44))
        End If
        Select Case SeRec.A_08
            Case "2"
                dblKojinCnt = dblKojinCnt * 0.2
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.2
                dblSetaiCnt = dblSetaiCnt * 0.2
            Case "3"
                dblKojinCnt = dblKojinCnt * 0.3
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.3
                dblSetaiCnt = dblSetaiCnt * 0.3
            Case "4"
                dblKojinCnt = dblKojinCnt * 0.4
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.4
                dblSetaiCnt = dblSetaiCnt * 0.4
            Case "5", "8"
                dblKojinCnt = dblKojinCnt * 0.5
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.5
                dblSetaiCnt = dblSetaiCnt * 0.5
            Case "6"
                dblKojinCnt = dblKojinCnt * 0.6
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.6
                dblSetaiCnt = dblSetaiCnt * 0.6
            Case "7"
                dblKojinCnt = dblKojinCnt * 0.7
                dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt * 0.7
                dblSetaiCnt = dblSetaiCnt * 0.7
        End Select
        ' Same three ratio comparisons for the C fields, sharing err_no_155 and slot 411.
        If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
            ' The C block uses the same entry test, comparing against C_06, C_26 and C_46.
            If IsNumeric(Trim(SeRec.C_06)) = True Or (dblKojinCnt >= 0 And IsNumeric(Trim(SeRec.C_06)) = False) Then
                If IsNumeric(Trim(SeRec.C_06)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.C_06))
                End If
                If dblKojinCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblKojinCnt And dblKojinCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_155 = "1"
                    ' Slot 411 for all three C comparisons.
                    kj_errmsg_item_info_se.Item(411, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(411).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If

            dblKkolSetaiCnt = 0

            If IsNumeric(Trim(SeRec.C_26)) = True Or (dblKojinSnkKaisuCnt >= 0 And IsNumeric(Trim(SeRec.C_26)) = False) Then
                If IsNumeric(Trim(SeRec.C_26)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.C_26))
                End If
                If dblKojinSnkKaisuCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblKojinSnkKaisuCnt And dblKojinSnkKaisuCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_155 = "1"
                    kj_errmsg_item_info_se.Item(411, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(411).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If

            dblKkolSetaiCnt = 0

            If IsNumeric(Trim(SeRec.C_46)) = True Or (dblSetaiCnt >= 0 And IsNumeric(Trim(SeRec.C_46)) = False) Then
                If IsNumeric(Trim(SeRec.C_46)) = True Then
                    dblKkolSetaiCnt = CDec(Trim(SeRec.C_46))
                End If
                If dblSetaiCnt = 0 And dblKkolSetaiCnt = 0 Then
                ElseIf dblKkolSetaiCnt * 0.9 < dblSetaiCnt And dblSetaiCnt < dblKkolSetaiCnt * 1.1 Then
                Else
                    datacheck_se_errors.err_no_155 = "1"
                    kj_errmsg_item_info_se.Item(411, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(411).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' The two tests make B_46 > 0 hold exactly when A_08 is between "2" and "8". Both sides
        ' write err_no_156 and slot 412.
        datacheck_se_errors.err_no_156 = "0"
        dblKojinCnt = 0
        If IsNumeric(Trim(SeRec.B_46)) = True Then
            ' A non-numeric B_46 counts as 0 in both directions of this rule.
            dblKojinCnt = CDec(Trim(SeRec.B_46))
        End If
        If 0 < dblKojinCnt Then
            ' Example: B_46 500 with A_08 "1" fails here.
            If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
                'OK
            Else
                datacheck_se_errors.err_no_156 = "1"
                kj_errmsg_item_info_se.Item(412, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(412).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If
        If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
            ' Example: A_08 "3" with a blank or zero B_46 fails here. At most one of the two tests
            ' fails for a given record.
            If 0 < dblKojinCnt Then
                'OK
            Else
                datacheck_se_errors.err_no_156 = "1"
                kj_errmsg_item_info_se.Item(412, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(412).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        ' Same two-way rule for E_46, using slot 413.
        datacheck_se_errors.err_no_157 = "0"
        dblKojinCnt = 0
        If IsNumeric(Trim(SeRec.E_46)) = True Then
            ' As with B_46, a non-numeric E_46 counts as 0, and at most one of the two tests below
            ' fails for a record.
            dblKojinCnt = CDec(Trim(SeRec.E_46))
        End If
        If 0 < dblKojinCnt Then
            If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
                'OK
            Else
                datacheck_se_errors.err_no_157 = "1"
                kj_errmsg_item_info_se.Item(413, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(413).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If
        If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
            If 0 < dblKojinCnt Then
                'OK
            Else
                datacheck_se_errors.err_no_157 = "1"
                kj_errmsg_item_info_se.Item(413, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(413).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_158 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        ' C_45 and C_46 are read separately here, each as 0 when not numeric.
        If IsNumeric(Trim(SeRec.C_45)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.C_45))
        End If
        If IsNumeric(Trim(SeRec.C_46)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.C_46))
        End If
        ' Inside the A_08 range, C_45 and C_46 must be both zero or both positive. The next test
        ' also requires A_08 in range whenever C_46 is positive. A positive C_45 with A_08 out of
        ' range is not flagged.
        If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
            ' A zero C_45 with a positive C_46 fails here. The ElseIf catches the opposite case, a
            ' positive C_45 with a zero C_46.
            If dblKojinCnt = 0 And dblKojinSnkKaisuCnt > 0 Then
                datacheck_se_errors.err_no_158 = "1"
                kj_errmsg_item_info_se.Item(414, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(414).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            ElseIf dblKojinCnt > 0 And dblKojinSnkKaisuCnt = 0 Then
                datacheck_se_errors.err_no_158 = "1"
                kj_errmsg_item_info_se.Item(414, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(414).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If
        ' This test sits outside the A_08 range block, so a positive C_46 with A_08 "1" fails
        ' here.
        If dblKojinSnkKaisuCnt > 0 Then
            If "2" <= SeRec.A_08 And SeRec.A_08 <= "8" Then
                'OK
            Else
                datacheck_se_errors.err_no_158 = "1"
                kj_errmsg_item_info_se.Item(414, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(414).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_159 = "0"
        ' When A_09 is "5", the head's trimmed D_07 must be one of the listed codes or blank; flag
        ' "2".
        If SeRec.A_09 = "5" Then
            ' Trim lets a blank or space-filled D_07 match the "" case.
            Select Case Trim(kj_se_private_rec(0).D_07)
                Case "04", "05", "07", "08", "09", "10", "11", ""
                    'OK
                Case Else
                    datacheck_se_errors.err_no_159 = "1"
                    ' Only the head's D_07 is consulted; the other members' D_07 values do not
                    ' affect this rule. Slot 415.
                    kj_errmsg_item_info_se.Item(415, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A09" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(415).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
            End Select
        End If

        datacheck_se_errors.err_no_160 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        If IsNumeric(Trim(SeRec.B_45)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.B_45))
        End If
        If IsNumeric(Trim(SeRec.B_46)) = True Then
            ' A non-numeric B_46 or B_47 is simply not subtracted.
            dblKojinCnt = dblKojinCnt - CDec(Trim(SeRec.B_46))
        End If
        If IsNumeric(Trim(SeRec.B_47)) = True Then
            dblKojinCnt = dblKojinCnt - CDec(Trim(SeRec.B_47))
        End If
        If IsNumeric(Trim(SeRec.B_48)) = True Then
            ' B_48 is read on its own. A blank B_48 counts as 0 and fails whenever the difference
            ' is above the limit.
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_48))
        End If
        ' B_45 minus B_46 minus B_47 above kj_strIniValIryoFuka requires a positive B_48. Example:
        ' 900,000 - 100,000 - 50,000 = 750,000; if the configured value were 600,000, B_48 would
        ' have to be above zero. The configured value must be a numeric string, or CDec raises an
        ' error and the handler ends the check.
        If dblKojinCnt > CDec(kj_strIniValIryoFuka) Then
            If dblKojinSnkKaisuCnt > 0 Then
            Else
                ' Slot 416 with item code "B45".
                datacheck_se_errors.err_no_160 = "1"
                kj_errmsg_item_info_se.Item(416, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(416).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_161 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        If IsNumeric(Trim(SeRec.E_45)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.E_45))
        End If
        If IsNumeric(Trim(SeRec.E_46)) = True Then
            dblKojinCnt = dblKojinCnt - CDec(Trim(SeRec.E_46))
        End If
        If IsNumeric(Trim(SeRec.E_47)) = True Then
            dblKojinCnt = dblKojinCnt - CDec(Trim(SeRec.E_47))
        End If
        If IsNumeric(Trim(SeRec.E_48)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.E_48))
        End If
        ' Same rule for the E fields, against kj_strIniValKokiFuka.
        If dblKojinCnt > CDec(kj_strIniValKokiFuka) Then
            ' As for the B fields, a blank or zero E_48 fails once the difference is above the
            ' limit. Slot 417, item code "E45".
            If dblKojinSnkKaisuCnt > 0 Then
            Else
                datacheck_se_errors.err_no_161 = "1"
                kj_errmsg_item_info_se.Item(417, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(417).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_162 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        ' C_45 minus C_46 minus C_47, with non-numeric parts left out. The same subtraction as for
        ' B and E.
        If IsNumeric(Trim(SeRec.C_45)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.C_45))
        End If
        If IsNumeric(Trim(SeRec.C_46)) = True Then
            dblKojinCnt = dblKojinCnt - CDec(Trim(SeRec.C_46))
        End If
        If IsNumeric(Trim(SeRec.C_47)) = True Then
            dblKojinCnt = dblKojinCnt - CDec(Trim(SeRec.C_47))
        End If
        If IsNumeric(Trim(SeRec.C_48)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.C_48))
        End If
        ' Same rule for the C fields, against kj_strIniValKaigoFuka.
        If dblKojinCnt > CDec(kj_strIniValKaigoFuka) Then
            If dblKojinSnkKaisuCnt > 0 Then
            Else
                datacheck_se_errors.err_no_162 = "1"
                kj_errmsg_item_info_se.Item(418, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(418).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_163 = "0"
        ' Applies only when both fields are numeric; a blank B_48 or B_49 skips the limit.
        If IsNumeric(Trim(SeRec.B_48)) = True And IsNumeric(Trim(SeRec.B_49)) = True Then
            ' A zero or negative B_48 skips the limit.
            If CDec(Trim(SeRec.B_48)) > 0 Then
                ' The limit is inclusive. With a configured value of 600,000, B_49 600,000 passes
                ' and 600,001 fails.
                If CDec(Trim(SeRec.B_49)) <= CDec(kj_strIniValIryoFuka) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_163 = "1"
                    kj_errmsg_item_info_se.Item(419, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B48" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(419).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_164 = "0"
        If IsNumeric(Trim(SeRec.E_48)) = True And IsNumeric(Trim(SeRec.E_49)) = True Then
            If CDec(Trim(SeRec.E_48)) > 0 Then
                ' Inclusive limit against kj_strIniValKokiFuka. Slot 420.
                If CDec(Trim(SeRec.E_49)) <= CDec(kj_strIniValKokiFuka) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_164 = "1"
                    kj_errmsg_item_info_se.Item(420, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E48" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(420).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_165 = "0"
        If IsNumeric(Trim(SeRec.C_48)) = True And IsNumeric(Trim(SeRec.C_49)) = True Then
            If CDec(Trim(SeRec.C_48)) > 0 Then
                ' Inclusive limit against kj_strIniValKaigoFuka. Slot 421.
                If CDec(Trim(SeRec.C_49)) <= CDec(kj_strIniValKaigoFuka) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_165 = "1"
                    kj_errmsg_item_info_se.Item(421, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C48" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(421).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_166 = "0"
        ' The two tests make A_06 = "1" hold exactly when the head's D_02 is "4".
        If SeRec.A_06 = "1" Then
            ' Example: A_06 "1" with head D_02 "2" fails here.
            If kj_se_private_rec(0).D_02 = "4" Then
                'OK
            Else
                datacheck_se_errors.err_no_166 = "1"
                kj_errmsg_item_info_se.Item(422, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A06" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(422).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If
        If kj_se_private_rec(0).D_02 = "4" Then
            ' Example: head D_02 "4" with A_06 "2" fails here. At most one of the two tests fails
            ' for a record.
            If SeRec.A_06 = "1" Then
                'OK
            Else
                datacheck_se_errors.err_no_166 = "1"
                kj_errmsg_item_info_se.Item(422, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A06" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(422).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        ' Only the first member with D_02 "1" decides the rule, because the loop exits after it. A
        ' blank or non-numeric B_24 passes.
        datacheck_se_errors.err_no_167 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "1" Then
                    If IsNumeric(Trim(SeRec.B_24)) = True Then
                        ' Numeric zero in any form, such as "0" or "0.0", passes. Flag "2" on
                        ' failure.
                        If (CDec(Trim(SeRec.B_24)) = 0) Then
                            'OK
                        Else
                            datacheck_se_errors.err_no_167 = "1"
                            kj_errmsg_item_info_se.Item(423, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B24" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(423).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                    ' Exit For runs whether or not B_24 was numeric, so later members with D_02
                    ' "1" are never examined.
                    Exit For
                End If
            Next i
        End If

        ' Same first-match rule for E_24; this one writes flag "1" where the B_24 rule writes "2".
        datacheck_se_errors.err_no_168 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "1" Then
                    If IsNumeric(Trim(SeRec.E_24)) = True Then
                        If (CDec(Trim(SeRec.E_24)) = 0) Then
                            'OK
                        Else
                            datacheck_se_errors.err_no_168 = "1"
                            kj_errmsg_item_info_se.Item(424, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E24" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(424).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                    Exit For
                End If
            Next i
        End If

        ' Only the first member with D_02 "1" aged 40 to 64 at the reference date is checked
        ' against C_24.
        datacheck_se_errors.err_no_169 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                formatNen = ""
                strdate1 = kj_se_private_rec(i).D_05 & "01"
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                ' The age is computed for every member before D_02 is looked at. Members whose age
                ' is unknown are passed over, and the search continues.
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    If formatNen = "?" Then
                    Else
                        If kj_se_private_rec(i).D_02 = "1" And 40 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                            If IsNumeric(Trim(SeRec.C_24)) = True Then
                                If (CDec(Trim(SeRec.C_24)) = 0) Then
                                    'OK
                                Else
                                    datacheck_se_errors.err_no_169 = "1"
                                    kj_errmsg_item_info_se.Item(425, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C24" & vbNullChar).PadRight(8, Chr(0)))
                                    kj_errmsg_info_se.Err_Renamed(425).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                    SE_chkSetaiThird = False
                                End If
                            End If
                            ' The loop exits only on a matching member, so the rule passes when no
                            ' member matches.
                            Exit For
                        End If
                    End If
                End If
            Next i
        End If

        ' This rule and the one after it together make B_05 > 0 hold exactly when some member has
        ' D_02 "1".
        datacheck_se_errors.err_no_170 = "0"
        ' Read once here for both directions of the B_05 rule.
        dblKojinCnt = 0
        If IsNumeric(Trim(SeRec.B_05)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.B_05))
        End If
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "1" Then
                    ' Example: a D_02 "1" member with B_05 blank or 0 fails. The test does not
                    ' depend on which member matched, so checking only the first gives the same
                    ' result as checking all.
                    If dblKojinCnt > 0 Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_170 = "1"
                        kj_errmsg_item_info_se.Item(426, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B05" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(426).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                    Exit For
                End If
            Next i
        End If

        If IsNumeric(Trim(SeRec.D_00)) = True Then
            dblKojinSnkKaisuCnt = 0
            ' dblKojinCnt still holds the B_05 value read before the loop above; nothing in
            ' between reassigns it. Keep these two blocks adjacent and in this order. This is the
            ' reverse direction: a positive B_05 needs at least one member with D_02 "1".
            If dblKojinCnt > 0 Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If kj_se_private_rec(i).D_02 = "1" Then
                        dblKojinSnkKaisuCnt = 1
                        Exit For
                    End If
                Next i
                If dblKojinSnkKaisuCnt = 0 Then
                    ' Shares err_no_170 and slot 426 with the forward test. At most one of the two
                    ' fails for a record.
                    datacheck_se_errors.err_no_170 = "1"
                    kj_errmsg_item_info_se.Item(426, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B05" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(426).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' When a member has D_02 "1", E_05 must be non-blank and, if numeric, above zero. Only the
        ' first such member is looked at, because the loop exits after it.
        datacheck_se_errors.err_no_171 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "1" Then
                    ' A blank E_05 fails here. The numeric test below then does nothing, because a
                    ' blank value is not numeric, so the slot is written once.
                    If Trim(SeRec.E_05) = "" Then
                        datacheck_se_errors.err_no_171 = "1"
                        kj_errmsg_item_info_se.Item(427, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E05" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(427).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                    ' A numeric E_05 of 0 or less fails. A non-blank, non-numeric E_05 passes both
                    ' tests.
                    If IsNumeric(Trim(SeRec.E_05)) = True Then
                        If CDec(Trim(SeRec.E_05)) > 0 Then
                            'OK
                        Else
                            datacheck_se_errors.err_no_171 = "1"
                            kj_errmsg_item_info_se.Item(427, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E05" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(427).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                    Exit For
                End If
            Next i
        End If
        If Trim(SeRec.E_05) = "" Then
            ' A blank E_05 counts as 0 for the reverse test.
            dblKojinCnt = 0
        Else
            If IsNumeric(Trim(SeRec.E_05)) = True Then
                dblKojinCnt = CDec(Trim(SeRec.E_05))
            End If
        End If
        ' Reverse direction: a positive E_05 requires at least one member with D_02 "1".
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            dblKojinSnkKaisuCnt = 0
            If dblKojinCnt > 0 Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If kj_se_private_rec(i).D_02 = "1" Then
                        dblKojinSnkKaisuCnt = 1
                        Exit For
                    End If
                Next i
                If dblKojinSnkKaisuCnt = 0 Then
                    datacheck_se_errors.err_no_171 = "1"
                    kj_errmsg_item_info_se.Item(427, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E05" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(427).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_172 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                formatNen = ""
                strdate1 = kj_se_private_rec(i).D_05 & "01"
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    If formatNen = "?" Then
                    Else
                        ' Only the first member with D_02 "1" aged 40 to 64 is looked at; the loop
                        ' exits after it. The flag written is "2".
                        If kj_se_private_rec(i).D_02 = "1" And 40 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                            ' As with E_05, a blank C_05 fails once, and a non-numeric, non-blank
                            ' value passes.
                            If Trim(SeRec.C_05) = "" Then
                                datacheck_se_errors.err_no_172 = "1"
                                kj_errmsg_item_info_se.Item(428, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(428).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiThird = False
                            End If
                            If IsNumeric(Trim(SeRec.C_05)) = True Then
                                If CDec(Trim(SeRec.C_05)) > 0 Then
                                    'OK
                                Else
                                    datacheck_se_errors.err_no_172 = "1"
                                    kj_errmsg_item_info_se.Item(428, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, Chr(0)))
                                    kj_errmsg_info_se.Err_Renamed(428).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                    SE_chkSetaiThird = False
                                End If
                            End If
                            Exit For
                        End If
                    End If
                End If
            Next i
        End If
        If Trim(SeRec.C_05) = "" Then
            ' A blank C_05 counts as 0 for the reverse test.
            dblKojinCnt = 0
        Else
            If IsNumeric(Trim(SeRec.C_05)) = True Then
                dblKojinCnt = CDec(Trim(SeRec.C_05))
            End If
        End If
        ' Reverse direction: a positive C_05 requires a D_02 "1" member aged 40 to 64. A member
        ' whose age comes back "?" does not count.
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            dblKojinSnkKaisuCnt = 0
            If dblKojinCnt > 0 Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    formatNen = ""
                    strdate1 = kj_se_private_rec(i).D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            If kj_se_private_rec(i).D_02 = "1" And 40 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                                dblKojinSnkKaisuCnt = 1
                                Exit For
                            End If
                        End If
                    End If
                Next i
                If dblKojinSnkKaisuCnt = 0 Then
                    datacheck_se_errors.err_no_172 = "1"
                    kj_errmsg_item_info_se.Item(428, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(428).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' Some member with D_02 "2" or "3" requires B_25 > 0, and the block after this one
        ' requires the reverse. A blank or non-numeric B_25 counts as 0.
        datacheck_se_errors.err_no_173 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3" Then
                    ' Reset before B_25 is read, because dblKojinCnt may still hold an amount from
                    ' the earlier rules.
                    dblKojinCnt = 0
                    If IsNumeric(Trim(SeRec.B_25)) = True Then
                        dblKojinCnt = CDec(Trim(SeRec.B_25))
                    End If
                    If (dblKojinCnt > 0) Then
                        'OK
                    Else
                        ' Slot 429 with item code "B25".
                        datacheck_se_errors.err_no_173 = "1"
                        kj_errmsg_item_info_se.Item(429, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B25" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(429).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                    Exit For
                End If
            Next i
        End If

        ' B_25 is read again for the reverse test, independent of the forward loop.
        If Trim(SeRec.B_25) = "" Then
            dblKojinCnt = 0
        Else
            If IsNumeric(Trim(SeRec.B_25)) = True Then
                dblKojinCnt = CDec(Trim(SeRec.B_25))
            End If
        End If
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            dblKojinSnkKaisuCnt = 0
            If dblKojinCnt > 0 Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3" Then
                        dblKojinSnkKaisuCnt = 1
                        Exit For
                    End If
                Next i
                If dblKojinSnkKaisuCnt = 0 Then
                    datacheck_se_errors.err_no_173 = "1"
                    kj_errmsg_item_info_se.Item(429, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B25" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(429).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' Same pair of rules for E_25.
        datacheck_se_errors.err_no_174 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3" Then
                    dblKojinCnt = 0
                    ' E_25 is read the same way as B_25, as 0 when blank or non-numeric.
                    If IsNumeric(Trim(SeRec.E_25)) = True Then
                        dblKojinCnt = CDec(Trim(SeRec.E_25))
                    End If
                    If (dblKojinCnt > 0) Then
                        'OK
                    Else
                        ' Slot 430 with item code "E25".
                        datacheck_se_errors.err_no_174 = "1"
                        kj_errmsg_item_info_se.Item(430, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E25" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(430).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                    Exit For
                End If
            Next i
        End If

        If Trim(SeRec.E_25) = "" Then
            dblKojinCnt = 0
        Else
            If IsNumeric(Trim(SeRec.E_25)) = True Then
                dblKojinCnt = CDec(Trim(SeRec.E_25))
            End If
        End If
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            dblKojinSnkKaisuCnt = 0
            If dblKojinCnt > 0 Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3" Then
                        dblKojinSnkKaisuCnt = 1
                        Exit For
                    End If
                Next i
                If dblKojinSnkKaisuCnt = 0 Then
                    datacheck_se_errors.err_no_174 = "1"
                    kj_errmsg_item_info_se.Item(430, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E25" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(430).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' Same pair of rules for C_25, limited to members aged 40 to 64, with flag "2".
        datacheck_se_errors.err_no_175 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                formatNen = ""
                strdate1 = kj_se_private_rec(i).D_05 & "01"
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    If formatNen = "?" Then
                    Else
                        ' A D_02 "2" or "3" member outside ages 40 to 64 does not trigger the
                        ' rule, and the loop keeps looking.
                        If (kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3") And 40 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                            dblKojinCnt = 0
                            If IsNumeric(Trim(SeRec.C_25)) = True Then
                                dblKojinCnt = CDec(Trim(SeRec.C_25))
                            End If
                            If (dblKojinCnt > 0) Then
                                'OK
                            Else
                                datacheck_se_errors.err_no_175 = "1"
                                kj_errmsg_item_info_se.Item(431, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(431).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiThird = False
                            End If
                            Exit For
                        End If
                    End If
                End If
            Next i
        End If

        If Trim(SeRec.C_25) = "" Then
            dblKojinCnt = 0
        Else
            If IsNumeric(Trim(SeRec.C_25)) = True Then
                dblKojinCnt = CDec(Trim(SeRec.C_25))
            End If
        End If
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            dblKojinSnkKaisuCnt = 0
            If dblKojinCnt > 0 Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    formatNen = ""
                    strdate1 = kj_se_private_rec(i).D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            If (kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3") And 40 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                                dblKojinSnkKaisuCnt = 1
                                Exit For
                            End If
                        End If
                    End If
                Next i
                If dblKojinSnkKaisuCnt = 0 Then
                    datacheck_se_errors.err_no_175 = "1"
                    ' Slot 431 with flag "2" for both directions.
                    kj_errmsg_item_info_se.Item(431, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(431).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' Totals D_08 + D_12 + D_13 over all members into dblKojinCnt. It also counts, in
        ' dblKkolSetaiCnt, the members aged 65 or over at the reference date whose D_17 is above
        ' zero. Both totals feed the three A_08 limit rules below, which leave them unchanged, so
        ' nothing may reset these variables before those rules run. A "?" age does not add to the
        ' count.
        dblKkolSetaiCnt = 0
        dblKojinCnt = 0
        ' Both totals stay 0 when D_00 is not numeric, so the limit rules below then test 0
        ' against their limits.
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                formatNen = ""
                With kj_se_private_rec(i)
                    If IsNumeric(Trim(.D_08)) = True Then
                        ' Every member's D_08, D_12 and D_13 go into one household total.
                        dblKojinCnt = dblKojinCnt + CDec(Trim(.D_08))
                    End If
                    If IsNumeric(Trim(.D_12)) = True Then
                        dblKojinCnt = dblKojinCnt + CDec(Trim(.D_12))
                    End If
                    If IsNumeric(Trim(.D_13)) = True Then
                        dblKojinCnt = dblKojinCnt + CDec(Trim(.D_13))
                    End If

                    ' Ages are taken at the regular reference date, not the earlier one.
                    strdate1 = .D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            ' Age 65 or over. A member aged 64 with a positive D_17 adds nothing.
                            If CShort(formatNen) >= 65 Then
                                If IsNumeric(Trim(.D_17)) = True Then
                                    If CDec(Trim(.D_17)) > 0 Then
                                        ' Incremented per member, so two qualifying members give 2
                                        ' and a deduction of 300,000 in the limit rules.
                                        dblKkolSetaiCnt = dblKkolSetaiCnt + 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                End With
            Next i
        End If

        datacheck_se_errors.err_no_176 = "0"
        ' Exact match on "2". The other codes are handled by the two rules that follow.
        If SeRec.A_08 = "2" Then
            dblKojinSnkKaisuCnt = 0
            If SeRec.A_06 = "1" Then
                ' D_00 is converted here without an IsNumeric guard; a non-numeric count ends the
                ' check through the error handler. A_06 "1" leaves the head out of the count, "2"
                ' counts everyone, and any other value counts nobody.
                dblKojinSnkKaisuCnt = CShort(Trim(SeRec.D_00)) - 1
            ElseIf SeRec.A_06 = "2" Then
                ' Everyone is counted: D_00 "3" gives 3.
                dblKojinSnkKaisuCnt = CShort(Trim(SeRec.D_00))
            End If

            ' Worked example: D_00 = 3 and A_06 = "2" give dblKojinSnkKaisuCnt = 3. With
            ' dblKojinCnt = 2,000,000 and one counted member, 2,000,000 - 150,000 = 1,850,000 must
            ' not exceed 330,000 + 520,000 * 3 = 1,890,000, so this record passes.
            If dblKojinCnt - (150000 * dblKkolSetaiCnt) <= 330000 + (520000 * dblKojinSnkKaisuCnt) Then
                'OK
            Else
                datacheck_se_errors.err_no_176 = "1"
                ' Slot 432, item code "A08", flag "2".
                kj_errmsg_item_info_se.Item(432, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(432).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_177 = "0"
        If SeRec.A_08 = "3" Or _
        SeRec.A_08 = "4" Or _
        SeRec.A_08 = "5" Then
            dblKojinSnkKaisuCnt = 0
            If SeRec.A_06 = "1" Then
                ' A_06 "1" with D_00 "3" gives 2.
                dblKojinSnkKaisuCnt = CShort(Trim(SeRec.D_00)) - 1
            ElseIf SeRec.A_06 = "2" Then
                dblKojinSnkKaisuCnt = CShort(Trim(SeRec.D_00))
            End If

            ' The count must also be positive, so D_00 = 1 with A_06 = "1" (count 0) always fails.
            ' Worked example: count 2, dblKojinCnt 1,000,000 and no counted member gives 1,000,000
            ' <= 330,000 + 570,000 = 900,000, which is false, so the rule fails.
            If (dblKojinSnkKaisuCnt > 0) And _
               (dblKojinCnt - (150000 * dblKkolSetaiCnt) <= 330000 + (285000 * dblKojinSnkKaisuCnt)) Then
                'OK
            Else
                datacheck_se_errors.err_no_177 = "1"
                ' Slot 433, flag "2".
                kj_errmsg_item_info_se.Item(433, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(433).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_178 = "0"
        If SeRec.A_08 = "6" Or SeRec.A_08 = "7" Or SeRec.A_08 = "8" Then
            ' Worked example: dblKojinCnt 450,000 with one counted member gives 450,000 - 150,000
            ' = 300,000, which is within 330,000 and passes.
            If dblKojinCnt - (150000 * dblKkolSetaiCnt) <= 330000 Then
                'OK
            Else
                datacheck_se_errors.err_no_178 = "1"
                ' Slot 434. This rule does not use a member count at all.
                kj_errmsg_item_info_se.Item(434, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(434).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_179 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        dblKkolSetaiCnt = 0
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "1" Then
                    dblKojinCnt = dblKojinCnt + 1
                End If
                If kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3" Then
                    dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt + 1
                End If
            Next i
        End If

        ' B_03 and B_23 default to 0 when not numeric.
        If IsNumeric(Trim(SeRec.B_03)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.B_03))
        End If
        If IsNumeric(Trim(SeRec.B_23)) = True Then
            dblKkolSetaiCnt = CDec(Trim(SeRec.B_23))
        End If

        ' Cross-multiplied so no division by a zero count is needed. Here dblKojinCnt is the
        ' number of members with D_02 "1", dblKojinSnkKaisuCnt is the number with "2" or "3", and
        ' the test is B_23 * that first count = B_03 * that second count. Example: two "1"
        ' members, one "2"/"3" member and B_03 = 40,000 require B_23 = 20,000. With no "1" member,
        ' B_03 must be 0 whenever a "2"/"3" member exists. With neither kind, the rule always
        ' passes.
        If dblKkolSetaiCnt * dblKojinCnt = dblSetaiCnt * dblKojinSnkKaisuCnt Then
            'OK
        Else
            datacheck_se_errors.err_no_179 = "1"
            ' Slot 435 with item code "B03".
            kj_errmsg_item_info_se.Item(435, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B03" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(435).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiThird = False
        End If

        datacheck_se_errors.err_no_180 = "0"
        ' Applies only when the head's D_02 is not "4". The next rule handles "4".
        If kj_se_private_rec(0).D_02 <> "4" Then
            dblKojinCnt = 0
            dblKojinSnkKaisuCnt = 0

            If IsNumeric(Trim(SeRec.D_00)) = True Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    ' The sum includes the head's D_16.
                    If IsNumeric(Trim(kj_se_private_rec(i).D_16)) = True Then
                        dblKojinCnt = dblKojinCnt + CDec(Trim(kj_se_private_rec(i).D_16))
                    End If
                Next i
            End If

            If IsNumeric(Trim(SeRec.B_41)) = True Then
                dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_41))
            End If

            ' Skipped when the D_16 total is 0. Otherwise B_41 may be at most half of it: a total
            ' of 800,000 allows B_41 up to 400,000. A B_41 that is blank or non-numeric counts as
            ' 0 and passes.
            If dblKojinCnt <> 0 Then
                If dblKojinSnkKaisuCnt <= dblKojinCnt * 0.5 Then
                    'OK
                Else
                    datacheck_se_errors.err_no_180 = "1"
                    ' Slot 436, flag "2".
                    kj_errmsg_item_info_se.Item(436, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B41" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(436).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_181 = "0"
        If kj_se_private_rec(0).D_02 = "4" Then
            dblKojinCnt = 0
            dblKojinSnkKaisuCnt = 0

            If IsNumeric(Trim(SeRec.D_00)) = True Then
                ' The head's own D_16 is kept apart so that the other members' total can be found
                ' as the full total minus it.
                If IsNumeric(Trim(kj_se_private_rec(0).D_16)) = True Then
                    dblKojinSnkKaisuCnt = CDec(Trim(kj_se_private_rec(0).D_16))
                End If
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If IsNumeric(Trim(kj_se_private_rec(i).D_16)) = True Then
                        ' Full total, head included.
                        dblKojinCnt = dblKojinCnt + CDec(Trim(kj_se_private_rec(i).D_16))
                    End If
                Next i
            End If

            ' A non-numeric B_41 skips this rule, whereas the rule above treats it as 0.
            If IsNumeric(Trim(SeRec.B_41)) = True Then
                ' The rule applies only when members other than the head have a non-zero D_16
                ' total. The limit is half of the total including the head. Example: head 600,000
                ' and the others 200,000 give a total of 800,000, so B_41 may be at most 400,000.
                ' When the others total 0 the rule is skipped.
                If dblKojinCnt - dblKojinSnkKaisuCnt <> 0 Then
                    If CDec(Trim(SeRec.B_41)) <= dblKojinCnt * 0.5 Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_181 = "1"
                        ' Slot 437, flag "2".
                        kj_errmsg_item_info_se.Item(437, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B41" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(437).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            End If
        End If

        ' B_24 = 0 with a positive B_04 requires at least one member with D_02 "1".
        datacheck_se_errors.err_no_182 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        If IsNumeric(Trim(SeRec.B_24)) = True Then
            ' A blank or non-numeric B_24 counts as 0 and so opens the test.
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_24))
        End If
        If IsNumeric(Trim(SeRec.B_04)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.B_04))
        End If
        ' Example: B_24 "0", B_04 "5000" and no D_02 "1" member fail.
        If (dblKojinSnkKaisuCnt = 0 And dblSetaiCnt > 0) Then
            If IsNumeric(Trim(SeRec.D_00)) = True Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If kj_se_private_rec(i).D_02 = "1" Then
                        dblKojinCnt = 1
                        Exit For
                    End If
                Next i
                If (dblKojinCnt = 1) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_182 = "1"
                    ' Slot 438 with item code "B04".
                    kj_errmsg_item_info_se.Item(438, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B04" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(438).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_183 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        If IsNumeric(Trim(SeRec.E_24)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.E_24))
        End If
        If IsNumeric(Trim(SeRec.E_04)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.E_04))
        End If
        ' Same rule for E_24 and E_04, written to slot 439.
        If (dblKojinSnkKaisuCnt = 0 And dblSetaiCnt > 0) Then
            If IsNumeric(Trim(SeRec.D_00)) = True Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    If kj_se_private_rec(i).D_02 = "1" Then
                        dblKojinCnt = 1
                        Exit For
                    End If
                Next i
                If (dblKojinCnt = 1) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_183 = "1"
                    kj_errmsg_item_info_se.Item(439, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E04" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(439).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' For C_04 the matching member must also be aged 40 to 64.
        datacheck_se_errors.err_no_184 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        If IsNumeric(Trim(SeRec.C_24)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.C_24))
        End If
        If IsNumeric(Trim(SeRec.C_04)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.C_04))
        End If
        If (dblKojinSnkKaisuCnt = 0 And dblSetaiCnt > 0) Then
            If IsNumeric(Trim(SeRec.D_00)) = True Then
                For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                    formatNen = ""
                    strdate1 = kj_se_private_rec(i).D_05 & "01"
                    strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30"
                    If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                        If formatNen = "?" Then
                        Else
                            ' A D_02 "1" member aged 70 does not satisfy this rule.
                            If (kj_se_private_rec(i).D_02 = "1") And 40 <= CShort(formatNen) And CShort(formatNen) < 65 Then
                                dblKojinCnt = 1
                                Exit For
                            End If
                        End If
                    End If
                Next i
                If (dblKojinCnt = 1) Then
                    'OK
                Else
                    datacheck_se_errors.err_no_184 = "1"
                    kj_errmsg_item_info_se.Item(440, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C04" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(440).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        datacheck_se_errors.err_no_185 = "0"
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            ' A head with D_02 "4" needs at least one other member, so D_00 must be 2 or more.
            If kj_se_private_rec(0).D_02 = "4" Then
                ' D_00 "1" fails and "2" passes.
                If CShort(Trim(SeRec.D_00)) >= 2 Then
                    'OK
                Else
                    datacheck_se_errors.err_no_185 = "1"
                    ' Item code "A06" with slot 441.
                    kj_errmsg_item_info_se.Item(441, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A06" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(441).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            End If
        End If

        ' A positive B_02 requires a positive B_10. The same pairing follows for B_22 with B_30
        ' and B_42 with B_50, all with flag "2".
        datacheck_se_errors.err_no_186 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        If IsNumeric(Trim(SeRec.B_02)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.B_02))
        End If
        If IsNumeric(Trim(SeRec.B_10)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_10))
        End If
        ' Example: B_02 "3" with B_10 blank fails. A B_02 of 0 skips the test.
        If dblKojinCnt > 0 Then
            If (dblKojinSnkKaisuCnt > 0) Then
                'OK
            Else
                datacheck_se_errors.err_no_186 = "1"
                kj_errmsg_item_info_se.Item(442, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B02" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(442).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_187 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        If IsNumeric(Trim(SeRec.B_22)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.B_22))
        End If
        If IsNumeric(Trim(SeRec.B_30)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_30))
        End If
        ' B_22 above 0 needs B_30 above 0. Slot 443.
        If dblKojinCnt > 0 Then
            If dblKojinSnkKaisuCnt > 0 Then
                'OK
            Else
                datacheck_se_errors.err_no_187 = "1"
                kj_errmsg_item_info_se.Item(443, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B22" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(443).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_188 = "0"
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        If IsNumeric(Trim(SeRec.B_42)) = True Then
            dblKojinCnt = CDec(Trim(SeRec.B_42))
        End If
        If IsNumeric(Trim(SeRec.B_50)) = True Then
            dblKojinSnkKaisuCnt = CDec(Trim(SeRec.B_50))
        End If
        ' B_42 above 0 needs B_50 above 0. Slot 444.
        If dblKojinCnt > 0 Then
            If dblKojinSnkKaisuCnt > 0 Then
                'OK
            Else
                datacheck_se_errors.err_no_188 = "1"
                kj_errmsg_item_info_se.Item(444, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B42" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(444).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiThird = False
            End If
        End If

        datacheck_se_errors.err_no_189 = "0"
        datacheck_se_errors.err_no_190 = "0"

        ' err_no_189 is only cleared here; err_no_190 belongs to the E_03 rule below.
        dblKojinCnt = 0
        dblKojinSnkKaisuCnt = 0
        dblSetaiCnt = 0
        dblKkolSetaiCnt = 0

        ' The member counts are recomputed because the scratch values were reused after the B_03
        ' rule.
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                If kj_se_private_rec(i).D_02 = "1" Then
                    dblKojinCnt = dblKojinCnt + 1
                End If
                If kj_se_private_rec(i).D_02 = "2" Or kj_se_private_rec(i).D_02 = "3" Then
                    dblKojinSnkKaisuCnt = dblKojinSnkKaisuCnt + 1
                End If
            Next i
        End If

        If IsNumeric(Trim(SeRec.E_03)) = True Then
            dblSetaiCnt = CDec(Trim(SeRec.E_03))
        End If

        If IsNumeric(Trim(SeRec.E_23)) = True Then
            dblKkolSetaiCnt = CDec(Trim(SeRec.E_23))
        End If

        ' Same cross-multiplied rule as for B_03 and B_23, applied to E_03 and E_23 with the
        ' member counts recounted above.
        If dblKkolSetaiCnt * dblKojinCnt = dblSetaiCnt * dblKojinSnkKaisuCnt Then
            'OK
        Else
            datacheck_se_errors.err_no_190 = "1"
            ' Slot 446 with item code "E03".
            kj_errmsg_item_info_se.Item(446, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E03" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(446).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiThird = False
        End If

        datacheck_se_errors.err_no_191 = "0"
        formatNen = ""
        With kj_se_private_rec(0)
            ' Exact "0", as in the head age rule further up.
            If .D_03 = "0" Then
                strdate1 = .D_05 & "01"
                ' Earlier reference date, as in the D_02 "2" and "3" age rules.
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(CStr(CType(Mid(kj_strIniValUsedYear, 5, 2), Double) - 1), "00") & "30"
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    If formatNen = "?" Then
                    Else
                        ' A head with D_02 from "1" to "3" must be under 75, and a head with D_02
                        ' "4" must be at most 110. Any other D_02 fails both branches.
                        If ("1" <= .D_02 And .D_02 <= "3" And CShort(formatNen) < 75) OrElse _
                           ("4" = .D_02 And CShort(formatNen) <= 110) Then
                            'OK
                        Else
                            datacheck_se_errors.err_no_191 = "1"
                            ' Slot 447 with item code "D03-0".
                            kj_errmsg_item_info_se.Item(447, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D03-0" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(447).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                End If
            End If
        End With

        For i = 0 To UBound(datacheck_se_errors.err_no_192) - 1
            datacheck_se_errors.err_no_192(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            ' Members only. The head's age limit is the rule above.
            For i = 1 To CShort(Trim(SeRec.D_00)) - 1
                formatNen = ""
                strdate1 = kj_se_private_rec(i).D_05 & "01"
                strdate2 = kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(CStr(CType(Mid(kj_strIniValUsedYear, 5, 2), Double) - 1), "00") & "30"
                If kj_GetAge(strdate1, strdate2, formatNen) = True Then
                    If formatNen = "?" Then
                    Else
                        ' Every member after the head must be aged 0 to 74 at the earlier
                        ' reference date.
                        If 0 <= CShort(formatNen) And CShort(formatNen) < 75 Then
                            'OK
                        Else
                            ' Member 1 writes flag entry 0, slot 487 and item code "D05-1".
                            datacheck_se_errors.err_no_192(i - 1) = "1"
                            kj_errmsg_item_info_se.Item(486 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05-" & i & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(486 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiThird = False
                        End If
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_193) - 1
            datacheck_se_errors.err_no_193(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            ' Head included, with flag index i.
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Every record, the head included, must pass kj_ChkSyotokuUmu on D_06, with its
                ' slot at 461 + i.
                If kj_ChkSyotokuUmu(kj_se_private_rec(i).D_06) = True Then
                    'OK
                Else
                    datacheck_se_errors.err_no_193(i) = "1"
                    ' Slot 461 + i. The head uses 461.
                    kj_errmsg_item_info_se.Item(461 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D06-" & i & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(461 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiThird = False
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_194) - 1
            datacheck_se_errors.err_no_194(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' D_06 "4" requires a positive D_08; flag "2".
                If kj_se_private_rec(i).D_06 = "4" Then
                    dblKojinCnt = 0
                    If IsNumeric(Trim(kj_se_private_rec(i).D_08)) = True Then
                        ' A blank or non-numeric D_08 counts as 0 and fails.
                        dblKojinCnt = CDec(Trim(kj_se_private_rec(i).D_08))
                    End If
                    If dblKojinCnt > 0 Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_194(i) = "1"
                        ' Slot 474 + i with item code "D08-i".
                        kj_errmsg_item_info_se.Item(474 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(474 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        For i = 0 To UBound(datacheck_se_errors.err_no_195) - 1
            datacheck_se_errors.err_no_195(i) = "0"
        Next
        If IsNumeric(Trim(SeRec.D_00)) = True Then
            For i = 0 To CShort(Trim(SeRec.D_00)) - 1
                ' Only members whose D_02 passes kj_ChkHiHokensyaKbn are checked, and their flag
                ' goes to slot 499 + i.
                If kj_ChkHiHokensyaKbn(kj_se_private_rec(i).D_02) = True Then
                    ' Same kj_ChkSyotokuUmu test as in the rule above. A member that failed there
                    ' fails here too when its D_02 is accepted, and writes a second slot.
                    If kj_ChkSyotokuUmu(kj_se_private_rec(i).D_06) = True Then
                        'OK
                    Else
                        datacheck_se_errors.err_no_195(i) = "1"
                        kj_errmsg_item_info_se.Item(499 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(499 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiThird = False
                    End If
                End If
            Next i
        End If

        ' Without this exit the normal path would fall through into the handler and report
        ' err_no_000 even when every rule ran.
        Exit Function

' Any runtime error above lands here. That covers a failed CShort or CDec conversion, an index
' past the end of kj_se_private_rec, or a configured limit that is not numeric. The handler sets
' err_no_000 and slot 0 and returns False. Rules after the failing statement are never evaluated,
' and their err_no_ variables keep whatever value they held before this call.
ChkData_SE_ChkSetaiThird_Err:
        datacheck_se_errors.err_no_000 = "1"
        kj_errmsg_info_se.Err_Renamed(0).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
        ' False even when every rule that ran had passed, so a crash is never reported as success.
        SE_chkSetaiThird = False
    End Function
End Module
