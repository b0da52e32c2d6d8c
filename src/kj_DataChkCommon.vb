' Validates input field values. Most functions confirm that a code string appears in the shared
' master code table gl_mas_code_tbl under one fixed column name. kj_ChkBirth checks an era code,
' year and month against the shared calendar table gl_mas_calender_info and against fixed limits
' for each era. Both tables are filled elsewhere and only read here. Each code check returns True
' on the first matching row and False after scanning every row without a match, while kj_ChkBirth
' returns False at the first rule that fails. No function assigns to its ByRef arguments.
Option Strict Off
Option Explicit On

Imports gl_SLCommon32

Partial Module kj_DataChkCommon

    Public datachk_hs_errors As hs_errors_format
    Public datacheck_se_errors As se_errors_format

    ''' <summary>
    ''' Shared master code table. code_num says how many entries of .Code are in use, and each entry
    ''' pairs a column name (col_name) with one permitted value (Code), both held as null-terminated
    ''' strings. Every code check here scans all code_num entries and keeps only those whose
    ''' col_name equals its own column name.
    ''' </summary>
    Public gl_mas_code_tbl As gl_SLCommon32.ClsVariable.TBL_MAS_CODE_TBL ' マスコードテーブル
    ''' <summary>
    ''' Calendar master read only by kj_ChkBirth. Its era_num entries of .era are scanned, and each
    ''' entry's output_cd, cut at its first null char, is an era code a caller may pass.
    ''' </summary>
    Public gl_mas_calender_info As gl_SLCommon32.ClsVariable.TBL_MAS_CALENDER_INFO '暦情報マスタ

    '★★★コード内容チェック群　s★★★
    '-----------------------------------------------------------------------------
    'コード内容チェック（都道府県区分） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strTodoufuken
    '261018⇒2610で旧対象外
    '--------------------------------------------------------------------------------
    Public Function kj_ChkTodoufuken(ByRef i_strTodoufuken As String) As Boolean
        Dim i_Intcnt As Short

        ' The result starts as True so that Exit Function on a match returns True. False is
        ' assigned only after the loop ends without a match, so with code_num at zero the body
        ' never runs and the result is False.
        kj_ChkTodoufuken = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "todoufuken_cd" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    ' Only the table side is trimmed and the argument is compared as given, so a
                    ' padded value such as "13 " does not match a stored "13".
                    If i_strTodoufuken = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkTodoufuken = False
        End With

    End Function
    '-----------------------------------------------------------------------------
    'コード内容チェック（保険者区分） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strHokensyaKbn
    '--------------------------------------------------------------------------------
    Public Function kj_ChkHokensyaKbn(ByRef i_strHokensyaKbn As String) As Boolean
        Dim i_Intcnt As Short

        ' Same scan pattern as kj_ChkTodoufuken, limited to rows named s_hokensya_kbn. A value
        ' that is valid only under some other column returns False.
        kj_ChkHokensyaKbn = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "s_hokensya_kbn" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strHokensyaKbn = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkHokensyaKbn = False
        End With

    End Function

    '-----------------------------------------------------------------------------
    'コード内容チェック（被保険者区分） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strHiHokensyaKbn
    '--------------------------------------------------------------------------------
    Public Function kj_ChkHiHokensyaKbn(ByRef i_strHiHokensyaKbn As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkHiHokensyaKbn = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                ' The filter is the literal s_hiho_kbn. Adding a new permitted value means adding
                ' a table row under exactly this column name; nothing in the code needs to change.
                If "s_hiho_kbn" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strHiHokensyaKbn = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkHiHokensyaKbn = False
        End With

    End Function


    '-----------------------------------------------------------------------------
    'コード内容チェック（証記号） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strGunNo
    'Hiho_Kibo(混在)
    '--------------------------------------------------------------------------------
    Public Function kj_ChkGunNo(ByRef i_strGunNo As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkGunNo = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "hihokensya_kibo" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    ' There is no blank shortcut here. An empty argument passes only if the table
                    ' holds a hihokensya_kibo row whose code trims to empty.
                    If i_strGunNo = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkGunNo = False
        End With

    End Function

    '<upd_20>----------------------------------------------------------------------
    'コード内容チェック（続柄） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strZokugara
    '<!!20---------------------------------------------------------------------
    Public Function kj_ChkZokugara(ByRef i_strZokugara As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkZokugara = True

        ' Trim removes spaces but not null chars, so this catches an argument that is just one
        ' vbNullChar, with or without surrounding spaces. Such a value is accepted without any
        ' table lookup.
        If (Trim(i_strZokugara) = vbNullChar) Then
            Exit Function
        End If

        ' Blank or all-space input is also accepted, which makes this field optional. A non-blank
        ' value still has to match an s_zoku_kbn row.
        If (Trim(i_strZokugara) = "") Then
            Exit Function
        End If

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "s_zoku_kbn" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    ' The blank tests above trim the argument but this comparison does not, so "
                    ' 1" with a leading space is not blank and also fails to match a stored "1".
                    If i_strZokugara = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkZokugara = False
        End With

    End Function

    '-----------------------------------------------------------------------------
    'コード内容チェック（性別） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strSex
    '--------------------------------------------------------------------------------
    Public Function kj_ChkSex(ByRef i_strSex As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkSex = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "sex" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strSex = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            ' Reached only after every entry of the whole table has been examined. The loop does
            ' not stop after the sex rows, so its cost grows with code_num, not with the number of
            ' sex codes.
            kj_ChkSex = False
        End With

    End Function
    '-----------------------------------------------------------------------------
    'コード内容チェック（軽減世帯） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strKeigenSetai
    '--------------------------------------------------------------------------------
    Public Function kj_ChkKeigenSetai(ByRef i_strKeigenSetai As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkKeigenSetai = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                ' The filter is the suffixed name s_keigen_setai_kbn2. The accepted set is
                ' whatever is stored under that exact name.
                If "s_keigen_setai_kbn2" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strKeigenSetai = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkKeigenSetai = False
        End With

    End Function
    '-----------------------------------------------------------------------------
    'コード内容チェック（業務内容２） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strWorkKbn
    '--------------------------------------------------------------------------------
    Public Function kj_ChkWorkKbn(ByRef i_strWorkKbn As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkWorkKbn = True

        ' The same two blank shortcuts as kj_ChkZokugara: a lone null char or blank input returns
        ' True before the s_work_kbn2 rows are read.
        If (Trim(i_strWorkKbn) = vbNullChar) Then
            Exit Function
        End If

        If (Trim(i_strWorkKbn) = "") Then
            Exit Function
        End If

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "s_work_kbn2" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strWorkKbn = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkWorkKbn = False
        End With

    End Function

    ''' <summary>
    ''' Same s_work_kbn2 lookup as kj_ChkWorkKbn but without the blank shortcuts. Empty input gets
    ''' False here unless the table has an s_work_kbn2 row that trims to empty, while kj_ChkWorkKbn
    ''' returns True for it.
    ''' </summary>
    Public Function kj_ChkWorkKbnNoSpace(ByRef i_strWorkKbn As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkWorkKbnNoSpace = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                If "s_work_kbn2" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strWorkKbn = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkWorkKbnNoSpace = False
        End With

    End Function
    '-----------------------------------------------------------------------------
    'コード内容チェック（経過措置） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strKeikaSochi
    '--------------------------------------------------------------------------------
    Public Function kj_ChkKeikaSochi(ByRef i_strKeikaSochi As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkKeikaSochi = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                ' Rows named s_fuka_keika_kbn hold the permitted values. The first matching row
                ' ends the scan, so duplicate rows do no harm.
                If "s_fuka_keika_kbn" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strKeikaSochi = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If

            Next
            kj_ChkKeikaSochi = False
        End With

    End Function

    '-----------------------------------------------------------------------------
    'コード内容チェック（短期交付） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strTankiKofu
    '--------------------------------------------------------------------------------
    Public Function kj_ChkTankiKofu(ByRef i_strTankiKofu As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkTankiKofu = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                ' Permitted values come from rows named s_tanki_kofu_kbn.
                If "s_tanki_kofu_kbn" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strTankiKofu = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If
            Next
            kj_ChkTankiKofu = False
        End With

    End Function

    '-----------------------------------------------------------------------------
    'コード内容チェック（収入の有無） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strSyotokuUmu
    '--------------------------------------------------------------------------------
    Public Function kj_ChkSyotokuUmu(ByRef i_strSyotokuUmu As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkSyotokuUmu = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                ' Permitted values come from rows named s_syotoku_umu.
                If "s_syotoku_umu" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strSyotokuUmu = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If
            Next
            kj_ChkSyotokuUmu = False
        End With

    End Function

    '-----------------------------------------------------------------------------
    'コード内容チェック（収入区分） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 i_strSyotokuKind
    '--------------------------------------------------------------------------------
    Public Function kj_ChkSyotokuKind(ByRef i_strSyotokuKind As String) As Boolean
        Dim i_Intcnt As Short

        kj_ChkSyotokuKind = True

        With gl_mas_code_tbl
            For i_Intcnt = 0 To (.code_num - 1)
                ' Permitted values come from rows named s_syotoku_kind_kbn.
                If "s_syotoku_kind_kbn" = Trim(Left(.Code(i_Intcnt).col_name, InStr(.Code(i_Intcnt).col_name, vbNullChar) - 1)) Then 'Null文字以降を除く
                    If i_strSyotokuKind = Trim(Left(.Code(i_Intcnt).Code, InStr(.Code(i_Intcnt).Code, vbNullChar) - 1)) Then
                        Exit Function
                    End If
                End If
            Next
            kj_ChkSyotokuKind = False
        End With

    End Function


    '-----------------------------------------------------------------------------
    'コード内容チェック（年月日） 
    '戻り値     チェックOKならTRUE、異常ならFALSE
    '引数　　　 生年月日
    '--------------------------------------------------------------------------------
    Public Function kj_ChkBirth(ByRef i_strGengo As String, ByRef i_strYY As String, ByRef i_strMM As String) As Boolean

        Dim flg_gengoOK As Boolean
        Dim i_int As Short

        ' The result starts as False, so every Exit Function below rejects the input. Only the
        ' assignment at the very end, reached after all rules pass, returns True.
        kj_ChkBirth = False

        flg_gengoOK = False
        With gl_mas_calender_info
            ' The era code must equal the output_cd of some calendar entry. The comparison is
            ' exact and untrimmed, and an era_num of zero rejects every input.
            For i_int = 0 To (.era_num - 1)
                If i_strGengo = Trim(Left(.era(i_int).output_cd, InStr(.era(i_int).output_cd, vbNullChar) - 1)) Then
                    flg_gengoOK = True
                    Exit For
                End If
            Next i_int
        End With
        If flg_gengoOK = False Then
            Exit Function
        End If

        ' From this point YY and MM are both numeric, so the CShort conversions below always get
        ' numeric text.
        If Not IsNumeric(Trim(i_strYY)) OrElse Not IsNumeric(Trim(i_strMM)) Then
            Exit Function 'NGでReturn
        End If

        ' Each era code "1" to "5" has its own year range. An era code that is in the calendar
        ' table but outside "1" to "5" matches no Case, skips the year check, and later gets only
        ' the 1 to 12 month test.
        Select Case i_strGengo
            Case "1"
                ' Era "1" allows years 1 to 45. For example, YY "46" fails and YY "45" moves on to
                ' the month rules below.
                If (Not IsNumeric(Trim(i_strYY)) Or (IsNumeric(Trim(i_strYY)) _
                                                    And (1 > CShort(Trim(i_strYY)) _
                                                    Or CShort(Trim(i_strYY)) > 45))) Then
                    Exit Function 'NGでReturn 
                End If
            Case "2"
                If (Not IsNumeric(Trim(i_strYY)) Or (IsNumeric(Trim(i_strYY)) _
                                                    And (1 > CShort(Trim(i_strYY)) _
                                                    Or CShort(Trim(i_strYY)) > 15))) Then
                    Exit Function 'NGでReturn
                End If
            Case "3"
                If (Not IsNumeric(Trim(i_strYY)) Or (IsNumeric(Trim(i_strYY)) _
                                                    And (1 > CShort(Trim(i_strYY)) _
                                                    Or CShort(Trim(i_strYY)) > 64))) Then
                    Exit Function 'NGでReturn
                End If
            Case "4"
                If (Not IsNumeric(Trim(i_strYY)) Or (IsNumeric(Trim(i_strYY)) _
                                                    And (1 > CShort(Trim(i_strYY)) _
                                                    Or CShort(Trim(i_strYY)) > 31))) Then
                    Exit Function 'NGでReturn
                End If
            Case "5"
                ' Era "5" has no fixed top year; it uses kj_strIniValNendoW. For example, with
                ' kj_strIniValNendoW "6", YY "7" fails.
                If (Not IsNumeric(Trim(i_strYY)) Or (IsNumeric(Trim(i_strYY)) _
                                                    And (1 > CShort(Trim(i_strYY)) _
                                                    Or CShort(Trim(i_strYY)) > CShort(kj_strIniValNendoW)))) Then
                    Exit Function 'NGでReturn
                End If
        End Select

        ' An ElseIf chain in which the first matching branch alone sets the month range. Boundary
        ' years of an era get narrower months, for example era "1" year 45 allows months 1 to 7
        ' and year 1 allows 9 to 12.
        If (i_strGengo = "1" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 45) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) And (1 > CShort(Trim(i_strMM)) Or CShort(Trim(i_strMM)) > 7))) Then
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "1" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 1) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) And (9 > CShort(Trim(i_strMM)) Or CShort(Trim(i_strMM)) > 12))) Then
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "2" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 1) Then
            ' Era "2" year 1 allows months 7 to 12.
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) And (7 > CShort(Trim(i_strMM)) Or CShort(Trim(i_strMM)) > 12))) Then
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "3" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 1) Then
            ' Era "3" year 1 accepts only month 12, and year 64 below accepts only month 1. For
            ' example, "3", "64", "2" fails.
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) And CShort(Trim(i_strMM)) <> 12)) Then
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "3" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 64) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) And CShort(Trim(i_strMM)) <> 1)) Then
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "4" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = CShort(kj_strIniValNendoW) And (i_strGengo = kj_strIniValNengo)) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) And (1 > CShort(Trim(i_strMM)) _
                                       Or CShort(Trim(i_strMM)) > 9))) Then
                Exit Function 'NGでReturn
            End If
            If CShort(kj_strIniValNendoW) = 31 AndAlso (CShort(Trim(i_strMM)) > 4) Then '平成31年は4月まで
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "4" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 31) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) _
                                And (1 > CShort(Trim(i_strMM)) Or CShort(Trim(i_strMM)) > 4))) Then
                Exit Function 'NGでReturn
            End If
        ElseIf (i_strGengo = "5" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = 1) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) _
                    And (5 > CShort(Trim(i_strMM)) Or CShort(Trim(i_strMM)) > 12))) Then '2020/4/9 年1(2019)は12月まで
                Exit Function 'NGでReturn
            End If

            If CShort(kj_strIniValNendoW) = 1 AndAlso (CShort(Trim(i_strMM)) > 9) Then '令和元年は9月まで
                Exit Function 'NGでReturn
            End If

        ElseIf (i_strGengo = "5" And IsNumeric(Trim(i_strYY)) And CShort(Trim(i_strYY)) = CShort(kj_strIniValNendoW)) Then
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) _
                                               And (1 > CShort(Trim(i_strMM)) _
                                               Or CShort(Trim(i_strMM)) > 9))) Then
                Exit Function 'NGでReturn
            End If

        Else
            ' Every other era and year combination accepts any month from 1 to 12.
            If (Not IsNumeric(Trim(i_strMM)) Or (IsNumeric(Trim(i_strMM)) _
                                               And (1 > CShort(Trim(i_strMM)) _
                                               Or CShort(Trim(i_strMM)) > 12))) Then
                Exit Function 'NGでReturn
            End If
        End If

        kj_ChkBirth = True

    End Function

End Module
