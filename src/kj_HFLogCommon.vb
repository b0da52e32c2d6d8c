' Writes the plain-text data-check logs for the insurer, household and member forms, plus helpers
' that delete a log file and append one formatted line to a file. Each per-form report deletes the
' target read log, writes a three-line banner to it, then writes a title, run date and time, input
' file name and read, error and warning counts through a one-line writer for that form, and ends
' with the End footer on the target read log. Every line goes through gl_WriteProcessLog, which
' creates or opens the file, adds a symbol chosen by a two-digit code, indents it with
' gl_AddString, may pad it through gl_Com, and appends it. All callers ignore the Boolean results,
' so a failed write leaves the log short without stopping the run. Option Strict Off lets the
' FileSystemObject, held as Object, be called late bound.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The writers read module-level values: kj_strIniLogDir, the log file names, kj_strIniValNengo,
''' kj_strIniValNendoW and gl_mas_calender_info. None of them is checked here, so they must hold
''' usable values before any report routine runs.
''' </summary>
Module kj_HFLogCommon

    '------------------------------------------------------------------------------------------------------------------
    '   ログメッセージ定義
    '------------------------------------------------------------------------------------------------------------------

    'ログ内容　ヘッタ部
    Public Const LOG_HED_001 = "   ================================================ "
    ''' <summary>
    ''' The banner constants have no As String; their type comes from the literal.
    ''' kj_OutputLogDataChkHeader writes each of them with no symbol, no indent and its own Len as
    ''' the output width.
    ''' </summary>
    Public Const LOG_HED_002 = "      国民健康保険実態調査報告システム "
    Public Const LOG_HED_003 = "   ================================================ "

    'ログ内容　タイトル
    Public Const LOG_MSG_001 As String = "   ◆◇◆ データ受付 「世帯票」処理 ログファイル ◆◇◆"

    'データ読み込み
    Public Const LOG_MSG_010 As String = "    ■ 実行日　： "
    ''' <summary>
    ''' This is the prefix of a start-to-end time range. Both ends come from two reads of Now taken
    ''' one right after the other, so they normally show the same time.
    ''' </summary>
    Public Const LOG_MSG_020 As String = "    ■ 実行時間： "
    Public Const LOG_MSG_030 As String = "    ■ 入力ファイル名： "

    ''' <summary>
    ''' The insurer and household reports put the count straight after this label with no unit. The
    ''' member report uses the _KI labels and adds a 件 suffix.
    ''' </summary>
    Public Const LOG_MSG_100 As String = "    ■ データ入力件数   "

    Public Const LOG_MSG_130 As String = "      ◇  エラー件数   "
    Public Const LOG_MSG_131 As String = "      ◇  ワーニング件数   "

    ''' <summary>
    ''' kj_OutputLogDataChkFooter passes this line's own length as the width. Whether any trailing
    ''' padding is added therefore depends only on how gl_Com.LenBStrConvVB6 measures it.
    ''' </summary>
    Public Const LOG_MSG_999 As String = "                             －－－  End －－－  "

    '組合員票用
    Public Const LOG_MSG_001_KI As String = "   ◆◇◆ データ受付 「組合員票」処理 ログファイル ◆◇◆"
    Public Const LOG_MSG_100_KI As String = "    ■ 組合員票データ入力件数           "
    Public Const LOG_MSG_130_KI As String = "      ◇  エラー件数                    "
    Public Const LOG_MSG_131_KI As String = "      ◇  ワーニング                    "

    '保険者票用
    Public Const LOG_MSG_001_HS As String = "   ◆◇◆ データ受付 「保険者票」処理 ログファイル ◆◇◆"

    '   エラーメッセージ定義

    ' データチェック処理　パラメータエラー
    Public Const PROC_ERRMSG_AUG As String = "    ■ パラメータエラー --- [%s] \n"

    ' データチェック処理　ＩＮＩファイル取得エラー
    Public Const PROC_ERRMSG_ENV As String = "    ■ ＩＮＩファイル取得エラー --- [%s] \n"

    ' データチェック処理　ファイルオープンエラー
    Public Const PROC_ERRMSG_FIL_O As String = "    ■ ファイルオープンエラー --- [%s] \n"

    ' データチェック処理　ファイルリードエラー
    Public Const PROC_ERRMSG_FIL_R As String = "    ■ ファイルリードエラー --- [%s] \n"

    ' データチェック処理　ファイルライトエラー
    Public Const PROC_ERRMSG_FIL_W As String = "    ■ ファイルライトエラー --- [%s] \n"

    ' データチェック処理　入力調査票ファイルなし
    Public Const PROC_ERRMSG_FIL As String = " 入力調査票ファイルなし"

    ' データチェック処理　メモリー領域不足
    Public Const PROC_ERRMSG_MEM As String = "    ■ メモリー領域不足 --- [%s] \n"

    ' データチェック処理　マスター群読込みエラー(RecordGet)
    Public Const PROC_ERRMSG_MAS_REC As String = "    ■ マスター群読込みエラー(RecordGet) --- [%s] \n"

    ' データチェック処理　マスター群読込みエラー(TextGet)
    Public Const PROC_ERRMSG_MAS_TXT As String = "    ■ マスター群読込みエラー(TextGet) --- [%s] \n"

    ' データチェック処理　ファイルサイズエラー
    Public Const PROC_ERRMSG_FILE_SIZ As String = " ファイルサイズエラー "

    ' データチェック処理　入力文字エラー
    Public Const PROC_ERRMSG_CHAR As String = " 入力文字エラー "

    '都道府県、保険者番号チェック
    Public Const PROC_ERRMSG_FUKEN_SPA As String = " 都道府県番号入力文字エラー "
    ''' <summary>
    ''' The %s and \n in these error texts are plain characters, because a VB string literal has no
    ''' escape sequences. No routine in this module fills the placeholder, so the text is written
    ''' as-is unless the caller replaces them first.
    ''' </summary>
    Public Const PROC_ERRMSG_HOKEN_SPA As String = "    ■ 保険者番号入力文字エラー --- ナンバリング番号 [%s] \n"

    ' データチェック処理　項目データ不正
    Public Const PROC_ERRMSG_CHAR_ITEM As String = "    ■ 項目データ不正  --- ナンバリング番号 [%s] \n"

    '都道府県範囲外の場合
    Public Const PROC_ERRMSG_FUKEN_NO As String = "    ■ 都道府県番号範囲外  --- ナンバリング番号 [%s] \n"

    Public Const PROC_ERRMSG_NUM_OVERLAP As String = "    ■ ナンバリング番号（レコード通番）重複エラー %s \n"

    '　////////////////////////////////////////////////////////////////////////////
    '   任意定数定義
    '　////////////////////////////////////////////////////////////////////////////
    Public Const GL_B_WritePLog_HEAD_NONE As String = "00"
    ''' <summary>
    ''' These two-digit codes are passed as the head argument. gl_WriteProcessLog maps each one to a
    ''' single full-width symbol placed before the text, and "00" adds nothing. Any other string
    ''' makes that call write nothing and return False.
    ''' </summary>
    Public Const GL_B_WritePLog_HEAD_SQUARE1 As String = "01"
    Public Const GL_B_WritePLog_HEAD_SQUARE2 As String = "02"
    Public Const GL_B_WritePLog_HEAD_KOME As String = "03"
    Public Const GL_B_WritePLog_HEAD_DOT As String = "04"
    Public Const GL_B_WritePLog_HEAD_TRIANGLEUP1 As String = "05"
    Public Const GL_B_WritePLog_HEAD_TRIANGLEUP2 As String = "06"
    Public Const GL_B_WritePLog_HEAD_TRIANGLEDOWN1 As String = "07"
    Public Const GL_B_WritePLog_HEAD_TRIANGLEDOWN2 As String = "08"
    Public Const GL_B_WritePLog_HEAD_CIRCLE1 As String = "09"
    Public Const GL_B_WritePLog_HEAD_CIRCLE2 As String = "10"
    Public Const GL_B_WritePLog_HEAD_CIRCLE3 As String = "11"
    Public Const GL_B_WritePLog_HEAD_STAR1 As String = "12"
    Public Const GL_B_WritePLog_HEAD_STAR2 As String = "13"
    ''' <summary>
    ''' These are placement codes. Only "1" changes the string inside gl_AddString.
    ''' gl_WriteProcessLog passes "2" to gl_Com.FillStringVB6 for trailing padding.
    ''' </summary>
    Public Const GL_B_AddString_SETPLACE_BEFORE As String = "1"
    Public Const GL_B_AddString_SETPLACE_AFTER As String = "2"
    ''' <summary>
    ''' The head codes resume at 14 here. The Select Case in gl_WriteProcessLog matches the string
    ''' values, not the order in which they are declared.
    ''' </summary>
    Public Const GL_B_WritePLog_HEAD_SHARP As String = "14"
    Public Const GL_B_WritePLog_HEAD_ASTERISK As String = "15"
    Public Const GL_B_WritePLog_HEAD_DOLLAR As String = "16"
    Public Const GL_B_WritePLog_HEAD_EQUAL As String = "17"
    Public Const GL_B_WritePLog_HEAD_MINUS As String = "18"
    Public Const GL_B_WritePLog_HEAD_PLUS As String = "19"
    Public Const GL_B_WritePLog_HEAD_MULTIPLE As String = "20"

    '==============================================
    'メニューID：MAIN30
    'メニュー名：データチェック
    '機能      ：保険者票ログファイル記録処理
    '引数      ：
    '          ：　I/　 Str  strFileName     ：保険者票データ
    '          ：　I/O　Int  intReadCnt      ：読込件数
    '          ：　I/O　Int  intErrCnt       ：エラー件数
    '          ：　I/O　Int  intWarnCnt      ：ワーニング件数
    '戻り値    　：なし
    'メモ      　：アプリで使うやつを使う
    '          ：
    '履歴      ：0.01    2007/01/09  初版作成
    '=============================================
    Public Sub kj_OutputLogHSDataRead(ByVal strFileName As String, _
                                ByVal intReadCnt As Short, _
                                ByVal intErrCnt As Short, _
                                ByVal intWarnCnt As Short)

        '----------------------------------------------------------------------------
        '   変数定義
        '----------------------------------------------------------------------------
        Dim intNen As Short         '年

        'ログファイルが無かったら新規作成
        Call gl_DeleteFile(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

        'ヘッター部出力
        Call kj_OutputLogDataChkHeader(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

        '和暦を西暦に変換
        intNen = CShort(kj_strIniValNengo) - 1

        'ログ内容　タイトル
        Call kj_OutputLogHSDataChkHeader("   ◆◇◆ データ受付 「保険者票」処理 ログファイル ◆◇◆" & _
                        Space(2) & "(" & Trim(Left(gl_mas_calender_info.era(intNen).era_name, InStr(gl_mas_calender_info.era(intNen).era_name, vbNullChar) - 1)) & _
                        kj_strIniValNendoW & "年度)")

        'データ読み込み
        Call kj_OutputLogHSDataChkHeader(LOG_MSG_010 & VB6.Format(Now, "yyyy年 mm月dd日 (aaa)"))
        ' The title above and the lines from here to the counts go to the insurer path that
        ' kj_OutputLogHSDataChkHeader builds from kj_strIniDatReadHSLog. The deletion, banner and
        ' footer use kj_strTargetDatReadLog, so they share one file only when both names give the
        ' same path.
        Call kj_OutputLogHSDataChkHeader(LOG_MSG_020 & VB6.Format(Now, "yyyy年 mm月dd日 (aaa) hh時MM分ss秒") & _
                            " ～ " & VB6.Format(Now, "yyyy年 mm月dd日 (aaa) hh時MM分ss秒"))
        ' gl_DeleteFile ran first, so the target read log is rebuilt on each run;
        ' gl_WriteProcessLog recreates it on the first banner line. The insurer log is not deleted
        ' here unless its name matches, so repeated runs keep appending to it.
        Call kj_OutputLogHSDataChkHeader(LOG_MSG_030 & strFileName)

        ' The counts arrive ByVal as Short, so nothing is handed back to the caller. CStr writes
        ' them as plain digits with no unit.
        Call kj_OutputLogHSDataChkHeader(LOG_MSG_100 & CStr(intReadCnt))

        Call kj_OutputLogHSDataChkHeader(LOG_MSG_130 & CStr(intErrCnt))
        Call kj_OutputLogHSDataChkHeader(LOG_MSG_131 & CStr(intWarnCnt))

        'フッター部
        Call kj_OutputLogDataChkFooter(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

    End Sub

    '==============================================
    'メニューID：MAIN30
    'メニュー名：データチェック
    '機能      ：世帯票ログファイル記録処理
    '引数      ：
    '          ：　I/　 Str  strFileName     ：世帯票データ
    '          ：　I/O　Int  intReadCnt      ：読込件数
    '          ：　I/O　Int  intErrCnt       ：エラー件数
    '          ：　I/O　Int  intWarnCnt      ：ワーニング件数
    '戻り値    　：なし
    'メモ      　：アプリで使うやつを使う
    '          ：
    '履歴      ：0.01    2007/01/09  初版作成
    '=============================================
    Public Sub kj_OutputLogSEDataRead(ByVal strFileName As String, _
                                ByVal intReadCnt As Short, _
                                ByVal intErrCnt As Short, _
                                ByVal intWarnCnt As Short)

        '----------------------------------------------------------------------------
        '   変数定義
        '----------------------------------------------------------------------------
        Dim intNen As Short         '年

        'ログファイルが無かったら新規作成
        Call gl_DeleteFile(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

        'ヘッター部
        Call kj_OutputLogDataChkHeader(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

        '和暦を西暦に変換
        intNen = CShort(kj_strIniValNengo) - 1

        'ログ内容　タイトル
        Call kj_OutputLogSEDataChkHeader("   ◆◇◆ データ受付 「世帯票」処理 ログファイル ◆◇◆" & _
                        Space(2) & "(" & Trim(Left(gl_mas_calender_info.era(intNen).era_name, InStr(gl_mas_calender_info.era(intNen).era_name, vbNullChar) - 1)) & _
                        kj_strIniValNendoW & "年度)")


        'データ読み込み
        Call kj_OutputLogSEDataChkHeader(LOG_MSG_010 & VB6.Format(Now, "yyyy年 mm月dd日 (aaa)"))
        ' The layout matches the insurer report, but the title and body lines go to the path that
        ' kj_OutputLogSEDataChkHeader builds from kj_strIniDatReadSELog. Only the banner and
        ' footer land in the target read log.
        Call kj_OutputLogSEDataChkHeader(LOG_MSG_020 & VB6.Format(Now, "yyyy年 mm月dd日 (aaa) hh時MM分ss秒") & _
                            " ～ " & VB6.Format(Now, "yyyy年 mm月dd日 (aaa) hh時MM分ss秒"))
        Call kj_OutputLogSEDataChkHeader(LOG_MSG_030 & strFileName)


        ' The count labels here are the same shared constants the insurer report uses, with no
        ' unit appended.
        Call kj_OutputLogSEDataChkHeader(LOG_MSG_100 & CStr(intReadCnt))

        Call kj_OutputLogSEDataChkHeader(LOG_MSG_130 & CStr(intErrCnt))
        Call kj_OutputLogSEDataChkHeader(LOG_MSG_131 & CStr(intWarnCnt))

        'フッター部
        Call kj_OutputLogDataChkFooter(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

    End Sub

    '==============================================
    '機能      ：データチェック　ログファイルヘッダー作成
    '          ：
    '引数      ：　I/　 String   strPath     ：ログディレクトリ
    '戻り値    　：なし
    'メモ      　：アプリで使うやつを使う
    '          ：
    '履歴      ：0.01    2007/01/09  初版作成
    '=============================================
    Public Sub kj_OutputLogDataChkHeader(ByVal strPath As String)

        Dim intLogSpace As Short    '任意文字数
        ' This receives each write result. The If blocks below are empty, so a failed write has no
        ' effect and the banner can end up with fewer than three lines.
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用
        Dim strLog As String        'ログ出力
        Dim strHead As String       '任意バーコード名

        ''タイトル部
        intLogSpace = 0

        ' Zero indent and a width equal to the constant's Len mean gl_WriteProcessLog adds no
        ' leading spaces. It pads only when gl_Com.LenBStrConvVB6 reports no more than that
        ' length.
        strLog = LOG_HED_001
        strHead = GL_B_WritePLog_HEAD_NONE
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, _
                                                    Len(LOG_HED_001))
        If intFunctionReturnValue = True Then
        End If

        ''タイトル部
        strLog = LOG_HED_002
        strHead = GL_B_WritePLog_HEAD_NONE
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, _
                                                    Len(LOG_HED_002))
        If intFunctionReturnValue = True Then
        End If

        ' The closing rule line repeats the opening rule text under its own constant.
        strLog = LOG_HED_003
        strHead = GL_B_WritePLog_HEAD_NONE
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, _
                                                    Len(LOG_HED_003))
        If intFunctionReturnValue = True Then
        End If

    End Sub


    '==============================================
    '機能      ：データチェック　ログファイル０件
    '          ：
    '引数      ：　I/　 String   strPath     ：ログディレクトリ
    '戻り値    　：なし
    'メモ      　：
    '          ：
    '履歴      ：0.01    2007/01/09  初版作成
    '=============================================
    Public Sub kj_OutputLogDataChkNoData(ByVal strPath As String, ByVal listCd As String)

        Dim intLogSpace As Short    '任意文字数
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用
        Dim strLog As String        'ログ出力
        Dim strHead As String       '任意バーコード名
        Dim intNen As Short         '年

        ' The four-space indent applies only to the final missing-file line. The title and date
        ' lines pass a literal 0 instead.
        intLogSpace = 4

        '和暦を西暦に変換
        intNen = CShort(kj_strIniValNengo) - 1

        '年度（表題部）
        strLog = "  (" & _
                 Trim(Left(gl_mas_calender_info.era(intNen).era_name, InStr(gl_mas_calender_info.era(intNen).era_name, vbNullChar) - 1)) & _
                 kj_strIniValNendoW & "年度)"

        ''データチェックログファイル（表題部）
        Select Case listCd
            ' kj_strIniValNengo is read as a one-based number and turned into a zero-based index:
            ' for "3", the name comes from era(2). The name is cut at its first null character and
            ' trimmed, then kj_strIniValNendoW and 年度 are appended. A non-numeric setting or an
            ' index outside the array raises an error this routine does not catch. A name with no
            ' null character gives Left a length of -1, which also raises an error.
            Case "2"
                ' Only list code "2" gets the household title put in front. Any other code writes
                ' only the bare era and fiscal-year text as the first line.
                strLog = LOG_MSG_001 & strLog
        End Select

        strHead = GL_B_WritePLog_HEAD_NONE
        ' This routine neither deletes nor banners the file first, so its lines append to whatever
        ' strPath already holds.
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, 0, _
                                                    Len(strLog))
        If intFunctionReturnValue = True Then
        End If

        '   処理日付出力
        strLog = LOG_MSG_010 & VB6.Format(Now, "yyyy年 mm月dd日 (aaa)")
        strHead = GL_B_WritePLog_HEAD_NONE
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, 0, _
                                                    Len(strLog))
        If intFunctionReturnValue = True Then
        End If

        ''実行パス
        strLog = PROC_ERRMSG_FIL
        ' The ■ code puts the symbol before the constant's leading space, and the indent then goes
        ' before the symbol. The written line is therefore "    ■ 入力調査票ファイルなし".
        strHead = GL_B_WritePLog_HEAD_SQUARE2
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, _
                                                    Len(PROC_ERRMSG_FIL))
        If intFunctionReturnValue = True Then
        End If

    End Sub

    ' ==============================================
    ' 機能      ：データチェックログファイル記録処理
    '          ：ヘッタ部のみ出力
    ' 引数　　  ：なし
    '          ：
    ' 戻り値    ：なし
    '          ：
    ' 機能説明  ：
    '          ：
    ' 備考      ：
    '          ：
    '          ：
    ' 作成日　　： 2007/01/09
    ' 変更日　　：
    ' 変更履歴  ：
    ' ==============================================
    Public Sub kj_OutputLogHSDataChkHeader(ByVal strLog As String)

        Dim strPath As String        'ログパス
        Dim strHead As String       '任意バーコード名
        Dim intLogBufSize As Short  '領域変換用バッファ数
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用
        Dim intLogSpace As Short    '任意文字数

        intLogSpace = 0
        ' CShort raises an overflow error for text longer than 32767 characters, before anything
        ' is written.
        intLogBufSize = CShort(Len(strLog))

        ' The path is rebuilt on every call, so changing kj_strIniLogDir or kj_strIniDatReadHSLog
        ' between calls sends later lines to another file.
        strPath = kj_strIniLogDir & "\" & kj_strIniDatReadHSLog
        strHead = GL_B_WritePLog_HEAD_NONE

        ' An empty strLog makes gl_WriteProcessLog return False without adding a line. That is why
        ' blank lines elsewhere are passed as Space(1).
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, intLogBufSize)

        If intFunctionReturnValue = True Then
        End If

    End Sub

    '----------------------------------------------------------------------------------------
    '機能      ：データチェックログファイル記録処理
    '          ：ヘッタ部のみ出力
    '引数　　  ：なし
    '          ：
    '戻り値    ：なし
    '          ：
    '機能説明  ：
    '          ：
    '備考      ：世帯票
    '          ：
    '          ：
    '作成日　　：
    '変更日　　：
    '変更履歴  ：
    '----------------------------------------------------------------------------------------
    Public Sub kj_OutputLogSEDataChkHeader(ByVal strLog As String)

        Dim strPath As String        'ログパス
        Dim strHead As String       '任意バーコード名
        Dim intLogBufSize As Short  '領域変換用バッファ数
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用
        Dim intLogSpace As Short    '任意文字数

        intLogSpace = 0
        intLogBufSize = CShort(Len(strLog))

        ' This is the same as the insurer writer, except that the file name comes from
        ' kj_strIniDatReadSELog.
        strPath = kj_strIniLogDir & "\" & kj_strIniDatReadSELog
        strHead = GL_B_WritePLog_HEAD_NONE

        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, intLogBufSize)

        If intFunctionReturnValue = True Then
        End If
    End Sub

    '----------------------------------------------------------------------------------------
    '機能      ：データチェックログファイルフッタ部記録処理
    '          ：
    '引数　　  ：　I/　 String   strPath     ：ログファイルパス
    '戻り値    ：なし
    '          ：
    '機能説明  ：
    '          ：
    '備考      ：
    '          ：
    '          ：
    '作成日　　：
    '変更日　　：
    '変更履歴  ：
    '----------------------------------------------------------------------------------------
    Public Sub kj_OutputLogDataChkFooter(ByVal strPath As String)

        Dim intLogSpace As Short    '任意文字数
        Dim strLog As String        'ログ出力
        Dim strHead As String       '任意バーコード名
        Dim intLogBufSize As Short  '領域変換用バッファ数
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用


        intLogSpace = 0
        intLogBufSize = CShort(Len(LOG_MSG_999))

        'フッター部
        strLog = LOG_MSG_999
        'フッター部
        strHead = GL_B_WritePLog_HEAD_NONE

        ' The footer goes to the path the caller passes. The report routines pass the target read
        ' log, the same file that received the banner.
        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, intLogBufSize)

        If intFunctionReturnValue = True Then
        End If

    End Sub

    ' ==============================================
    ' 機能      ：データチェックログファイル記録処理
    '          ：
    ' 引数　　  ：strLog      ：ログ内容
    '          ：
    ' 戻り値    ：なし
    '          ：
    ' 機能説明  ：
    '          ：
    ' 備考      ：世帯票
    '          ：
    '          ：
    ' 作成日　　： 2007/01/09
    ' 変更日　　：
    ' 変更履歴  ：
    ' ==============================================
    Public Sub kj_OutputLogSEDataChk(ByVal strLog As String)

        Dim strPath As String        'ログパス
        Dim strHead As String       '任意バーコード名
        Dim intLogBufSize As Short  '領域変換用バッファ数
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用
        Dim intLogSpace As Short    '任意文字数

        strPath = kj_strIniLogDir & "\" & kj_strIniDatReadSELog
        ' Each entry gets the ■ symbol and a six-space indent. Together with the extra space added
        ' to the text below, "ABC" is written as "      ■ ABC".
        strHead = GL_B_WritePLog_HEAD_SQUARE2
        intLogSpace = 6
        strLog = Space(1) & strLog
        ' The width is taken after the extra space is added, so it counts neither the symbol nor
        ' the six-space indent that gl_WriteProcessLog adds later.
        intLogBufSize = CShort(Len(strLog))

        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, intLogBufSize)

        If intFunctionReturnValue = True Then
        End If

    End Sub

    '==============================================
    'メニューID：MAIN30
    'メニュー名：データチェック
    '機能      ：組合員票ログファイル記録処理
    '引数      ：
    '          ：　I/　 Str  strFileName     ：組合員票データ
    '          ：　I/O　Int  intReadCnt      ：読込件数
    '          ：　I/O　Int  intErrCnt       ：エラー件数
    '          ：　I/O　Int  intWarnCnt      ：ワーニング件数
    '戻り値    　：なし
    'メモ      　：アプリで使うやつを使う
    '          ：
    '履歴      ：0.01    2014/11/05  旧システムをコピー修正
    '=============================================
    Public Sub kj_OutputLogKIDataRead(ByVal strFileName As String, _
                                ByVal intReadCnt As Short, _
                                ByVal intErrCnt As Short, _
                                ByVal intWarnCnt As Short)

        '----------------------------------------------------------------------------
        '   変数定義
        '----------------------------------------------------------------------------
        Dim intNen As Short         '年

        'ログファイルが無かったら新規作成
        Call gl_DeleteFile(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

        'ヘッター部出力
        Call kj_OutputLogDataChkHeader(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

        ' Space(1) is used for blank lines instead of "" because empty text adds no line. These
        ' blank lines and the rest of the member body go to the path built from
        ' kj_strIniDatReadKILog, not to the target read log.
        Call kj_OutputLogKIDataChkHeader(Space(1))

        '和暦を西暦に変換
        intNen = CShort(kj_strIniValNengo) - 1

        'ログ内容　タイトル
        Call kj_OutputLogKIDataChkHeader("   ◆◇◆ データ受付 「組合員票」処理 ログファイル ◆◇◆" & _
                            Space(2) & "(" & Trim(Left(gl_mas_calender_info.era(intNen).era_name, InStr(gl_mas_calender_info.era(intNen).era_name, vbNullChar) - 1)) & _
                            kj_strIniValNendoW & "年度版)")

        ' The title above ends in 年度版 rather than the 年度 used by the other two reports.
        Call kj_OutputLogKIDataChkHeader(Space(1))


        'データ読み込み
        Call kj_OutputLogKIDataChkHeader(LOG_MSG_010 & VB6.Format(Now, "yyyy年 mm月dd日（aaa)"))
        ' The member report writes the time as hh:MM:ss and opens the weekday with a full-width
        ' parenthesis, so its layout differs from the other two reports.
        Call kj_OutputLogKIDataChkHeader(LOG_MSG_020 & VB6.Format(Now, "yyyy年 mm月dd日（aaa) hh:MM:ss") & _
                                " ～ " & VB6.Format(Now, "yyyy年 mm月dd日（aaa) hh:MM:ss"))

        Call kj_OutputLogKIDataChkHeader(Space(1))

        ' strFileName is written exactly as passed, with no trimming or check for an empty name.
        Call kj_OutputLogKIDataChkHeader(LOG_MSG_030 & strFileName)

        Call kj_OutputLogKIDataChkHeader(Space(1))

        ' Counts here follow the _KI labels and get a 件 suffix. For intReadCnt = 12, the line is
        ' LOG_MSG_100_KI followed by "12 件".
        Call kj_OutputLogKIDataChkHeader(LOG_MSG_100_KI & CStr(intReadCnt) & " 件")

        Call kj_OutputLogKIDataChkHeader(LOG_MSG_130_KI & CStr(intErrCnt) & " 件")

        Call kj_OutputLogKIDataChkHeader(LOG_MSG_131_KI & CStr(intWarnCnt) & " 件")

        Call kj_OutputLogKIDataChkHeader(Space(1))

        'フッター部
        Call kj_OutputLogDataChkFooter(kj_strIniLogDir & "\" & kj_strTargetDatReadLog)

    End Sub


    ' ==============================================
    ' 機能      ：データチェックログファイル記録処理
    '          ：ヘッタ部のみ出力
    ' 引数　　  ：なし
    '          ：
    ' 戻り値    ：なし
    '          ：
    ' 機能説明  ：
    '          ：
    ' 備考      ：
    '          ：
    '          ：
    ' 作成日　　： 2007/01/09
    ' 変更日　　：
    ' 変更履歴  ：
    ' ==============================================
    Public Sub kj_OutputLogKIDataChkHeader(ByVal strLog As String)

        Dim strPath As String        'ログパス
        Dim strHead As String       '任意バーコード名
        Dim intLogBufSize As Short  '領域変換用バッファ数
        Dim intFunctionReturnValue As Boolean   'インラインコールのリターン値受け取り用
        Dim intLogSpace As Short    '任意文字数

        intLogSpace = 0
        intLogBufSize = CShort(Len(strLog))

        ' This matches the other one-line writers, with the file name taken from
        ' kj_strIniDatReadKILog.
        strPath = kj_strIniLogDir & "\" & kj_strIniDatReadKILog
        strHead = GL_B_WritePLog_HEAD_NONE

        intFunctionReturnValue = gl_WriteProcessLog(strPath, strLog, strHead, intLogSpace, intLogBufSize)

        If intFunctionReturnValue = True Then
        End If

    End Sub

    '************************************************************************************************
    '*
    '*  機能　　　：ファイル削除処理
    '*
    '*  機能説明　：指定されたディレクトリ・ファイルを削除する
    '*
    '*  備考　　　：
    '*
    '*  引数　　　：<I >：String       i_strDelFile       削除ディレクトリ・ファイル
    '*            ：
    '*  戻り値　　：TRUE              ：正常終了
    '*            ：FALSE             ：異常終了
    '*
    '************************************************************************************************
    Public Function gl_DeleteFile(ByRef i_strDelFile As String) As Boolean

        Dim str_ParaFile As String      'パスファイル
        ' It is declared as Object, so the FileSystemObject is called late bound, which Option
        ' Strict Off allows.
        Dim obj_FSO As Object           'ファイルシステムオブジェクト

        ' Any error, including GetAttr on a path that does not exist, jumps to ERR_RTN and returns
        ' False. A missing log therefore gives False quietly, and the callers ignore the result.
        On Error GoTo ERR_RTN

        ' Only the local copy is trimmed; the ByRef argument is left as passed.
        str_ParaFile = Trim(i_strDelFile)

        'ファイルシステムオブジェクトの生成
        obj_FSO = CreateObject("Scripting.FileSystemObject")

        '指定されたパスがファイルかディレクトリであること
        If (GetAttr(str_ParaFile) And FileAttribute.Directory) = FileAttribute.Directory Then
        Else
            'ファイルが存在すること
            obj_FSO.DeleteFile(str_ParaFile, True)
            ' This is reached only after DeleteFile with force set to True, which also removes
            ' read-only files.
            obj_FSO = Nothing
            gl_DeleteFile = True
            Exit Function
        End If

' This label is reached by an error or by a directory path falling through the empty Then branch.
' Directories are never deleted, and both cases return False.
ERR_RTN:
        'エラー時の処理
        obj_FSO = Nothing
        gl_DeleteFile = False
    End Function


    '************************************************************************************************
    '*
    '*  機能　　　：処理ログ出力処理
    '*
    '*  機能説明　：指定されたログファイルに見出し記号を付けたログ内容を追記する
    '*
    '*  備考　　　：
    '*
    '*  引数　　　：<I/O>：String    i_strLogFileName    ログファイル名
    '*            ：<I  >：String    i_strLogText        ログ内容
    '*            ：<I  >：String    i_strLogHead        見出し記号区分
    '*            ：<I  >：Int       i_intLogSpace       前方空白数
    '*            ：<I/O>：Int       i_intLogBufSize     出力文字数
    '*
    '*  戻り値　　：TRUE              ：正常終了
    '*            ：FALSE             ：異常終了
    '*
    '************************************************************************************************
    Public Function gl_WriteProcessLog(ByRef i_strLogFileName As String, _
                                       ByRef i_strLogText As String, _
                                       ByRef i_strLogHead As String, _
                                       ByRef i_intLogSpace As Integer, _
                                       ByRef i_intLogBufSize As Integer) As Boolean

        ' All three are late-bound COM objects. The error path tests obj_Stream for Nothing, so a
        ' failure before the stream opens does not call Close on it.
        Dim obj_FSO As Object           'ファイルシステムオブジェクト
        Dim obj_File As Object          'ファイルオブジェクト
        Dim obj_Stream As Object        'テキストストリーム
        Dim str_LogData As String       '出力データ
        Dim b_ReturnCode As Boolean     'リターンコード

        ' An unreachable folder, a failing gl_Com call or any other runtime error below jumps to
        ' ERR_RTN and yields False.
        On Error GoTo ERR_RTN

        'ファイルシステムオブジェクトの生成
        obj_FSO = CreateObject("Scripting.FileSystemObject")

        'ログファイルが無かったら新規作成
        If obj_FSO.FileExists(i_strLogFileName) = False Then
            ' An empty file is created and closed first so that GetFile, which needs an existing
            ' file, succeeds on the first write.
            obj_FSO.CreateTextFile(i_strLogFileName).Close()
        End If

        '追記モードでオープン
        obj_File = obj_FSO.GetFile(i_strLogFileName)
        ' Mode 8 is ForAppending, so each successful call adds one line after the existing
        ' content.
        obj_Stream = obj_File.OpenAsTextStream(8)

        ' Empty text jumps past the write to ERR_RTN. The file is still created if it was absent,
        ' but no line is added and the result is False.
        If i_strLogText <> "" Then
            '見出し記号の設定
            Select Case i_strLogHead
                Case GL_B_WritePLog_HEAD_NONE
                    str_LogData = ""
                Case GL_B_WritePLog_HEAD_SQUARE1
                    str_LogData = "□"
                Case GL_B_WritePLog_HEAD_SQUARE2
                    str_LogData = "■"
                Case GL_B_WritePLog_HEAD_KOME
                    str_LogData = "※"
                Case GL_B_WritePLog_HEAD_DOT
                    str_LogData = "・"
                Case GL_B_WritePLog_HEAD_TRIANGLEUP1
                    str_LogData = "△"
                Case GL_B_WritePLog_HEAD_TRIANGLEUP2
                    str_LogData = "▲"
                Case GL_B_WritePLog_HEAD_TRIANGLEDOWN1
                    str_LogData = "▽"
                Case GL_B_WritePLog_HEAD_TRIANGLEDOWN2
                    str_LogData = "▼"
                Case GL_B_WritePLog_HEAD_CIRCLE1
                    str_LogData = "○"
                Case GL_B_WritePLog_HEAD_CIRCLE2
                    str_LogData = "●"
                Case GL_B_WritePLog_HEAD_CIRCLE3
                    str_LogData = "◎"
                Case GL_B_WritePLog_HEAD_STAR1
                    str_LogData = "☆"
                Case GL_B_WritePLog_HEAD_STAR2
                    str_LogData = "★"
                Case GL_B_WritePLog_HEAD_SHARP
                    str_LogData = "＃"
                Case GL_B_WritePLog_HEAD_ASTERISK
                    str_LogData = "＊"
                Case GL_B_WritePLog_HEAD_DOLLAR
                    str_LogData = "＄"
                Case GL_B_WritePLog_HEAD_EQUAL
                    str_LogData = "＝"
                Case GL_B_WritePLog_HEAD_MINUS
                    str_LogData = "－"
                Case GL_B_WritePLog_HEAD_PLUS
                    str_LogData = "＋"
                Case GL_B_WritePLog_HEAD_MULTIPLE
                    str_LogData = "×"
                ' An unknown head code writes nothing and returns False. This includes "" or "1"
                ' instead of "01", because the match is exact on the string.
                Case Else
                    GoTo ERR_RTN
            End Select

            ' The symbol comes first, then the text. The indent goes in front of both in the next
            ' step.
            str_LogData = str_LogData & i_strLogText

            '前方に空白を追加
            b_ReturnCode = gl_AddString(str_LogData, Space(1), i_intLogSpace, GL_B_AddString_SETPLACE_BEFORE)
            ' With Space(1) as the fill string, the one-character rule in gl_AddString holds. A
            ' zero indent leaves the line unchanged and still succeeds.
            If b_ReturnCode = False Then
                GoTo ERR_RTN
            End If

            '出力文字数まで後方に空白を埋める
            If i_intLogBufSize >= gl_Com.LenBStrConvVB6(str_LogData) Then
                ' Padding happens only when the requested width is at least what
                ' gl_Com.LenBStrConvVB6 reports for the finished line. A longer line is written
                ' whole, not cut.
                b_ReturnCode = gl_Com.FillStringVB6(str_LogData, Space(1), i_intLogBufSize, GL_B_AddString_SETPLACE_AFTER)
                If b_ReturnCode = False Then
                    GoTo ERR_RTN
                End If
            End If

            ' WriteLine adds the line terminator, so the text is passed in without a newline.
            obj_Stream.WriteLine(str_LogData)
            obj_Stream.Close()

            obj_Stream = Nothing
            obj_File = Nothing
            obj_FSO = Nothing
            gl_WriteProcessLog = True
            Exit Function
        End If

' This label is shared by empty text, an unknown head code, a failed helper and any runtime error.
' The stream is closed if it was opened, so the file is released before False is returned.
ERR_RTN:
        '異常終了
        If Not obj_Stream Is Nothing Then
            obj_Stream.Close()
        End If
        obj_Stream = Nothing
        obj_File = Nothing
        obj_FSO = Nothing
        gl_WriteProcessLog = False
    End Function


    '************************************************************************************************
    '*
    '*  機能        : 文字列追加処理
    '*
    '*  機能説明    : 元文字列に指定された文字列を追加する。
    '*
    '*  備考        :
    '*
    '*  引数        :<I/O>：String    io_strData          元文字列
    '*              :<I  >：String    i_strSetData        追加文字列
    '*              :<I  >：Int       i_intStringNum      文字数
    '*              :<I  >：String    i_strSetPlace       位置
    '*
    '*  戻り値      :TRUE               ：正常終了
    '*              :FALSE              ：異常終了（事前定義異常、その他異常）
    '*
    '************************************************************************************************
    Public Function gl_AddString(ByRef io_strData As String, _
                                         ByRef i_strSetData As String, _
                                         ByRef i_intStringNum As Integer, _
                                         ByRef i_strSetPlace As String) As Boolean

        Dim int_cnt As Integer      'ＣＬＤ定義　任意文字数
        Dim str_DataSet As String   '追加データ格納

        On Error GoTo Err_Rtn

        ' The string starts empty, so the count alone decides how many characters are added.
        str_DataSet = ""

        '設定データのレングスが１であることをチェックする
        If Len(i_strSetData) = 1 Then
            '任意文字数が１以上であるならば、指定された数の文字を追加する
            For int_cnt = 1 To i_intStringNum
                ' The loop runs i_intStringNum times, so zero or a negative count adds nothing and
                ' the call still returns True. With io_strData "■X", fill " ", count 3 and
                ' placement "1", the result is "   ■X".
                str_DataSet = str_DataSet & i_strSetData
            Next

            ' Only placement "1" changes io_strData. "2" or any other value leaves it unchanged
            ' but still returns True.
            Select Case i_strSetPlace
                '追加位置が１である場合には、元文字列の前方に追加する
                Case GL_B_AddString_SETPLACE_BEFORE
                    io_strData = str_DataSet & io_strData
            End Select

            gl_AddString = True
            Exit Function

        End If

' A fill string whose length is not exactly one falls through to here, as does any error.
' io_strData is then cleared to "" and False is returned, so the caller's ByRef text is lost.
Err_Rtn:
        '異常終了
        io_strData = ""
        gl_AddString = False
    End Function


End Module
