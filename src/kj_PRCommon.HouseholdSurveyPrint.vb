' Prints the household survey form by loading a layout XML, cutting each line of a Shift_JIS data
' file into fixed-width fields, and passing the records to a print document. kj_PrintCyosahyo_SE
' first resets shared state and the log. It then reads the XML into g_XmlList and derives page,
' title, body and display-format settings from it, and any failing step jumps to one shared exit
' label. The parsed records, page count and form name go into module-level variables before
' PrintSetting and Print run, so printing works from that shared state. Every path writes the
' print log and calls CleanupValue, and the function returns True only when printing ends with no
' temporary error.
Partial Module kj_PRCommon

#Region "メンバー変数"

    '印刷に使用するXMLのタグ

    '前処理にて取得したページ情報

    'タイトルデータ

    '本体データ

    'Data表示形式の設定値

    '選択されている様式

    '総ページ数

    '印刷データ格納領域（保険者）

    'ﾌﾟﾘﾝﾀ制御用変数

    'エラーが発生した場合の一時格納

    '通知書印刷時に「印刷中」ダイアログ表示を回避するため、ページタイトル情報「PAGENUM」の内容を表示するための変数

#End Region

#Region "調査票（世帯票）"
    ''' <summary>
    ''' 調査票（世帯票）印刷
    ''' </summary>
    ''' <param name="i_lngHWnd"></param>
    ''' <param name="o_lngStatus"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function kj_PrintCyosahyo_SE(ByVal i_lngHWnd As Integer, _
                                        ByRef o_lngStatus As Integer) As Boolean
        ' Both paths join a configured directory and file name with a backslash, so the directory
        ' values are expected to have no trailing separator.
        Dim l_XmlFileName As String = kj_HFVariable_v08.kj_strIniWRDir & "\" & kj_HFVariable_v08.kj_strIniWrCyosahyoSeHF    '印刷設定XMLファイル
        ' Despite the CSV label, each line is read below as one fixed-width record sliced by byte
        ' offsets, not split on commas.
        Dim l_LstFileName As String = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstCyosahyoSeHf '印刷データファイル（CSV形式）

        'Print body variable
        Dim arrStrData_In() As String
        ' Shift_JIS is used both to read the file and to turn each line back into bytes, so every
        ' field offset below counts bytes rather than characters.
        Dim enc As System.Text.Encoding
        Dim objCsvFile As System.IO.StreamReader
        ' Reused as a scratch record for every line: it is reset at the top of each pass, filled,
        ' and then added to colPrintDataBuf.
        Dim strPrintDataBuf As kj_PRVariable_v08.print_format_cyosahyo_se
        ' Collects one parsed record per data line and is later published as
        ' g_GetData_Cyosahyo_Se.
        Dim colPrintDataBuf As New List(Of kj_PRVariable_v08.print_format_cyosahyo_se)
        Dim lnCount As Integer

        ' Used only as the name passed to kj_LogInit.
        Dim l_strFileName As String = "調査票（世帯票）" 'Log only

        ' Shared module state is reset before anything else, so values from an earlier print job
        ' do not leak into this one.
        Call InitializeValue()

        'ログファイルの初期化を行います
        If Not kj_LogInit(l_strFileName, o_lngStatus) Then GoTo ErrExitKj_PrintMain

        ' Failures while reading the XML below leave this status in place when they reach the exit
        ' label.
        o_lngStatus = -2

        ' The log file name follows the file being worked on, so a failure logs the file that
        ' caused it: first the XML, later the data file.
        kj_udtPrtLog.FileName = l_XmlFileName
        'Read xml file
        If Not GetXmlTagList(l_XmlFileName, g_XmlList) Then GoTo ErrExitKj_PrintMain
        ' Reached only once the XML tag list has loaded, so this status marks the stage after XML
        ' reading.
        o_lngStatus = 2

        'get print-define-information
        '施術報告ページ単位情報を取得します。
        If Not GetPageInfo(g_XmlList, g_PageInfo) Then GoTo ErrExitKj_PrintMain

        'タイトルデータを取得と保持
        If Not GetTitleData(g_XmlList, g_TitleData) Then GoTo ErrExitKj_PrintMain

        '明細データの情報と保持
        If Not GetBodyData(g_XmlList, g_BodyData) Then GoTo ErrExitKj_PrintMain

        'Data表示形式の設定値がある場合は取得
        If Not GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) Then GoTo ErrExitKj_PrintMain

        'Japanease
        enc = Text.Encoding.GetEncoding("shift_jis")
        ' Set to Nothing before the Try so the Catch can tell whether the reader was ever opened.
        objCsvFile = Nothing

        ' The status goes back to -2 for the data-file stage, so a read failure reports the same
        ' code as an XML read failure.
        o_lngStatus = -2
        kj_udtPrtLog.FileName = l_LstFileName

        ' The whole file is read at once and split on CRLF, so each element is one record line; a
        ' file ending with CRLF leaves an empty final element.
        Try
            objCsvFile = New System.IO.StreamReader(l_LstFileName, enc)
            arrStrData_In = Split(objCsvFile.ReadToEnd(), vbCrLf)
        Catch ex As Exception
            ' On a read error the reader is closed if it was opened, and the function leaves
            ' through the common exit with status -2.
            If Not objCsvFile Is Nothing Then objCsvFile.Close()
            GoTo ErrExitKj_PrintMain
        End Try
        ' The reader is closed as soon as the text is in memory, because parsing needs only
        ' arrStrData_In.
        If Not objCsvFile Is Nothing Then
            objCsvFile.Close()
        End If

        ' Cleared once here, and reset for each line by Initialize in the loop.
        strPrintDataBuf = Nothing

        ' The upper bound Length - 2 skips the last split element, which is the empty string after
        ' the final CRLF. An empty file splits into one empty element, so the loop does not run
        ' and g_TotalPage becomes 0.
        For lnCount = 0 To arrStrData_In.Length - 2
            ' The line is turned back into Shift_JIS bytes so GetString can slice by byte
            ' position. A double-byte character takes two bytes of a field's width.
            Dim strPrintDataA As Byte() = enc.GetBytes(arrStrData_In(lnCount).ToString())

            ' The record is reset before each line is parsed so no field keeps a value from the
            ' previous line.
            strPrintDataBuf.Initialize()

            '----------------------------共通項目
            strPrintDataBuf.H00.H_Year = enc.GetString(strPrintDataA, 0, 4) 'バージョン
            ' The fields are contiguous: each start offset is the previous start plus its length,
            ' e.g. H_Year covers bytes 0–3, so H_Record starts at 4, and 4 + 10 gives 14 for
            ' H_Make_date.
            strPrintDataBuf.H00.H_Record = enc.GetString(strPrintDataA, 4, 10) 'レコード識別
            strPrintDataBuf.H00.H_Make_date = enc.GetString(strPrintDataA, 14, 8) 'ファイル作成日付
            strPrintDataBuf.H00.H_Make_flg = enc.GetString(strPrintDataA, 22, 1) 'ファイル作成区分
            strPrintDataBuf.H00.H_Err_Flg = enc.GetString(strPrintDataA, 23, 1) 'エラーコード
            strPrintDataBuf.H00.H_Ret_Flg = enc.GetString(strPrintDataA, 24, 1) '戻りコード
            strPrintDataBuf.H00.H_Punch_Flg = enc.GetString(strPrintDataA, 25, 1) 'パンチ済識別
            strPrintDataBuf.H00.H_Make_time1 = enc.GetString(strPrintDataA, 26, 6) 'ファイル作成時間１
            strPrintDataBuf.H00.H_Reserved01 = enc.GetString(strPrintDataA, 32, 3) '予備
            strPrintDataBuf.H00.H_Del_flg = enc.GetString(strPrintDataA, 35, 1) '削除区分
            strPrintDataBuf.H00.H_Reserved02 = enc.GetString(strPrintDataA, 36, 1) '予備
            strPrintDataBuf.H00.A_22 = enc.GetString(strPrintDataA, 37, 2) '識別コード
            strPrintDataBuf.H00.A_23 = enc.GetString(strPrintDataA, 39, 11) '保険者番号

            '----------------------------基本項目

            strPrintDataBuf.A01 = enc.GetString(strPrintDataA, 50, 2) '取扱者種別
            ' The basic items carry on directly from the header, which ends at byte 49 with A_23
            ' (39 + 11 = 50).
            strPrintDataBuf.A02 = enc.GetString(strPrintDataA, 52, 3) '取扱者区分
            strPrintDataBuf.A03 = enc.GetString(strPrintDataA, 55, 2) '審査月
            strPrintDataBuf.A04 = enc.GetString(strPrintDataA, 57, 1) '単月・累月
            strPrintDataBuf.A05 = enc.GetString(strPrintDataA, 58, 6) '処理年月日
            strPrintDataBuf.A06 = enc.GetString(strPrintDataA, 64, 1) '予備
            strPrintDataBuf.A07 = enc.GetString(strPrintDataA, 65, 1) '予備
            strPrintDataBuf.A08 = enc.GetString(strPrintDataA, 66, 1) '帳票枚数
            strPrintDataBuf.A09 = enc.GetString(strPrintDataA, 67, 1) '続紙
            strPrintDataBuf.A11 = enc.GetString(strPrintDataA, 68, 1) 'レセプト種別
            strPrintDataBuf.A13 = enc.GetString(strPrintDataA, 69, 6) '診療年月
            strPrintDataBuf.A14 = enc.GetString(strPrintDataA, 75, 6) '作成年月日
            strPrintDataBuf.A18 = enc.GetString(strPrintDataA, 81, 6) '提出年月日
            strPrintDataBuf.A19 = enc.GetString(strPrintDataA, 87, 6) '受理年月日
            strPrintDataBuf.A15 = enc.GetString(strPrintDataA, 93, 6) '不支給年月日
            strPrintDataBuf.A16 = enc.GetString(strPrintDataA, 99, 6) 'レセプト日数
            strPrintDataBuf.A20 = enc.GetString(strPrintDataA, 105, 1) '引合済識別
            strPrintDataBuf.A21 = enc.GetString(strPrintDataA, 106, 1) '減免申請中識別
            strPrintDataBuf.A17 = enc.GetString(strPrintDataA, 107, 2) '返戻コード
            '----------------------------金額等情報
            strPrintDataBuf.B01 = enc.GetString(strPrintDataA, 109, 11) 'うちAI費用額
            ' The amount groups repeat one widths pattern (11, 11, 9, 9, 12, 8, 12, 12, 9, 12), so
            ' B01 at 109 gives B21 at 214, since one full group is 105 bytes.
            strPrintDataBuf.B02 = enc.GetString(strPrintDataA, 120, 11) 'うちAI一部負担金
            strPrintDataBuf.B03 = enc.GetString(strPrintDataA, 131, 9) 'うちAI件数
            strPrintDataBuf.B04 = enc.GetString(strPrintDataA, 140, 9) 'うちAI公費一部負担金
            strPrintDataBuf.B05 = enc.GetString(strPrintDataA, 149, 12) 'うちAI保険対象費用額
            strPrintDataBuf.B06 = enc.GetString(strPrintDataA, 161, 8) 'うちAI給付割合
            strPrintDataBuf.B07 = enc.GetString(strPrintDataA, 169, 12) 'うちAI保険請求額
            strPrintDataBuf.B08 = enc.GetString(strPrintDataA, 181, 12) 'うちAI決定額
            strPrintDataBuf.B09 = enc.GetString(strPrintDataA, 193, 9) 'うちAI増減
            strPrintDataBuf.B10 = enc.GetString(strPrintDataA, 202, 12) 'うちAI審査減
            strPrintDataBuf.B21 = enc.GetString(strPrintDataA, 214, 11) '超回数療費額
            strPrintDataBuf.B22 = enc.GetString(strPrintDataA, 225, 11) '一部負担金
            strPrintDataBuf.B23 = enc.GetString(strPrintDataA, 236, 9) '件数
            strPrintDataBuf.B24 = enc.GetString(strPrintDataA, 245, 9) 'うち公費一部負担金
            strPrintDataBuf.B25 = enc.GetString(strPrintDataA, 254, 12) '保険対象費用額
            strPrintDataBuf.B26 = enc.GetString(strPrintDataA, 266, 8) '給付割合
            strPrintDataBuf.B27 = enc.GetString(strPrintDataA, 274, 12) '保険請求額
            strPrintDataBuf.B28 = enc.GetString(strPrintDataA, 286, 12) '決定額
            strPrintDataBuf.B29 = enc.GetString(strPrintDataA, 298, 9) '当月増減
            strPrintDataBuf.B30 = enc.GetString(strPrintDataA, 307, 12) '審査減額
            strPrintDataBuf.B41 = enc.GetString(strPrintDataA, 319, 11) '資格の定めのない者費用額
            strPrintDataBuf.B42 = enc.GetString(strPrintDataA, 330, 11) '資格の定めのない者一部負担金
            strPrintDataBuf.B43 = enc.GetString(strPrintDataA, 341, 9) '資格の定めの無い者件数
            strPrintDataBuf.B44 = enc.GetString(strPrintDataA, 350, 9) 'うち資格の定めの無い者公費一部負担金
            strPrintDataBuf.B45 = enc.GetString(strPrintDataA, 359, 12) '資格の定めの無い者保険対象費用額
            strPrintDataBuf.B46 = enc.GetString(strPrintDataA, 371, 8) '資格の定めの無い者給付割合
            strPrintDataBuf.B47 = enc.GetString(strPrintDataA, 379, 12) '資格の定めの無い者保険請求額
            strPrintDataBuf.B48 = enc.GetString(strPrintDataA, 391, 12) '資格の定めの無い者決定額
            strPrintDataBuf.B49 = enc.GetString(strPrintDataA, 403, 9) '資格の定めの無い者当月増減
            strPrintDataBuf.B50 = enc.GetString(strPrintDataA, 412, 12) '資格の定めの無い者審査減額
            '----------------------------増減点内訳悌
            strPrintDataBuf.E01 = enc.GetString(strPrintDataA, 424, 11) '施療費
            ' The E and C groups use the first nine widths of that pattern only (93 bytes each),
            ' e.g. E01 at 424 gives E21 at 517 and E41 at 610.
            strPrintDataBuf.E02 = enc.GetString(strPrintDataA, 435, 11) '一部負担 -
            strPrintDataBuf.E03 = enc.GetString(strPrintDataA, 446, 9) '件数
            strPrintDataBuf.E04 = enc.GetString(strPrintDataA, 455, 9) 'うち公費一部負担金
            strPrintDataBuf.E05 = enc.GetString(strPrintDataA, 464, 12) '保険対象費用額
            strPrintDataBuf.E06 = enc.GetString(strPrintDataA, 476, 8) '給付割合
            strPrintDataBuf.E07 = enc.GetString(strPrintDataA, 484, 12) '保険請求額
            strPrintDataBuf.E08 = enc.GetString(strPrintDataA, 496, 12) '決定額
            strPrintDataBuf.E09 = enc.GetString(strPrintDataA, 508, 9) '当月増減

            strPrintDataBuf.E21 = enc.GetString(strPrintDataA, 517, 11) '施療費
            strPrintDataBuf.E22 = enc.GetString(strPrintDataA, 528, 11) '一部負担 -
            strPrintDataBuf.E23 = enc.GetString(strPrintDataA, 539, 9) '件数
            strPrintDataBuf.E24 = enc.GetString(strPrintDataA, 548, 9) 'うち公費一部負担金
            strPrintDataBuf.E25 = enc.GetString(strPrintDataA, 557, 12) '保険対象費用額
            strPrintDataBuf.E26 = enc.GetString(strPrintDataA, 569, 8) '給付割合
            strPrintDataBuf.E27 = enc.GetString(strPrintDataA, 577, 12) '保険請求額
            strPrintDataBuf.E28 = enc.GetString(strPrintDataA, 589, 12) '決定額
            strPrintDataBuf.E29 = enc.GetString(strPrintDataA, 601, 9) '当月増減

            strPrintDataBuf.E41 = enc.GetString(strPrintDataA, 610, 11) '施療費
            strPrintDataBuf.E42 = enc.GetString(strPrintDataA, 621, 11) '一部負担 -
            strPrintDataBuf.E43 = enc.GetString(strPrintDataA, 632, 9) '件数
            strPrintDataBuf.E44 = enc.GetString(strPrintDataA, 641, 9) 'うち公費一部負担金
            strPrintDataBuf.E45 = enc.GetString(strPrintDataA, 650, 12) '保険対象費用額
            strPrintDataBuf.E46 = enc.GetString(strPrintDataA, 662, 8) '給付割合
            strPrintDataBuf.E47 = enc.GetString(strPrintDataA, 670, 12) '保険請求額
            strPrintDataBuf.E48 = enc.GetString(strPrintDataA, 682, 12) '決定額
            strPrintDataBuf.E49 = enc.GetString(strPrintDataA, 694, 9) '当月増減

            '----------------------------当月内訳悌

            strPrintDataBuf.C01 = enc.GetString(strPrintDataA, 703, 11) '施療費
            ' The C groups start right after E49 (694 + 9 = 703) and keep the same 93-byte group
            ' spacing.
            strPrintDataBuf.C02 = enc.GetString(strPrintDataA, 714, 11) '一部負担 -
            strPrintDataBuf.C03 = enc.GetString(strPrintDataA, 725, 9) '件数
            strPrintDataBuf.C04 = enc.GetString(strPrintDataA, 734, 9) 'うち公費一部負担金
            strPrintDataBuf.C05 = enc.GetString(strPrintDataA, 743, 12) '保険対象費用額
            strPrintDataBuf.C06 = enc.GetString(strPrintDataA, 755, 8) '給付割合
            strPrintDataBuf.C07 = enc.GetString(strPrintDataA, 763, 12) '保険請求額
            strPrintDataBuf.C08 = enc.GetString(strPrintDataA, 775, 12) '決定額
            strPrintDataBuf.C09 = enc.GetString(strPrintDataA, 787, 9) '当月増減

            strPrintDataBuf.C21 = enc.GetString(strPrintDataA, 796, 11) '施療費
            strPrintDataBuf.C22 = enc.GetString(strPrintDataA, 807, 11) '一部負担 -
            strPrintDataBuf.C23 = enc.GetString(strPrintDataA, 818, 9) '件数
            strPrintDataBuf.C24 = enc.GetString(strPrintDataA, 827, 9) 'うち公費一部負担金
            strPrintDataBuf.C25 = enc.GetString(strPrintDataA, 836, 12) '保険対象費用額
            strPrintDataBuf.C26 = enc.GetString(strPrintDataA, 848, 8) '給付割合
            strPrintDataBuf.C27 = enc.GetString(strPrintDataA, 856, 12) '保険請求額
            strPrintDataBuf.C28 = enc.GetString(strPrintDataA, 868, 12) '決定額
            strPrintDataBuf.C29 = enc.GetString(strPrintDataA, 880, 9) '当月増減

            strPrintDataBuf.C41 = enc.GetString(strPrintDataA, 889, 11) '施療費
            strPrintDataBuf.C42 = enc.GetString(strPrintDataA, 900, 11) '一部負担 -
            strPrintDataBuf.C43 = enc.GetString(strPrintDataA, 911, 9) '件数
            strPrintDataBuf.C44 = enc.GetString(strPrintDataA, 920, 9) 'うち公費一部負担金
            strPrintDataBuf.C45 = enc.GetString(strPrintDataA, 929, 12) '保険対象費用額
            strPrintDataBuf.C46 = enc.GetString(strPrintDataA, 941, 8) '給付割合
            strPrintDataBuf.C47 = enc.GetString(strPrintDataA, 949, 12) '保険請求額
            strPrintDataBuf.C48 = enc.GetString(strPrintDataA, 961, 12) '決定額
            strPrintDataBuf.C49 = enc.GetString(strPrintDataA, 973, 9) '当月増減

            '----------------------------詳細情報欄

            strPrintDataBuf.D00 = enc.GetString(strPrintDataA, 982, 2) '月間世帯員数

            ' Each household-member entry is a 67-byte block starting at byte 984, right after D00
            ' (982 + 2). Entry n starts at 984 + n*67, so entry 2's D01 is at 1118 and its D17 at
            ' 1118 + 57 = 1175.
            Dim lnCount2 As Integer
            Const cRecLen As Integer = 67
            Const cTopPos As Integer = 984

            ' The number of blocks read comes from the length of the setai array, not from the D00
            ' member count, so every slot is filled from the line whatever D00 holds.
            For lnCount2 = 0 To strPrintDataBuf.setai.Length - 1
                strPrintDataBuf.setai(lnCount2).D01 = enc.GetString(strPrintDataA, cTopPos + lnCount2 * cRecLen, 2) '世帯員番号(連番）
                strPrintDataBuf.setai(lnCount2).D02 = enc.GetString(strPrintDataA, cTopPos + 2 + lnCount2 * cRecLen, 1) '処置回数（初検）
                strPrintDataBuf.setai(lnCount2).D03 = enc.GetString(strPrintDataA, cTopPos + 3 + lnCount2 * cRecLen, 1) '診療実日数（神経痛用）
                strPrintDataBuf.setai(lnCount2).D04 = enc.GetString(strPrintDataA, cTopPos + 4 + lnCount2 * cRecLen, 1) '診療実日数（筋肉減良用）
                strPrintDataBuf.setai(lnCount2).D05 = enc.GetString(strPrintDataA, cTopPos + 5 + lnCount2 * cRecLen, 1) '診療実日数（その他）
                strPrintDataBuf.setai(lnCount2).D05_YY = enc.GetString(strPrintDataA, cTopPos + 6 + lnCount2 * cRecLen, 2) '診療実日数（その他）YY
                strPrintDataBuf.setai(lnCount2).D05_MM = enc.GetString(strPrintDataA, cTopPos + 8 + lnCount2 * cRecLen, 2) '診療実日数（その他）MM
                strPrintDataBuf.setai(lnCount2).D06 = enc.GetString(strPrintDataA, cTopPos + 10 + lnCount2 * cRecLen, 1) '変更後の対象区分
                strPrintDataBuf.setai(lnCount2).D07 = enc.GetString(strPrintDataA, cTopPos + 11 + lnCount2 * cRecLen, 2) '施術年月
                strPrintDataBuf.setai(lnCount2).D08 = enc.GetString(strPrintDataA, cTopPos + 13 + lnCount2 * cRecLen, 10) 'その他部位点数
                strPrintDataBuf.setai(lnCount2).D12 = enc.GetString(strPrintDataA, cTopPos + 23 + lnCount2 * cRecLen, 8) '施療期間
                strPrintDataBuf.setai(lnCount2).D13 = enc.GetString(strPrintDataA, cTopPos + 31 + lnCount2 * cRecLen, 10) '4月
                strPrintDataBuf.setai(lnCount2).D15 = enc.GetString(strPrintDataA, cTopPos + 41 + lnCount2 * cRecLen, 6) '施術年月（減免）
                strPrintDataBuf.setai(lnCount2).D16 = enc.GetString(strPrintDataA, cTopPos + 47 + lnCount2 * cRecLen, 10) '一部負担
                strPrintDataBuf.setai(lnCount2).D17 = enc.GetString(strPrintDataA, cTopPos + 57 + lnCount2 * cRecLen, 10) '5月
            Next lnCount2

            ' These three trailing fields use fixed offsets. HOKENSYA_NAME ends at byte 1904, so
            ' each record line needs at least 1905 bytes, or GetString throws and nothing in this
            ' function catches it.
            strPrintDataBuf.FILLER = enc.GetString(strPrintDataA, 1855, 10) 'FILLER
            strPrintDataBuf.FUKEN_NAME = enc.GetString(strPrintDataA, 1865, 10) '都道府県
            strPrintDataBuf.HOKENSYA_NAME = enc.GetString(strPrintDataA, 1875, 30) '保険者名

            ' Each record is added in file order, so list order matches line order.
            colPrintDataBuf.Add(strPrintDataBuf)
        Next lnCount

        ' The records, page count and form selector are stored in module-level variables before
        ' PrintSetting and Print, so code that runs during printing can read them.
        g_GetData_Cyosahyo_Se = colPrintDataBuf
        ' Length - 1 equals the number of lines the loop parsed, e.g. three records plus the
        ' trailing empty element give 4 - 1 = 3 pages.
        g_TotalPage = arrStrData_In.Length - 1
        g_SelectForm = "kj_PrintCyosahyo_SE"

        'プリンタドライバー環境説明取得
        '印刷用プリンタドライバメンテナンスより必要な環境情報を取得します
        Call PrintInformationInit()

        '印刷設定
        If Not PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) Then
            ' On a settings failure, o_lngStatus holds whatever PrintSetting set, and that value
            ' is logged at the exit label.
            GoTo ErrExitKj_PrintMain
        End If

        '印刷実行
        g_PrtDocument.Print()

        '一時的なエラーがあれば取得
        If g_TemporaryError = -1 Then
            '印刷がキャンセルされた場合
            o_lngStatus = -3

            'ページ情報印刷表示フォームがオープンしている場合
            If Not g_PrintPageNumForm Is Nothing Then
                'フォームのクローズ
                g_PrintPageNumForm.Close()
                ' The form reference is cleared after closing so later checks against Nothing see
                ' it as gone.
                g_PrintPageNumForm = Nothing
            End If

        ElseIf g_TemporaryError <> 0 Then
            '一時的なエラーがあった場合
            o_lngStatus = g_TemporaryError
        Else
            'ログ出力
            kj_udtPrtLog.PrintCount = g_TotalPage
            ' Only this branch reports success. The cancel and other-error branches skip it, fall
            ' through to the exit label, and return False.
            o_lngStatus = 0
            kj_udtPrtLog.PrintStatus = 0
            kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")

            arrStrData_In = Nothing
            l_XmlFileName = Nothing
            l_LstFileName = Nothing
            enc = Nothing
            objCsvFile = Nothing
            strPrintDataBuf = Nothing
            kj_OutputLog()
            Call CleanupValue()
            ' Cleanup and logging are done here because a successful run returns before reaching
            ' the shared exit block below.
            Return True
        End If

' This label is reached by every GoTo above and by both the cancel and temporary-error branches,
' so the final status logged is whatever o_lngStatus holds at that moment.
ErrExitKj_PrintMain:

        ' The logged status copies o_lngStatus, so the log and the caller see the same code, e.g.
        ' -3 for a cancelled print.
        kj_udtPrtLog.PrintStatus = o_lngStatus
        kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        kj_OutputLog()

        ' CleanupValue runs on failure too, so shared module state is reset whichever way the
        ' function ends.
        Call CleanupValue()
        Return False
    End Function
#End Region

End Module
