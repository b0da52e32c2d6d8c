' Writes the print log for a finished print job into a file the caller has already opened. The log
' holds a fixed banner, the report title with era and fiscal year, the execution date, start and
' end times, the page count, and a status line chosen from kj_udtPrtLog.PrintStatus. It only reads
' shared state (the file number and kj_udtPrtLog), so both must be set beforehand. The file is
' closed on success and on error.
Partial Module kj_PRCommon
#Region "印刷処理サブ関数"
#Region "ログ出力処理"
    ''' <summary>
    ''' 印刷処理のログを出力する
    ''' </summary>
    ''' <returns>True(処理成功) False(処理失敗）</returns>
    Private Function kj_OutputLog() As Boolean
        On Error GoTo ErrorExit

        Dim strTemp As String = ""
        Dim strNendo As String = ""

        ' A negative file number means no log file is open, so the function returns False without
        ' writing anything or closing the file.
        If kj_intPrtLogFileNo < 0 Then
            kj_OutputLog = False
            Exit Function
        End If

        ' For example, an era of "令和" and a year of "5" give "令和5年度".
        strNendo = kj_strIniValNengoKanji & kj_strIniValNendoW & "年度"

        PrintLine(kj_intPrtLogFileNo, "   =================================================   ")
        PrintLine(kj_intPrtLogFileNo, "           国民健康保険実態調査報告システム            ")
        PrintLine(kj_intPrtLogFileNo, "   =================================================   ")
        PrintLine(kj_intPrtLogFileNo, "")

        strTemp = Replace("   ◆◇◆ %ReportName%印刷ログファイル ◆◇◆ (%Nendo%) ", "%ReportName%", kj_udtPrtLog.ReportTitle)
        strTemp = Replace(strTemp, "%Nendo%", strNendo)
        PrintLine(kj_intPrtLogFileNo, strTemp)
        PrintLine(kj_intPrtLogFileNo, "")

        PrintLine(kj_intPrtLogFileNo, Replace("   ■ 実行日   : %ExecDate%", "%ExecDate%", kj_udtPrtLog.ExecDate))

        strTemp = Replace("   ■ 実行時間 : %StartTime% ～ %EndTime%", "%StartTime%", kj_udtPrtLog.ExecStartTime)
        strTemp = Replace(strTemp, "%EndTime%", kj_udtPrtLog.ExecEndTime)
        PrintLine(kj_intPrtLogFileNo, strTemp)
        PrintLine(kj_intPrtLogFileNo, "")

        PrintLine(kj_intPrtLogFileNo, Replace("   ■ 印刷枚数 : %PrintCount%枚", "%PrintCount%", kj_udtPrtLog.PrintCount))
        PrintLine(kj_intPrtLogFileNo, "")

        Select Case kj_udtPrtLog.PrintStatus
            Case 0
                PrintLine(kj_intPrtLogFileNo, "   ■ 正常終了")
            ' Status -1 falls into this empty case, so no status line is written for it, while any
            ' status not listed here gets the normal-completion line through Case Else.
            Case -1 ' パディングデータの取得に失敗
            Case -2 ' ファイルの読込失敗
                strTemp = Replace("   ■ ファイル入出力エラー : ファイル[%FileName%]の読み込みに失敗しました", "%FileName%", kj_udtPrtLog.FileName)
                PrintLine(kj_intPrtLogFileNo, strTemp)
            Case 2 ' パラメータエラー
                PrintLine(kj_intPrtLogFileNo, "   ■ パラメータエラー : 引数の内容が不正です")
            Case 4 ' ファイルの件数取得失敗
                strTemp = Replace("   ■ ファイル入出力エラー : ファイル[%FileName%]の件数取得に失敗しました", "%FileName%", kj_udtPrtLog.FileName)
                PrintLine(kj_intPrtLogFileNo, strTemp)
            Case 5 ' データエラー
                PrintLine(kj_intPrtLogFileNo, "   ■ 入力データエラー : リストファイルの内容が不正です")
            Case 6 ' 印刷設定エラー
                PrintLine(kj_intPrtLogFileNo, "   ■ 印刷設定エラー ： 印刷の初期設定に失敗しました。異常終了します")
            Case -3 ' ユーザー中止
                PrintLine(kj_intPrtLogFileNo, "   ■ 印刷中断 : ユーザーによって印刷処理が中断されました")
            Case 7 ' 印刷関数が失敗した場合
                PrintLine(kj_intPrtLogFileNo, "   ■ 印刷処理エラー : 印刷処理に失敗しました。異常終了します")
            Case Else
                PrintLine(kj_intPrtLogFileNo, "   ■ 正常終了")
        End Select

        FileClose(kj_intPrtLogFileNo)

        kj_OutputLog = True
        Exit Function
ErrorExit:
        ' The file is closed here too, so an error partway through writing still releases the file
        ' number before False is returned.
        FileClose(kj_intPrtLogFileNo)
        kj_OutputLog = False
        Exit Function
    End Function
#End Region
#End Region
End Module
