' Cross-checks one household record (kj_se_details_rec), its member rows (kj_se_private_rec) and
' the full record array (kj_se_details_All_rec) against a fixed series of field rules. Each rule
' first resets its datacheck_se_errors flag to "0". When the rule fails, it sets the flag to "1",
' writes the offending field names into its own row of kj_errmsg_item_info_se, stores a "1" or "2"
' flag in the matching kj_errmsg_info_se slot, and makes the result False. Rules run in sequence
' and mostly do not stop early, so one call can raise many flags. Totals over the member rows feed
' the final group of rules, and any runtime error is routed to a single handler at the end.
Option Strict Off
Option Explicit On

Imports gl_Common32.gl_CommonModule
Imports gl_SLCommon32.gl_SLCommonModule
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module kj_DataChkCommon

    Public Function SE_chkSetaiFourth() As Boolean
        ''**************************************************************************************
        ''   処理概要．: 世帯内情報チェック
        ''*********************************************************************************************
        ''Histroy         : 2008.08.04

        ''*********************************************************************************************
        ''  私．変数宣言                                                                              *
        ''*********************************************************************************************
        Dim i As Short
        ' Set to True when any member row has D_02 equal to 1; it then gates the group of checks
        ' on B_05 through C_09.
        Dim wHonnin As Object
        ' Set to True when any member row has D_02 equal to 2 or 3; it then gates the group of
        ' checks on B_25 through C_29.
        Dim wIchiman As Boolean

        ' wAge holds the member's D_05 with "01" appended, and wAgeVal receives the text that
        ' kj_GetAge writes back.
        Dim wAge As String
        Dim wAgeVal As String

        ' Any runtime error jumps to DaChk_error, which returns False. This includes an index past
        ' the bounds of kj_se_private_rec when D_00 counts more rows than exist. Flags already set
        ' before the error keep their values.
        On Error GoTo DaChk_error

        ' Starts as True, and each failed rule clears it. Checks do not return on failure, except
        ' the last rule, so every later flag is still evaluated in the same call.
        SE_chkSetaiFourth = True

        '' V12.0  A13　なし　A18・O16　ありは、すでにチェック済み----- ADD START
        datacheck_se_errors.err_no_196 = "0"
        ' Everything up to End With reads the fields of kj_se_details_rec through the With block;
        ' later checks name the record explicitly.
        With kj_se_details_rec
            ' A_13 and A_18 are checked in both directions. This rule fires when A_13 is positive
            ' while A_18 is zero, using slot 512. The next rule covers the reverse case in slot
            ' 513, with the item order swapped.
            If (CNum(.A_13) > 0) And (CNum(.A_18) = 0) Then
                datacheck_se_errors.err_no_196 = "1" '' A13　, B42, E42, C42 
                ' Each item name becomes an 8-byte field in code page 932. For example, "A18" plus
                ' a NUL is 4 characters, padded with NULs to 8, which gives 8 bytes.
                kj_errmsg_item_info_se.Item(512, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A18" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(512, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A13" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(512).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
            '' V12.0  A13　なし　A18・O16　ありは、すでにチェック済み----- ADD END

            '' V12.0  B46　保険者数　なし　A18・O16　ありは、すでにチェック済み----- ADD START
            datacheck_se_errors.err_no_197 = "0"
            ' This is the mirror of the previous rule: A_18 is positive while A_13 is zero. Its
            ' field names are listed in the opposite order, A13 then A18.
            If (CNum(.A_18) > 0) And (CNum(.A_13) = 0) Then
                datacheck_se_errors.err_no_197 = "1" '' A13　, B42, E42, C42 
                kj_errmsg_item_info_se.Item(513, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A13" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(513, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A18" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(513).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
            '' V12.0  B46　保険者数　なし　A18・O16　ありは、すでにチェック済み----- ADD END

            datacheck_se_errors.err_no_198 = "0"
            ' Applies only when A_21 is 2, 5 or 6. Inside, A_08 equal to 1 fails whatever B_46
            ' holds, and only the item list differs. If A_08 is not 1, the rule fails only when
            ' B_46 is 0. For example, A_08 = 3 with B_46 = 2 passes, while A_08 = 1 with B_46 = 2
            ' fails using items A08 and A21.
            If (CNum(.A_21) = 2) Or (CNum(.A_21) = 5) Or (CNum(.A_21) = 6) Then
                '' ''V13.0 20140204 当年・過年度区分=国保以外  都道府県コード（A08）なら加入保険者数(B46)＞0  V8.2             ----- UPD START
                If (CNum(.A_08) = 1) And (CNum(.B_46) = 0) Then
                    ' This branch is for A_08 equal to 1 with B_46 zero. It is the only branch of
                    ' rule 198 that lists three items, A08, B46 and A21.
                    datacheck_se_errors.err_no_198 = "1" '' A08,B46
                    kj_errmsg_item_info_se.Item(514, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_item_info_se.Item(514, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B46" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_item_info_se.Item(514, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(514).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                Else
                    '' 1  都道府県コード なら 加入者数 誤り
                    If (CNum(.A_08) = 1) Then
                        ' A_08 is 1 but B_46 is nonzero. This still fails, reusing slot 514 with
                        ' only A08 and A21 listed.
                        datacheck_se_errors.err_no_198 = "1" '' A21, B46 is Not 国保
                        kj_errmsg_item_info_se.Item(514, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_item_info_se.Item(514, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(514).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFourth = False
                    Else
                        '' 国保以外 加入者数　０ならば エラー
                        If CNum(.B_46) = 0 Then
                            ' A_08 is not 1 and B_46 is zero, so slot 514 lists B46 and A21.
                            datacheck_se_errors.err_no_198 = "1" '' A21, B46 is Not 国保
                            kj_errmsg_item_info_se.Item(514, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B46" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_item_info_se.Item(514, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(514).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            SE_chkSetaiFourth = False
                        End If
                    End If
                End If
                ''''V13.0 20140204 当年・過年度区分=国保以外  都道府県コード（A08）なら加入保険者数(B46)＞0----- UPD END
            End If

            '' V12.0  B46　保険者数　なし　O16　ありは、すでにチェック済み----- ADD START
            datacheck_se_errors.err_no_199 = "0"
            ' The four cross-record flags 199 to 202 are all cleared before the loop, so a
            ' mismatch with any single record in the array leaves its flag at "1".
            datacheck_se_errors.err_no_200 = "0"
            datacheck_se_errors.err_no_201 = "0"
            datacheck_se_errors.err_no_202 = "0"
            '' V13.0 保険者数、国保合算
            If (CNum(.A_21) = 1) Or (CNum(.A_21) = 3) Or (CNum(.A_21) = 5) Then
                ' Compares the current record with each entry of kj_se_details_All_rec, starting
                ' from index 1, so element 0 is never examined. The loop keeps going after a
                ' mismatch. Repeated mismatches rewrite the same slot with the same bytes.
                For i = 1 To UBound(kj_se_details_All_rec)
                    '' V13.0 保険者数、国保合算
                    If (CNum(kj_se_details_All_rec(i).A_21) = 3) Or (CNum(kj_se_details_All_rec(i).A_21) = 5) Then

                        ' The B_44 and E_44 comparisons against another record whose A_21 is 3 or
                        ' 5 happen only when the current A_21 is also 3 or 5. A current A_21 of 1
                        ' skips them, and a current A_21 of 5 takes part here.
                        If (CNum(.A_21) = 3) Or (CNum(.A_21) = 5) Then
                            ' Values are compared after CNum. A record with B_44 = 2 against
                            ' another with B_44 = 3 sets err_no_199 and slot 515.
                            If CNum(.B_44) <> CNum(kj_se_details_All_rec(i).B_44) Then
                                datacheck_se_errors.err_no_199 = "1" '' B44,
                                kj_errmsg_item_info_se.Item(515, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B44" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_item_info_se.Item(515, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(515).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiFourth = False
                            End If
                            ''V13.0 20140207 退職者加入者数チェック 20140207
                            If CNum(.E_44) <> CNum(kj_se_details_All_rec(i).E_44) Then
                                datacheck_se_errors.err_no_200 = "1" '' E44,
                                kj_errmsg_item_info_se.Item(516, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E44" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_item_info_se.Item(516, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(516).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiFourth = False
                            End If
                        End If
                        '' V13.0 保険者数、国保合算
                    ElseIf CNum(kj_se_details_All_rec(i).A_21) = 1 Then

                        '' V13.0 保険者数、国保合算
                        '' 国保は、医療分の加入者数をチェックする
                        If (CNum(.A_21) = 1) Then

                            If CNum(.B_44) <> CNum(kj_se_details_All_rec(i).B_44) Then
                                datacheck_se_errors.err_no_201 = "1" '' B44,
                                kj_errmsg_item_info_se.Item(517, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B44" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_item_info_se.Item(517, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(517).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiFourth = False
                            End If
                            ''V13.0 20140207 退職者加入者数チェック 20140207
                            If CNum(.E_44) <> CNum(kj_se_details_All_rec(i).E_44) Then
                                datacheck_se_errors.err_no_202 = "1" '' E44,
                                kj_errmsg_item_info_se.Item(518, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E44" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_item_info_se.Item(518, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(518).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiFourth = False
                            End If
                        End If
                    End If
                Next
            End If
            '' V12.0  B46　保険者数　なし　O16　ありは、すでにチェック済み----- ADD END

            datacheck_se_errors.err_no_203 = "0"
            ' When A_21 is 7, the B_47, E_47 and C_47 values must add up to more than zero. The
            ' empty Then branch is the passing case, so a sum of 0, or a negative sum, raises rule
            ' 203 with four items.
            If CNum(.A_21) = 7 Then
                If (CNum(.B_47) + CNum(.E_47) + CNum(.C_47)) > 0 Then
                Else
                    datacheck_se_errors.err_no_203 = "1" '' A21,B47,E47,C47
                    kj_errmsg_item_info_se.Item(519, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A21" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_item_info_se.Item(519, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B47" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_item_info_se.Item(519, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E47" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_item_info_se.Item(519, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C47" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(519).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
            End If
        End With

        '' 地 位　内容　 　　　D02　 -----コピー
        '' 本　　人　　　　　1　
        '' 配 偶 者　　　　　2　 ⇒　性格区分  1:本人  2:配偶者  3:子  空白:チェックなし  4:被保険者以外
        '' 6 歳 ま で　　　　　3　
        '' 6 歳 か ら60 歳　　　　　4　
        '' 60 歳 か ら 70 歳
        If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
            ''1)　被保険者が存在する
            ''2)　被保険者の数と実際入力されているデータ行数が一致する
            ''のときにエラーとする
            wHonnin = False
            wIchiman = False
            ' Reads D_00 rows from kj_se_private_rec. When D_00 is "0" the loop body never runs,
            ' so both flags stay False and both gated groups below run. When D_00 is not numeric,
            ' this whole block is skipped.
            For i = 0 To CShort(Trim(kj_se_details_rec.D_00)) - 1
                ' Only D_02 values 1, 2 and 3 affect the flags. Any other value, such as 4, leaves
                ' both flags unchanged.
                Select Case CNum(kj_se_private_rec(i).D_02)
                    Case 1          ''1) 本人
                        wHonnin = True
                    Case 2, 3       ''1) 配偶者、子
                        wIchiman = True
                End Select
            Next i
            ' With no member row marked 1, the fields B_05, E_05, C_05, B_09, E_09 and C_09 must
            ' each be zero or less. Each field has its own flag and slot: 521 to 523, then 527 to
            ' 529. When a member marked 1 exists, flags 205 to 207 and 211 to 213 are not reset in
            ' this call and keep their previous values.
            If wHonnin = False Then   '' 本人
                '' E05-0 ２． 〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける----- ADD START
                datacheck_se_errors.err_no_205 = "0"
                If CNum(kj_se_details_rec.B_05) > 0 Then
                    datacheck_se_errors.err_no_205 = "1" ''B05
                    kj_errmsg_item_info_se.Item(521, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B05" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(521).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                '' E05-0 ２． 〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける----- ADD END

                '' E05-0 ２． 〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける----- ADD START
                datacheck_se_errors.err_no_206 = "0"
                If CNum(kj_se_details_rec.E_05) > 0 Then
                    datacheck_se_errors.err_no_206 = "1" ''E05
                    kj_errmsg_item_info_se.Item(522, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E05" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(522).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                '' E05-0 ２． 〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける----- ADD END

                '' E05-0 ２． 〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける----- ADD START
                datacheck_se_errors.err_no_207 = "0"
                If CNum(kj_se_details_rec.C_05) > 0 Then
                    datacheck_se_errors.err_no_207 = "1" ''C05
                    kj_errmsg_item_info_se.Item(523, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C05" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(523).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                '' E05-0 ２． 〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける----- ADD END

                '' E09-0 ２.〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける ----- ADD START
                datacheck_se_errors.err_no_211 = "0"
                If CNum(kj_se_details_rec.B_09) > 0 Then
                    datacheck_se_errors.err_no_211 = "1" ''B09
                    kj_errmsg_item_info_se.Item(527, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B09" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(527).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                '' E09-0 ２.〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける ----- ADD END

                '' E09-0 ２.〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける ----- ADD START
                datacheck_se_errors.err_no_212 = "0"
                If CNum(kj_se_details_rec.E_09) > 0 Then
                    datacheck_se_errors.err_no_212 = "1" ''E09
                    kj_errmsg_item_info_se.Item(528, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E09" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(528).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                '' E09-0 ２.〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける ----- ADD END

                '' E09-0 ２.〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける ----- ADD START
                datacheck_se_errors.err_no_213 = "0"
                If CNum(kj_se_details_rec.C_09) > 0 Then
                    datacheck_se_errors.err_no_213 = "1" ''C09
                    kj_errmsg_item_info_se.Item(529, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C09" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(529).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                '' E09-0 ２.〔D02-0地位〕が「1」(本人)以外の場合、〔D05-0生年月日〕のチェックをかける ----- ADD END
            End If

            ' With no member row marked 2 or 3, the fields B_25, E_25, C_25, B_29, E_29 and C_29
            ' must not be positive. They use slots 524 to 526 and 530 to 532. Otherwise flags 208
            ' to 210 and 214 to 216 are left as they were.
            If wIchiman = False Then  ''2)　被保険者の数と実際入力されているデータ行数が一致する
                datacheck_se_errors.err_no_208 = "0"
                If CNum(kj_se_details_rec.B_25) > 0 Then
                    datacheck_se_errors.err_no_208 = "1" '' B25
                    kj_errmsg_item_info_se.Item(524, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B25" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(524).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If

                datacheck_se_errors.err_no_209 = "0"
                If CNum(kj_se_details_rec.E_25) > 0 Then
                    datacheck_se_errors.err_no_209 = "1" '' E25
                    kj_errmsg_item_info_se.Item(525, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E25" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(525).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If

                datacheck_se_errors.err_no_210 = "0"
                If CNum(kj_se_details_rec.C_25) > 0 Then
                    datacheck_se_errors.err_no_210 = "1" '' C25
                    kj_errmsg_item_info_se.Item(526, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C25" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(526).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                ''V16.0　個人番号対応-------------------------------ADD STR
                datacheck_se_errors.err_no_214 = "0"
                If CNum(kj_se_details_rec.B_29) > 0 Then
                    datacheck_se_errors.err_no_214 = "1" '' B29
                    kj_errmsg_item_info_se.Item(530, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B29" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(530).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If

                datacheck_se_errors.err_no_215 = "0"
                If CNum(kj_se_details_rec.E_29) > 0 Then
                    datacheck_se_errors.err_no_215 = "1" '' E29
                    kj_errmsg_item_info_se.Item(531, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E29" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(531).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If

                datacheck_se_errors.err_no_216 = "0"
                If CNum(kj_se_details_rec.C_29) > 0 Then
                    datacheck_se_errors.err_no_216 = "1" '' C29
                    kj_errmsg_item_info_se.Item(532, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C29" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(532).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
                ''V16.0　個人番号対応-------------------------------ADD END
            End If
        End If

        datacheck_se_errors.err_no_217 = "0"
        ' Fails when exactly one of B_41 and E_41 is zero while the other is positive. Both zero
        ' passes, and both positive passes. B_41 = -1 with E_41 = 0 also passes, because neither
        ' side matches.
        If (CNum(kj_se_details_rec.B_41) = 0 And CNum(kj_se_details_rec.E_41) > 0) Or (CNum(kj_se_details_rec.B_41) > 0 And CNum(kj_se_details_rec.E_41) = 0) Then
            datacheck_se_errors.err_no_217 = "1" '' B41, E41
            kj_errmsg_item_info_se.Item(533, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B41" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_item_info_se.Item(533, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E41" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(533).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
            SE_chkSetaiFourth = False
        End If

        '' V13.0 再審査等、前期高齢者財政調整額、後期高齢者財政調整額、退職者一部負担金等 は、
        ''       保険者数にかかわらず、必須となった
        datacheck_se_errors.err_no_218 = "0"
        ' Unlike the paired rules around it, this rule needs both B_43 and E_43 to be nonzero
        ' whatever else the record holds. A zero in either field fails.
        If CNum(kj_se_details_rec.B_43) = 0 Or CNum(kj_se_details_rec.E_43) = 0 Then
            datacheck_se_errors.err_no_218 = "1" '' B43, E43
            kj_errmsg_item_info_se.Item(534, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B43" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_item_info_se.Item(534, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E43" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(534).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            SE_chkSetaiFourth = False
        End If

        datacheck_se_errors.err_no_219 = "0"
        ' Same pairing rule as B_41 and E_41, applied to B_47 and E_47. For example, B_47 = 5 with
        ' E_47 = 0 fails, and both 0 passes.
        If (CNum(kj_se_details_rec.B_47) = 0 And CNum(kj_se_details_rec.E_47) > 0) Or (CNum(kj_se_details_rec.B_47) > 0 And CNum(kj_se_details_rec.E_47) = 0) Then
            datacheck_se_errors.err_no_219 = "1" '' B47, E47
            kj_errmsg_item_info_se.Item(535, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B47" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_item_info_se.Item(535, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E47" & vbNullChar).PadRight(8, Chr(0)))
            kj_errmsg_info_se.Err_Renamed(535).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
            SE_chkSetaiFourth = False
        End If

        '' E47-0 B47に何かデータがあるならば、E47-0、C47-0  何かしら値入っている事
        datacheck_se_errors.err_no_220 = "0"
        ' A positive C_47 needs both B_47 and E_47 to be nonzero. When C_47 is zero or less, the
        ' rule does not apply.
        If (CNum(kj_se_details_rec.C_47) > 0) Then
            If (CNum(kj_se_details_rec.B_47) = 0 Or CNum(kj_se_details_rec.E_47) = 0) Then
                datacheck_se_errors.err_no_220 = "1" '' B47, E47
                kj_errmsg_item_info_se.Item(536, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B47" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(536, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E47" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(536, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C47" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(536).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        datacheck_se_errors.err_no_221 = "0"
        ' The limit comes from the global kj_strIniValIryoFuka, converted with CNum. B_48 must not
        ' be positive while B_45 is below that limit. For example, a limit of 100 with B_45 = 99
        ' and B_48 = 1 fails, while B_45 = 100 passes.
        If CNum(kj_se_details_rec.B_45) < CNum(kj_strIniValIryoFuka) Then
            If CNum(kj_se_details_rec.B_48) > 0 Then
                datacheck_se_errors.err_no_221 = "1" '' B48, B45, CNum(kj_strIniValIryoFuka)
                kj_errmsg_item_info_se.Item(537, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B48" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(537, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(537).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        datacheck_se_errors.err_no_222 = "0"
        ' Same pattern as the B_45 rule, using E_45 against kj_strIniValKokiFuka and E_48 as the
        ' field that must stay zero, in slot 538.
        If CNum(kj_se_details_rec.E_45) < CNum(kj_strIniValKokiFuka) Then
            If CNum(kj_se_details_rec.E_48) > 0 Then
                datacheck_se_errors.err_no_222 = "1" '' E48, E45, CNum(kj_strIniValKokiFuka)
                kj_errmsg_item_info_se.Item(538, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E48" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(538, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("E45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(538).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        datacheck_se_errors.err_no_223 = "0"
        ' Same pattern again, using C_45 against kj_strIniValKaigoFuka and C_48, in slot 539.
        If CNum(kj_se_details_rec.C_45) < CNum(kj_strIniValKaigoFuka) Then
            If CNum(kj_se_details_rec.C_48) > 0 Then
                datacheck_se_errors.err_no_223 = "1" '' C48, C45, CNum(kj_strIniValKaigoFuka)
                kj_errmsg_item_info_se.Item(539, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C48" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(539, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(539).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        '' E05-0 【国民健康保険の場合】 B05 生年月日 は 放置老人のみ対象であるため、
        ''       【介護保険】の場合の 被保険者のみ入力必須となった
        datacheck_se_errors.err_no_224 = "0"
        ' When A_06 is 2, the first member row must not have D_02 equal to 4. Only row 0 is
        ' examined. The rule is skipped when D_00 is not numeric.
        If CNum(kj_se_details_rec.A_06) = 2 Then
            If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
                If CNum(kj_se_private_rec(0).D_02) = 4 Then
                    datacheck_se_errors.err_no_224 = "1" ''D02-0	性格
                    kj_errmsg_item_info_se.Item(540, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D02-0" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_item_info_se.Item(540, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("A06" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(540).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
            End If
        End If

        '' E08-b	D08-b	食事日数	 ２１〜   　                  
        '' E10-b	D10-b	自己負担額	 ２１〜    
        '' E11-b	D11-b	一部負任金	 ２１〜   
        '' E12-b	D12-b	食事標準負担額減額入院日数	  ２１〜  
        '' E13-b	D13-b	食事標準負担額減額1額	  ２１〜
        '' E14-b	D14-b	食事標準負担額減額2額	 ２１〜    
        '' E15-b	D15-b	減額認定者の総所得額	 ２１〜
        '' E16-b	D16-b	高額区分	          ２０３０
        ''クリア
        For i = 0 To UBound(datacheck_se_errors.err_no_225) - 1
            ' Resets the per-member flags from index 0 up to one below the array's upper bound,
            ' before the member loop sets any of them.
            datacheck_se_errors.err_no_225(i) = "0"
        Next i
        If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
            For i = 0 To CShort(Trim(kj_se_details_rec.D_00)) - 1
                '' 食事日数
                '' 自己負担額
                '' 一部負任金
                '' 食事標準負担額減額入院日数
                '' 食事標準負担額減額1額
                '' 食事標準負担額減額2額
                '' E15-b	D15-b	総所得額	 ２１〜
                If (CNum(kj_se_private_rec(i).D_08) + CNum(kj_se_private_rec(i).D_12) + CNum(kj_se_private_rec(i).D_13)) > 0 Then

                    '' V14.0-----ADD STR 総所得額をチェックする
                    If (CNum(kj_se_private_rec(i).D_15) <> 330000) Then
                        ' A member row with any positive total of D_08 + D_12 + D_13 must have
                        ' D_15 exactly 330000. Member i uses slot 541 + i, so member 2 writes slot
                        ' 543 with the items "D08-2", "D12-2", "D13-2" and "D15-2".
                        datacheck_se_errors.err_no_225(i) = "1"
                        '' V14.0-----ADD END 総所得額をチェックする

                        kj_errmsg_item_info_se.Item(541 + i, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08" & "-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_item_info_se.Item(541 + i, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D12" & "-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_item_info_se.Item(541 + i, 2).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D13" & "-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_item_info_se.Item(541 + i, 3).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D15" & "-" & i & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(541 + i).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        SE_chkSetaiFourth = False
                    End If
                End If
            Next i
        End If

        '' V13.0----- ADD START
        '' D16-0 高額区分はチェックの最後に行なうこと
        Dim wM As Double = 0
        Dim wN As Double = 0
        ' wO totals D_16 over all member rows. Rules 204, 226 and 229 test it. It stays 0 when
        ' D_00 is not numeric, because the summing loop is then skipped.
        Dim wO As Double = 0
        ' wP totals D_08 + D_12 + D_13 like wM, except that row 0 is left out when its D_02 is 4.
        ' Rows 1 onward are always included.
        Dim wP As Double = 0

        If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
            wHonnin = False
            wIchiman = False
            For i = 0 To CShort(Trim(kj_se_details_rec.D_00)) - 1
                '' 食事日数
                '' 自己負担額
                '' 一部負任金
                '' 食事標準負担額減額入院日数
                '' 食事標準負担額減額1額
                '' 食事標準負担額減額2額
                '' E15-b	D15-b	総所得額	 ２１〜
                wM = wM + CNum(kj_se_private_rec(i).D_08) + CNum(kj_se_private_rec(i).D_12) + CNum(kj_se_private_rec(i).D_13)
                wN = wN + (CNum(kj_se_private_rec(i).D_15))
                wO = wO + (CNum(kj_se_private_rec(i).D_16))
                ''---------ADD START--------------------------------
                If i = 0 Then
                    ' For example, take two rows with amounts of 10 each. If row 0 has D_02 = 4,
                    ' the result is wM = 20 and wP = 10. With any other D_02 in row 0, both totals
                    ' are 20.
                    If CNum(kj_se_private_rec(0).D_02) <> 4 Then ''被保険者以外の場合は、該当処理を行う
                        wP = wP + CNum(kj_se_private_rec(i).D_08) + CNum(kj_se_private_rec(i).D_12) + CNum(kj_se_private_rec(i).D_13)
                    End If
                Else

                    wP = wP + CNum(kj_se_private_rec(i).D_08) + CNum(kj_se_private_rec(i).D_12) + CNum(kj_se_private_rec(i).D_13)
                End If
                ''---------ADD END----------------------------------
            Next i
        End If

        datacheck_se_errors.err_no_204 = "0"

        ' A negative D_16 total sets err_no_204. Slot 520 and the False result are written only
        ' inside the D_00 numeric test, which always holds here, since wO can only be nonzero
        ' after the loop has run.
        If wO < 0 Then
            datacheck_se_errors.err_no_204 = "1" '' D16 
            If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
                kj_errmsg_item_info_se.Item(520, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D16" & "-0" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(520).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        datacheck_se_errors.err_no_226 = "0"
        ' Below a combined D_08/D_12/D_13 total of 330000, the D_16 total must be exactly 0. For
        ' example, wM = 200000 with wO = 1 fails, while wM = 330000 skips the rule whatever wO
        ' holds.
        If (wM < 330000) Then
            ''未満なら　高額区分は、入ってはいけない
            If wO = 0 Then
            Else
                '' D16 
                datacheck_se_errors.err_no_226 = "1" '' D16 
                kj_errmsg_item_info_se.Item(554, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D08" & "-0" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(554).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        datacheck_se_errors.err_no_227 = "0"
        If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
            For i = 0 To CShort(Trim(kj_se_details_rec.D_00)) - 1
                ' Builds the birth text from D_05 plus "01". It also builds a reference text from
                ' kj_strIniValNengo, two-digit kj_strIniValNendoW, two characters from position 5
                ' of kj_strIniValUsedYear, and "30". kj_GetAge receives both and writes wAgeVal.
                wAge = kj_se_private_rec(i).D_05 & "01"
                Call kj_GetAge(wAge, kj_strIniValNengo & VB6.Format(kj_strIniValNendoW, "00") & VB6.Format(Mid(kj_strIniValUsedYear, 5, 2), "00") & "30", wAgeVal)
                If IsNumeric(wAgeVal) = True Then
                    ' The loop stops at the first member whose wAgeVal is numeric and between 39
                    ' and 66 inclusive. The text in wAgeVal is converted for this numeric
                    ' comparison.
                    If 39 <= wAgeVal And wAgeVal <= 66 Then
                        Exit For
                    End If
                End If
            Next
            ' After a For loop that finishes without Exit For, i equals the row count. So the rule
            ' fires only when no member matched and C_45 is positive. When D_00 is "0", the loop
            ' never runs and i is 0, which also equals the count.
            If i = CShort(Trim(kj_se_details_rec.D_00)) Then
                If CNum(kj_se_details_rec.C_45) > 0 Then
                    datacheck_se_errors.err_no_227 = "1" ''
                    kj_errmsg_item_info_se.Item(555, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("D05" & "-0" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(555).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiFourth = False
                End If
            End If
        End If

        '' 40未満の場合
        datacheck_se_errors.err_no_228 = "0"
        ' A positive C_45 needs C_43 to be nonzero. This rule does not depend on any member row.
        If CNum(kj_se_details_rec.C_45) > 0 Then
            If CNum(kj_se_details_rec.C_43) = 0 Then
                datacheck_se_errors.err_no_228 = "1" '' C43, C45
                kj_errmsg_item_info_se.Item(556, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C43" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_item_info_se.Item(556, 1).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("C45" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(556).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                SE_chkSetaiFourth = False
            End If
        End If

        datacheck_se_errors.err_no_229 = "0"
        If IsNumeric(Trim(kj_se_details_rec.D_00)) Then
            ' D_02 is compared as raw text here, not through CNum. Row 0 must hold exactly "1",
            ' "2" or "3" for the B_41 check below to apply.
            If kj_se_private_rec(0).D_02 = "1" Or kj_se_private_rec(0).D_02 = "2" Or kj_se_private_rec(0).D_02 = "3" Then
                If wO = 0 Then  ''高額区分
                    '' 再計算申請、再審査対象レセプトは、高額区分をＯＦＦ
                    If CNum(kj_se_details_rec.B_41) > 0 Then
                        datacheck_se_errors.err_no_229 = "1" '' B41,
                        kj_errmsg_item_info_se.Item(557, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B41" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(557).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiFourth = False
                    End If
                End If
            End If
        End If

        '' V14.0 一世帯ごとの限度額（入院・外来、外来の場合は個人ごと）2,000万円を超える場合 世帯合計で
        ''       D48-b	D48-b	再審査等	 ２１〜 (２１以外入ってはいけない)
        datacheck_se_errors.err_no_230 = "0"
        ' When wP exceeds 20000000, B_48 must be nonzero. This rule returns False at once instead
        ' of continuing, which is the same as falling through because it is the final check.
        If wP > 20000000 Then
            If CNum(kj_se_details_rec.B_48) = 0 Then
                datacheck_se_errors.err_no_230 = "1" '' B48, wP
                kj_errmsg_item_info_se.Item(558, 0).Item_no = System.Text.Encoding.GetEncoding(932).GetBytes(("B48" & vbNullChar).PadRight(8, Chr(0)))
                kj_errmsg_info_se.Err_Renamed(558).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                Return False
            End If
        End If
        '' V13.0----- ADD END

        Exit Function

DaChk_error:
        ' Reached from any runtime error in the checks. It sets the general flag err_no_000 and
        ' slot 0. Flags from checks that had not run yet are not reset in this call.
        datacheck_se_errors.err_no_000 = "1"                                    ''エラー
        kj_errmsg_info_se.Err_Renamed(0).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
        SE_chkSetaiFourth = False
    End Function

End Module
