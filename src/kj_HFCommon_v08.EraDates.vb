' Converts between era-based and Western year dates using the calendar master table, whose era
' entries hold an output code, a year offset and start and end dates. One function searches that
' table itself to turn an era code and era year into a Western year, fixing the date at 30
' September. The other fills the module-shared year and era structures and passes them to
' gl_SLD.YearToEra_normal for 1 October of a given year. It then cuts the results at their
' terminators and returns the era date text. Fields travel as Chr(0)-terminated strings, and each
' is read up to its first Chr(0).
Option Strict Off
Option Explicit On

Imports gl_CommonSLN.ClsComFunc
Imports FarPoint.Win.Spread                       'UPGRADE_ADD: {6BE2B8BD-EB2F-4CF6-BC55-C0E37DF89E4A} 'UPGRADE_ADD: {BE692A1B-4C5B-47A1-A1B5-923BBD8F6B6B} 'UPGRADE_ADD: {415EC10C-7C1B-4E9A-BCA5-0AEFE864E8D0} 'UPGRADE_ADD: {DD9C9A8A-D530-4F74-B7DB-C53CE7FBB507}
Imports FarPoint.Win.Spread.CellType              'UPGRADE_ADD: {6BE2B8BD-EB2F-4CF6-BC55-C0E37DF89E4A} 'UPGRADE_ADD: {BE692A1B-4C5B-47A1-A1B5-923BBD8F6B6B} 'UPGRADE_ADD: {415EC10C-7C1B-4E9A-BCA5-0AEFE864E8D0} 'UPGRADE_ADD: {DD9C9A8A-D530-4F74-B7DB-C53CE7FBB507}
Imports FarPoint.Win                              'UPGRADE_ADD: {6BE2B8BD-EB2F-4CF6-BC55-C0E37DF89E4A}
Imports Microsoft.VisualBasic.Compatibility

