' Stand-in for the date class of gl_SLCommon32 behind gl_SLD (system library): era date <-> Western date through
' the calendar table (output_cd = era code, Western year = era year + chg_year, start_date..end_date = era span),
' and the age at a date. Every output field is NUL-terminated; rtn 0 = OK, 1 = invalid date or unknown era.
Namespace gl_SLCommon32
    Public Class GL_SLDate

        ' Western date of an era date; bRange: the date must also lie in the era's span.
        Private Function ToDate(ByVal n As Integer, ByRef cal As ClsVariable.TBL_MAS_CALENDER_INFO, ByRef e As ClsVariable.ERA_DATA_INFO, ByVal bRange As Boolean, ByRef d As Date) As Boolean
            Dim y, m, dd As Integer
            Dim sd As String = Cut(e.day_Renamed)
            If Not (Integer.TryParse(Cut(e.jp_year), y) And Integer.TryParse(Cut(e.month_Renamed), m) And Integer.TryParse(If(sd = "", "1", sd), dd)) Then Return False
            For i As Integer = 0 To n - 1
                With cal.era(i)
                    If Cut(.output_cd) = Cut(e.era_cd) Then
                        Try
                            d = New Date(y + CInt(Cut(.chg_year)), m, dd)
                        Catch
                            Return False
                        End Try
                        Dim s As String = d.ToString("yyyyMMdd")
                        Return y >= 1 AndAlso (Not bRange OrElse (s >= Cut(.start_date) And s <= Cut(.end_date)))
                    End If
                End With
            Next
            Return False
        End Function

        ''' <summary>Checks an era date and converts it to the Western calendar.</summary>
        Public Function EraToYear_normal(ByRef i_lngCalNum As Integer, ByRef i_udtCalTbl As ClsVariable.TBL_MAS_CALENDER_INFO, ByRef i_udtEra As ClsVariable.ERA_DATA_INFO, ByRef o_udtYear As ClsVariable.YEAR_DATA_INFO, ByRef o_lngRtn As Integer) As Boolean
            Dim d As Date
            o_lngRtn = 1
            If Not ToDate(i_lngCalNum, i_udtCalTbl, i_udtEra, True, d) Then Return False
            With o_udtYear
                .year_Renamed = d.ToString("yyyy") & ChrW(0) : .month_Renamed = d.ToString("MM") & ChrW(0) : .day_Renamed = d.ToString("dd") & ChrW(0)
                .year_dat = d.ToString("yyyy年MM月dd日") & ChrW(0) : .reserved1 = ChrW(0)
            End With
            o_lngRtn = 0
            Return True
        End Function

        ''' <summary>Converts a Western date to the era in force on that day (era_dat e.g. "令和07年10月01日").</summary>
        Public Function YearToEra_normal(ByRef i_lngCalNum As Integer, ByRef i_udtCalTbl As ClsVariable.TBL_MAS_CALENDER_INFO, ByRef i_udtYear As ClsVariable.YEAR_DATA_INFO, ByRef o_udtEra As ClsVariable.ERA_DATA_INFO, ByRef o_lngRtn As Integer) As Boolean
            Dim d As Date
            o_lngRtn = 1
            If Not Date.TryParseExact(Cut(i_udtYear.year_Renamed) & Right("0" & Cut(i_udtYear.month_Renamed), 2) & Right("0" & Cut(i_udtYear.day_Renamed), 2), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, d) Then Return False
            Dim s As String = d.ToString("yyyyMMdd")
            For i As Integer = 0 To i_lngCalNum - 1
                With i_udtCalTbl.era(i)
                    If s >= Cut(.start_date) And s <= Cut(.end_date) Then
                        Dim jy As String = Format(d.Year - CInt(Cut(.chg_year)), "00")
                        o_udtEra.era_cd = Cut(.output_cd) & ChrW(0) : o_udtEra.jp_year = jy & ChrW(0)
                        o_udtEra.month_Renamed = d.ToString("MM") & ChrW(0) : o_udtEra.day_Renamed = d.ToString("dd") & ChrW(0)
                        o_udtEra.era_dat = Cut(.era_name) & jy & "年" & d.ToString("MM") & "月" & d.ToString("dd") & "日" & ChrW(0)
                        o_udtEra.reserved1 = ChrW(0)
                        o_lngRtn = 0
                        Return True
                    End If
                End With
            Next
            Return False
        End Function

        ''' <summary>Age in full years at i_udtStd of someone born on i_udtBirth (both era dates; a blank day counts as the 1st).</summary>
        Public Function ConvToAge1(ByRef i_lngCalNum As Integer, ByRef i_udtCalTbl As ClsVariable.TBL_MAS_CALENDER_INFO, ByRef i_udtBirth As ClsVariable.ERA_DATA_INFO, ByRef i_udtStd As ClsVariable.ERA_DATA_INFO, ByRef o_intAge As Integer, ByRef o_lngRtn As Integer) As Boolean
            Dim b, s As Date
            o_lngRtn = 1
            If Not (ToDate(i_lngCalNum, i_udtCalTbl, i_udtBirth, False, b) AndAlso ToDate(i_lngCalNum, i_udtCalTbl, i_udtStd, False, s)) OrElse b > s Then Return False
            o_intAge = s.Year - b.Year - If(s.Month * 100 + s.Day < b.Month * 100 + b.Day, 1, 0)
            o_lngRtn = 0
            Return True
        End Function
    End Class
End Namespace
