Imports System.Text
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module kj_HFCommon_v08


    ''' <summary>
    ''' Checks the main record and its entries held in kj_HFVariable_v08. The results go only into
    ''' the Err_Flg bytes of kj_errmsg_info_ki.Err_Renamed, and the method returns nothing. Each
    ''' check clears its slot with "0" or sets "1" or "2". The level comes from that slot's own
    ''' Err_Knd, except in check 4-②, which always sets "1". Some checks write their slot only when
    ''' their precondition holds, so otherwise the slot keeps its value from an earlier run. A
    ''' non-numeric K_50 throws out of the method. So does a non-numeric K_51 other than a single
    ''' space in any entry from index 9 on.
    ''' </summary>
    Public Sub kumiai_chk()
        Dim i As Short
        Dim j As Short
        ' Set to K_50 minus one, so the loop visits indexes 0 to K_50 - 2. For example, K_50 = "5"
        ' gives 4 and entries 0 to 3, and K_50 = "1" gives 0 and no entries at all.
        Dim shoDataCnt As Short
        Dim intMax_Roujin_Age As Integer
        ' Age of the main record in the reference month, as text. It is used only as the bar in
        ' check 3-⑦.
        Dim strChkAge As String
        ' Reused for each entry's age. It is recomputed before each use, so no value carries over
        ' between checks or entries.
        Dim strChkAge2 As String
        ' Counts category "1" entries across all indexes for check 5. It is reset on every call.
        Dim shoChkCnt As Short

        ' The configured value is converted implicitly to Integer and throws if it is not numeric.
        intMax_Roujin_Age = kj_HFVariable_v08.kj_strIniValRoujinAge
        ' Holds characters 5 and 6 of kj_strIniValUsedYear. It fills the month position of every
        ' reference date, and check 4-② compares it with the entry's birth month.
        Dim useYear As Object

        '対象報酬人数のチェック
        shoDataCnt = CType(CStr(kj_HFVariable_v08.kj_ki_details_rec.K_50), Double) - 1

        'チェック用に使用月を乗せる
        useYear = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)

        '被保険者の生年月日を求める（　チェック１－⑨　のチェック）　
        '必要なのは算定月の満年齢
        Dim birthDate As String = Mid(kj_HFVariable_v08.kj_ki_private_rec.K_53, 1, 1) &
        Mid(kj_HFVariable_v08.kj_ki_private_rec.K_53, 2, 2) & Mid(kj_HFVariable_v08.kj_ki_private_rec.K_53, 4, 2) & "01"
        ' The birth date is the first five characters of K_53 with day "01", and the reference
        ' date is day "30" of the configured year and month. For example, a K_53 beginning "30512"
        ' gives birthDate "3051201".
        Dim warekiDate As String = kj_HFVariable_v08.kj_strIniValNengo &
                VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(CStr(useYear), "00") & "30"
        ' kj_GetAge signals failure with False, and the age is read from strChkAge after the call.
        If kj_GetAge(birthDate, warekiDate, strChkAge) = False Then
            strChkAge = "?"
        End If
        '２０１８年２月診療分からのプログラム。　年齢計算が上手くできないとき　20181206
        If strChkAge = "?" Then
            ' "-1" keeps the later CDbl and Val calls from throwing. A failed age therefore never
            ' exceeds the limit, always counts as under 18 and under 16, and makes every valid age
            ' pass the >= test in check 3-⑦.
            strChkAge = "-1"
        End If

        ' The counter must start at zero here because check 5 compares its final total with 1.
        shoChkCnt = 0

        '複数限度額チェック
        For i = 0 To shoDataCnt - 1
            ' Every read in this block, such as .K_51, .K_52 and .K_53, comes from entry i. The
            ' main record is always named in full.
            With kj_HFVariable_v08.kj_ki_private_rec2(i)

                ' Only entries from index 9 on get the per-entry checks, and j = i - 9 maps them
                ' onto the error slots, so i = 9 writes slots 32, 47, 60, 88, 101, 114 and 127.
                ' Entries 0 to 8 only add to the count and get check 1-⑦.
                If i >= 9 Then
                    ' The offset is 0 for the first checked entry. When the loop ends below index
                    ' 9, none of the slots from 32, 47, 60, 88, 101, 114 or 127 are touched.
                    j = i - 9
                    '（　チェック１－⑨　のチェック）
                    '必要なのは入力された算定月の満年齢
                    birthDate = Mid(.K_53, 1, 1) &
                    Mid(.K_53, 2, 2) & Mid(.K_53, 4, 2) & "01"
                    warekiDate = kj_HFVariable_v08.kj_strIniValNengo &
                            VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(CStr(useYear), "00") & "30"

                    ' This age drives checks 4-② to 3-⑦ for this entry only.
                    If kj_GetAge(birthDate, warekiDate, strChkAge2) = False Then
                        strChkAge2 = "?"
                    End If
                    '２０１８年２月診療分からのプログラム。　年齢計算が上手くできないとき　20181206
                    If strChkAge2 = "?" Then
                        strChkAge2 = "-1"
                    End If
                    'エラーチェック　限度額　必須入力

                    If .K_51 = " " Then
                        ' Err_Knd is read as Shift_JIS up to its first null, then the character at
                        ' position kj_strIniUserType decides the level: "1" sets flag "1",
                        ' anything else sets "2". Err_Knd must hold a null, or Left gets -1 and
                        ' throws.
                        If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                            ' Err_Flg is replaced by a new two-byte array, the digit followed by a
                            ' null. This matches the null-terminated form in which Err_Knd is
                            ' read.
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        Else
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        End If
                    Else
                        'エラーチェック　限度額区分　値チェック
                        If (CType(CStr(.K_51), Short) < 1 Or CType(CStr(.K_51), Short) > 4) Then
                            ' The parse in the condition above applies to any K_51 other than a
                            ' single space. "1" to "4" pass, while "0" or "5" land here and are
                            ' flagged.
                            If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            Else
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            End If

                        Else
                            ' Only a K_51 in 1 to 4 clears slot 32 + j.
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(32 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                        End If
                    End If
                    '（　チェック１－④　のチェック）
                    If kj_DataChkCommon.kj_ChkSex(.K_52) Then
                        ' A True result from kj_ChkSex clears slot 47 + j, and False flags it.
                        kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(47 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                        'エラーチェック　性別値チェック
                    Else
                        ' The same level lookup as for slot 32 + j, read from slot 47 + j's own
                        ' Err_Knd. Each slot can have its own level.
                        If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(47 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(47 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(47 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        Else
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(47 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                        End If
                    End If

                    '（　チェック4－①　のチェック）
                    If (.K_51 = "1") Then

                        'エラーチェック　世帯主と記号が一致しない
                        If (kj_HFVariable_v08.kj_ki_private_rec.K_52 = .K_52) Then
                            ' A category "1" entry is flagged when its K_52 equals the main
                            ' record's K_52.
                            If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(60 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(60 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(60 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            Else
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(60 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            End If
                        Else
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(60 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                        End If
                    Else
                        ' Any category other than "1" clears slot 60 + j, so the slot is written
                        ' for every checked entry.
                        kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(60 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                    End If
                    '（　チェック4－②　のチェック）
                    If .K_51 <> "0" Then

                        'エラーチェック　算定月に被保険者が６０～７４歳
                        If (CDbl(strChkAge2) > intMax_Roujin_Age) Then

                            '官公他７０後期高齢と、組合の６５歳以上７４歳
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(88 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                        Else

                            'エラーチェック　算定月に被保険者が７５歳以上
                            If (CDbl(strChkAge2) = intMax_Roujin_Age) And (useYear <> Mid(.K_53, 4, 2)) Then

                                '官公他７５歳異常の場合と、組合は７５歳に到達する月に１回でいい
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(88 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            Else
                                ' This clears the flag when the age is below the limit, or at the
                                ' limit while useYear equals the birth month. With a limit of 75,
                                ' age 75 in the birth month clears it, while age 75 in another
                                ' month, or age 76, sets it. A K_51 of "0" skips the whole check,
                                ' and slot 88 + j keeps its earlier value.
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(88 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                            End If
                        End If
                    End If
                    '（　チェック4－③　のチェック）
                    If .K_51 = "1" And .K_52 = "1" Then
                        ' Slot 101 + j is written only for K_51 = "1" with K_52 = "1", and any
                        ' other pair leaves it unchanged. Ages 0 to 17 are flagged, and so is a
                        ' failed age of -1.
                        If (CDbl(strChkAge2) < 18) Then
                            If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(101 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(101 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(101 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)

                            Else
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(101 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)

                            End If
                        Else
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(101 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                        End If
                    End If
                    '（　チェック4－④　のチェック）
                    If .K_51 = "1" And .K_52 = "2" Then
                        ' Same shape as check 4-③, but for K_52 = "2" and a bar of 16, on slot 114
                        ' + j. For example, age 15 is flagged and age 16 clears the slot.
                        If (CDbl(strChkAge2) < 16) Then
                            If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(114 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(114 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(114 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)

                            Else
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(114 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)

                            End If
                        Else
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(114 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                        End If
                    End If
                    'チェック3-⑦
                    If .K_51 = "2" Then

                        ' Any valid age is >= -1, so if the first age could not be computed, every
                        ' category "2" entry is flagged.
                        If Val(strChkAge2) >= Val(strChkAge) Then
                            ' Equal ages are flagged too. An entry aged 40 against a main age of
                            ' 40 is flagged, while 39 against 40 clears the slot. Any category
                            ' other than "2" leaves slot 127 + j unchanged.
                            If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(127 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(127 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(127 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                            Else
                                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(127 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                            End If

                        Else

                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(127 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                        End If
                    End If
                End If

                'チェック4-⑤　のチェック
                If .K_51 = "1" Then
                    ' Every entry is counted, including indexes 0 to 8, and check 5 reads the
                    ' total after the loop.
                    shoChkCnt += 1
                End If

                ' From here j is the plain index, so check 1-⑦ covers every entry starting at slot
                ' 65.
                j = i
                '（　チェック1－⑨　のチェック）
                '必要なのは入力された診療年月の満年齢
                birthDate = Mid(.K_53, 1, 1) &
                Mid(.K_53, 2, 2) & Mid(.K_53, 4, 2) & "01"
                ' This part runs for every entry, including indexes 0 to 8, which skipped the
                ' block above. The age is therefore computed again from the same inputs.
                warekiDate = kj_HFVariable_v08.kj_strIniValNengo &
                        VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(CStr(useYear), "00") & "30"
                ' A failed calculation always ends as "-1", which is the only value that check 1-⑦
                ' treats as an error.
                If kj_GetAge(birthDate, warekiDate, strChkAge2) = False Then
                    strChkAge2 = "?"
                End If
                '２０１８年２月診療分からのプログラム。　年齢計算が上手くできないとき　20181206
                If strChkAge2 = "?" Then
                    strChkAge2 = "-1"
                End If
                'チェック1-⑦　のチェック
                If strChkAge2 = "-1" Then

                    ' Flags slot 65 + j at the level from its own Err_Knd when the entry's age
                    ' could not be computed.
                    If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(65 + j).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(65 + j).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                        kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(65 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
                    Else
                        kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(65 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
                    End If
                Else
                    ' Any age that was computed, even an unusual one, clears slot 65 + j.
                    kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(65 + j).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
                End If
            End With
        Next

        'チェック5（入力された合計額の複数限度額が 2 件以上となっている。）
        If shoChkCnt > 1 Then
            ' Slot 35 is also 32 + j when i = 12. This runs after the loop, so its value is the
            ' one left.
            If Mid(Trim(Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(35).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(35).Err_Knd), vbNullChar) - 1)), kj_HFVariable_v08.kj_strIniUserType, 1) = "1" Then
                ' Two or more category "1" entries anywhere in the list flag slot 35.
                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(35).Err_Flg = Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
            Else
                kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(35).Err_Flg = Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
            End If
        Else
            ' Zero or one category "1" entry clears slot 35.
            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(35).Err_Flg = Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the text has neither an ASCII "." nor a full-width "．", and also when it
    ''' is empty.
    ''' </summary>
    Public Function kumiai_ChkPeriod(ByRef i_strPeriodChk As String) As Boolean

        ' InStr returns 0 when the character is absent, so both searches must return 0 for True.
        ' For example, "12.5" and "12．5" give False, while "125" gives True. The ByRef argument is
        ' only read.
        If 0 = InStr(1, i_strPeriodChk, ".") And 0 = InStr(1, i_strPeriodChk, "．") Then
            Return True
        Else
            Return False
        End If

    End Function


End Module
