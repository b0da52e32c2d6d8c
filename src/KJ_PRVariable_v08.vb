' Holds the constants, shared variables and fixed-width record layouts that the report printing
' code works from. Integer return codes tell how a print run ended. The log strings, banner lines
' and %Name% templates make up a print log, whose values are gathered in a print_log_info kept at
' module level. Each report Structure lays out one record field by field, so declaration order and
' the VBFixedString widths fix every position. The first eight constants under the page-break
' heading equal the summed widths of the matching layouts, and the two survey layouts with
' sub-record arrays need Initialize before use.
Option Strict On
Option Explicit On
''' <summary>
''' Members of a Module are implicitly Shared and visible across the project without qualification,
''' so each variable declared here exists once per process and any routine can change it; a value
''' set during one print run stays visible to every later reader until something resets it.
''' </summary>
Module kj_PRVariable_v08

    ' 印刷処理戻り値としてプロシージャが返す定数
    Public Const KJ_PRT_RTN_INIT As Integer = -1                      ' 処理結果の初期値
    ''' <summary>
    ''' Zero is the only success value. Failures use both signs: 2, 4, 5, 6, 7 and 8 above zero, -2
    ''' and -3 below it, and -1 is the initial value. A single sign test therefore cannot tell
    ''' success from every failure, or the unset state from the negative failures, so callers should
    ''' compare against these constants by equality.
    ''' </summary>
    Public Const KJ_PRT_RTN_SUCCESS As Integer = 0                    ' 印刷処理完了
    ''' <summary>
    ''' Paired by wording with KJ_PRT_LOG_ERR_PARAM below; the numeric code and its log text are
    ''' separate constants, so a change to one has to be matched in the other by hand.
    ''' </summary>
    Public Const KJ_PRT_RTN_PARAM_ERR As Integer = 2                  ' パラメータエラー
    ''' <summary>
    ''' Its wording partner is KJ_PRT_LOG_COMMON_ERR, whose text speaks of failing to get a file's
    ''' record count and carries a %s marker for the file name.
    ''' </summary>
    Public Const KJ_PRT_RTN_COMMON_ERR As Integer = 4                 ' 共通エラー
    Public Const KJ_PRT_RTN_ERR_INVALID_DATA As Integer = 5           ' 入力データ誤り
    ''' <summary>
    ''' The values 6, 7 and 8 run in the same order as the three printing stages their comments name
    ''' (initial setup, printing and closing), so the code alone says which stage failed; their log
    ''' texts are KJ_PRT_LOG_WRINIT_ERR, KJ_PRT_LOG_PRINT_ERR and KJ_PRT_LOG_WRQUIT_ERR.
    ''' </summary>
    Public Const KJ_PRT_RTN_WRINIT_ERR As Integer = 6                 ' 帳票印刷初期処理でエラー
    Public Const KJ_PRT_RTN_PRINT_ERR As Integer = 7                  ' 帳票印刷処理でエラー
    Public Const KJ_PRT_RTN_WRQUIT_ERR As Integer = 8                 ' 帳票印刷終了処理でエラー
    ''' <summary>
    ''' Its log text, KJ_PRT_LOG_ERR_FILEIO, names the file through the %FileName% token, the same
    ''' name as the FileName field of print_log_info.
    ''' </summary>
    Public Const KJ_PRT_RTN_ERR_FILEIO As Integer = -2                ' ファイル読込書込エラー
    ''' <summary>
    ''' A cancellation by the user is negative, like the file error, so it falls on the same side of
    ''' zero as -1 and -2 rather than with the positive error codes; its log text is
    ''' KJ_PRT_LOG_PRINT_CANCEL.
    ''' </summary>
    Public Const KJ_PRT_RTN_PRINT_CANCEL As Integer = -3              ' 印刷中断

    ' 印刷処理用メッセージ
    Public Const KJ_PRT_LOG_SUCCESS As String = "   ■ 正常終了"
    ''' <summary>
    ''' Every result line starts with three spaces and the ■ mark, the same indent the header
    ''' templates further down use, so the lines stay aligned in the log file; a new message should
    ''' keep that prefix.
    ''' </summary>
    Public Const KJ_PRT_LOG_ERR_PARAM As String = "   ■ パラメータエラー : 引数の内容が不正です"
    ''' <summary>
    ''' This text marks its file name with the printf-style %s, while KJ_PRT_LOG_ERR_FILEIO uses
    ''' %FileName%; whatever fills these in has to look for the right marker in each, or the marker
    ''' is written out literally.
    ''' </summary>
    Public Const KJ_PRT_LOG_COMMON_ERR As String = "   ■ ファイル入出力エラー : ファイル[%s]の件数取得に失敗しました"
    ''' <summary>
    ''' Shares its meaning with KJ_PRT_RTN_ERR_INVALID_DATA (5) and has no placeholder, so it can be
    ''' written as it stands.
    ''' </summary>
    Public Const KJ_PRT_LOG_ERR_INVALID_DATA As String = "   ■ 入力データエラー : リストファイルの内容が不正です"
    ''' <summary>
    ''' The setup and closing messages have the same shape and differ only in the stage named,
    ''' matching return codes 6 and 8.
    ''' </summary>
    Public Const KJ_PRT_LOG_WRINIT_ERR As String = "   ■ 印刷設定エラー ： 印刷の初期設定に失敗しました。異常終了します"
    Public Const KJ_PRT_LOG_WRQUIT_ERR As String = "   ■ 印刷設定エラー ： 印刷の終了処理に失敗しました。異常終了します"
    Public Const KJ_PRT_LOG_PRINT_CANCEL As String = "   ■ 印刷中断 : ユーザーによって印刷処理が中断されました"
    Public Const KJ_PRT_LOG_PRINT_ERR As String = "   ■ 印刷処理エラー : 印刷処理に失敗しました。異常終了します"
    Public Const KJ_PRT_LOG_ERR_FILEIO As String = "   ■ ファイル入出力エラー : ファイル[%FileName%]の読み込みに失敗しました"
    ''' <summary>
    ''' Carries no placeholder and, unlike the messages above, is not paired by wording with any
    ''' KJ_PRT_RTN_ code.
    ''' </summary>
    Public Const KJ_PRT_LOG_NOTDATA_END_MSG As String = "   ■ 対象となるエラー情報が存在しませんでした"

    '--------------------------
    '改頁用行数
    '--------------------------
    '調査票（世帯票）
    Public Const KJ_PRT_CHOSAHYO_SE As Integer = 1905
    '調査票（保険者票）
    Public Const KJ_PRT_CHOSAHYO_HS As Integer = 512
    '調査票（組合員票）
    Public Const KJ_PRT_CHOSAHYO_KI As Integer = 287
    '添付書（都道府県）
    Public Const KJ_PRT_TENPU_KEN As Integer = 298
    '添付書（世帯票）
    Public Const KJ_PRT_TENPU_SE As Integer = 60
    '添付書（組合員票）
    Public Const KJ_PRT_TENPU_KI As Integer = 60
    '調査票登録一覧（世帯票）
    Public Const KJ_PRT_ENTRY_SE As Integer = 76
    '調査票登録一覧（組合員票）
    Public Const KJ_PRT_ENTRY_KI As Integer = 75
    '調査票登録一覧（世帯票）出力限界数
    Public Const KJ_PRT_ENTRY_SE_MAX As Integer = 100
    '調査票登録一覧（組合員票）出力限界数
    Public Const KJ_PRT_ENTRY_KI_MAX As Integer = 100

    '27▼★追加 2021/11/30--s------------------------------
    Public Const KJ_PRT_ENTRY_SUCCESS As String = "正常"
    ''' <summary>
    ''' Three status labels held as fixed text; anything matching against them relies on the exact
    ''' characters, so they are best used through these names rather than copied as literals.
    ''' </summary>
    Public Const KJ_PRT_ENTRY_ERR As String = "エラー"  'ERR
    Public Const KJ_PRT_ENTRY_WARNING As String = "警告"
    '27▲★追加 2021/11/30--s------------------------------

    '----------------------------
    ' ログ出力文字列変換用定数
    '----------------------------
    Public Const KJ_PRT_LOG_START_MSG_1 As String = "   =================================================   "
    ''' <summary>
    ''' The first and third banner lines are the same rule of = signs and frame the system name in
    ''' the second; none of the three has a placeholder.
    ''' </summary>
    Public Const KJ_PRT_LOG_START_MSG_2 As String = "           国民健康保険実態調査報告システム            "
    Public Const KJ_PRT_LOG_START_MSG_3 As String = "   =================================================   "
    ''' <summary>
    ''' Takes %ReportName% and %Nendo%; print_log_info has a ReportTitle field but no field for the
    ''' %Nendo% value, so that value has to come from somewhere else.
    ''' </summary>
    Public Const KJ_PRT_LOG_REPORT_TITLE As String = "   ◆◇◆ %ReportName%印刷ログファイル ◆◇◆ (%Nendo%) "
    ''' <summary>
    ''' The %ExecDate% token has the same name as print_log_info.ExecDate.
    ''' </summary>
    Public Const KJ_PRT_LOG_EXEC_DATE As String = "   ■ 実行日   : %ExecDate%"
    ''' <summary>
    ''' Start and end times share one line, so this line can only be completed once the run has
    ''' finished and the end time is known.
    ''' </summary>
    Public Const KJ_PRT_LOG_EXEC_TIME As String = "   ■ 実行時間 : %StartTime% ～ %EndTime%"
    ''' <summary>
    ''' %PrintCount% is followed directly by the 枚 unit, so the value put in its place should be the
    ''' bare number; print_log_info.PrintCount is already a String and goes in without conversion.
    ''' </summary>
    Public Const KJ_PRT_LOG_PRINT_CNT As String = "   ■ 印刷枚数 : %PrintCount%枚"
    ''' <summary>
    ''' An empty string; written as a line it gives a blank line and nothing else.
    ''' </summary>
    Public Const KJ_PRT_LOG_BLANK_ROW As String = ""
    '----------------------------------
    '帳票タイトル
    '----------------------------------
    '調査票（世帯票）
    Public Const KJ_PRT_TITLE_CHOSAHYO_SE As String = "調査票（世帯票）"
    '調査票（保険者票）
    Public Const KJ_PRT_TITLE_CHOSAHYO_HS As String = "調査票（保険者票）"
    '調査票（組合員票）
    Public Const KJ_PRT_TITLE_CHOSAHYO_KI As String = "調査票（組合員票）"
    '添付書（都道府県）
    Public Const KJ_PRT_TITLE_TENPU_KEN As String = "添付書（都道府県）"
    '添付書（世帯票）
    Public Const KJ_PRT_TITLE_TENPU_SE As String = "添付書（世帯票）"
    '添付書（組合員票）
    Public Const KJ_PRT_TITLE_TENPU_KI As String = "添付書（組合員票）"
    '調査票登録一覧（世帯票）
    Public Const KJ_PRT_TITLE_ENTRY_SE As String = "調査票登録一覧（世帯票）"
    '調査票登録一覧（組合員票）
    Public Const KJ_PRT_TITLE_ENTRY_KI As String = "調査票登録一覧（組合員票）"


    '帳票印刷用クラス
    Public kj_objWrPrinter As Object

    'ログ出力用グローバル変数
    Public kj_udtPrtLog As print_log_info
    ''' <summary>
    ''' The print log file number is a Short, so under Option Strict On an Integer, such as a value
    ''' from FreeFile, needs an explicit CShort before it can be stored here. kj_objWrPrinter above
    ''' is typed Object, so its members can be called only late-bound from a file with Option Strict
    ''' Off, or after a cast; it too is one shared value for the whole process.
    ''' </summary>
    Public kj_intPrtLogFileNo As Short
    '----------------------------------
    '調査票（世帯票）
    '----------------------------------
    '27▼★追加 2021/11/30--s------------------------------
    Public Structure print_format_cyosahyo_se
        ''' <summary>
        ''' Dim in a Structure declares a public member. The household record is 1905 characters,
        ''' the value of KJ_PRT_CHOSAHYO_SE: header 50, table-one fields 59, three B blocks of 105,
        ''' six E and C blocks of 93, D00 2, thirteen sub-records of 67, then FILLER and the two
        ''' names 50; 50+59+315+558+2+871+50 = 1905.
        ''' </summary>
        Dim H00 As print_header
        '別表第一
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public A01 As String    '別表第一.記録区分番号
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public A02 As String    '別表第一.都道府県番号
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public A03 As String    '別表第一.保険者番号
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A04 As String    '別表第一.保険者区分
        ''' <summary>
        ''' The household symbol number is 6 characters here and in print_format_entry_se.A03, but 5
        ''' in the member layout (K04) and in print_format_entry_ki.A03.
        ''' </summary>
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A05 As String    '別表第一.世帯記号番号
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A06 As String    '別表第一.合算対象者数
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A07 As String    '別表第一.遡及対象者数
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A08 As String    '別表第一.合算非該当世帯員数
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A09 As String    '別表第一.退職者医療
        ''' <summary>
        ''' Declaration order, not name order, sets each field's offset: A11 is followed by A13,
        ''' A14, A18, A19, A15, A16, A20, A21 and A17, and sorting them by name would move every
        ''' field after them.
        ''' </summary>
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A11 As String    '別表第一.一部負担金減額措置
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A13 As String    '別表第一.一部負担金減額措置
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A14 As String    '別表第一.一部負担金減額措置
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A18 As String    '別表第一.一部負担金減額措置
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A19 As String    '別表第一.一部負担金減額措置
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A15 As String    '別表第一.一部負担金減額措置
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A16 As String    '別表第一.一部負担金減額措置
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A20 As String    '別表第一.出産一時金の医療機関使用
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A21 As String    '別表第一.回収納付
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public A17 As String    '別表第一.通番の連番
        '別表第二
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public B01 As String    '別表第二.通番（医科（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public B02 As String    '別表第二.通番（医科（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B03 As String    '別表第二.通番（医科（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B04 As String    '別表第二.通番（医科（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B05 As String    '別表第二.金額（医科（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public B06 As String    '別表第二.データ部分（医科）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B07 As String    '別表第二.金額（医科（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B08 As String    '別表第二.金額（医科（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B09 As String    '別表第二.データ部分（医科）のうち 一部負担金の類読替え件数
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B10 As String    '別表第二.一部負担金の類読替え額
        '別表第二（入院外）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public B21 As String    '別表第二.通番（入院（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public B22 As String    '別表第二.通番（入院（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B23 As String    '別表第二.通番（入院（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B24 As String    '別表第二.通番（入院（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B25 As String    '別表第二.金額（入院（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public B26 As String    '別表第二.データ部分（入院）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B27 As String    '別表第二.金額（入院（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B28 As String    '別表第二.金額（入院（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B29 As String    '別表第二.データ部分（入院）のうち 一部負担金の類読替え件数
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B30 As String    '別表第二.一部負担金の類読替え額
        '別表第二（歯科）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public B41 As String    '別表第二.通番（歯科（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public B42 As String    '別表第二.通番（歯科（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B43 As String    '別表第二.通番（歯科（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B44 As String    '別表第二.通番（歯科（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B45 As String    '別表第二.金額（歯科（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public B46 As String    '別表第二.データ部分（歯科）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B47 As String    '別表第二.金額（歯科（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B48 As String    '別表第二.金額（歯科（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public B49 As String    '別表第二.データ部分（歯科）のうち 一部負担金の類読替え件数
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public B50 As String    '別表第二.一部負担金の類読替え額
        '別表第二（薬局）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public E01 As String    '別表第二.通番（薬局（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public E02 As String    '別表第二.通番（薬局（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E03 As String    '別表第二.通番（薬局（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E04 As String    '別表第二.通番（薬局（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E05 As String    '別表第二.金額（薬局（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public E06 As String    '別表第二.データ部分（薬局）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E07 As String    '別表第二.金額（薬局（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E08 As String    '別表第二.金額（薬局（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E09 As String    '別表第二.データ部分（薬局）のうち 一部負担金の類読替え件数
        '別表第二（入院外）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public E21 As String    '別表第二.通番（入院外（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public E22 As String    '別表第二.通番（入院外（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E23 As String    '別表第二.通番（入院外（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E24 As String    '別表第二.通番（入院外（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E25 As String    '別表第二.金額（入院外（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public E26 As String    '別表第二.データ部分（入院外）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E27 As String    '別表第二.金額（入院外（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E28 As String    '別表第二.金額（入院外（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E29 As String    '別表第二.データ部分（入院外）のうち 一部負担金の類読替え件数
        '別表第二（訪問看護）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public E41 As String    '別表第二.通番（訪問看護（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public E42 As String    '別表第二.通番（訪問看護（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E43 As String    '別表第二.通番（訪問看護（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E44 As String    '別表第二.通番（訪問看護（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E45 As String    '別表第二.金額（訪問看護（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public E46 As String    '別表第二.データ部分（訪問看護）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E47 As String    '別表第二.金額（訪問看護（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public E48 As String    '別表第二.金額（訪問看護（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public E49 As String    '別表第二.データ部分（訪問看護）のうち 一部負担金の類読替え件数
        '別表第二（療担）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public C01 As String   '別表第二.通番（療担（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public C02 As String    '別表第二.通番（療担（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C03 As String    '別表第二.通番（療担（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C04 As String    '別表第二.通番（療担（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C05 As String    '別表第二.金額（療担（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public C06 As String    '別表第二.データ部分（療担）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C07 As String    '別表第二.金額（療担（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C08 As String    '別表第二.金額（療担（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C09 As String    '別表第二.データ部分（療担）のうち 一部負担金の類読替え件数
        '別表第二（入院外）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public C21 As String    '別表第二.通番（入院外（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public C22 As String    '別表第二.通番（入院外（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C23 As String    '別表第二.通番（入院外（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C24 As String    '別表第二.通番（入院外（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C25 As String    '別表第二.金額（入院外（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public C26 As String    '別表第二.データ部分（入院外）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C27 As String    '別表第二.金額（入院外（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C28 As String    '別表第二.金額（入院外（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C29 As String    '別表第二.データ部分（入院外）のうち 一部負担金の類読替え件数
        '別表第二（訪問看護）
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public C41 As String    '別表第二.通番（訪問看護（個人単位））
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public C42 As String    '別表第二.通番（訪問看護（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C43 As String    '別表第二.通番（訪問看護（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C44 As String    '別表第二.通番（訪問看護（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C45 As String    '別表第二.金額（訪問看護（件数単位））
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public C46 As String    '別表第二.データ部分（訪問看護）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C47 As String    '別表第二.金額（訪問看護（件数単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public C48 As String    '別表第二.金額（訪問看護（件数単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public C49 As String    '別表第二.データ部分（訪問看護）のうち 一部負担金の類読替え件数
        ''' <summary>
        ''' D00 sits at offset 982, right after the last C block, and is the only field with the
        ''' table-three label that lies outside the array.
        ''' </summary>
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public D00 As String    '別表第三の一.通番の連番
        ''' <summary>
        ''' VBFixedArray(12) gives bounds 0 to 12: thirteen print_format_cyosahyo_se_sub elements of
        ''' 67 characters each, 871 in all, starting at offset 984. This bound and the one in
        ''' Initialize must match.
        ''' </summary>
        <VBFixedArray(12)> Public setai() As print_format_cyosahyo_se_sub      '別表第三の一.補正事由該当月
        ''' <summary>
        ''' FILLER follows the array at offset 1855 and takes 10 characters before the names.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FILLER As String
        ''' <summary>
        ''' The prefecture name (10) and insurer name (30) sit at offsets 1865 and 1875, closing the
        ''' record at 1905.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN_NAME As String    '付加項目  都道府県
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Public HOKENSYA_NAME As String    '付加項目  保険者

        ''' <summary>
        ''' A Structure cannot declare a parameterless Sub New, so the array is sized in this
        ''' ordinary method; a plain Dim of the structure leaves setai as Nothing, and indexing it
        ''' before Initialize throws a NullReferenceException.
        ''' </summary>
        Public Sub Initialize()
            ' ReDim without Preserve makes a new array of 13 empty elements, so calling Initialize
            ' on a filled record throws away its sub-records. Assigning the structure copies only
            ' the array reference, so two copies made after Initialize share one setai.
            ReDim setai(12)
        End Sub
    End Structure

    ''' <summary>
    ''' The member record is 287 characters, the value of KJ_PRT_CHOSAHYO_KI: header 50, K01 to K04
    ''' 11, four 33-character blocks 132, K50 to K54 10, and twelve sub-records of 7;
    ''' 50+11+132+10+84 = 287.
    ''' </summary>
    Public Structure print_format_cyosahyo_ki
        ''' <summary>
        ''' The header comes first and takes 50 characters, so K01 starts at offset 50.
        ''' </summary>
        Dim H00 As print_header
        '別表第一
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public K01 As String    '別表第一.記録区分番号
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public K02 As String    '別表第一.都道府県番号
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K03 As String    '別表第一.保険者区分
        <VBFixedString(5), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=6)> Public K04 As String    '別表第一.世帯記号番号
        '別表第二
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K11 As String    '別表第二.通番（療担（個人単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K12 As String    '別表第二.通番（療担（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public K13 As String    '別表第二.通番（療担（件数単位））
        '別表第二（入院）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K21 As String    '別表第二.通番（入院（個人単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K22 As String    '別表第二.通番（入院（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public K23 As String    '別表第二.通番（入院（件数単位）
        '別表第二（入院外）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K31 As String    '別表第二.通番（入院外（個人単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K32 As String    '別表第二.通番（入院外（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public K33 As String    '別表第二.通番（入院外（件数単位）
        '別表第二（訪問看護）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K41 As String    '別表第二.通番（訪問介護（個人単位））
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public K42 As String    '別表第二.通番（訪問介護（個人単位））
        <VBFixedString(9), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=10)> Public K43 As String    '別表第二.通番（訪問介護（件数単位））
        '別表第三の二○一
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public K50 As String    '別表第三の二○一.通番の連番
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K51 As String    '別表第三の二○一.区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K52 As String    '別表第三の二○一.変更区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K53 As String    '別表第三の二○一.変更月
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public K53_YY As String    '別表第三の二○一.変更月年
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public K53_MM As String    '別表第三の二○一.変更月月
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K54 As String    '別表第三の二○一.保険適用者
        ''' <summary>
        ''' VBFixedArray(11) means bounds 0 to 11: twelve elements of 7 characters, 84 in all, from
        ''' offset 203 to the record end at 287. Initialize must use the same bound.
        ''' </summary>
        <VBFixedArray(11)> Public setai() As print_format_cyosahyo_ki_sub
        ''' <summary>
        ''' Works as in the household layout: with no parameterless constructor available, setai
        ''' stays Nothing until this runs, and copies of the structure made afterwards share one
        ''' array.
        ''' </summary>
        Public Sub Initialize()
            ' Rebuilds the array with twelve empty elements and drops any sub-records already
            ' loaded.
            ReDim setai(11)
        End Sub
    End Structure

    ''' <summary>
    ''' The insurer record is 512 characters, equal to KJ_PRT_CHOSAHYO_HS: header 50, H01 to H03 7,
    ''' K01 to K20 140, I01 to I16 112, T01 to T14 and T16 105, H04 to H07 48, FILLER and names 50;
    ''' 50+7+140+112+105+48+50 = 512. It has no array, so it has no Initialize.
    ''' </summary>
    Public Structure print_format_cyosahyo_hs
        ''' <summary>
        ''' The header's members are reached through H00 and are separate from this layout's own H01
        ''' to H07 fields, which share the H prefix.
        ''' </summary>
        Dim H00 As print_header
        '別表第一
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public H01 As String    '別表第一.都道府県番号
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public H02 As String    '別表第一.保険者番号
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public H03 As String    '別表第一.通番の連番
        '別表第二（医科、入院、入院外、歯科、薬局、訪問看護、療養費等）（個人単位、件数単位)
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K01 As String    '別表第二.実在枚数
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K02 As String    '別表第二.実在枚数（入院）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K03 As String    '別表第二.実在枚数（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K04 As String    '別表第二.実在枚数（歯科）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K05 As String    '別表第二.実在枚数（薬局）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K06 As String    '別表第二.実在枚数（訪問看護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K07 As String    '別表第二.実在枚数（療担）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K08 As String    '別表第二.実在枚数（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K09 As String    '別表第二.実在枚数（訪問看護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K10 As String    '別表第二.実在枚数（医科）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K11 As String    '別表第二.実在枚数（入院）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K12 As String    '別表第二.実在枚数（入院外）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K13 As String    '別表第二.実在枚数（歯科）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K14 As String    '別表第二.実在枚数（薬局）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K15 As String    '別表第二.実在枚数（訪問看護）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K16 As String    '別表第二.実在枚数（療担）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K17 As String    '別表第二.実在枚数（入院外）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K18 As String    '別表第二.実在枚数（訪問看護）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K19 As String    '別表第二.入院時食事療養費標準負担額
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public K20 As String    '別表第二.入院時生活療養費標準負担額
        '別表第二（医科、入院、入院外、歯科、薬局、訪問看護、療養費等）（個人単位、件数単位)（入院時標準負担額）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I01 As String    '別表第二.入院時食事療養費標準負担額（入院）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I02 As String    '別表第二.入院時食事療養費標準負担額（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I03 As String    '別表第二.入院時食事療養費標準負担額（歯科）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I04 As String    '別表第二.入院時食事療養費標準負担額（薬局）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I05 As String    '別表第二.入院時食事療養費標準負担額（訪問看護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I06 As String    '別表第二.入院時食事療養費標準負担額（療担）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I07 As String    '別表第二.入院時食事療養費標準負担額（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I08 As String    '別表第二.入院時食事療養費標準負担額（訪問看護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I09 As String    '別表第二.入院時生活療養費標準負担額（医科）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I10 As String    '別表第二.入院時生活療養費標準負担額（入院）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I11 As String    '別表第二.入院時生活療養費標準負担額（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I12 As String    '別表第二.入院時生活療養費標準負担額（歯科）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I13 As String    '別表第二.入院時生活療養費標準負担額（薬局）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I14 As String    '別表第二.入院時生活療養費標準負担額（訪問看護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I15 As String    '別表第二.入院時生活療養費標準負担額（療担）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public I16 As String    '別表第二.入院時生活療養費標準負担額（入院外）
        '別表第二（出産育児一時金等の支払い」）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T01 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（医科）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T02 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（入院）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T03 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T04 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（歯科）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T05 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（薬局）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T06 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（訪問介護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T07 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（療担）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T08 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（入院外）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T09 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（訪問看護）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T10 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（医科）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T11 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（入院）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T12 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（入院外）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T13 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（歯科）（個人単位）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T14 As String    '別表第二.都合により、直接保険者が支払った出産育児一時金等（薬局）（個人単位）
        '別表第二（移送）
        <VBFixedString(7), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=8)> Public T16 As String    '別表第二.移送費（訪問看護）（個人単位）

        '別表第二（費用合計）
        '別表第二（費用合計）（医科、入院、入院外、歯科、薬局、訪問看護、療養費等）（件数単位)
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public H04 As String    '別表第二.費用合計（件数単位）（療担）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public H05 As String    '別表第二.費用合計（件数単位）（療担）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public H06 As String    '別表第二.費用合計（件数単位）（療担）
        <VBFixedString(12), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=13)> Public H07 As String    '別表第二.費用合計（件数単位）（療担）
        ''' <summary>
        ''' The closing 10+10+30 characters match the end of the household layout and run from
        ''' offset 462 to 511.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FILLER As String
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN_NAME As String    '付加項目  都道府県
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Public HOKENSYA_NAME As String    '付加項目  保険者
    End Structure

    ''' <summary>
    ''' One member sub-record is 1+1+1+2+2 = 7 characters: the K51 to K53_MM fields of the parent,
    ''' without K50 and K54. Twelve of them fill the parent's array.
    ''' </summary>
    Public Structure print_format_cyosahyo_ki_sub
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K51 As String    '別表第三の二○一.区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K52 As String    '別表第三の二○一.変更区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public K53 As String    '別表第三の二○一.変更月
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public K53_YY As String    '別表第三の二○一.変更月年
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public K53_MM As String    '別表第三の二○一.変更月月
    End Structure

    ''' <summary>
    ''' One household sub-record is 67 characters, 2+1+1+1+1+2+2+1+2+10+8+10+6+10+10; thirteen of
    ''' them make the 871-character array in print_format_cyosahyo_se.
    ''' </summary>
    Public Structure print_format_cyosahyo_se_sub
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public D01 As String      '別表第三の一.通番の連番
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public D02 As String      '別表第三の一.区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public D03 As String      '別表第三の一.変更区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public D04 As String      '別表第三の一.変更した世帯員数
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public D05 As String      '別表第三の一.変更月
        ''' <summary>
        ''' D05_YY and D05_MM follow D05 as two separate 2-character parts.
        ''' </summary>
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public D05_YY As String      '別表第三の一.変更月
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public D05_MM As String      '別表第三の一.変更月
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public D06 As String      '別表第三の一.保険適用者の都道府県番号
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public D07 As String      '別表第三の一.保険適用者の保険者番号
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public D08 As String     '別表第三の一.個人番号
        ''' <summary>
        ''' The names jump from D08 to D12 and then to D15, but the record holds only the declared
        ''' fields, so no space lies between them.
        ''' </summary>
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public D12 As String     '別表第三の一.医科の一部負担金の類読替え件数
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public D13 As String    '別表第三の一.医科の一部負担金の類読替え額
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public D15 As String     '別表第三の一.歯科の一部負担金の類読替え額
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public D16 As String    '別表第三の一.薬局の一部負担金の類読替え額
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public D17 As String    '別表第三の一. 訪問看護療養費等の一部負担金の類読替え額
    End Structure

    '----------------------------------
    '調査票登録一覧（組合員票）
    '----------------------------------
    Public Structure print_format_entry_ki
        ''' <summary>
        ''' The member registration-list record is 10+5+1+14+2+10+3+30 = 75 characters, the value of
        ''' KJ_PRT_ENTRY_KI; it differs from print_format_entry_se only in A03.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public A02 As String     '保険者コード
        ''' <summary>
        ''' 5 characters here against 6 in the household list, which is the one-character gap
        ''' between 75 and 76.
        ''' </summary>
        <VBFixedString(5), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=6)> Public A03 As String      '世帯記号番号
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A04 As String      '整理対象区分
        ''' <summary>
        ''' The update timestamp is a 14-character string; nothing in this module parses it, so its
        ''' format is whatever the source record holds.
        ''' </summary>
        <VBFixedString(14), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=15)> Public UPD_TIME As String     '更新日時
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public FUKEN_NO As String     '都道府県番号
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN_NAME As String     '都道府県名
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public HOKEN_NO As String     '保険者番号
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Public HOKEN_NAME As String    '保険者名
    End Structure

    '----------------------------------
    '調査票登録一覧（世帯票）
    '----------------------------------
    Public Structure print_format_entry_se
        ''' <summary>
        ''' The household registration-list record is 10+6+1+14+2+10+3+30 = 76 characters, the value
        ''' of KJ_PRT_ENTRY_SE.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public A02 As String     '保険者コード
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public A03 As String      '世帯記号番号
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public A04 As String      '整理対象区分
        <VBFixedString(14), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=15)> Public UPD_TIME As String     '更新日時
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public FUKEN_NO As String     '都道府県番号
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN_NAME As String     '都道府県名
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public HOKEN_NO As String     '保険者番号
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Public HOKEN_NAME As String    '保険者名
    End Structure

    '----------------------------------
    '添付書（都道府県）
    '----------------------------------
    Public Structure print_format_tenpu_ken
        ''' <summary>
        ''' The prefecture attachment record is 298 characters, the value of KJ_PRT_TENPU_KEN: six
        ''' leading 8-character counts (48), fifteen household fields (120), fifteen member fields
        ''' (120) and the 10-character prefecture name; 48+120+120+10 = 298.
        ''' </summary>
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public cnt As String       '件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SHICHOSON As String   '要引継ぎ事項等_市町村数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KOKUHO As String     '要引継ぎ事項等_国保組合数

        ''' <summary>
        ''' Like every count in this layout, this is held as an 8-character string, not a number, so
        ''' totals need explicit conversion under Option Strict On.
        ''' </summary>
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public S_DENSI As String     '冊数_記録作成年月日等の電子記録_部数（市町村）
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public CITY_DENSI As String     '冊数_記録作成年月日等の電子記録_部数（保険者番号 4桁目）
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KOKUHO_DENSI As String    '添付書_記録作成年月日等の電子記録_部数（市町村）
        '添付書（世帯票）部数単記録
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_A_DENSI As String    '添付書（世帯票）_記録１_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_A_CNT As String    '添付書（世帯票）_記録１_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_A_DENSI_H As String    '調査票_整理一覧表（世帯票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_B_DENSI As String    '添付書（世帯票）_記録２_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_B_CNT As String    '添付書（世帯票）_記録２_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_B_DENSI_H As String    '調査票（世帯票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_C_DENSI As String    '添付書（世帯票）_記録３_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_C_CNT As String    '添付書（世帯票）_記録３_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_C_DENSI_H As String    '調査票（移送費）（世帯票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_D_DENSI As String    '添付書（世帯票）_記録４_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_D_CNT As String    '添付書（世帯票）_記録４_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_D_DENSI_H As String    '調査票（療養）（世帯票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_E_DENSI As String    '添付書（世帯票）_記録５_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_E_CNT As String    '添付書（世帯票）_記録５_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public SE_E_DENSI_H As String    '調査票（合計医科外）（世帯票）_部数
        '添付書（組合員票）
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_A_DENSI As String    '添付書（組合員票）_記録１_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_A_CNT As String    '添付書（組合員票）_記録１_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_A_DENSI_H As String    '調査票（組合員票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_B_DENSI As String    '添付書（組合員票）_記録２_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_B_CNT As String    '添付書（組合員票）_記録２_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_B_DENSI_H As String    '調査票（組合員票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_C_DENSI As String    '添付書（組合員票）_記録３_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_C_CNT As String    '添付書（組合員票）_記録３_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_C_DENSI_H As String    '調査票（組合員票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_D_DENSI As String    '添付書（組合員票）_記録４_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_D_CNT As String    '添付書（組合員票）_記録４_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_D_DENSI_H As String    '調査票（組合員票）_部数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_E_DENSI As String    '添付書（組合員票）_記録５_冊数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_E_CNT As String    '添付書（組合員票）_記録５_記録件数
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public KI_E_DENSI_H As String    '調査票（世帯員補正）（組合員票）_部数

        ''' <summary>
        ''' The prefecture name closes the record at offsets 288 to 297.
        ''' </summary>
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN As String    '付加項目  都道府県
    End Structure

    '----------------------------------
    '添付書（組合員票）
    '----------------------------------
    Public Structure print_format_tenpu_ki
        ''' <summary>
        ''' The member attachment record is 1+8+8+10+3+30 = 60 characters, the value of
        ''' KJ_PRT_TENPU_KI.
        ''' </summary>
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public GUNBETU As String   '軍別
        ''' <summary>
        ''' Counts are text of at most 8 characters; a longer value does not fit the fixed field.
        ''' </summary>
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public setai_cnt As String    '記録件数（世帯員数）
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public DENSI_B As String     '小計部数（保険者番号 上３桁）
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN As String    '付加項目  都道府県
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public HOKENSYA_NO As String    '付加項目  保険者番号
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Public HOKENSYA_NAME As String    '付加項目  保険者

    End Structure

    '----------------------------------
    '添付書（世帯票）
    '----------------------------------
    Public Structure print_format_tenpu_se
        ''' <summary>
        ''' Same field names, widths and order as print_format_tenpu_ki, 60 characters, the value of
        ''' KJ_PRT_TENPU_SE. As distinct types, neither can be assigned to the other, so shared code
        ''' must copy field by field or be written once per type.
        ''' </summary>
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public GUNBETU As String    '軍別
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public setai_cnt As String    '記録件数（世帯員数）
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public DENSI_B As String     '小計部数（保険者番号 上３桁）
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public FUKEN As String    '付加項目  都道府県
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public HOKENSYA_NO As String    '付加項目  保険者番号
        <VBFixedString(30), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Public HOKENSYA_NAME As String    '付加項目  保険者
    End Structure

    ''' <summary>
    ''' The header that opens each survey layout through its H00 member is
    ''' 4+10+8+1+1+1+1+6+3+1+1+2+11 = 50 characters, so in every survey record the first field after
    ''' it starts at offset 50.
    ''' </summary>
    Public Structure print_header
        ''' <summary>
        ''' All header fields are strings; the date and time fields, such as H_Make_date (8) and
        ''' H_Make_time1 (6), are kept as text and are not checked here.
        ''' </summary>
        <VBFixedString(4), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=5)> Public H_Year As String              '通信ｼｽﾃﾑ設定_年度
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=11)> Public H_Record As String          '通信ｼｽﾃﾑ設定_記録区分番号
        <VBFixedString(8), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=9)> Public H_Make_date As String         '通信ｼｽﾃﾑ設定_作成年月日
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public H_Make_flg As String          '通信ｼｽﾃﾑ設定_集計結果区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public H_Err_Flg As String           '通信ｼｽﾃﾑ設定_再提出区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public H_Ret_Flg As String           '通信ｼｽﾃﾑ設定_訂正区分 
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public H_Punch_Flg As String         '通信ｼｽﾃﾑ設定_媒体種類区分
        <VBFixedString(6), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=7)> Public H_Make_time1 As String       '通信ｼｽﾃﾑ設定_作成時刻
        <VBFixedString(3), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=4)> Public H_Reserved01 As String       '通信ｼｽﾃﾑ設定_予備
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public H_Del_flg As String          '通信ｼｽﾃﾑ設定_レコード種類区分
        <VBFixedString(1), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=2)> Public H_Reserved02 As String       '通信ｼｽﾃﾑ設定_予備
        ''' <summary>
        ''' A_22 and A_23 take the last 13 characters of the header, offsets 37 to 49.
        ''' </summary>
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=3)> Public A_22 As String               '見出し情報_団体区分
        <VBFixedString(11), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=12)> Public A_23 As String              '見出し情報_団体コード

    End Structure

    ''' <summary>
    ''' Unlike the report layouts it has no VBFixedString widths, so its strings vary in length. The
    ''' module variable kj_udtPrtLog holds the shared instance, and because a Structure is copied on
    ''' assignment, changes made to a local copy do not reach it.
    ''' </summary>
    Public Structure print_log_info
        Public ReportTitle As String                '印刷帳票タイトル
        Public ExecDate As String                   '印刷実行日
        ''' <summary>
        ''' Start and end times are stored as strings, the same form as the %StartTime% and
        ''' %EndTime% tokens, so nothing is formatted here.
        ''' </summary>
        Public ExecStartTime As String              '印刷開始時刻
        Public ExecEndTime As String                '印刷終了時刻
        ''' <summary>
        ''' Kept as a String although it is a count, so it can take the place of %PrintCount%
        ''' without conversion.
        ''' </summary>
        Public PrintCount As String                 '印刷件数
        ''' <summary>
        ''' An Integer like the KJ_PRT_RTN_ codes. A new instance starts at 0, which equals
        ''' KJ_PRT_RTN_SUCCESS, not KJ_PRT_RTN_INIT, so it reads as success until something sets it.
        ''' </summary>
        Public PrintStatus As Integer
        ''' <summary>
        ''' String members of a new instance are Nothing, not empty strings, so code that reads
        ''' FileName or ItemName before they are set gets Nothing.
        ''' </summary>
        Public FileName As String
        Public ItemName As String
    End Structure
End Module
