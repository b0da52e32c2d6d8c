Partial Module kj_DataChkCommon

    ''' <summary>
    ''' Checks that an era code, a year and a month, all given as strings, make an acceptable birth
    ''' year and month, and returns True only when every check passes. The era code must first be
    ''' found in gl_mas_calender_info. The year must then fall inside the range set for that era.
    ''' Last, the month is checked against a range that narrows in the boundary years of some eras.
    ''' kj_strIniValNendoW and kj_strIniValNengo set the limits for the latest years. kj_ChkPeriod
    ''' is a separate test that rejects text containing a period.
    ''' </summary>
    Public Function kj_ChkBirthSub(ByRef i_strGengo As String, ByRef i_strYY As String, ByRef i_strMM As String) As Boolean
        Dim intLp1 As Short
        Dim blnEraFound As Boolean

        ' Every Exit Function below leaves False, so only input that passes every check reaches
        ' the True at the end.
        kj_ChkBirthSub = False
        blnEraFound = False

        ' An era_num of 0 finds no era, so every input is rejected.
        With gl_mas_calender_info
            ' The loop stops at the first matching era. A code found nowhere leaves blnEraFound
            ' False, so the function returns False.
            For intLp1 = 0 To .era_num - 1
                ' output_cd is compared only up to its first Chr(0), trimmed.
                If i_strGengo = Trim(Left(.era(intLp1).output_cd, InStr(.era(intLp1).output_cd, Chr(0)) - 1)) Then
                    blnEraFound = True
                    Exit For
                End If
            Next
        End With

        If blnEraFound = False Then
            Exit Function
        End If

        ' Codes "1" and "2" are rejected here even when found in the table.
        Select Case i_strGengo
            Case "1"
                Exit Function
            Case "2"
                Exit Function
            Case "3"
                ' AndAlso stops at IsNumeric, so a non-numeric year exits here without reaching
                ' CShort. For example, era "3" with year "65" fails the 64 limit.
                If IsNumeric(Trim(i_strYY)) AndAlso (1 <= CShort(Trim(i_strYY))) AndAlso (CShort(Trim(i_strYY)) <= 64) Then
                Else
                    Exit Function
                End If
            Case "4"
                If IsNumeric(Trim(i_strYY)) AndAlso (1 <= CShort(Trim(i_strYY))) AndAlso (CShort(Trim(i_strYY)) <= 31) Then
                Else
                    Exit Function
                End If
            Case "5"
                ' Era "5" years are capped by kj_strIniValNendoW, not by a fixed number.
                If IsNumeric(Trim(i_strYY)) AndAlso (1 <= CShort(Trim(i_strYY))) AndAlso (CShort(Trim(i_strYY)) <= CShort(kj_strIniValNendoW)) Then
                Else
                    Exit Function
                End If
        End Select

        If i_strGengo = "1" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = 45) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (1 <= CShort(Trim(i_strMM))) AndAlso (CShort(Trim(i_strMM)) <= 7) Then
            Else
                Exit Function
            End If

        ElseIf i_strGengo = "3" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = 1) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (CShort(Trim(i_strMM)) = 12) Then
            Else
                Exit Function
            End If

        ElseIf i_strGengo = "3" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = 64) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (CShort(Trim(i_strMM)) = 1) Then
            Else
                Exit Function
            End If

        ElseIf i_strGengo = "4" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = CShort(kj_strIniValNendoW)) And (i_strGengo = kj_strIniValNengo) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (1 <= CShort(Trim(i_strMM))) AndAlso (CShort(Trim(i_strMM)) <= 9) Then
                ' For example, with kj_strIniValNendoW = 31 the month range narrows from 1..9 to
                ' 1..4.
                If CShort(kj_strIniValNendoW) = 31 Then
                    If CShort(Trim(i_strMM)) <= 4 Then
                    Else
                        Exit Function
                    End If
                End If
            Else
                Exit Function
            End If

        ElseIf i_strGengo = "4" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = 31) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (1 <= CShort(Trim(i_strMM))) AndAlso (CShort(Trim(i_strMM)) <= 4) Then
            Else
                Exit Function
            End If

        ElseIf i_strGengo = "5" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = 1) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (5 <= CShort(Trim(i_strMM))) AndAlso (CShort(Trim(i_strMM)) <= 12) Then
                If CShort(kj_strIniValNendoW) = 1 Then
                    If CShort(Trim(i_strMM)) <= 9 Then
                    Else
                        Exit Function
                    End If
                End If
            Else
                Exit Function
            End If

        ElseIf i_strGengo = "5" And IsNumeric(Trim(i_strYY)) And (CShort(Trim(i_strYY)) = CShort(kj_strIniValNendoW)) Then
            If IsNumeric(Trim(i_strMM)) AndAlso (1 <= CShort(Trim(i_strMM))) AndAlso (CShort(Trim(i_strMM)) <= 9) Then
            Else
                Exit Function
            End If
        Else
            ' Every other era and year that passed the checks above allows any month from 1 to 12.
            If IsNumeric(Trim(i_strMM)) AndAlso (1 <= CShort(Trim(i_strMM))) AndAlso (CShort(Trim(i_strMM)) <= 12) Then
            Else
                Exit Function
            End If
        End If
        kj_ChkBirthSub = True

    End Function

    ''' <summary>
    ''' The comparison is binary, so only those exact period characters count.
    ''' </summary>
    Public Function kj_ChkPeriod(ByRef i_strPeriodChk As String) As Boolean

        ' Both the ASCII period and the full-width period are rejected. An empty string passes.
        If InStr(1, i_strPeriodChk, ".", CompareMethod.Binary) = 0 And InStr(1, i_strPeriodChk, "．", CompareMethod.Binary) = 0 Then
            kj_ChkPeriod = True
        Else
            kj_ChkPeriod = False
        End If

    End Function

End Module
