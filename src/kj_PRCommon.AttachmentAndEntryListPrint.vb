' Prints two attachment sheets, a county-level attachment summary and a registration list, all
' from fixed-width Shift_JIS data files laid out by XML format definitions. The driver routines
' kj_PrintTenpu_SE, kj_PrintTenpu_KI and kj_PrintEntryList_SE each load an XML definition into
' shared globals, cut the data file into a shared record or list, set the page count and
' g_SelectForm, and then call g_PrtDocument.Print(). The *_Create routines take page event
' arguments, read the matching shared record, and place each value with DrawOutputData using a
' named entry from g_DataDisplayFormatData. The two sides share only module-level state, so the
' data globals must be filled before Print(). g_TemporaryError carries a render result back to the
' driver, which turns it into o_lngStatus and writes it to the print log.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Text
Imports System.IO
Imports System.Xml

Partial Module kj_PRCommon

    '************************************************************************************************
    '* 機能      : 添付書（県集計）印刷処理
    '*-----------------------------------------------------------------------------------------------
    '* 関数名    : kj_PrintTenpu_KEN_Create
    '*-----------------------------------------------------------------------------------------------
    '* 引数      : ByRef  e               ： 印刷ページイベント引数
    '*-----------------------------------------------------------------------------------------------
    '* 戻り値    : 成功：True
    '*             失敗：False
    '************************************************************************************************
    Public Function kj_PrintTenpu_KEN_Create(ByRef e As PrintPageEventArgs) As Boolean
        ' Any runtime error jumps to the exit label, where the function value is still its default
        ' False, so a failed draw shows up as a False return rather than an exception.
        On Error GoTo PrintTenpu_KEN_SE_Exit

        Dim strReso As String
        Dim strNendo As String
        Dim strTitle As String
        Dim strOutPrint As String
        ' Filled from g_GetData_Tenpu_Ken; nothing in this routine loads that record, so it must
        ' already hold the county figures when the page event fires.
        Dim udtGetData As kj_PRVariable_v08.print_format_tenpu_ken
        Dim udtDataFormat As clsDataDisplayFormat   '表示フォーマット
        ' Running totals for one survey section: _h collects the *_DENSI fields, _c the *_CNT
        ' fields and _kh the *_DENSI_H fields of rows A to E.
        Dim intGokei_a_h As Integer
        Dim intGokei_a_c As Integer
        Dim intGokei_a_kh As Integer

        udtGetData = g_GetData_Tenpu_Ken

        ' The era and fiscal-year text come from INI-derived values and are used only inside the
        ' title strings built below.
        strReso = kj_strIniValNengoKanji
        strNendo = kj_strIniValNendoW

        'XMLタグリスト定義生成
        If XmlDefineFormatCreate(e) = False Then
            ' Code 7 marks a layout-definition failure. Exit Function returns False here without
            ' passing the exit label's clearing steps. In the SE and KI drivers, any nonzero value
            ' other than -1 becomes o_lngStatus after Print().
            g_TemporaryError = 7
            Exit Function
        End If

        '-----------------------------------------------------------
        'タイトル１
        '-----------------------------------------------------------
        strTitle = "〔  " & strReso & "  " & strNendo & "年度  〕"
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("TITLE_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)

        '-----------------------------------------------------------
        'タイトル２（支部名）
        '-----------------------------------------------------------
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("L1_FUKEN")
        '項目編集
        DrawOutputData(e, udtGetData.FUKEN, udtDataFormat, False)

        '-----------------------------------------------------------
        '・[10-72]タイトル３(t_tenpu_ken_cover)  H27.05.21
        '-----------------------------------------------------------
        strTitle = strReso & "  " & strNendo & "  年  9　月  30　日"
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("L2_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("L2_SOUSUU")
        '項目編集
        DrawOutputData(e, udtGetData.cnt, udtDataFormat, True)
        ' The L2 row holds three counts (overall, municipal, and the KOKUHO field), each drawn as
        ' a number. The L3 row below repeats the same three positions with the *_DENSI variants.
        udtDataFormat = g_DataDisplayFormatData("L2_MUNICIPALITY")
        DrawOutputData(e, udtGetData.SHICHOSON, udtDataFormat, True)
        udtDataFormat = g_DataDisplayFormatData("L2_KOKUHO")
        DrawOutputData(e, udtGetData.KOKUHO, udtDataFormat, True)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("L3_SOUSUU")
        '項目編集
        DrawOutputData(e, udtGetData.S_DENSI, udtDataFormat, True)
        udtDataFormat = g_DataDisplayFormatData("L3_MUNICIPALITY")
        DrawOutputData(e, udtGetData.CITY_DENSI, udtDataFormat, True)
        udtDataFormat = g_DataDisplayFormatData("L3_KOKUHO")
        DrawOutputData(e, udtGetData.KOKUHO_DENSI, udtDataFormat, True)
        '-----------------------------------------------------------
        '【A】世帯調査票
        '-----------------------------------------------------------
        intGokei_a_h = 0
        intGokei_a_c = 0
        intGokei_a_kh = 0
        ' Unlike the L2 title, no spaces separate era and year here; the date part is fixed text
        ' and does not come from the data.
        strTitle = strReso & strNendo & " 年 9 月 30 日"
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_A_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.SE_A_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.SE_A_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_A_SETAI")
        '項目編集
        DrawOutputData(e, udtGetData.SE_A_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.SE_A_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_A_SETAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.SE_A_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.SE_A_DENSI_H, intGokei_a_kh)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_B_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.SE_B_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.SE_B_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_B_SETAI")
        '項目編集
        DrawOutputData(e, udtGetData.SE_B_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.SE_B_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_B_SETAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.SE_B_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.SE_B_DENSI_H, intGokei_a_kh)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_C_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.SE_C_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.SE_C_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_C_SETAI")
        '項目編集
        DrawOutputData(e, udtGetData.SE_C_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.SE_C_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_C_SETAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.SE_C_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.SE_C_DENSI_H, intGokei_a_kh)


        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_D_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.SE_D_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.SE_D_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_D_SETAI")
        '項目編集
        DrawOutputData(e, udtGetData.SE_D_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.SE_D_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_D_SETAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.SE_D_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.SE_D_DENSI_H, intGokei_a_kh)


        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_E_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.SE_E_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.SE_E_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_E_SETAI")
        '項目編集
        DrawOutputData(e, udtGetData.SE_E_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.SE_E_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_E_SETAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.SE_E_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.SE_E_DENSI_H, intGokei_a_kh)


        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_KEI_HOKENSYA")
        '項目編集
        If intGokei_a_h >= 0 Then
            ' A total is drawn only when it is zero or more; a negative accumulated value leaves
            ' that total cell blank rather than printing it.
            DrawOutputData(e, intGokei_a_h, udtDataFormat, True)
        End If

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_KEI_SETAI")
        '項目編集
        If intGokei_a_c >= 0 Then
            DrawOutputData(e, intGokei_a_c, udtDataFormat, True)
        End If

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("SETAI_CYOUSA_KEI_SETAI_H")
        '項目編集
        If intGokei_a_kh >= 0 Then
            DrawOutputData(e, intGokei_a_kh, udtDataFormat, True)
        End If

        '-----------------------------------------------------------
        '【B】組合員調査票
        '-----------------------------------------------------------
        intGokei_a_h = 0
        ' Resetting before section B keeps section A's sums out of B's totals; the same three
        ' variables are reused for both sections.
        intGokei_a_c = 0
        intGokei_a_kh = 0
        strTitle = strReso & strNendo & " 年 9 月 30 日"
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_A_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.KI_A_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.KI_A_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_A_KUMIAI")
        '項目編集
        DrawOutputData(e, udtGetData.KI_A_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.KI_A_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_A_KUMIAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.KI_A_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.KI_A_DENSI_H, intGokei_a_kh)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_B_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.KI_B_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.KI_B_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_B_KUMIAI")
        '項目編集
        DrawOutputData(e, udtGetData.KI_B_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.KI_B_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_B_KUMIAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.KI_B_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.KI_B_DENSI_H, intGokei_a_kh)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_C_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.KI_C_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.KI_C_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_C_KUMIAI")
        '項目編集
        DrawOutputData(e, udtGetData.KI_C_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.KI_C_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_C_KUMIAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.KI_C_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.KI_C_DENSI_H, intGokei_a_kh)


        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_D_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.KI_D_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.KI_D_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_D_KUMIAI")
        '項目編集
        DrawOutputData(e, udtGetData.KI_D_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.KI_D_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_D_KUMIAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.KI_D_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.KI_D_DENSI_H, intGokei_a_kh)


        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_E_HOKENSYA")
        '項目編集
        DrawOutputData(e, udtGetData.KI_E_DENSI, udtDataFormat, True)
        '合計
        intGokei_a_h = CheckAdd(udtGetData.KI_E_DENSI, intGokei_a_h)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_E_KUMIAI")
        '項目編集
        DrawOutputData(e, udtGetData.KI_E_CNT, udtDataFormat, True)
        '合計
        intGokei_a_c = CheckAdd(udtGetData.KI_E_CNT, intGokei_a_c)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_E_KUMIAI_H")
        '項目編集
        DrawOutputData(e, udtGetData.KI_E_DENSI_H, udtDataFormat, True)
        '合計
        intGokei_a_kh = CheckAdd(udtGetData.KI_E_DENSI_H, intGokei_a_kh)


        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_KEI_HOKENSYA")
        '項目編集
        If intGokei_a_h >= 0 Then
            ' Same rule as section A: a negative section-B total is not drawn.
            DrawOutputData(e, intGokei_a_h, udtDataFormat, True)
        End If

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_KEI_KUMIAI")
        '項目編集
        If intGokei_a_c >= 0 Then
            DrawOutputData(e, intGokei_a_c, udtDataFormat, True)
        End If

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_CYOUSA_KEI_KUMIAI_H")
        '項目編集
        If intGokei_a_kh >= 0 Then
            DrawOutputData(e, intGokei_a_kh, udtDataFormat, True)
        End If

        ' Setting 0 tells the driver that rendering finished; it must come after every draw,
        ' because an error in any draw skips it via On Error.
        g_TemporaryError = 0
        kj_PrintTenpu_KEN_Create = True


' Reached both by falling through after success and by the On Error jump; only the locals are
' cleared here, and no shared state is touched.
PrintTenpu_KEN_SE_Exit:
        strReso = Nothing
        strNendo = Nothing
        strTitle = Nothing
        strOutPrint = Nothing
        udtGetData = Nothing
        udtDataFormat = Nothing

    End Function

    ''' <summary>
    ''' 添付書（世帯票）処理
    ''' </summary>
    ''' <param name="i_lngHWnd">親ウィンドウハンドル</param>
    ''' <param name="o_lngStatus">戻り値（0：正常終了、0以外：エラー）</param>
    ''' <returns>成功：True　失敗：False</returns>
    Public Function kj_PrintTenpu_SE(ByVal i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean
        ' After the read loop this holds one data line; if the file has no lines it stays Nothing
        ' and the parse step below fails into its Catch.
        Dim W_StrLine As String = Nothing
        Dim strIN As String
        Dim strOUT As String

        ' Passed to kj_LogInit to name this job in the print log.
        Const strTitleName = "添付書（世帯票）"

        Dim objEncode As System.Text.Encoding
        Dim objFileReader As System.IO.StreamReader
        Dim udtGetData As kj_PRVariable_v08.print_format_tenpu_se
        Dim baWk() As Byte

        ' strIN is the XML layout definition handed to GetXmlTagList, and strOUT is the Shift_JIS
        ' data file read later; both are directory plus file name taken from INI-derived settings.
        strIN = kj_HFVariable_v08.kj_strIniWRDir & "\" & kj_HFVariable_v08.kj_strIniWrTenpuSeHf
        strOUT = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstTenpuSeHf

        '変数初期化
        InitializeValue()

        'ログ出力
        If kj_LogInit(strTitleName, o_lngStatus) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        'XMLパス
        o_lngStatus = -2
        ' The log file name tracks the stage: the XML path while the definition is parsed, then
        ' the data path from the read step onward, so a failure log names the file in use.
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strIN

        'XMLタグリスト取得
        If GetXmlTagList(strIN, g_XmlList) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        ' From here on, a failure in any of the four XML-derived extraction steps leaves status 2;
        ' a failure while opening or reading the XML tag list leaves -2.
        o_lngStatus = 2
        '印刷ページ情報取得
        If GetPageInfo(g_XmlList, g_PageInfo) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        'タイトルデータ取得
        If GetTitleData(g_XmlList, g_TitleData) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        '明細情報取得
        If GetBodyData(g_XmlList, g_BodyData) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        '出力情報取得
        If GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        '印刷データ取得
        objEncode = System.Text.Encoding.GetEncoding("shift_jis")
        ' Cleared first so the Catch and the close step below can test for a reader that was never
        ' opened.
        objFileReader = Nothing

        ' Data-file problems (open, read or parse) report -2.
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strOUT

        ' Read with Shift_JIS because the field offsets below count bytes in that encoding, not
        ' characters.
        Try
            objFileReader = New System.IO.StreamReader(strOUT, objEncode)
            Do Until objFileReader.Peek() < 0
                ' Each ReadLine overwrites W_StrLine, so after the loop it holds the file's last
                ' line, which is the only record parsed below.
                W_StrLine = objFileReader.ReadLine
            Loop
        Catch ex As Exception
            ' The close after the Try would be skipped by the jump, so the reader is closed here
            ' before leaving.
            If objFileReader IsNot Nothing Then objFileReader.Close()
            GoTo PrintTenpu_SE_Exit
        End Try

        ' Normal path: the whole file has been read, so the reader can be released before parsing.
        If objFileReader Is Nothing = False Then
            objFileReader.Close()
        End If


        '------------------------------------
        '   データ取得
        '------------------------------------
        udtGetData = New kj_PRVariable_v08.print_format_tenpu_se
        Try
        ' Offsets are taken on the byte array, not the string, because full-width characters take
        ' two bytes in Shift_JIS; slicing the string by characters would shift every later field
        ' on a line with kanji. A Nothing line throws here and lands in the Catch.
        baWk = objEncode.GetBytes(W_StrLine)

        ' Fixed layout of 60 bytes: 1 byte, two 8-byte counts at 1 and 9, 10 bytes at 17, 3 bytes
        ' at 27 and 30 bytes at 30. A shorter line makes GetString throw, which aborts with status
        ' -2.
        udtGetData.GUNBETU = objEncode.GetString(baWk, 0, 1)                                    '群別
        ' Integer.Parse drops zero padding before storing text, so a field of "00001234" becomes
        ' "1234"; blanks or letters in the 8 bytes throw and abort the job.
        udtGetData.setai_cnt = Integer.Parse(objEncode.GetString(baWk, 1, 8)).ToString           '組合員数
        udtGetData.DENSI_B = Integer.Parse(objEncode.GetString(baWk, 9, 8)).ToString             '該当者数
        udtGetData.FUKEN = objEncode.GetString(baWk, 17, 10)                                    '府県
        udtGetData.HOKENSYA_NO = objEncode.GetString(baWk, 27, 3)                               '保険者番号
        udtGetData.HOKENSYA_NAME = objEncode.GetString(baWk, 30, 30)                            '保険者名
        Catch ex As Exception
            GoTo PrintTenpu_SE_Exit
        End Try

        ' Publishing the record here is what kj_PrintTenpu_SE_Create reads during the page event,
        ' so it must happen before Print().
        g_GetData_Tenpu_Se = udtGetData

        ' One record always yields one page, and this is also the count written to the log on
        ' success.
        g_TotalPage = 1

        ' Set before PrintInformationInit and Print() so any code that reads the current form name
        ' during printing sees this routine's name.
        g_SelectForm = "kj_PrintTenpu_SE"

        '印刷設定情報取得
        Call PrintInformationInit()

        '印刷設定
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) = False Then
            GoTo PrintTenpu_SE_Exit
        End If

        '印刷実行
        g_PrtDocument.Print()
        ' -1 from rendering is reported as -3 and also closes the page-number form; any other
        ' nonzero code, such as 7 from a layout failure, is passed through as the status.
        If g_TemporaryError = -1 Then
            o_lngStatus = -3
            '明細件数を格納するラベルコントロールの初期化
            If g_PrintPageNumForm Is Nothing = False Then
                ' Set to Nothing after Close so later checks of this form see no open instance.
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
            End If
            GoTo PrintTenpu_SE_Exit
        ElseIf g_TemporaryError <> 0 Then
            o_lngStatus = g_TemporaryError
            GoTo PrintTenpu_SE_Exit
        End If
        '件数セット
        kj_udtPrtLog.PrintCount = g_TotalPage

        ' Status 0 and PrintStatus 0 are written only on the full success path.
        o_lngStatus = 0
        'ログ出力
        kj_udtPrtLog.PrintStatus = 0
        kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        kj_PrintTenpu_SE = True


' Every exit path, success or failure, ends here, so the log is always written and CleanupValue
' always runs.
PrintTenpu_SE_Exit:

        ' The function value is still False on any early jump, so the log receives whatever stage
        ' status o_lngStatus held at that moment.
        If kj_PrintTenpu_SE = False Then
            'ログ出力（異常終了）
            kj_udtPrtLog.PrintStatus = o_lngStatus
            kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        End If

        '変数クリア
        W_StrLine = Nothing

        strIN = Nothing
        strOUT = Nothing

        objEncode = Nothing
        objFileReader = Nothing
        udtGetData = Nothing
        baWk = Nothing

        'ログ出力
        kj_OutputLog()

        '---------------------------------------------------------------------------------------------------
        '変数初期化
        '---------------------------------------------------------------------------------------------------
        Call CleanupValue()

    End Function

    ''' <summary>
    ''' Draws the single household-sheet record from g_GetData_Tenpu_Se onto one page. The fourth
    ''' DrawOutputData argument is True only for count fields; titles, names and codes, including
    ''' HOKENSYA_NO, pass False.
    ''' </summary>
    Public Function kj_PrintTenpu_SE_Create(ByRef e As PrintPageEventArgs) As Boolean
        On Error GoTo PrintTenpu_SE_Exit

        Dim strReso As String
        Dim strNendo As String
        Dim strTitle As String
        Dim strOutPrint As String
        Dim udtGetData As kj_PRVariable_v08.print_format_tenpu_se
        Dim udtDataFormat As clsDataDisplayFormat   '表示フォーマット

        ' Must already hold the record stored by kj_PrintTenpu_SE, since this routine does no
        ' reading of its own.
        udtGetData = g_GetData_Tenpu_Se

        strReso = kj_strIniValNengoKanji
        strNendo = kj_strIniValNendoW

        'XMLタグリスト定義生成
        If XmlDefineFormatCreate(e) = False Then
            ' Same failure code as the county sheet; the driver turns 7 into o_lngStatus.
            g_TemporaryError = 7
            Exit Function
        End If

        '-----------------------------------------------------------
        'タイトル１
        '-----------------------------------------------------------
        strTitle = " " & strReso & "  " & strNendo & "  年度 "
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("TITLE_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)

        '-----------------------------------------------------------
        'タイトル２
        '-----------------------------------------------------------
        strTitle = strReso & " " & strNendo & " 年 9月 30日"
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("GUNBETU")
        '項目編集
        DrawOutputData(e, udtGetData.GUNBETU, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAIN_CNT")
        '項目編集
        DrawOutputData(e, udtGetData.setai_cnt, udtDataFormat, True)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("FUKEN")
        '項目編集
        DrawOutputData(e, udtGetData.FUKEN, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("HOKENSYA_NO")
        '項目編集
        DrawOutputData(e, udtGetData.HOKENSYA_NO, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("HOKENSYA_NAME")
        '項目編集
        DrawOutputData(e, udtGetData.HOKENSYA_NAME, udtDataFormat, False)

        '-----------------------------------------------------------
        '該当組合員数
        '-----------------------------------------------------------
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("DENSI_B")
        '項目編集
        DrawOutputData(e, udtGetData.DENSI_B, udtDataFormat, True)

        ' Cleared only after the last field is drawn, so the driver can tell a full page from an
        ' early error exit.
        g_TemporaryError = 0
        kj_PrintTenpu_SE_Create = True


' Reached on success or through On Error; an error leaves the return value False.
PrintTenpu_SE_Exit:
        strReso = Nothing
        strNendo = Nothing
        strTitle = Nothing
        strOutPrint = Nothing
        udtGetData = Nothing
        udtDataFormat = Nothing

    End Function

    ''' <summary>
    ''' 添付書（組合員票）印刷処理
    ''' </summary>
    ''' <param name="i_lngHWnd">親ウィンドウハンドル</param>
    ''' <param name="o_lngStatus">戻り値（0：正常終了、0以外：エラー）</param>
    ''' <returns>成功：True　失敗：False</returns>
    Public Function kj_PrintTenpu_KI(ByVal i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean
        ' Same flow as the household-sheet driver; only the file names, the record type and the
        ' shared global differ.
        Dim W_StrLine As String = Nothing
        Dim strIN As String
        Dim strOUT As String

        Const strTitleName = "添付書（組合員票）"

        Dim objEncode As System.Text.Encoding
        Dim objFileReader As System.IO.StreamReader
        Dim udtGetData As kj_PRVariable_v08.print_format_tenpu_ki
        Dim baWk() As Byte

        ' Uses the member-sheet XML definition and data file names from the INI-derived settings.
        strIN = kj_HFVariable_v08.kj_strIniWRDir & "\" & kj_HFVariable_v08.kj_strIniWrTenpuKiHf
        strOUT = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstTenpuKiHf

        '変数初期化
        InitializeValue()

        'ログ出力
        If kj_LogInit(strTitleName, o_lngStatus) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        'XMLパス
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strIN

        'XMLタグリスト取得
        If GetXmlTagList(strIN, g_XmlList) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        ' From here on, a failure in the XML-derived extraction steps reports status 2, as in the
        ' household driver.
        o_lngStatus = 2
        '印刷ページ情報取得
        If GetPageInfo(g_XmlList, g_PageInfo) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        'タイトルデータ取得
        If GetTitleData(g_XmlList, g_TitleData) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        '明細情報取得
        If GetBodyData(g_XmlList, g_BodyData) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        '出力情報取得
        If GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        '印刷データ取得
        objEncode = System.Text.Encoding.GetEncoding("shift_jis")
        objFileReader = Nothing

        ' Data-file problems from here on report -2.
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strOUT

        Try
            objFileReader = New System.IO.StreamReader(strOUT, objEncode)
            Do Until objFileReader.Peek() < 0
                ' As in the household driver, only the last line survives the loop and becomes the
                ' record.
                W_StrLine = objFileReader.ReadLine
            Loop
        Catch ex As Exception
            ' Closed here because the jump skips the close that follows the Try.
            If objFileReader IsNot Nothing Then objFileReader.Close()
            GoTo PrintTenpu_KI_Exit
        End Try

        If objFileReader Is Nothing = False Then
            objFileReader.Close()
        End If


        '------------------------------------
        '   データ取得
        '------------------------------------
        udtGetData = New kj_PRVariable_v08.print_format_tenpu_ki
        Try
        ' Same 60-byte Shift_JIS layout as the household sheet; a short line, a Nothing line or
        ' non-numeric count bytes throw into the Catch and abort with -2.
        baWk = objEncode.GetBytes(W_StrLine)

        udtGetData.GUNBETU = objEncode.GetString(baWk, 0, 1)                                    '群別
        ' Zero-padded counts are normalised through Integer.Parse, so "00000050" is stored as
        ' "50".
        udtGetData.setai_cnt = Integer.Parse(objEncode.GetString(baWk, 1, 8)).ToString           '組合員数
        udtGetData.DENSI_B = Integer.Parse(objEncode.GetString(baWk, 9, 8)).ToString             '該当者数
        udtGetData.FUKEN = objEncode.GetString(baWk, 17, 10)                                    '府県
        udtGetData.HOKENSYA_NO = objEncode.GetString(baWk, 27, 3)                               '保険者番号
        udtGetData.HOKENSYA_NAME = objEncode.GetString(baWk, 30, 30)                            '保険者名
        Catch ex As Exception
            GoTo PrintTenpu_KI_Exit
        End Try

        ' kj_PrintTenpu_KI_Create reads this global during Print(), so it must be set first.
        g_GetData_Tenpu_Ki = udtGetData

        ' One record always gives one page, and this is the page count logged on success.
        g_TotalPage = 1

        g_SelectForm = "kj_PrintTenpu_KI"

        '印刷設定情報取得
        Call PrintInformationInit()

        '印刷設定
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) = False Then
            GoTo PrintTenpu_KI_Exit
        End If

        '印刷実行
        g_PrtDocument.Print()
        ' A -1 from rendering becomes -3 and closes the page-number form; other nonzero codes pass
        ' through unchanged.
        If g_TemporaryError = -1 Then
            o_lngStatus = -3
            '明細件数を格納するラベルコントロールの初期化
            If g_PrintPageNumForm Is Nothing = False Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
            End If
            GoTo PrintTenpu_KI_Exit
        ElseIf g_TemporaryError <> 0 Then
            o_lngStatus = g_TemporaryError
            GoTo PrintTenpu_KI_Exit
        End If
        '件数セット
        kj_udtPrtLog.PrintCount = g_TotalPage

        o_lngStatus = 0
        'ログ出力
        kj_udtPrtLog.PrintStatus = 0
        kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        ' The True value is what keeps the exit block from overwriting the success status in the
        ' log.
        kj_PrintTenpu_KI = True


' Shared exit for all paths; logging and CleanupValue run whether or not printing succeeded.
PrintTenpu_KI_Exit:

        If kj_PrintTenpu_KI = False Then
            'ログ出力（異常終了）
            kj_udtPrtLog.PrintStatus = o_lngStatus
            kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        End If

        '変数クリア
        W_StrLine = Nothing

        strIN = Nothing
        strOUT = Nothing

        objEncode = Nothing
        objFileReader = Nothing
        udtGetData = Nothing
        baWk = Nothing

        'ログ出力
        kj_OutputLog()

        '---------------------------------------------------------------------------------------------------
        '変数初期化
        '---------------------------------------------------------------------------------------------------
        Call CleanupValue()

    End Function

    ''' <summary>
    ''' Draws the member-sheet record from g_GetData_Tenpu_Ki with the same format keys and layout
    ''' as the household sheet; only the source global differs.
    ''' </summary>
    Public Function kj_PrintTenpu_KI_Create(ByRef e As PrintPageEventArgs) As Boolean
        On Error GoTo PrintTenpu_KI_Exit

        Dim strReso As String
        Dim strNendo As String
        Dim strTitle As String
        Dim strOutPrint As String
        Dim udtGetData As kj_PRVariable_v08.print_format_tenpu_ki
        Dim udtDataFormat As clsDataDisplayFormat   '表示フォーマット

        udtGetData = g_GetData_Tenpu_Ki

        strReso = kj_strIniValNengoKanji
        strNendo = kj_strIniValNendoW

        'XMLタグリスト定義生成
        If XmlDefineFormatCreate(e) = False Then
            ' Returns False with code 7 without passing the exit label.
            g_TemporaryError = 7
            Exit Function
        End If

        '-----------------------------------------------------------
        'タイトル１
        '-----------------------------------------------------------
        strTitle = " " & strReso & "  " & strNendo & "  年度 "
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("TITLE_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)

        '-----------------------------------------------------------
        'タイトル２
        '-----------------------------------------------------------
        strTitle = strReso & " " & strNendo & " 年 9月 30日"
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAI_NENDO")
        '項目編集
        DrawOutputData(e, strTitle, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("GUNBETU")
        '項目編集
        DrawOutputData(e, udtGetData.GUNBETU, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("KUMIAIN_CNT")
        '項目編集
        DrawOutputData(e, udtGetData.setai_cnt, udtDataFormat, True)

        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("FUKEN")
        '項目編集
        DrawOutputData(e, udtGetData.FUKEN, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("HOKENSYA_NO")
        '項目編集
        DrawOutputData(e, udtGetData.HOKENSYA_NO, udtDataFormat, False)
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("HOKENSYA_NAME")
        '項目編集
        DrawOutputData(e, udtGetData.HOKENSYA_NAME, udtDataFormat, False)

        '-----------------------------------------------------------
        '該当組合員数
        '-----------------------------------------------------------
        '初期値取得
        udtDataFormat = g_DataDisplayFormatData("DENSI_B")
        '項目編集
        DrawOutputData(e, udtGetData.DENSI_B, udtDataFormat, True)

        ' Reset to 0 so the driver's check after Print() treats this page as successful.
        g_TemporaryError = 0
        kj_PrintTenpu_KI_Create = True


' Reached on success or through On Error, with the return value left False in the error case.
PrintTenpu_KI_Exit:
        strReso = Nothing
        strNendo = Nothing
        strTitle = Nothing
        strOutPrint = Nothing
        udtGetData = Nothing
        udtDataFormat = Nothing

    End Function

    ''' <summary>
    ''' 調査票登録一覧（世帯票）印刷処理
    ''' </summary>
    ''' <param name="i_lngHWnd">親ウィンドウハンドル</param>
    ''' <param name="o_lngStatus">戻り値（0：正常終了、0以外：エラー）</param>
    ''' <returns>成功：True　失敗：False</returns>
    Public Function kj_PrintEntryList_SE(ByVal i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean
        ' Holds every line of the data file, split on CRLF, rather than a single record.
        Dim W_StrLine As String() = Nothing
        Dim strIN As String
        Dim strOUT As String

        Const strTitleName = "調査票登録一覧（世帯票）"

        Dim objEncode As System.Text.Encoding
        Dim objFileReader As System.IO.StreamReader
        Dim udtGetData As kj_PRVariable_v08.print_format_entry_se
        ' Collects one parsed entry per data line; it becomes g_GetData_Entry_Se and drives the
        ' page count.
        Dim blGetData As List(Of kj_PRVariable_v08.print_format_entry_se) 'エントリーヘッダテーブル(t_tenpu_se_header)

        Dim baWk() As Byte
        Dim i As Integer

        strIN = kj_HFVariable_v08.kj_strIniWRDir & "\" & kj_HFVariable_v08.kj_strIniWrEntryAllSeHf
        strOUT = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstEntryAllSeHf

        '変数初期化
        InitializeValue()

        'ログ出力
        If kj_LogInit(strTitleName, o_lngStatus) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        'XMLパス
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strIN

        'XMLタグリスト取得
        If GetXmlTagList(strIN, g_XmlList) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        ' Failures in the XML-derived extraction steps report status 2.
        o_lngStatus = 2
        '印刷ページ情報取得
        If GetPageInfo(g_XmlList, g_PageInfo) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        'タイトルデータ取得
        If GetTitleData(g_XmlList, g_TitleData) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        '明細情報取得
        If GetBodyData(g_XmlList, g_BodyData) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        '出力情報取得
        If GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        '印刷データ取得
        objEncode = System.Text.Encoding.GetEncoding("shift_jis")
        objFileReader = Nothing

        ' Reading or parsing the list file reports -2.
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strOUT

        Try
            objFileReader = New System.IO.StreamReader(strOUT, objEncode)
            ' The whole file is read at once and split on CRLF. A file ending in CRLF yields a
            ' last empty element, and an empty file yields a single empty element.
            W_StrLine = Split(objFileReader.ReadToEnd(), vbCrLf)

        Catch ex As Exception
            ' The jump skips the close below, so the reader is closed here.
            If objFileReader IsNot Nothing Then objFileReader.Close()
            GoTo PrintEntryList_SE_Exit
        End Try

        If objFileReader Is Nothing = False Then
            objFileReader.Close()
        End If


        ' The loop runs to Length - 2, so the element after the final CRLF is never parsed; each
        ' record must therefore end with CRLF to be printed. For an empty file the upper bound is
        ' -1 and the list stays empty.
        blGetData = New List(Of kj_PRVariable_v08.print_format_entry_se)

        'データテーブルに明細行毎にデータを格納（末尾の空行を除く）
        For i = 0 To W_StrLine.Length - 2
            Try
            ' Fields are cut by Shift_JIS byte offset so that full-width text in a name does not
            ' shift the fields after it.
            baWk = objEncode.GetBytes(W_StrLine(i).ToString)

            ' Fixed 76-byte layout: 10 bytes at 0, 6 at 10, 1 at 16, 14 at 17, 2 at 31, 10 at 33,
            ' 3 at 43 and 30 at 46. Values are kept as raw text with any padding intact.
            udtGetData.A02 = objEncode.GetString(baWk, 0, 10) 'COL:A02 組合員番号（世帯票整理番号）
            udtGetData.A03 = objEncode.GetString(baWk, 10, 6) 'COL:A03 分割番号
            udtGetData.A04 = objEncode.GetString(baWk, 16, 1) 'COL:A04 未/済
            udtGetData.UPD_TIME = objEncode.GetString(baWk, 17, 14) 'COL:UPD_TIME 更新年月日
            udtGetData.FUKEN_NO = objEncode.GetString(baWk, 31, 2) 'COL:FUKEN_NO 府県コード
            udtGetData.FUKEN_NAME = objEncode.GetString(baWk, 33, 10) 'COL:FUKEN_NAME 府県名
            udtGetData.HOKEN_NO = objEncode.GetString(baWk, 43, 3) 'COL:HOKEN_NO 保険者番号
            udtGetData.HOKEN_NAME = objEncode.GetString(baWk, 46, 30) 'COL:HOKEN_NAME 保険者名

            ' The same udtGetData variable is refilled on every pass, and each pass sets every
            ' field before the Add.
            blGetData.Add(udtGetData)
            Catch ex As Exception
                ' One short or unreadable line aborts the whole list with status -2; no page is
                ' printed for the lines already parsed.
                GoTo PrintEntryList_SE_Exit
            End Try
        Next

        ' Published before the page count and Print(), so printing sees the complete list.
        g_GetData_Entry_Se = blGetData

        ' One page holds 100 entries, and the count rounds up: 200 entries give 200 / 100 = 2
        ' pages, while 250 give Fix(2.5) + 1 = 3. An empty list gives 0 pages.
        If ((g_GetData_Entry_Se.Count Mod 100) = 0) Then
            ' With a zero remainder the division is exact, so no rounding takes place.
            g_TotalPage = g_GetData_Entry_Se.Count / 100
        Else
            g_TotalPage = Fix(g_GetData_Entry_Se.Count / 100) + 1
        End If

        ' Set before printing so code that checks the current form name during Print() sees the
        ' entry list.
        g_SelectForm = "kj_PrintEntryList_SE"

        '印刷設定情報取得
        Call PrintInformationInit()

        '印刷設定
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) = False Then
            GoTo PrintEntryList_SE_Exit
        End If

        '印刷実行
        g_PrtDocument.Print()
        ' -1 becomes -3 and closes the page-number form; other nonzero render codes are passed
        ' through as the status.
        If g_TemporaryError = -1 Then
            o_lngStatus = -3
            '明細件数を格納するラベルコントロールの初期化
            If g_PrintPageNumForm Is Nothing = False Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
            End If
            GoTo PrintEntryList_SE_Exit
        ElseIf g_TemporaryError <> 0 Then
            o_lngStatus = g_TemporaryError
            GoTo PrintEntryList_SE_Exit
        End If

        ' Success is logged with status 0. Unlike the two attachment drivers, this path sets no
        ' PrintCount value.
        o_lngStatus = 0
        'ログ出力
        kj_udtPrtLog.PrintStatus = 0
        kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        kj_PrintEntryList_SE = True


' Shared exit for every path: failure status logging, log output and CleanupValue always run.
PrintEntryList_SE_Exit:

        ' Still False after any early jump, so the stage status in o_lngStatus is what the log
        ' records.
        If kj_PrintEntryList_SE = False Then
            'ログ出力（異常終了）
            kj_udtPrtLog.PrintStatus = o_lngStatus
            kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        End If

        '変数クリア
        W_StrLine = Nothing

        strIN = Nothing
        strOUT = Nothing

        objEncode = Nothing
        objFileReader = Nothing

        udtGetData = Nothing
        blGetData = Nothing

        baWk = Nothing

        'ログ出力
        kj_OutputLog()

        '---------------------------------------------------------------------------------------------------
        '変数初期化
        '---------------------------------------------------------------------------------------------------
        Call CleanupValue()

    End Function

End Module
