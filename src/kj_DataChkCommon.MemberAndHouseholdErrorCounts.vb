' Counts and ranks the error entries held in the kj_errmsg_info_ki and kj_errmsg_info_se tables of
' kj_HFVariable_v08. Each entry's Err_Flg bytes are decoded as code page 932, cut at the first NUL
' and trimmed, and flags "1" and "2" mark an error. The count functions tally these entries, while
' the kind functions rank them, with "1" above "2" and "0" meaning none.
Option Strict Off
Option Explicit On

Imports System
Imports System.Text

Partial Module kj_DataChkCommon

    ''' <summary>
    ''' Text that is not numeric yields 0 instead of raising an error; for example "12.5" gives 12.5
    ''' and "abc" gives 0.
    ''' </summary>
    Private Function CNum(ByVal terget As String) As Double
        If IsNumeric(terget) = False Then
            CNum = 0
        Else
            CNum = CDbl(terget)
        End If
    End Function

    ''' <summary>
    ''' Counts the entries whose flag is "1" or "2"; when Err_num is 0 the loop is skipped and the
    ''' result is 0.
    ''' </summary>
    Public Function KI_getKumiaiErrCnt() As Integer

        Dim i As Short
        Dim errCnt As Integer
        Dim errKind As String

        With kj_HFVariable_v08.kj_errmsg_info_ki
            For i = 0 To .Err_num - 1

                ' 組合 
                errKind = Trim(Left(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), Chr(0)) - 1))
                If errKind = "1" Then
                    errCnt += 1
                End If
                If errKind = "2" Then
                    errCnt += 1
                End If

            Next i
        End With

        KI_getKumiaiErrCnt = errCnt

    End Function

    ''' <summary>
    ''' Returns "1" once any entry has flag "1", else "2" if some entry has "2", else "0"; for
    ''' example, flags "2","1" give "1".
    ''' </summary>
    Public Function KI_getKumiaiErrKind() As String

        Dim i As Short
        Dim errKind As String
        Dim ret As String = "0"

        With kj_HFVariable_v08.kj_errmsg_info_ki
            For i = 0 To .Err_num - 1

                ' 組合 
                errKind = Trim(Left(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), Chr(0)) - 1))
                If errKind = "1" Then
                    ret = "1"
                    ' Stopping here is enough because no flag ranks above "1".
                    Exit For
                End If
                If errKind = "2" Then
                    ret = "2"
                End If

            Next i
        End With

        KI_getKumiaiErrKind = ret

    End Function

    ''' <summary>
    ''' Same tally as KI_getKumiaiErrCnt, applied to the se table.
    ''' </summary>
    Public Function SE_getSetaiErrCnt() As Integer

        Dim i As Short
        Dim errCnt As Integer
        Dim errKind As String

        With kj_HFVariable_v08.kj_errmsg_info_se
            For i = 0 To .Err_num - 1

                ' 世帯 
                errKind = Trim(Left(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), Chr(0)) - 1))
                If errKind = "1" Then
                    errCnt += 1
                End If
                If errKind = "2" Then
                    errCnt += 1
                End If

            Next i
        End With

        SE_getSetaiErrCnt = errCnt

    End Function

    ''' <summary>
    ''' Same ranking as KI_getKumiaiErrKind, applied to the se table.
    ''' </summary>
    Public Function SE_getSetaiErrKind() As String

        Dim i As Short
        Dim errKind As String
        Dim ret As String = "0"

        With kj_HFVariable_v08.kj_errmsg_info_se
            For i = 0 To .Err_num - 1

                ' 世帯 
                errKind = Trim(Left(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), Chr(0)) - 1))
                If errKind = "1" Then
                    ret = "1"
                    Exit For
                End If
                If errKind = "2" Then
                    ret = "2"
                End If

            Next i
        End With

        SE_getSetaiErrKind = ret

    End Function

End Module
