' Validates the household partial-burden fields of one claim: the member count in header field
' A_22 and the amount in A_23. Each is checked against a fixed range, then against limits that
' depend on the detail record's A_08 class, then against the D_06 codes of the member rows in
' kj_se_private_rec. SE_chkSetaiFifth reads the shared records kj_header_rec, kj_se_details_rec
' and kj_se_private_rec, so they must be loaded before it is called. It writes results into the
' shared datacheck_se_errors flags and the kj_errmsg_item_info_se and kj_errmsg_info_se message
' tables. Any runtime error goes to a single handler that raises the generic error 000.
Imports System.Text
Imports System.Windows.Forms
Imports gl_SLCommon32.gf_Common_Backup_mod
Imports kj_HokensyaMenu_v20.gf_Common_Menu
Imports kj_HokensyaMenu_v20.gf_Common_Hokensya
Partial Module kj_DataChkCommon

    '**昭和第10回 追加
    ''' <summary>
    ''' 昭和第10回
    ''' 柔道整復
    ''' マスタを持つ項目をチェックする
    ''' </summary>
    Public Function SE_chkSetaiFifth() As Boolean
        ' Holds A_22 as parsed; it stays 0 when A_22 is blank, but the limit checks that read it
        ' only run when A_22 is filled.
        Dim count As Short
        ' Parsed from A_23 once and reused by every later limit check; each of those checks also
        ' requires A_23 to be filled, so it is never read unset.
        Dim cost As Double
        ' Per-household thresholds, each built as 330,000 plus a per-member increment times count.
        Dim first, second As Decimal
        ' Any exception, such as non-numeric text in A_22, A_23 or D_00 or a member index past the
        ' array, jumps to the handler at the end.
        On Error GoTo err_se_Level1_chkSetai
        ' Starts True; each failed check sets False, and most checks keep going, so one pass can
        ' flag several errors.
        SE_chkSetaiFifth = True

        ' Inside the With block, .A_08 and .D_00 come from the detail record, while A_22 and A_23
        ' are always read from kj_header_rec.
        With kj_se_details_rec
            ''詳細2行目項目
            ' "A22";
            '**昭和第10回 追加
            datacheck_se_errors.err_no_231 = "0"
            ' Together with the line above, these clear flags 231 to 238, so only checks that fail
            ' in this call leave a "1".
            datacheck_se_errors.err_no_232 = "0"
            datacheck_se_errors.err_no_233 = "0"
            datacheck_se_errors.err_no_234 = "0"
            datacheck_se_errors.err_no_235 = "0"
            datacheck_se_errors.err_no_236 = "0"
            datacheck_se_errors.err_no_237 = "0"
            datacheck_se_errors.err_no_238 = "0"
            If Trim(kj_header_rec.A_22) <> "" Then
                ' Convert.ToInt16 throws on a decimal or on text outside the Short range, which
                ' sends control to the handler before the range test.
                count = Convert.ToInt16(Trim(kj_header_rec.A_22))
                ' Valid range is 1 to 99. A value such as 0 or 120 sets error 231, but count keeps
                ' it and the limit checks below still use it.
                If count < 1 Or count > 99 Then
                    datacheck_se_errors.err_no_231 = "1"
                    'エラー内容：世帯一部負担項目は1～99のデータをセット
                    kj_errmsg_item_info_se.Item(559, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, Chr(0)))
                    ' Item names are stored as code page 932 bytes, null-terminated and
                    ' null-padded to 8 bytes. The message flag is a null-terminated "1" or "2".
                    kj_errmsg_info_se.Err_Renamed(559).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFifth = False
                End If
            End If

            ' "A23";
            '**昭和第10回 追加
            If Trim(kj_header_rec.A_23) <> "" Then
                cost = Convert.ToDouble(Trim(kj_header_rec.A_23))
                ' Inclusive range is 0 to 99,999,999,999, so a negative or 12-digit amount sets
                ' error 232.
                If cost < 0 Or cost > 99999999999 Then
                    datacheck_se_errors.err_no_232 = "1"
                    'エラー内容：世帯一部負担金はセットできません
                    kj_errmsg_item_info_se.Item(560, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(560).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    SE_chkSetaiFifth = False
                End If
            End If

            ' 世帯一部負担金＝A23
            '**昭和第10回 追加
            If Trim(kj_header_rec.A_23) <> "" Then
                ' Classes 6, 7 and 8 have a flat cap that ignores count: 330,001 fails with error
                ' 233, while 330,000 passes.
                If CNum(.A_08) = 6 Or CNum(.A_08) = 7 Or CNum(.A_08) = 8 Then
                    If cost > 330000 Then
                        datacheck_se_errors.err_no_233 = "1"
                        'エラー　・高額医療限度額 世帯上限 過缶
                        kj_errmsg_item_info_se.Item(561, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                        ' Message 561 names both fields involved, A23 in slot 0 and A08 in slot 1.
                        kj_errmsg_item_info_se.Item(561, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(561).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiFifth = False
                    End If
                End If
            End If

            '　【対象白】①　④（限度額区分3.4.5）
            '　※　Ａ２２：A23
            '　世帯一部負担金　：　Ａ２３
            '　(A23 / A22 > 「330,000+85,000」≦ 「330,000 + 50,000」A22
            '　※A22*3人目以降85,000円を加算する
            If Trim(kj_header_rec.A_22) <> "" And Trim(kj_header_rec.A_23) <> "" Then
                ' Needs both fields filled. Classes 3–5, then 2, then 1 form one else-chain, so at
                ' most one of these limit checks applies per claim.
                If CNum(.A_08) = 3 Or CNum(.A_08) = 4 Or CNum(.A_08) = 5 Then
                    ' With count 2, first is 500,000. An amount of 400,000 falls in (330,000,
                    ' 500,000] and sets error 234, while 300,000 or 600,000 pass.
                    first = 330000 + (85000 * count)
                    If cost > 330000 Then
                        If cost <= first Then
                            datacheck_se_errors.err_no_234 = "1"
                            'エラー　・高額医療限度額 世帯上限
                            kj_errmsg_item_info_se.Item(562, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                            ' This message fills slots 0, 2 and 3; slot 1 is not written here.
                            kj_errmsg_item_info_se.Item(562, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_item_info_se.Item(562, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(562).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiFifth = False
                        End If
                    End If
                Else
                    'How to パラメータファイル.doc 高額（長期）の適用区分による外来自己負担額等の上限に関する処理仕様等について
                    '（限度額区分②⑤）
                    If CNum(.A_08) = 2 Then
                        '世帯一部負担金　：　A23
                        '(4) (A23 /A22 = 6万～4200万)　※A22は1～99とし、それ以上はエラー
                        'エラー　・高額医療限度額 世帯上限
                        '(A23 /A22 > 85,000の場合 ＆ A23 / A22  ≦　520,000)
                        '※A22*3人目以降85,000円、２人目以降520,000円を加算する
                        '世帯一部負担金＝A23
                        '高額療養費限度額管理台帳０２　（A22）
                        'エラー内容：世帯一部負担金はセットできません
                        first = 330000 + (85000 * count)
                        ' With count 1, first is 415,000 and second is 850,000. An amount of
                        ' 500,000 sets error 235, while exactly 415,000 passes because the lower
                        ' bound is exclusive.
                        second = 330000 + (520000 * count)
                        If (cost > first) And (cost <= second) Then
                            datacheck_se_errors.err_no_235 = "1"
                            kj_errmsg_item_info_se.Item(563, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_item_info_se.Item(563, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_item_info_se.Item(563, 3).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, Chr(0)))
                            kj_errmsg_info_se.Err_Renamed(563).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            SE_chkSetaiFifth = False
                        End If
                    Else
                        If CNum(.A_08) = 1 Then
                            'Err_Flg = 2
                            '一部負担金　：　A23
                            '(A23 / A22 > 520,000の時）　※A22*２人目以降520,000円を加算する
                            '③ (A23 / A22 = > 3,000 ＆ A23 / A22  = <57,600　の時）　A22.x
                            '世帯一部負担金＝A23
                            '高額療養費限度額管理台帳０２　（A22）
                            'エラー内容：世帯一部負担金はセットできません
                            second = 330000 + (520000 * count)
                            ' Class 1 has only an upper bound: with count 2, second is 1,370,000,
                            ' so 1,400,000 sets error 236.
                            If cost > second Then
                                datacheck_se_errors.err_no_236 = "1"
                                kj_errmsg_item_info_se.Item(564, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_item_info_se.Item(564, 1).Item_no = Encoding.GetEncoding(932).GetBytes(("A08" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_item_info_se.Item(564, 2).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, Chr(0)))
                                kj_errmsg_info_se.Err_Renamed(564).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                                SE_chkSetaiFifth = False
                            End If
                        End If
                    End If
                End If
            End If

            ' Summarises the member rows' D_06 codes: in_kigo3 means some row has code 3, and
            ' in_kigo1 means some row has 1, 2 or 4.
            Dim in_kigo1, in_kigo3 As Boolean
            in_kigo1 = False
            in_kigo3 = False
            ' If D_00 is not numeric or is "0", no rows are read, both flags stay False, and
            ' neither presence check below can fail.
            If IsNumeric(Trim(.D_00)) Then
                For i As Int16 = 0 To Convert.ToInt16(Trim(.D_00)) - 1 Step 1
                    ' "A22" なし
                    If kj_se_private_rec(i).D_06 = "3" Then in_kigo3 = True
                    ' "A22" あり
                    If (kj_se_private_rec(i).D_06 = "1") Or (kj_se_private_rec(i).D_06 = "2") Or (kj_se_private_rec(i).D_06 = "4") Then in_kigo1 = True
                Next i
            End If
            ' Code 3 wins. Blank A_22 is accepted whenever any row has code 3, even alongside 1, 2
            ' or 4 rows. Otherwise any 1, 2 or 4 row makes A_22 required.
            If Trim(kj_header_rec.A_22) = "" Then
                ' A22 なし
                If in_kigo3 Then
                    ' OK
                Else
                    ' A0016,A22="" AND 世帯毎項目のＡ09="3"
                    ' A0017, A22="" AND 世帯毎項目のＡ09="1","2","4"
                    If in_kigo1 Then
                        'エラー内容：世帯一部負担項目は必須
                        datacheck_se_errors.err_no_237 = "1"
                        kj_errmsg_item_info_se.Item(565, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(565).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiFifth = False
                    End If
                End If
            Else
                ' A22 あり
                If in_kigo3 Then
                    ' A filled A_22 is rejected if any row has code 3, whatever the other rows
                    ' hold. The required and not-allowed cases share flag 237 and message 565.
                    datacheck_se_errors.err_no_237 = "1"
                    'エラー内容：世帯一部負担項目は入力不可
                    kj_errmsg_item_info_se.Item(565, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A22" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(565).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiFifth = False
                Else
                    ' OK
                End If
            End If

            ' Both flags are cleared so the second scan, for A_23, starts fresh with the same code
            ' groups.
            in_kigo1 = False
            in_kigo3 = False
            Dim in_kigo9 As Boolean = True
            If IsNumeric(Trim(.D_00)) Then
                For i As Int16 = 0 To Convert.ToInt16(Trim(.D_00)) - 1 Step 1
                    ' "A23" なし
                    If kj_se_private_rec(i).D_06 = "3" Then
                        in_kigo3 = True
                        in_kigo9 = False
                    End If
                    ' "A23" あり
                    If (kj_se_private_rec(i).D_06 = "1") Or (kj_se_private_rec(i).D_06 = "4") Then
                        in_kigo1 = True
                        in_kigo9 = False
                    ElseIf kj_se_private_rec(i).D_06 = "2" Then
                        in_kigo1 = True
                    ElseIf kj_se_private_rec(i).D_06 = "9" Then
                        in_kigo9 = False
                    End If
                Next i
            End If
            ' Same rule as for A_22 applied to A_23: code 3 permits a blank amount, any 1, 2 or 4
            ' row without a code 3 requires one, and code 3 with a filled amount is rejected under
            ' flag 238.
            If Trim(kj_header_rec.A_23) = "" Then
                ' A23 なし
                If in_kigo3 Then
                    ' OK
                Else
                    ' A0013="" AND 世帯毎項目のＡ09="3"
                    ' A0014="" AND 世帯毎項目のＡ09="1","2","4"
                    If in_kigo1 Then
                        'エラー内容：世帯一部負担金は必須
                        datacheck_se_errors.err_no_238 = "1"
                        kj_errmsg_item_info_se.Item(566, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                        kj_errmsg_info_se.Err_Renamed(566).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        SE_chkSetaiFifth = False
                        ' Returns at once with False. This is the last check, so nothing after it
                        ' is skipped.
                        Exit Function
                    End If
                End If
            Else
                ' A23 あり
                If in_kigo3 Then
                    datacheck_se_errors.err_no_238 = "1"
                    'エラー内容：世帯一部負担金は入力不可
                    kj_errmsg_item_info_se.Item(566, 0).Item_no = Encoding.GetEncoding(932).GetBytes(("A23" & vbNullChar).PadRight(8, Chr(0)))
                    kj_errmsg_info_se.Err_Renamed(566).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    SE_chkSetaiFifth = False
                    Exit Function
                Else
                    ' OK
                End If
            End If

            ' Ends the normal path so control never falls into the error label below.
            Exit Function
        End With
err_se_Level1_chkSetai:
        ' Marks generic error 000 with flag "1" and returns False. Flags set by checks that ran
        ' before the failure are left as they are.
        datacheck_se_errors.err_no_000 = "1"
        kj_errmsg_info_se.Err_Renamed(0).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
        SE_chkSetaiFifth = False
    End Function

End Module