Partial Module kj_HFCommon_v08

    ''' <summary>
    ''' Searches the first i_lngCalNum entries of i_udtCalTbl.era for the entry whose output code
    ''' equals the era code. On a match whose range covers the year, it fills o_udtYearDataTbl, sets
    ''' o_lngRtnCd to 0 and returns True. Otherwise it returns False with code 1 and leaves the
    ''' output structure untouched.
    ''' </summary>
    Public Function kj_vb_SLD_EraToYear_normal(ByRef i_lngCalNum As Integer,
                                               ByRef i_udtCalTbl As gl_SLCommon32.ClsVariable.TBL_MAS_CALENDER_INFO,
                                               ByRef i_udtEraDataTbl As gl_SLCommon32.ClsVariable.ERA_DATA_INFO,
                                               ByRef o_udtYearDataTbl As gl_SLCommon32.ClsVariable.YEAR_DATA_INFO,
                                               ByRef o_lngRtnCd As Integer) As Boolean

        Dim strWagengou As String = "" 'Wareki
        Dim strSegun As String = ""    'Seireki
        Dim strSegunEnd As String = ""
        Dim strWarekiSet As String = ""
        Dim strSegunSet As String = ""
        Dim strWarekiDate As String = ""
        Dim strWarekiYear As String = ""
        Dim strChgYear As String = ""

        ' The default result is failure, and only the match branch changes it.
        kj_vb_SLD_EraToYear_normal = False
        o_lngRtnCd = 1

        ' era_cd and jp_year must each contain a Chr(0). The text before it is taken and trimmed,
        ' and a blank era year reads as 0 through Val below.
        strWarekiYear = Trim(Left(i_udtEraDataTbl.era_cd, InStr(i_udtEraDataTbl.era_cd, Chr(0)) - 1))     '半角確認必要
        strWarekiDate = Trim(Left(i_udtEraDataTbl.jp_year, InStr(i_udtEraDataTbl.jp_year, Chr(0)) - 1))  '半角確認必要

        '「和暦->西暦」変換
        For i As Integer = 0 To i_lngCalNum - 1
            strChgYear = Trim(Left(i_udtCalTbl.era(i).output_cd, InStr(i_udtCalTbl.era(i).output_cd, Chr(0)) - 1)) '出力用元号 -> 内部使用元号キー
            If strWarekiYear = strChgYear Then
                ' chg_year is the number added to the era year to give the Western year.
                strWagengou = Trim(Left(i_udtCalTbl.era(i).chg_year, InStr(i_udtCalTbl.era(i).chg_year, Chr(0)) - 1)) '元号キー -> 西暦対応元号年
                strSegun = Trim(Left(i_udtCalTbl.era(i).start_date, InStr(i_udtCalTbl.era(i).start_date, Chr(0)) - 1))
                strSegunEnd = Trim(Left(i_udtCalTbl.era(i).end_date, InStr(i_udtCalTbl.era(i).end_date, Chr(0)) - 1))

                ' With jp_year "5" and chg_year "2018", Val gives 5 + 2018 = 2023, formatted as
                ' "2023".
                strWarekiSet = VB6.Format((Val(strWarekiDate) + Val(strWagengou)), "0000")  '和暦->西暦
                strSegunSet = strWarekiSet & "0930"                                 '西暦開始日時
                ' These are string comparisons. "20230930" is at or after a start_date of
                ' "20190501", so the entry qualifies if it begins on or before 30 September of
                ' that year. The end test compares the four-character year with end_date, so
                ' "2023" <= "20230430" holds because a prefix sorts first.
                If strSegunSet >= strSegun And strWarekiSet <= strSegunEnd Then
                    ' Each output field is written Chr(0)-terminated, matching the form the input
                    ' fields arrive in.
                    o_udtYearDataTbl.day_Renamed = 30 & Chr(0)           '日 (外部格納領域)
                    o_udtYearDataTbl.month_Renamed = 9 & Chr(0)                     '月 (外部格納領域)
                    o_udtYearDataTbl.reserved1 = Chr(0)            'リザーブエリア(外部格納領域)
                    o_udtYearDataTbl.year_Renamed = strWarekiSet & Chr(0)          '年 (外部格納領域)
                    ' For 2023 this gives "2023年9月30日" followed by Chr(0).
                    o_udtYearDataTbl.year_dat = strWarekiSet & "年" & 9 & "月" & 30 & "日" & Chr(0)
                    o_lngRtnCd = 0
                    kj_vb_SLD_EraToYear_normal = True
                    ' The first qualifying entry wins, and later entries are not checked.
                    Exit For
                End If
            End If
        Next i
        Exit Function

    End Function


    'Rename Function from kj_vb_ConvertDateForm
    '****** Start of kj_vb_ConvertDateForm Function***********************
    ' Fucntion Name :   *****kj_vb_ConvertDateForm*****
    '    Return : Boolean, 0:False 1:True
    '    Aregument : DatePart Structure Boolean ByVal CodeNo As Integer, strSM As String
    '                  ByVal iReturnFlg As Integer
    '                SokuteiDate  A
    '                TmpDate  X
    '                Data  I
    '    PURPOSE : 解約日（西暦->和暦変換)
    '    NOTES   : In case of date converter is true, aregument must be DatePart.
    '****** End of kj_vb_ConvertDateForm Function;******************************
    Public Function kj_ConvertDateForm(ByRef i_strYear As String, ByRef o_strYear As String) As Boolean

        ' Converts a Western year to era date text for 1 October of that year. It returns True and
        ' sets o_strYear only when gl_SLD.YearToEra_normal succeeds. On failure or error,
        ' o_strYear stays "" and the result is False.
        On Error GoTo ErrorHandler

        kj_strMsgY = "" : kj_strMsgZ = ""

        o_strYear = ""

        kj_ConvertDateForm = False

        '変換前データセット ※西暦
        With gl_year_data_info_tbl     '共有変数に格納 uP
            ' The input is the shared year structure, holding the given year with month 10 and day
            ' 01, each Chr(0)-terminated.
            .year_Renamed = i_strYear & Chr(0)        '年
            .month_Renamed = "10" & Chr(0)                 '月
            .day_Renamed = "01" & Chr(0)                    '日
            .year_dat = Chr(0)                '年月日　YYYYMMDD
            .reserved1 = Chr(0)               'リザーブエリア
        End With

        '変換後データセット ※和暦
        With gl_era_data_info_tbl      '共有変数に格納 up
            ' Pre-sized Chr(0)-filled buffers give the conversion call fixed-length fields to
            ' write into. The lengths are 2, 3, 3, 3, 32 and 5.
            .era_cd = New String(Chr(0), 2)
            .jp_year = New String(Chr(0), 3)      '「年」西暦->和暦変換済み (gl領域)
            .month_Renamed = New String(Chr(0), 3)          '「月」 spaceセット中(gl領域)
            .day_Renamed = New String(Chr(0), 3)            '「日」　spaceセット中(gl領域)
            .era_dat = New String(Chr(0), 32)     '年月日平成YY年MM月DD日 (gl領域)
            .reserved1 = New String(Chr(0), 5)    'リザーブエリア(gl領域)
        End With

        '西暦->和暦 変換関数
        If gl_SLD.YearToEra_normal(gl_mas_calender_info.era_num, gl_mas_calender_info, gl_year_data_info_tbl, gl_era_data_info_tbl, kj_lngDllRtn) = False Then
        Else
            ' On success, every field of both shared structures is cut at its first Chr(0). The
            ' trimmed values remain in the shared variables after the call.
            With gl_year_data_info_tbl
                ' The InStr check skips fields with no Chr(0), where Left would otherwise get a
                ' length of -1.
                If InStr(.year_Renamed, Chr(0)) <> 0 Then
                    .year_Renamed = Left(.year_Renamed, InStr(.year_Renamed, Chr(0)) - 1)
                End If                '年月日
                If InStr(.month_Renamed, Chr(0)) <> 0 Then
                    .month_Renamed = Left(.month_Renamed, InStr(.month_Renamed, Chr(0)) - 1)
                End If                '年月日
                If InStr(.day_Renamed, Chr(0)) <> 0 Then
                    .day_Renamed = Left(.day_Renamed, InStr(.day_Renamed, Chr(0)) - 1)
                End If                '年月日
                If InStr(.year_dat, Chr(0)) <> 0 Then
                    .year_dat = Left(.year_dat, InStr(.year_dat, Chr(0)) - 1)
                End If                '年月日
                If InStr(.reserved1, Chr(0)) <> 0 Then
                    .reserved1 = Left(.reserved1, InStr(.reserved1, Chr(0)) - 1)
                End If               'リザーブエリア
            End With
            '変換後の情報
            With gl_era_data_info_tbl
                If InStr(.era_cd, Chr(0)) <> 0 Then
                    .era_cd = Left(.era_cd, InStr(.era_cd, Chr(0)) - 1)
                End If                '年月日
                If InStr(.jp_year, Chr(0)) <> 0 Then
                    .jp_year = Left(.jp_year, InStr(.jp_year, Chr(0)) - 1)
                End If                '年月日
                If InStr(.month_Renamed, Chr(0)) <> 0 Then
                    .month_Renamed = Left(.month_Renamed, InStr(.month_Renamed, Chr(0)) - 1)
                End If                '年月
                If InStr(.day_Renamed, Chr(0)) <> 0 Then
                    .day_Renamed = Left(.day_Renamed, InStr(.day_Renamed, Chr(0)) - 1)
                End If              '年月日
                If InStr(.era_dat, Chr(0)) <> 0 Then
                    .era_dat = Left(.era_dat, InStr(.era_dat, Chr(0)) - 1)
                End If              '年月日
                If InStr(.reserved1, Chr(0)) <> 0 Then
                    .reserved1 = Left(.reserved1, InStr(.reserved1, Chr(0)) - 1)
                End If              'リザーブエリア
            End With

            '結果格納
            o_strYear = Trim(gl_era_data_info_tbl.era_dat)

            ' Only this path returns True. The failure branch leaves the False set earlier.
            kj_ConvertDateForm = True

        End If

        Exit Function

ErrorHandler:
        ' Logs the error number and description to the system log under the program name. Because
        ' the result was already set to False, the function returns False.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_HFcommon_v06.kj_ConvertDateForm", "西暦→和暦変換", "kj_ConvertDateForm", Err.Number, Err.Description)

    End Function

    '****** End of kj_vb_ConvertDateForm Function*****************************************

End Module
