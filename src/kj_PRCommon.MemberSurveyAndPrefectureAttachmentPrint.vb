' Prints two forms from fixed-width Shift_JIS data files, placing each value by the PR layout
' file: a survey form with one page per data record, and a single-page attachment built from the
' last line of its data file. Each print routine resets shared state, starts the log, loads the
' layout into g_XmlList and then into the page, title, body and display-format tables, slices each
' record by byte offset into a structure, and stores the result in shared globals before calling
' Print(). kj_PrintCyosahyo_KI_Create draws one survey page from g_GetData_Cyosahyo_Ki at index
' g_CountPage and reports its outcome through g_TemporaryError, which the print routine reads
' after Print() returns to set o_lngStatus and the log.
Option Strict Off
Option Explicit On

Imports System.Text
Imports GrapeCity.Spreadsheet
Partial Module kj_PRCommon

    '宛名印刷(宛名XML用)


    '--------------------------------------------------------------------------------
    '   関数名：kj_PrintCyosahyo_KI
    '   概  要：宛名印刷(印字出力制御)
    '   戻り値：なし
    '   機  能：印字出力情報を判断し出力する。
    '   備  考：なし
    '--------------------------------------------------------------------------------
    Public Function kj_PrintCyosahyo_KI(ByVal i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean

        ' Both paths are built from directory and file names held in kj_ variables, so the layout
        ' file and the data file can sit in different folders.
        Dim strPrintFile As String = kj_strIniWRDir & "\" & kj_strIniWrCyosahyoKiHF
        Dim strListFile As String = kj_strIniOutDatDir & "\" & kj_strIniLstCyosahyoKiHf
        Dim enc As System.Text.Encoding '文字コード取得
        Dim sr As System.IO.StreamReader  'idsファイル読み込みのリーダー
        Dim rowbuf() As String
        Dim i As Integer

        '-------------------------------------------------
        ' 初期処理
        '-------------------------------------------------
        '変数等初期化
        InitializeValue()

        'ログ書き込み処理開始
        If kj_LogInit("調査票（組合員票）", o_lngStatus) = False Then Exit Function

        ' o_lngStatus records the stage reached: -2 while a file is opened and 2 while the layout
        ' is parsed. Each Exit Function below therefore returns False, the default, with that
        ' stage code left in o_lngStatus, and without calling kj_OutputLog or CleanupValue.
        o_lngStatus = -2
        'PRファイル存在チェック
        kj_udtPrtLog.FileName = strPrintFile
        'PRファイルのXmlTagリスト取得
        If GetXmlTagList(strPrintFile, g_XmlList) = False Then Exit Function
        'PR情報取得
        o_lngStatus = 2
        ' These four readers all work from g_XmlList, so GetXmlTagList must succeed first. The
        ' first one that fails ends the routine with status 2.
        If GetPageInfo(g_XmlList, g_PageInfo) = False Then Exit Function
        If GetTitleData(g_XmlList, g_TitleData) = False Then Exit Function
        If GetBodyData(g_XmlList, g_BodyData) = False Then Exit Function
        If GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) = False Then Exit Function
        'エンコード指定
        enc = System.Text.Encoding.GetEncoding("shift_jis")
        ' sr starts as Nothing so the Catch block can tell whether the reader was ever opened
        ' before it closes it.
        sr = Nothing 'ファイル読込オブジェクト開放
        'データファイル読込
        o_lngStatus = -2
        kj_udtPrtLog.FileName = strListFile
        Try
            ' The whole file is read at once and split on CRLF, so a file ending in CRLF yields
            ' one empty element after the last record. Any open or read error returns False with
            ' status -2.
            sr = New System.IO.StreamReader(strListFile, enc)
            '全てのデータ読込
            rowbuf = Split(sr.ReadToEnd, vbCrLf)
        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            Exit Function
        End Try
        'データファイルクローズ
        If sr IsNot Nothing Then
            sr.Close()
        End If

        Dim IDS_DATA As kj_PRVariable_v08.print_format_cyosahyo_ki = New kj_PRVariable_v08.print_format_cyosahyo_ki
        Dim m_structarray As New List(Of kj_PRVariable_v08.print_format_cyosahyo_ki)

        ' The loop stops at Length - 2, skipping the last element, which is the empty string left
        ' by a final CRLF. Example: three records, each ending in CRLF, split into four elements,
        ' so i runs 0 to 2. A file without a final CRLF loses its last record here.
        For i = 0 To rowbuf.Length - 2

            ' The line is turned back into Shift_JIS bytes so that every offset below counts
            ' bytes, not characters; a double-byte character takes two positions. A line shorter
            ' than an offset plus its length makes GetString throw, and this loop is outside the
            ' Try.
            Dim strbuf() As Byte = enc.GetBytes(rowbuf(i).ToString)
            ' The same structure variable is reused for every record, so Initialize resets it
            ' before each line is sliced.
            IDS_DATA.Initialize()

            ' The header takes bytes 0 to 49: each field starts where the one before ended,
            ' finishing with A_23 at 39 for 11 bytes.
            IDS_DATA.H00.H_Year = enc.GetString(strbuf, 0, 4)
            IDS_DATA.H00.H_Record = enc.GetString(strbuf, 4, 10)
            IDS_DATA.H00.H_Make_date = enc.GetString(strbuf, 14, 8)
            IDS_DATA.H00.H_Make_flg = enc.GetString(strbuf, 22, 1)
            IDS_DATA.H00.H_Err_Flg = enc.GetString(strbuf, 23, 1)
            IDS_DATA.H00.H_Ret_Flg = enc.GetString(strbuf, 24, 1)
            IDS_DATA.H00.H_Punch_Flg = enc.GetString(strbuf, 25, 1)
            IDS_DATA.H00.H_Make_time1 = enc.GetString(strbuf, 26, 6)
            IDS_DATA.H00.H_Reserved01 = enc.GetString(strbuf, 32, 3)
            IDS_DATA.H00.H_Del_flg = enc.GetString(strbuf, 35, 1)
            IDS_DATA.H00.H_Reserved02 = enc.GetString(strbuf, 36, 1)
            IDS_DATA.H00.A_22 = enc.GetString(strbuf, 37, 2)
            IDS_DATA.H00.A_23 = enc.GetString(strbuf, 39, 11)

            ' Body fields run from byte 50 to 202. K11 to K43 form four groups of 12 + 12 + 9 = 33
            ' bytes, starting at 61, 94, 127 and 160.
            IDS_DATA.K01 = enc.GetString(strbuf, 50, 2)
            IDS_DATA.K02 = enc.GetString(strbuf, 52, 3)
            IDS_DATA.K03 = enc.GetString(strbuf, 55, 1)
            IDS_DATA.K04 = enc.GetString(strbuf, 56, 5)
            IDS_DATA.K11 = enc.GetString(strbuf, 61, 12)
            IDS_DATA.K12 = enc.GetString(strbuf, 73, 12)
            IDS_DATA.K13 = enc.GetString(strbuf, 85, 9)
            IDS_DATA.K21 = enc.GetString(strbuf, 94, 12)
            IDS_DATA.K22 = enc.GetString(strbuf, 106, 12)
            IDS_DATA.K23 = enc.GetString(strbuf, 118, 9)
            IDS_DATA.K31 = enc.GetString(strbuf, 127, 12)
            IDS_DATA.K32 = enc.GetString(strbuf, 139, 12)
            IDS_DATA.K33 = enc.GetString(strbuf, 151, 9)
            IDS_DATA.K41 = enc.GetString(strbuf, 160, 12)
            IDS_DATA.K42 = enc.GetString(strbuf, 172, 12)
            IDS_DATA.K43 = enc.GetString(strbuf, 184, 9)
            IDS_DATA.K50 = enc.GetString(strbuf, 193, 2)
            IDS_DATA.K51 = enc.GetString(strbuf, 195, 1)
            IDS_DATA.K52 = enc.GetString(strbuf, 196, 1)
            IDS_DATA.K53 = enc.GetString(strbuf, 197, 1)
            IDS_DATA.K53_YY = enc.GetString(strbuf, 198, 2)
            IDS_DATA.K53_MM = enc.GetString(strbuf, 200, 2)
            IDS_DATA.K54 = enc.GetString(strbuf, 202, 1)

            ' Each setai entry takes 7 bytes from byte 203: K51, K52 and K53 take one byte each,
            ' then YY and MM take two each. Example j = 2: K51 at 217, K52 at 218, K53 at 219, YY
            ' at 220–221, MM at 222–223, and the next entry begins at 224. The number of entries
            ' comes from the length of the setai array.
            For j As Integer = 0 To IDS_DATA.setai.Length - 1
                IDS_DATA.setai(j).K51 = enc.GetString(strbuf, 203 + (j * 7), 1)
                IDS_DATA.setai(j).K52 = enc.GetString(strbuf, 204 + (j * 7), 1)
                IDS_DATA.setai(j).K53 = enc.GetString(strbuf, 205 + (j * 7), 1)
                IDS_DATA.setai(j).K53_YY = enc.GetString(strbuf, 206 + (j * 7), 2)
                IDS_DATA.setai(j).K53_MM = enc.GetString(strbuf, 208 + (j * 7), 2)
            Next

            m_structarray.Add(IDS_DATA)

        Next
        ' The page routine reads this list and the g_TotalPage value set next, so both must be in
        ' place before Print(). Length - 1 matches the number of records loaded when the file ends
        ' in CRLF.
        g_GetData_Cyosahyo_Ki = m_structarray


        '総ページ数
        g_TotalPage = rowbuf.Length - 1

        '選択ﾌｫｰﾑ
        g_SelectForm = "kj_PrintCyosahyo_KI"

        'インスタンス生成
        PrintInformationInit()

        '印刷設定
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) Then

            ' Print() returns only after every page has been handled. g_TemporaryError then holds
            ' the result of the last page call.
            g_PrtDocument.Print()

            ' -1 is turned into status -3. The page-number form is closed and released so that it
            ' does not stay open.
            If g_TemporaryError = -1 Then
                o_lngStatus = -3
                If Not g_PrintPageNumForm Is Nothing Then
                    g_PrintPageNumForm.Close()
                    g_PrintPageNumForm = Nothing
                End If
            Else
                ' With Option Strict Off, any other nonzero error code counts as True here and
                ' becomes the returned status. Only zero reaches the success branch.
                If g_TemporaryError Then
                    o_lngStatus = g_TemporaryError
                Else

                    '印刷対象件数
                    kj_udtPrtLog.PrintCount = g_TotalPage

                    ' On success the status and log fields are set before kj_OutputLog writes
                    ' them. This is the only path that returns True.
                    o_lngStatus = 0
                    kj_udtPrtLog.PrintStatus = 0
                    kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
                    rowbuf = Nothing
                    strPrintFile = Nothing
                    strListFile = Nothing
                    enc = Nothing
                    sr = Nothing
                    IDS_DATA = Nothing
                    CleanupValue()
                    Call kj_OutputLog()
                    Return True

                End If
            End If
        End If

        ' The shared failure path is reached when PrintSetting fails or a page reported an error.
        ' It logs whatever o_lngStatus holds at that point.
        kj_udtPrtLog.PrintStatus = o_lngStatus
        kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")

        Call kj_OutputLog()

        CleanupValue()

        Return False

    End Function

    ''' <summary>
    ''' Draws one survey page for the record at index g_CountPage: the year titles, the record's
    ''' amounts and codes, and one set of marks per setai entry. It then sets e.HasMorePages and
    ''' clears g_TemporaryError to 0. Each value is placed by looking up its layout entry by key in
    ''' g_DataDisplayFormatData.
    ''' </summary>
    Public Function kj_PrintCyosahyo_KI_Create(ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean

        ' Any runtime error, such as an index past the list or a failed lookup or draw, jumps to
        ' ErrorHandle and the function returns False.
        On Error GoTo ErrorHandle

        Dim b_GetData As List(Of kj_PRVariable_v08.print_format_cyosahyo_ki) = g_GetData_Cyosahyo_Ki
        Dim gengou As String = kj_strIniValNengoKanji
        Dim nendo As String = kj_strIniValNendoW
        Dim DataDisplayFormat As clsDataDisplayFormat
        ' i_count is the 1-based number of the page being drawn; it is compared with TotalPage at
        ' the end.
        Dim i_count As Short = g_CountPage + 1
        Dim TotalPage As Short = g_TotalPage
        Dim wadai As String
        ' The fixed layout is drawn before any data. If that fails, error code 7 is left in
        ' g_TemporaryError for the print routine to report.
        If XmlDefineFormatCreate(e) = False Then
            g_TemporaryError = 7
            GoTo ErrorHandle
        End If

        ' The heading text combines the era name and year read from the ini values. Its spacing is
        ' part of the printed text.
        wadai = "  " & gengou & "  " & nendo & "  年度 "
        DataDisplayFormat = g_DataDisplayFormatData("TITLE_NENDO")
        DrawOutputData(e, wadai, DataDisplayFormat)

        ''**********************************************
        '宛名印字
        ''**********************************************
        DataDisplayFormat = g_DataDisplayFormatData("K01")
        ' The four code fields are drawn exactly as they were sliced, padding included, each at
        ' its own layout key.
        DrawOutputData(e, b_GetData(g_CountPage).K01, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K02")
        DrawOutputData(e, b_GetData(g_CountPage).K02, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K03")
        DrawOutputData(e, b_GetData(g_CountPage).K03, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K04")
        DrawOutputData(e, b_GetData(g_CountPage).K04, DataDisplayFormat)

        ' Each of the four sections draws a year heading, then three amounts. The amounts pass
        ' True as the extra argument to DrawOutputData, and the code fields do not.
        wadai = gengou & " " & nendo & " 年度 　保険料賦課状況（基礎賦課額）"
        DataDisplayFormat = g_DataDisplayFormatData("K10_NENDO")
        DrawOutputData(e, wadai, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K11")
        DrawOutputData(e, b_GetData(g_CountPage).K11, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K12")
        DrawOutputData(e, b_GetData(g_CountPage).K12, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K13")
        DrawOutputData(e, b_GetData(g_CountPage).K13, DataDisplayFormat, True)

        wadai = gengou & " " & nendo & " 年度　保険料賦課状況（後期高齢者支援金賦課額）"
        DataDisplayFormat = g_DataDisplayFormatData("K20_NENDO")
        DrawOutputData(e, wadai, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K21")
        DrawOutputData(e, b_GetData(g_CountPage).K21, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K22")
        DrawOutputData(e, b_GetData(g_CountPage).K22, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K23")
        DrawOutputData(e, b_GetData(g_CountPage).K23, DataDisplayFormat, True)

        wadai = gengou & " " & nendo & " 年度　保険料賦課状況（介護納付金賦課額）"
        DataDisplayFormat = g_DataDisplayFormatData("K30_NENDO")
        DrawOutputData(e, wadai, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K31")
        DrawOutputData(e, b_GetData(g_CountPage).K31, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K32")
        DrawOutputData(e, b_GetData(g_CountPage).K32, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K33")
        DrawOutputData(e, b_GetData(g_CountPage).K33, DataDisplayFormat, True)

        wadai = gengou & " " & nendo & " 年度　保険料賦課状況（後期高齢者賦課額）"
        DataDisplayFormat = g_DataDisplayFormatData("K40_NENDO")
        DrawOutputData(e, wadai, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K41")
        DrawOutputData(e, b_GetData(g_CountPage).K41, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K42")
        DrawOutputData(e, b_GetData(g_CountPage).K42, DataDisplayFormat, True)
        DataDisplayFormat = g_DataDisplayFormatData("K43")
        DrawOutputData(e, b_GetData(g_CountPage).K43, DataDisplayFormat, True)

        ' K51 is drawn with the same extra True argument as the amounts.
        DataDisplayFormat = g_DataDisplayFormatData("K51")
        DrawOutputData(e, b_GetData(g_CountPage).K51, DataDisplayFormat, True)

        Dim i As Integer

        ' For code fields the value chooses the layout key, so each allowed code is drawn at its
        ' own position. Example: K52 "2" uses "K52_2". Any other value, blanks included, draws
        ' nothing.
        Select Case b_GetData(g_CountPage).K52
            Case "1"
                DataDisplayFormat = g_DataDisplayFormatData("K52_1")
                DrawOutputData(e, b_GetData(g_CountPage).K52, DataDisplayFormat)
            Case "2"
                DataDisplayFormat = g_DataDisplayFormatData("K52_2")
                DrawOutputData(e, b_GetData(g_CountPage).K52, DataDisplayFormat)
            Case Else
        End Select

        ' K53 accepts codes 1 to 5. The year and month below are drawn whatever the code is.
        Select Case b_GetData(g_CountPage).K53
            Case "1"
                DataDisplayFormat = g_DataDisplayFormatData("K53_1")
                DrawOutputData(e, b_GetData(g_CountPage).K53, DataDisplayFormat)
            Case "2"
                DataDisplayFormat = g_DataDisplayFormatData("K53_2")
                DrawOutputData(e, b_GetData(g_CountPage).K53, DataDisplayFormat)
            Case "3"
                DataDisplayFormat = g_DataDisplayFormatData("K53_3")
                DrawOutputData(e, b_GetData(g_CountPage).K53, DataDisplayFormat)
            Case "4"
                DataDisplayFormat = g_DataDisplayFormatData("K53_4")
                DrawOutputData(e, b_GetData(g_CountPage).K53, DataDisplayFormat)
            Case "5"
                DataDisplayFormat = g_DataDisplayFormatData("K53_5")
                DrawOutputData(e, b_GetData(g_CountPage).K53, DataDisplayFormat)
            Case Else
        End Select

        DataDisplayFormat = g_DataDisplayFormatData("K53_YY")
        DrawOutputData(e, b_GetData(g_CountPage).K53_YY, DataDisplayFormat)

        DataDisplayFormat = g_DataDisplayFormatData("K53_MM")
        DrawOutputData(e, b_GetData(g_CountPage).K53_MM, DataDisplayFormat)

        ' K54 follows the same rule as K52, with codes 1 and 2.
        Select Case b_GetData(g_CountPage).K54
            Case "1"
                DataDisplayFormat = g_DataDisplayFormatData("K54_1")
                DrawOutputData(e, b_GetData(g_CountPage).K54, DataDisplayFormat)
            Case "2"
                DataDisplayFormat = g_DataDisplayFormatData("K54_2")
                DrawOutputData(e, b_GetData(g_CountPage).K54, DataDisplayFormat)
            Case Else
        End Select

        ' Keys for each setai entry carry the 1-based entry number and then the code. Example:
        ' entry i = 0 with K51 "3" uses "SETAI_K51_1_3".
        For i = 0 To b_GetData(g_CountPage).setai.Length - 1
            Select Case b_GetData(g_CountPage).setai(i).K51
                Case "1"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K51_" & (i + 1).ToString & "_1")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K51, DataDisplayFormat)
                Case "2"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K51_" & (i + 1).ToString & "_2")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K51, DataDisplayFormat)
                Case "3"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K51_" & (i + 1).ToString & "_3")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K51, DataDisplayFormat)
                Case "4"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K51_" & (i + 1).ToString & "_4")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K51, DataDisplayFormat)
                Case Else
            End Select

            Select Case b_GetData(g_CountPage).setai(i).K52
                Case "1"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K52_" & (i + 1).ToString & "_1")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K52, DataDisplayFormat)
                Case "2"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K52_" & (i + 1).ToString & "_2")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K52, DataDisplayFormat)
                Case Else
            End Select

            ' For setai entries only K53 codes 3, 4 and 5 have positions, unlike the record-level
            ' K53, which accepts 1 to 5.
            Select Case b_GetData(g_CountPage).setai(i).K53
                Case "3"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K53_" & (i + 1).ToString & "_3")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K53, DataDisplayFormat)
                Case "4"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K53_" & (i + 1).ToString & "_4")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K53, DataDisplayFormat)
                Case "5"
                    DataDisplayFormat = g_DataDisplayFormatData("SETAI_K53_" & (i + 1).ToString & "_5")
                    DrawOutputData(e, b_GetData(g_CountPage).setai(i).K53, DataDisplayFormat)
                Case Else
            End Select

            DataDisplayFormat = g_DataDisplayFormatData("SETAI_K53_YY_" & (i + 1).ToString)
            DrawOutputData(e, b_GetData(g_CountPage).setai(i).K53_YY, DataDisplayFormat)

            DataDisplayFormat = g_DataDisplayFormatData("SETAI_K53_MM_" & (i + 1).ToString)
            DrawOutputData(e, b_GetData(g_CountPage).setai(i).K53_MM, DataDisplayFormat)


        Next

        ' More pages follow while the next page number is still within TotalPage. Example:
        ' TotalPage 3 and g_CountPage 2 give i_count 3, then 4 after the increment, so
        ' HasMorePages becomes False.
        i_count += 1
        If i_count <= TotalPage Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' Setting 0 marks this page as a success. The print routine treats any value left here
        ' after Print() as the outcome.
        g_TemporaryError = 0

        gengou = Nothing
        nendo = Nothing
        wadai = Nothing
        b_GetData = Nothing
        DataDisplayFormat = Nothing

        Return True

' This point is reached from a runtime error or from the layout failure above. It only releases
' locals and returns False, so g_TemporaryError keeps whatever value it held.
ErrorHandle:

        gengou = Nothing
        nendo = Nothing
        wadai = Nothing
        b_GetData = Nothing
        DataDisplayFormat = Nothing

        Return False

    End Function

    '--------------------------------------------------------------------------------
    '   関数名：kj_PrintTenpu_KEN
    '   概  要：ＨＦトレーラ情報印刷(印字出力制御)
    '   戻り値：なし
    '   機  能：印字出力情報を判断し出力する。
    '   備  考：なし
    '--------------------------------------------------------------------------------
    Public Function kj_PrintTenpu_KEN(ByVal i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean

        ' strLine starts as Nothing so an empty data file can be detected after the read loop.
        Dim strLine As String = Nothing  'レコード読込バッファ
        Dim strPrintFile As String = kj_strIniWRDir & "\" & kj_strIniWrTenpuKenHf
        Dim strListFile As String = kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf
        Dim enc As System.Text.Encoding '文字コード取得
        Dim sr As System.IO.StreamReader  'idsファイル読み込みのリーダー
        Dim data_buf As kj_PRVariable_v08.print_format_tenpu_ken
        Dim strbuf() As Byte

        '-------------------------------------------------
        '初期処理
        '-------------------------------------------------
        '変数等初期化
        InitializeValue()

        'ログ書き込み処理開始
        If kj_LogInit("添付書（都道府県）", o_lngStatus) = False Then Exit Function

        ' The stage codes and early exits work the same way as in kj_PrintCyosahyo_KI: -2 for file
        ' access and 2 for layout parsing.
        o_lngStatus = -2
        'PRファイル存在チェック
        kj_udtPrtLog.FileName = strPrintFile
        'PRファイルのXmlTagリスト取得
        If GetXmlTagList(strPrintFile, g_XmlList) = False Then Exit Function
        'PR情報取得
        o_lngStatus = 2
        If GetPageInfo(g_XmlList, g_PageInfo) = False Then Exit Function
        If GetTitleData(g_XmlList, g_TitleData) = False Then Exit Function
        If GetBodyData(g_XmlList, g_BodyData) = False Then Exit Function
        If GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) = False Then Exit Function
        'エンコード指定
        enc = System.Text.Encoding.GetEncoding("shift_jis")
        sr = Nothing 'ファイル読込オブジェクト開放
        'データファイル読込
        o_lngStatus = -2
        kj_udtPrtLog.FileName = strListFile
        Try
            ' The loop overwrites strLine on every pass, so only the file's last line is kept and
            ' any earlier lines are ignored.
            sr = New System.IO.StreamReader(strListFile, enc)
            'データファイル終了まで1行取得
            While sr.Peek() >= 0
                '       1行読込
                strLine = sr.ReadLine()

            End While


        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            Exit Function
        End Try
        'データファイルクローズ
        If sr IsNot Nothing Then
            sr.Close()
        End If

        ' An empty data file leaves strLine as Nothing. The function then returns False with
        ' status -2, without printing or logging.
        If strLine Is Nothing Then Exit Function

        ' Offsets count Shift_JIS bytes, and the line must be at least 298 bytes long: 36 fields
        ' of 8 bytes end at byte 287, then FUKEN adds 10. A shorter line throws outside any Try.
        strbuf = enc.GetBytes(strLine.ToString)

        ' The fields are back to back, 8 bytes each: six totals, then groups A to E for SE
        ' starting at 48 and for KI starting at 168, with three fields per group.
        data_buf.cnt = enc.GetString(strbuf, 0, 8)
        data_buf.SHICHOSON = enc.GetString(strbuf, 8, 8)
        data_buf.KOKUHO = enc.GetString(strbuf, 16, 8)
        data_buf.S_DENSI = enc.GetString(strbuf, 24, 8)
        data_buf.CITY_DENSI = enc.GetString(strbuf, 32, 8)
        data_buf.KOKUHO_DENSI = enc.GetString(strbuf, 40, 8)
        data_buf.SE_A_DENSI = enc.GetString(strbuf, 48, 8)
        data_buf.SE_A_CNT = enc.GetString(strbuf, 56, 8)
        data_buf.SE_A_DENSI_H = enc.GetString(strbuf, 64, 8)
        data_buf.SE_B_DENSI = enc.GetString(strbuf, 72, 8)
        data_buf.SE_B_CNT = enc.GetString(strbuf, 80, 8)
        data_buf.SE_B_DENSI_H = enc.GetString(strbuf, 88, 8)
        data_buf.SE_C_DENSI = enc.GetString(strbuf, 96, 8)
        data_buf.SE_C_CNT = enc.GetString(strbuf, 104, 8)
        data_buf.SE_C_DENSI_H = enc.GetString(strbuf, 112, 8)
        data_buf.SE_D_DENSI = enc.GetString(strbuf, 120, 8)
        data_buf.SE_D_CNT = enc.GetString(strbuf, 128, 8)
        data_buf.SE_D_DENSI_H = enc.GetString(strbuf, 136, 8)
        data_buf.SE_E_DENSI = enc.GetString(strbuf, 144, 8)
        data_buf.SE_E_CNT = enc.GetString(strbuf, 152, 8)
        data_buf.SE_E_DENSI_H = enc.GetString(strbuf, 160, 8)
        data_buf.KI_A_DENSI = enc.GetString(strbuf, 168, 8)
        data_buf.KI_A_CNT = enc.GetString(strbuf, 176, 8)
        data_buf.KI_A_DENSI_H = enc.GetString(strbuf, 184, 8)
        data_buf.KI_B_DENSI = enc.GetString(strbuf, 192, 8)
        data_buf.KI_B_CNT = enc.GetString(strbuf, 200, 8)
        data_buf.KI_B_DENSI_H = enc.GetString(strbuf, 208, 8)
        data_buf.KI_C_DENSI = enc.GetString(strbuf, 216, 8)
        data_buf.KI_C_CNT = enc.GetString(strbuf, 224, 8)
        data_buf.KI_C_DENSI_H = enc.GetString(strbuf, 232, 8)
        data_buf.KI_D_DENSI = enc.GetString(strbuf, 240, 8)
        data_buf.KI_D_CNT = enc.GetString(strbuf, 248, 8)
        data_buf.KI_D_DENSI_H = enc.GetString(strbuf, 256, 8)
        data_buf.KI_E_DENSI = enc.GetString(strbuf, 264, 8)
        data_buf.KI_E_CNT = enc.GetString(strbuf, 272, 8)
        data_buf.KI_E_DENSI_H = enc.GetString(strbuf, 280, 8)
        data_buf.FUKEN = enc.GetString(strbuf, 288, 10)

        ' The single parsed structure is shared with the page routine, and the total is fixed at
        ' one page, since only one line is ever used.
        g_GetData_Tenpu_Ken = data_buf

        '総ページ数
        g_TotalPage = 1

        '選択ﾌｫｰﾑ
        g_SelectForm = "kj_PrintTenpu_KEN"

        'インスタンス生成
        PrintInformationInit()

        '印刷設定
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) Then

            ' As in the survey routine, the outcome is read from g_TemporaryError once Print()
            ' returns.
            g_PrtDocument.Print()

            If g_TemporaryError = -1 Then
                o_lngStatus = -3
                If Not g_PrintPageNumForm Is Nothing Then
                    g_PrintPageNumForm.Close()
                    g_PrintPageNumForm = Nothing
                End If
            Else
                ' Any nonzero code other than -1 is passed out as the status. Zero means success.
                If g_TemporaryError Then
                    o_lngStatus = g_TemporaryError
                Else

                    '印刷対象件数
                    kj_udtPrtLog.PrintCount = g_TotalPage

                    ' The success path records a page count of 1 and returns True after the log is
                    ' written.
                    o_lngStatus = 0
                    kj_udtPrtLog.PrintStatus = 0
                    kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
                    strLine = Nothing
                    strPrintFile = Nothing
                    strListFile = Nothing
                    enc = Nothing
                    sr = Nothing
                    data_buf = Nothing
                    strbuf = Nothing

                    Call kj_OutputLog()
                    CleanupValue()
                    Return True

                End If
            End If
        End If

        ' The failure path records the current status and end time, writes the log and then clears
        ' shared state.
        kj_udtPrtLog.PrintStatus = o_lngStatus
        kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")

        Call kj_OutputLog()

        CleanupValue()

        Return False

    End Function


    ''----------------------------------------------------
    ''Create文字列に数字をプラスする関数
    ''----------------------------------------------------
    Private Function CheckAdd(ByVal purasu As String, ByRef num As Integer) As Integer

        ' CheckAdd adds purasu to num as an integer, unless purasu is blank or only spaces, and
        ' returns the total. Because num is ByRef, the caller's variable is also updated.
        If purasu.Trim <> "" Then
            ' Integer.Parse accepts leading and trailing spaces but throws on non-numeric text or
            ' overflow. Example: purasu " 12" with num 5 gives 17.
            num = num + Integer.Parse(purasu)
        End If

        Return num

    End Function

End Module
