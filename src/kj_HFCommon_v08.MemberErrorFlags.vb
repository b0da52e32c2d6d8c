' Sets error flags 133 to 136 in kj_errmsg_info_ki for the current member from kj_ki_details_rec,
' kj_ki_private_rec and the first Val(K_50)-1 entries of kj_ki_private_rec2. Each age comes from
' kj_GetAge, which compares a birth value cut from K_53 with a reference date built from the ini
' era, fiscal year and the month in kj_strIniValUsedYear. Each flag is written as code page 932
' bytes of one digit plus a null terminator. The routine also writes the module-level schen_ki_*
' fields as scratch state.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module kj_HFCommon_v08

    Sub kumiai_err_chk()

        Dim i As Short
        Dim j As Short
        Dim kumiai_roujin_data_set_flg As Boolean
        Dim chinbo_flg As Boolean
        Dim kumiai_age As String
        Dim age_flg As Integer
        Dim clinic_age_flg As String
        Dim chk_kyoutuu_flg As String
        Dim ki_kyoutuu_value As String
        kumiai_age = ""
        clinic_age_flg = ""


        age_flg = CInt(kj_strIniValRoujinAge) '老人年齢
        Dim kyoutuu_flg_kumiai As Short


        ' Number of kj_ki_private_rec2 entries checked; a K_50 of "3" gives 2 (indexes 0 and 1),
        ' while "1", "" or "0" gives 0 or -1, so the loops below do not run.
        kyoutuu_flg_kumiai = CShort(Val(kj_ki_details_rec.K_50) - 1)

        ki_kyoutuu_value = Mid(kj_strIniValUsedYear, 5, 2)

        ' The birth part keeps only the first five characters of K_53 with day fixed to 01, e.g.
        ' "H0504" becomes "H050401"; the reference date always uses day 30.
        If kj_GetAge(Mid(kj_ki_private_rec.K_53, 1, 1) & Mid(kj_ki_private_rec.K_53, 2, 2) & Mid(kj_ki_private_rec.K_53, 4, 2) & "01", kj_strIniValNengo & Format(Val(kj_strIniValNendoW), "00") & Format(Val(ki_kyoutuu_value), "00") & "30", clinic_age_flg) = False Then
            clinic_age_flg = "?"
        End If
        If clinic_age_flg = "?" Then
            clinic_age_flg = "-1"
        End If

        kumiai_roujin_data_set_flg = True
        '「組合員データ」か「老人データ」で未発生を判断

        With kj_ki_details_rec
            ' VB Or does not short-circuit, so kumiai_ChkPeriod runs on every field listed even
            ' after one fails.
            If kumiai_ChkPeriod(.K_01) = False Or kumiai_ChkPeriod(.K_02) = False Or kumiai_ChkPeriod(.K_03) = False _
                Or kumiai_ChkPeriod(.K_04) = False Or kumiai_ChkPeriod(.K_11) = False Or kumiai_ChkPeriod(.K_12) = False _
                Or kumiai_ChkPeriod(.K_13) = False Or kumiai_ChkPeriod(.K_21) = False Or kumiai_ChkPeriod(.K_22) = False _
                Or kumiai_ChkPeriod(.K_23) = False Or kumiai_ChkPeriod(.K_31) = False Or kumiai_ChkPeriod(.K_32) = False _
                Or kumiai_ChkPeriod(.K_33) = False Or kumiai_ChkPeriod(.K_41) = False Or kumiai_ChkPeriod(.K_42) = False _
                Or kumiai_ChkPeriod(.K_43) = False Or kumiai_ChkPeriod(kj_ki_private_rec.K_54) = False Then '組合員フラグ追加()

                kumiai_roujin_data_set_flg = False
            End If
        End With

        If kumiai_roujin_data_set_flg = True Then
            With kj_ki_private_rec
                If kumiai_ChkPeriod(.K_51) = False Or kumiai_ChkPeriod(.K_52) = False Or kumiai_ChkPeriod(.K_53) = False Then
                    kumiai_roujin_data_set_flg = False
                End If
                ' Each extra member entry must also pass the same three-field check as the primary
                ' record.
                For j = 0 To CShort(kyoutuu_flg_kumiai - 1)
                    With kj_ki_private_rec2(j)
                        If kumiai_ChkPeriod(.K_51) = False Or kumiai_ChkPeriod(.K_52) = False Or kumiai_ChkPeriod(.K_53) = False Then
                            kumiai_roujin_data_set_flg = False
                        End If
                    End With
                Next j

            End With
        End If

        If kumiai_roujin_data_set_flg = False Then
            ' Flag 133 is "1" when any period check failed, otherwise "0".
            kj_errmsg_info_ki.Err_Renamed(133).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)

        Else
            kj_errmsg_info_ki.Err_Renamed(133).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
        End If


        '通算生年月日未入力、無効チェック
        ki_kyoutuu_value = Mid(kj_strIniValUsedYear, 5, 2)


        If kj_GetAge(Mid(kj_ki_private_rec.K_53, 1, 1) & Mid(kj_ki_private_rec.K_53, 2, 2) & Mid(kj_ki_private_rec.K_53, 4, 2) & "01", kj_strIniValNengo & Format(Val(kj_strIniValNendoW), "00") & Format(Val(ki_kyoutuu_value), "00") & "30", chk_kyoutuu_flg) = False Then
            chk_kyoutuu_flg = "?"
        End If

        ' When kj_GetAge fails, flag 134 is not written and keeps whatever value it already held.
        If chk_kyoutuu_flg = "?" Then
            'エラーのため処理せず
        Else
            'パラメータ化
            If CDbl(chk_kyoutuu_flg) < age_flg And kj_ki_private_rec.K_54 = "1" And Trim(kj_ki_details_rec.K_43) > "0" Then
                ' Flag 134 becomes "2" when the age is under the ini threshold age_flg, K_54 is
                ' "1", and the trimmed K_43 sorts after "0" as a string, so "" and "0" fail but
                ' "5" passes.
                kj_errmsg_info_ki.Err_Renamed(134).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
            Else
                kj_errmsg_info_ki.Err_Renamed(134).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
            End If
        End If

        '40歳以上65歳未満の対象者有無チェック

        chinbo_flg = False

        With kj_ki_private_rec
            ' schen_ki_year set here is reused by the kj_GetAge calls in the loop below, so this
            ' block must run first.
            schen_ki_year = Mid(kj_strIniValUsedYear, 5, 2)

            schen_ki_seireki = Mid(.K_53, 1, 1) & Mid(.K_53, 2, 2) & Mid(.K_53, 4, 2) & "01"
            If kj_GetAge(Mid(.K_53, 1, 1) & Mid(.K_53, 2, 2) & Mid(.K_53, 4, 2) & "01", kj_strIniValNengo & Format(Val(kj_strIniValNendoW), "00") & Format(Val(schen_ki_year), "00") & "30", _
                            schen_ki_age) = False Then
                schen_ki_age = "?"
            End If
        End With


        If schen_ki_age = "?" Then
            'エラーのため処理せず
        Else
            ' Ages 40 to 64 count; 65 does not.
            If CDbl(schen_ki_age) >= 40 And CDbl(schen_ki_age) < 65 Then
                chinbo_flg = True
            End If
        End If

        ' Stops at the first entry aged 40 to 64, since one match is enough to clear flag 135.
        For i = 0 To CShort(kyoutuu_flg_kumiai - 1)
            With kj_ki_private_rec2(i)
                schen_ki_seireki = Mid(.K_53, 1, 1) & Mid(.K_53, 2, 2) & Mid(.K_53, 4, 2) & "01"
                If kj_GetAge(Mid(.K_53, 1, 1) & Mid(.K_53, 2, 2) & Mid(.K_53, 4, 2) & "01", kj_strIniValNengo & Format(Val(kj_strIniValNendoW), "00") & Format(Val(schen_ki_year), "00") & "30", _
                                schen_ki_age) = False Then
                    schen_ki_age = "?"
                End If

                If schen_ki_age = "?" Then
                    'エラーのため処理せず
                Else
                    If CDbl(schen_ki_age) >= 40 And CDbl(schen_ki_age) < 65 Then
                        chinbo_flg = True
                        Exit For
                    End If
                End If
            End With
        Next i

        ' Flag 135 is "2" only when nobody, primary or extra, falls in 40 to 64 and the trimmed
        ' K_33 sorts after "0".
        If chinbo_flg = False And Trim(kj_ki_details_rec.K_33) > "0" Then
            kj_errmsg_info_ki.Err_Renamed(135).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("2" & vbNullChar)
        Else
            kj_errmsg_info_ki.Err_Renamed(135).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
        End If

        '2014/09/26
        If kj_strK50_ErrCheck_Flg <> "" Then
            ' Any non-empty kj_strK50_ErrCheck_Flg sets flag 136 to "1".
            kj_errmsg_info_ki.Err_Renamed(136).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("1" & vbNullChar)
        Else
            kj_errmsg_info_ki.Err_Renamed(136).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" & vbNullChar)
        End If


    End Sub

End Module
