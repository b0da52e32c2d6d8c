' Counts and classifies the insurer error entries in kj_errmsg_info_hs, and runs the seven
' household checks as one pass. Both insurer functions decode each entry's Err_Flg bytes with code
' page 932 (Shift-JIS), keep the text before the first NUL and trim it. The household pass makes
' sure datacheck_se_errors is initialized before any check runs.
Imports System.Text
Imports kj_HokensyaMenu_v20.kj_HFVariable_v08

Partial Module kj_DataChkCommon

#Region "保険者情報のエラーを取得"
    ''' <summary>
    ''' 保険者情報のエラーを取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HS_getHokensyaErrCnt() As Integer

        Dim i As Int16
        '保険者情報エラーの数
        Dim errcnt As Integer
        Dim flg As String

        'エラーなし、続紙エラーをカウント
        '124 97 223のみ続紙エラーをカウント(ないはず)
        With kj_errmsg_info_hs
            For i = 0 To .Err_num - 1
                flg = Trim(Left(Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), InStr(Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), vbNullChar) - 1))
                If flg = "1" Then
                    '続紙対象エラー
                    errcnt += 1
                End If

                ' Flags other than "1" and "2" are ignored, so flags 1, 2, 0 give a count of 2.
                If flg = "2" Then
                    'どのエラー区分でも区分2はエラーに含む
                    errcnt += 1
                End If
            Next
        End With

        Return errcnt

    End Function
#End Region

#Region "保険者情報のエラー区分を返す"
    Public Function HS_getHokensyaErrKind() As String

        Dim i As Int16
        Dim flg As String

        'エラー区分
        Dim errKind As String = "0"

        'エラーなし、続紙エラーをカウント
        '124 97 223のみ続紙エラーをカウント(ないはず)
        With kj_errmsg_info_hs
            For i = 0 To .Err_num - 1
                flg = Trim(Left(Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), InStr(Encoding.GetEncoding(932).GetString(.Err_Renamed(i).Err_Flg), vbNullChar) - 1))
                If flg = "1" Then
                    '続紙対象エラー
                    errKind = "1"
                    ' A "1" stops the loop and wins over any "2": flags 2, 1 give "1", flags 2, 0
                    ' give "2", and no 1 or 2 leaves "0".
                    Exit For
                End If

                If flg = "2" Then
                    'どのエラー区分でも区分2はエラーに含む
                    errKind = "2"
                End If
            Next
        End With

        Return errKind

    End Function
#End Region

#Region "続紙用補正チェック一覧（CU）"
    Public Function SE_chkSetaiCU() As Boolean

        'CD側に追加する場合も共通部分に記載
        '基本チェックだけ別プログラム参照

        Dim ret As Boolean = False 'エラーがある場合


        ' An unset err_no_124 is taken to mean the error structure was never initialized, so
        ' Initialize runs before the checks use it.
        If IsNothing(datacheck_se_errors.err_no_124) Then
            datacheck_se_errors.Initialize()
        End If


        ' Every check runs before the results are combined, so all seven get to record their
        ' errors even after one of them fails.
        Dim chk1 As Boolean = SE_chkSetaiFirst()
        Dim chk2 As Boolean = SE_chkSetaiSecond()
        Dim chk3 As Boolean = SE_chkSetaiThird()
        Dim chk4 As Boolean = SE_chkSetaiFourth()
        Dim chk5 As Boolean = SE_chkSetaiFifth()
        Dim chk6 As Boolean = SE_chkSetaiSixth()
        Dim chk7 As Boolean = SE_chkSetaiSeventh()

        ' ret becomes True only when all seven checks return True.
        If chk1 And chk2 And chk3 And chk4 And chk5 And chk6 And chk7 Then ret = True

        Return ret

    End Function
#End Region



End Module
