' Prints an insurer survey form from a fixed-width Shift_JIS data file, one page per record, onto
' a layout defined in an XML file. kj_PrintCyosahyo_HS is the entry point. It parses the XML into
' the shared globals g_PageInfo, g_TitleData, g_BodyData and g_DataDisplayFormatData, cuts each
' data line into a record, and stores the list in g_GetData_Cyosahyo_Hs with the page total in
' g_TotalPage. It then calls Print on g_PrtDocument. kj_PrintCyosahyo_HS_Create draws one page per
' call: first the fixed layout through XmlDefineFormatCreate, then the record at index
' g_CountPage. It reports failure back through g_TemporaryError, which the entry point reads after
' Print returns, so every global must be filled before printing starts.
Option Explicit On

Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.CellType
Imports System.Xml
Imports gloAppInf = kj_HFVariable_v08.gloAppInf
Imports gloAuth = kj_HFVariable_v08.gloAuth
Imports System.IO

Partial Module kj_PRCommon
#Region "国保総括表　帳票用モジュール"

    '帳票用ファイルの設定用変数

    '**************************************************

    Private Function XmlDefineFormatCreate(ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        ' Draws the fixed part of the page (title texts, body texts and the four border lines of
        ' each body cell) from the layout globals that kj_PrintCyosahyo_HS filled. Any runtime
        ' error jumps to the label below, which blanks the page and returns False. The page
        ' routine then turns that into error code 7.
        On Error GoTo XmlDefineFormatCreate_Err

        ' These are local references to the shared layout globals. Setting them to Nothing later
        ' only drops the locals; the globals stay intact for the next page.
        Dim PageInfo As Hashtable = g_PageInfo
        Dim TitleData As List(Of clsTitleData) = g_TitleData
        Dim BodyData As List(Of clsBodyData) = g_BodyData
        Dim Line As Pen

        'タイトル項目の印字
        For Each Title As clsTitleData In TitleData

            ' A new Font and StringFormat are built for every item because each title can carry
            ' its own font name, size and style. Both are disposed right after drawing so GDI
            ' handles do not pile up across items and pages.
            Dim Font As New Font(Title.FontName, Title.FontSize, Title.FontStyle)
            Dim TextSize As SizeF = e.Graphics.MeasureString(Title.Value, Font)
            Dim Pos As New PointF
            Dim StrFmt = New System.Drawing.StringFormat

            '縦書きの場合、format設定
            If Title.VerticalWriting = True Then
                StrFmt.FormatFlags = StringFormatFlags.DirectionVertical
                ' With DirectionVertical the text runs top to bottom, so the measured height is
                ' used as the horizontal extent and the measured width as the vertical extent. The
                ' text is then centred on its anchor point.
                Pos.X = CSng(PageInfo("MarginLeft")) + Title.StartPoint_Hor + Title.CenterX - (TextSize.Height / 2)
                Pos.Y = CSng(PageInfo("MarginTop")) + Title.StartPoint_Ver + Title.CenterY - (TextSize.Width / 2)
            Else
                ' The text is centred on margin + start point + centre offset. For example,
                ' MarginLeft 10, StartPoint_Hor 50, CenterX 20 and a measured width of 30 give X =
                ' 10 + 50 + 20 − 15 = 65.
                Pos.X = CSng(PageInfo("MarginLeft")) + Title.StartPoint_Hor + Title.CenterX - (TextSize.Width / 2)
                Pos.Y = CSng(PageInfo("MarginTop")) + Title.StartPoint_Ver + Title.CenterY - (TextSize.Height / 2)
            End If

            '設定された座標がマイナスの場合、印字しない
            If Pos.X < 0 Or Pos.Y < 0 Then GoTo XmlDefineFormatCreate_Err

            '印字
            e.Graphics.DrawString(Title.Value, Font, Brushes.Black, Pos.X, Pos.Y, StrFmt)
            Font.Dispose()
            StrFmt.Dispose()
        Next Title

        'ボディー項目の印字
        For Each Body As clsBodyData In BodyData

            Dim StrFmt As New System.Drawing.StringFormat
            Dim Font As New Font(Body.FontName, Body.FontSize, Body.FontStyle)
            Dim Pos As New PointF
            Dim TextSize As SizeF = e.Graphics.MeasureString(Body.Value, Font)

            '縦書きの場合、format設定
            If Body.VerticalWriting = True Then
                StrFmt.FormatFlags = StringFormatFlags.DirectionVertical
                ' Body texts are centred with the same rule as titles, and vertical text uses the
                ' same width/height swap.
                Pos.X = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.CenterX - (TextSize.Height / 2)
                Pos.Y = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.CenterY - (TextSize.Width / 2)
            Else
                Pos.X = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.CenterX - (TextSize.Width / 2)
                Pos.Y = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.CenterY - (TextSize.Height / 2)
            End If

            '設定された座標がマイナスの場合、印字しない
            If Pos.X < 0 Or Pos.Y < 0 Then GoTo XmlDefineFormatCreate_Err

            '印字項目
            e.Graphics.DrawString(Body.Value, Font, Brushes.Black, Pos.X, Pos.Y, StrFmt)
            Font.Dispose()
            StrFmt.Dispose()

            'ボディー項目の罫線設定(上)
            Dim x1 As Single = 0
            Dim x2 As Single = 0
            Dim y1 As Single = 0
            Dim y2 As Single = 0
            ' Each border line is placed inside the cell as a fraction of its size: margin + start
            ' + Width (or Hight) × the stored ratio. With Width 100, XStart 0 and XEnd 1, the line
            ' spans the full cell width; equal YStart and YEnd values give a horizontal line.
            x1 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Top("XStart"))
            x2 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Top("XEnd"))
            y1 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Top("YStart"))
            y2 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Top("YEnd"))

            ' Each side gets its own thickness and dash style, looked up in LineThickness and
            ' LineStyle_* under the keys Top, Left, Right and Bottom. Every pen is disposed right
            ' after its single DrawLine.
            Line = New System.Drawing.Pen(System.Drawing.Color.Black, CSng(Body.LineThickness("Top")))
            Line.DashStyle = Body.LineStyle_Top
            e.Graphics.DrawLine(Line, x1, y1, x2, y2)
            Line.Dispose()

            'ボディー項目の罫線設定(左)
            x1 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Left("XStart"))
            ' The left, right and bottom lines repeat the top-line calculation with their own
            ' LineExpVal_* ratio sets. Only the stored ratios decide which edge each line lands
            ' on.
            x2 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Left("XEnd"))
            y1 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Left("YStart"))
            y2 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Left("YEnd"))

            Line = New System.Drawing.Pen(System.Drawing.Color.Black, CSng(Body.LineThickness("Left")))
            Line.DashStyle = Body.LineStyle_Left
            e.Graphics.DrawLine(Line, x1, y1, x2, y2)
            Line.Dispose()

            'ボディー項目の罫線設定(右)
            x1 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Right("XStart"))
            x2 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Right("XEnd"))
            y1 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Right("YStart"))
            y2 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Right("YEnd"))

            Line = New System.Drawing.Pen(System.Drawing.Color.Black, CSng(Body.LineThickness("Right")))
            Line.DashStyle = Body.LineStyle_Right
            e.Graphics.DrawLine(Line, x1, y1, x2, y2)
            Line.Dispose()

            'ボディー項目の罫線設定(下)
            x1 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Bottom("XStart"))
            x2 = CSng(PageInfo("MarginLeft")) + Body.StartPoint_Hor + Body.Width * CSng(Body.LineExpVal_Bottom("XEnd"))
            y1 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Bottom("YStart"))
            y2 = CSng(PageInfo("MarginTop")) + Body.StartPoint_Ver + Body.Hight * CSng(Body.LineExpVal_Bottom("YEnd"))

            Line = New System.Drawing.Pen(System.Drawing.Color.Black, CSng(Body.LineThickness("Bottom")))
            Line.DashStyle = Body.LineStyle_Bottom
            e.Graphics.DrawLine(Line, x1, y1, x2, y2)
            Line.Dispose()

        Next

        '解放
        PageInfo = Nothing
        TitleData = Nothing
        BodyData = Nothing
        Line = Nothing

        ' Success path. Reaching here means every title and body item had a non-negative position.
        Return True

' A negative computed X or Y for any item also jumps here. That abandons the whole page layout,
' not just the one item.
XmlDefineFormatCreate_Err:
        '解放
        PageInfo = Nothing
        TitleData = Nothing
        BodyData = Nothing
        Line = Nothing
        ' Clears everything already drawn on this page, so a half-built layout is not sent to the
        ' printer when False is returned.
        e.Graphics.Clear(Color.White)

        Return False

    End Function

    ''' <summary>
    ''' Entry point for the survey print. It loads the layout XML and the data file, builds one
    ''' record per data line, runs the print job and writes the print log. o_lngStatus is set to a
    ''' stage code before each risky step, so the error path logs which stage failed: -2 for file
    ''' access, 2 for layout parsing, -3 or the page routine's code for printing. On success it ends
    ''' at 0.
    ''' </summary>
    Public Function kj_PrintCyosahyo_HS(ByVal i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean

        Dim strFileName As String                               'XMLファイル名称
        Dim strDataPath As String
        Dim udtPrintData As New kj_PRVariable_v08.print_format_cyosahyo_hs        'データ型

        ' The layout XML and the data file come from separate configured directories, each joined
        ' with a file name from the same settings module.
        strFileName = kj_HFVariable_v08.kj_strIniWRDir & "\" & kj_HFVariable_v08.kj_strIniWrCyosahyoHsHF
        strDataPath = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstCyosahyoHsHf

        Dim HsList As String()
        Dim strOneData As String
        Dim m_udtPrintData As List(Of kj_PRVariable_v08.print_format_cyosahyo_hs)

        ' Paired with CleanupValue, which runs on both the success and the error exit.
        InitializeValue()

        ' The log is started before any file work so that failures from here on can still be
        ' written through kj_OutputLog. On failure, o_lngStatus keeps whatever kj_LogInit left in
        ' it.
        If kj_LogInit("調査票（保険者票）", o_lngStatus) = False Then
            GoTo kj_PrintCyosahyo_HS_Err
        End If

        ' -2 marks a missing or unreadable layout file. The log's file name is set first, so the
        ' log names the file that failed.
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strFileName

        'コントロールが見つからない場合
        If Not GetXmlTagList(strFileName, g_XmlList) Then
            GoTo kj_PrintCyosahyo_HS_Err
        End If

        ' 2 covers the four parsing steps that follow. Each one fills a shared global (page info,
        ' title items, body items, display formats) that the page routines read during printing.
        o_lngStatus = 2
        'ページ情報の解析
        If Not GetPageInfo(g_XmlList, g_PageInfo) Then
            GoTo kj_PrintCyosahyo_HS_Err
        End If

        'タイトル項目の解析
        If Not GetTitleData(g_XmlList, g_TitleData) Then
            GoTo kj_PrintCyosahyo_HS_Err
        End If

        'ボディー項目の解析
        If Not GetBodyData(g_XmlList, g_BodyData) Then
            GoTo kj_PrintCyosahyo_HS_Err
        End If

        'データ表示フォーマット取得
        If Not GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) Then
            GoTo kj_PrintCyosahyo_HS_Err
        End If

        Dim uniEncode As System.Text.Encoding
        ' Shift_JIS is used both to read the file and to turn each line back into bytes. The field
        ' offsets below therefore count Shift_JIS bytes: a double-byte character takes two
        ' positions.
        uniEncode = System.Text.Encoding.GetEncoding("shift_jis")

        Dim sr As IO.StreamReader = Nothing

        'データのPATH見つからない場合
        o_lngStatus = -2
        ' Status returns to -2, and the log's file name switches to the data file, for the read
        ' stage.
        kj_PRVariable_v08.kj_udtPrtLog.FileName = strDataPath
        Try
            ' The whole file is read at once and split only on CR LF pairs. A file with bare LF
            ' line ends would come through as one element, and the loop below would then read no
            ' records.
            sr = New IO.StreamReader(strDataPath, uniEncode)
            strOneData = sr.ReadToEnd

            'ファイルデータを1行ずつ入れる
            HsList = Split(strOneData, vbCrLf)


        Catch ex As Exception
            ' The reader is closed on both the failure path and the normal path. A read error ends
            ' the job with status -2.
            If sr IsNot Nothing Then sr.Close()
            GoTo kj_PrintCyosahyo_HS_Err   'データファイルの該当IDが見つからない場合はエラー終了
        End Try
        If sr IsNot Nothing Then sr.Close()

        m_udtPrintData = New List(Of kj_PRVariable_v08.print_format_cyosahyo_hs)

        'PrintDataに印字データを入れる
        Dim i As Integer = 0
        ' The last element of the split is skipped because it is the empty piece after the final
        ' CR LF. For example, three records each ending in CR LF split into four elements, and the
        ' loop reads elements 0 to 2.
        Dim tmp As Integer = HsList.Length - 1
        While (i < tmp)

            'データを１行ずつ読込
            Dim oneDataByte As Byte() = uniEncode.GetBytes(HsList(i).ToString)

            With udtPrintData.H00

                ' The record layout is fixed by byte offset, and the last field ends at byte 512.
                ' Every line must be at least that long in Shift_JIS bytes for every GetString
                ' call to stay in range.
                .H_Year = uniEncode.GetString(oneDataByte, 0, 4)
                .H_Record = uniEncode.GetString(oneDataByte, 4, 10)
                .H_Make_date = uniEncode.GetString(oneDataByte, 14, 8)
                .H_Make_flg = uniEncode.GetString(oneDataByte, 22, 1)
                .H_Err_Flg = uniEncode.GetString(oneDataByte, 23, 1)
                .H_Ret_Flg = uniEncode.GetString(oneDataByte, 24, 1)
                .H_Punch_Flg = uniEncode.GetString(oneDataByte, 25, 1)
                .H_Make_time1 = uniEncode.GetString(oneDataByte, 26, 6)
                .H_Reserved01 = uniEncode.GetString(oneDataByte, 32, 3)
                .H_Del_flg = uniEncode.GetString(oneDataByte, 35, 1)
                .H_Reserved02 = uniEncode.GetString(oneDataByte, 36, 1)
                .A_22 = uniEncode.GetString(oneDataByte, 37, 2)
                .A_23 = uniEncode.GetString(oneDataByte, 39, 11)

            End With

            ' Fields H01 to H03 are the prefecture number, insurer number and insurer category
            ' printed in the page header (keys FUKEN_NO, HOKENSYA_NO and HOKENSYA_KUBUN).
            udtPrintData.H01 = uniEncode.GetString(oneDataByte, 50, 2)
            udtPrintData.H02 = uniEncode.GetString(oneDataByte, 52, 3)
            udtPrintData.H03 = uniEncode.GetString(oneDataByte, 55, 2)

            ' Three groups of 7-byte fields follow back to back from byte 57. K01–K20 take bytes
            ' 57–196, I01–I16 take 197–308, and T01–T14 plus T16 take 309–413. There is no T15, so
            ' T16 sits directly after T14.
            udtPrintData.K01 = uniEncode.GetString(oneDataByte, 57, 7)
            udtPrintData.K02 = uniEncode.GetString(oneDataByte, 64, 7)
            udtPrintData.K03 = uniEncode.GetString(oneDataByte, 71, 7)
            udtPrintData.K04 = uniEncode.GetString(oneDataByte, 78, 7)
            udtPrintData.K05 = uniEncode.GetString(oneDataByte, 85, 7)
            udtPrintData.K06 = uniEncode.GetString(oneDataByte, 92, 7)
            udtPrintData.K07 = uniEncode.GetString(oneDataByte, 99, 7)
            udtPrintData.K08 = uniEncode.GetString(oneDataByte, 106, 7)
            udtPrintData.K09 = uniEncode.GetString(oneDataByte, 113, 7)
            udtPrintData.K10 = uniEncode.GetString(oneDataByte, 120, 7)
            udtPrintData.K11 = uniEncode.GetString(oneDataByte, 127, 7)
            udtPrintData.K12 = uniEncode.GetString(oneDataByte, 134, 7)
            udtPrintData.K13 = uniEncode.GetString(oneDataByte, 141, 7)
            udtPrintData.K14 = uniEncode.GetString(oneDataByte, 148, 7)
            udtPrintData.K15 = uniEncode.GetString(oneDataByte, 155, 7)
            udtPrintData.K16 = uniEncode.GetString(oneDataByte, 162, 7)
            udtPrintData.K17 = uniEncode.GetString(oneDataByte, 169, 7)
            udtPrintData.K18 = uniEncode.GetString(oneDataByte, 176, 7)
            udtPrintData.K19 = uniEncode.GetString(oneDataByte, 183, 7)
            udtPrintData.K20 = uniEncode.GetString(oneDataByte, 190, 7)
            udtPrintData.I01 = uniEncode.GetString(oneDataByte, 197, 7)
            udtPrintData.I02 = uniEncode.GetString(oneDataByte, 204, 7)
            udtPrintData.I03 = uniEncode.GetString(oneDataByte, 211, 7)
            udtPrintData.I04 = uniEncode.GetString(oneDataByte, 218, 7)
            udtPrintData.I05 = uniEncode.GetString(oneDataByte, 225, 7)
            udtPrintData.I06 = uniEncode.GetString(oneDataByte, 232, 7)
            udtPrintData.I07 = uniEncode.GetString(oneDataByte, 239, 7)
            udtPrintData.I08 = uniEncode.GetString(oneDataByte, 246, 7)
            udtPrintData.I09 = uniEncode.GetString(oneDataByte, 253, 7)
            udtPrintData.I10 = uniEncode.GetString(oneDataByte, 260, 7)
            udtPrintData.I11 = uniEncode.GetString(oneDataByte, 267, 7)
            udtPrintData.I12 = uniEncode.GetString(oneDataByte, 274, 7)
            udtPrintData.I13 = uniEncode.GetString(oneDataByte, 281, 7)
            udtPrintData.I14 = uniEncode.GetString(oneDataByte, 288, 7)
            udtPrintData.I15 = uniEncode.GetString(oneDataByte, 295, 7)
            udtPrintData.I16 = uniEncode.GetString(oneDataByte, 302, 7)
            udtPrintData.T01 = uniEncode.GetString(oneDataByte, 309, 7)
            udtPrintData.T02 = uniEncode.GetString(oneDataByte, 316, 7)
            udtPrintData.T03 = uniEncode.GetString(oneDataByte, 323, 7)
            udtPrintData.T04 = uniEncode.GetString(oneDataByte, 330, 7)
            udtPrintData.T05 = uniEncode.GetString(oneDataByte, 337, 7)
            udtPrintData.T06 = uniEncode.GetString(oneDataByte, 344, 7)
            udtPrintData.T07 = uniEncode.GetString(oneDataByte, 351, 7)
            udtPrintData.T08 = uniEncode.GetString(oneDataByte, 358, 7)
            udtPrintData.T09 = uniEncode.GetString(oneDataByte, 365, 7)
            udtPrintData.T10 = uniEncode.GetString(oneDataByte, 372, 7)
            udtPrintData.T11 = uniEncode.GetString(oneDataByte, 379, 7)
            udtPrintData.T12 = uniEncode.GetString(oneDataByte, 386, 7)
            udtPrintData.T13 = uniEncode.GetString(oneDataByte, 393, 7)
            udtPrintData.T14 = uniEncode.GetString(oneDataByte, 400, 7)
            udtPrintData.T16 = uniEncode.GetString(oneDataByte, 407, 7)

            ' Four 12-byte fields (H04 to H07) are printed in the household section of the page.
            udtPrintData.H04 = uniEncode.GetString(oneDataByte, 414, 12)
            udtPrintData.H05 = uniEncode.GetString(oneDataByte, 426, 12)
            udtPrintData.H06 = uniEncode.GetString(oneDataByte, 438, 12)
            udtPrintData.H07 = uniEncode.GetString(oneDataByte, 450, 12)

            udtPrintData.FILLER = uniEncode.GetString(oneDataByte, 462, 10)

            ' The prefecture and insurer names are text fields. Their widths are byte counts, so a
            ' name of double-byte characters holds half as many characters.
            udtPrintData.FUKEN_NAME = uniEncode.GetString(oneDataByte, 472, 10)
            udtPrintData.HOKENSYA_NAME = uniEncode.GetString(oneDataByte, 482, 30)


            ' One record per data line. The page routine picks record g_CountPage for each page,
            ' so list order is print order.
            m_udtPrintData.Add(udtPrintData)
            i += 1
        End While

        'データセット
        g_GetData_Cyosahyo_Hs = m_udtPrintData
        ' One page per record, so the page total equals the number of records read.
        g_TotalPage = HsList.Length - 1
        ' Records this job's name in the shared selection variable, alongside the data it
        ' prepared.
        g_SelectForm = "kj_PrintCyosahyo_HS"

        'プリンタの初期化
        PrintInformationInit()

        'プリンタの設定
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) = False Then

            GoTo kj_PrintCyosahyo_HS_Err
        End If

        ' PrintDocument.Print runs the whole job before it returns, raising a PrintPage event for
        ' each page until HasMorePages is False. g_TemporaryError can therefore be checked right
        ' after this call.
        g_PrtDocument.Print()

        ' -1 is reported as status -3. It also closes the page-number form if one is open, so that
        ' form does not stay on screen after the failure.
        If g_TemporaryError = -1 Then
            o_lngStatus = -3
            If g_PrintPageNumForm IsNot Nothing Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
            End If
            GoTo kj_PrintCyosahyo_HS_Err
        Else
            ' Any other non-zero value becomes the status as it stands. For example, 7 means the
            ' layout drawing failed, and 2 means the page routine stopped before finishing.
            If g_TemporaryError <> 0 Then
                o_lngStatus = g_TemporaryError
                GoTo kj_PrintCyosahyo_HS_Err
            End If
        End If

        ' The logged print count is the page total, stored as a string.
        kj_PRVariable_v08.kj_udtPrtLog.PrintCount = CStr(g_TotalPage)

        ' 0 is the success status. The log's PrintStatus is also set to 0, along with the end time
        ' in HH:mm:ss form.
        o_lngStatus = 0

        kj_PRVariable_v08.kj_udtPrtLog.PrintStatus = 0   'ログ出力（印刷中）
        kj_PRVariable_v08.kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")

        '解放
        HsList = Nothing
        strFileName = Nothing
        strDataPath = Nothing
        uniEncode = Nothing
        sr = Nothing
        udtPrintData = Nothing

        ' The log is written before cleanup on both exits, so it is written whether the job
        ' succeeds or fails.
        kj_OutputLog()
        CleanupValue()

        kj_PrintCyosahyo_HS = True

        Exit Function

' All failures land here. The current o_lngStatus becomes the logged print status, which is why
' each stage sets it before running.
kj_PrintCyosahyo_HS_Err:

        'エラー時のログ出力
        kj_PRVariable_v08.kj_udtPrtLog.PrintStatus = o_lngStatus
        kj_PRVariable_v08.kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        kj_OutputLog()
        CleanupValue()

        kj_PrintCyosahyo_HS = False

    End Function

    '国保総括表　

    '調査票　帳票
    Public Function kj_PrintCyosahyo_HS_Create(ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean

        ' Draws one page: the layout from XmlDefineFormatCreate, then the header, the detail
        ' values and the household counts of record g_CountPage, using the display format
        ' registered under each key. It sets HasMorePages from the page count. Any runtime error,
        ' such as a display-format key missing from g_DataDisplayFormatData, jumps to the error
        ' label with g_TemporaryError still 2.
        On Error GoTo kj_PrintCyosahyo_HS_Create_Err

        ' The record list built by kj_PrintCyosahyo_HS. It must be filled before printing, because
        ' every page indexes into it.
        Dim m_udtData As List(Of kj_PRVariable_v08.print_format_cyosahyo_hs) = g_GetData_Cyosahyo_Hs

        ' The era name and year from the settings are used for the header's survey-year text. The
        ' era and year for the income-year caption are chosen separately below.
        Dim strNendo As String = kj_HFVariable_v08.kj_strIniValNengoKanji
        Dim strNendoValue As String = kj_HFVariable_v08.kj_strIniValNendoW
        Dim strNengo As String, strNendoWrVal As String
        Dim dispTxt As String
        Dim udtTitleFormatData As clsDataDisplayFormat    '表示形式用（共通性を考慮して引数に）
        Dim dispFormat As String

        ' 2 stays in place unless the page finishes, so any early exit shows as a non-zero code
        ' when the entry point checks after Print.
        g_TemporaryError = 2

        '******************************************************************************
        '表示情報の印字
        '******************************************************************************

        Dim dtmPrintedDate As Date
        Dim jpCalendar As New System.Globalization.CultureInfo("ja-JP", True) '[注]日本の元号情報を取得
        jpCalendar.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar() '[注]日本の元号カレンダーを元号表記に
        dtmPrintedDate = DateTime.MinValue

        '年号設定
        If kj_HFVariable_v08.kj_strIniValNendoS = "2019" Then
            '20131004
            ' 年号設定(全て平成）
            strNengo = "平成"
            ' When the settings year equals "2019", the income-year caption always uses the fixed
            ' era text and year "30" set here, instead of values derived from the settings.
            strNendoWrVal = "30"
            '20131004
        Else
            strNengo = strNendo
            ' Otherwise the caption year is the configured year minus one, zero-padded to two
            ' digits. For example, a setting of "05" gives "04".
            strNendoWrVal = Format((CInt(strNendoValue) - 1), "00")
            '20131004
        End If

        Dim pCnt As Short
        'ページ数
        pCnt = CShort(g_CountPage + 1)
        ' pCnt is the 1-based number of the current page, and pMax is the total number of pages
        ' set by kj_PrintCyosahyo_HS.
        Dim pMax As Short
        pMax = CShort(g_TotalPage)

        ' The fixed layout is drawn first so that data values print on top of the lines and
        ' labels. If it fails, code 7 is left in g_TemporaryError for the entry point.
        If Not XmlDefineFormatCreate(e) Then
            g_TemporaryError = 7
            GoTo kj_PrintCyosahyo_HS_Create_Err
        End If

        '***ヘッダー部

        ' 調査年度
        '20180507 2018年度の編集に変更
        dispTxt = "〔  " & strNendo & "  " & strNendoValue & "  年度  〕"

        ' Header items pass False as the last argument, while the detail and household values
        ' below pass True. The same flag is used for the composed caption text later.
        udtTitleFormatData = g_DataDisplayFormatData.Item("TITLE_NENDO")
        DrawOutputData(e, dispTxt, udtTitleFormatData, False)

        'S1　道府県番号
        udtTitleFormatData = g_DataDisplayFormatData.Item("FUKEN_NO")
        ' g_CountPage is a 0-based index into the records. A page count larger than the record
        ' list would fail here and end the page through the error label.
        DrawOutputData(e, m_udtData(g_CountPage).H01, udtTitleFormatData, False)
        '保険者番号
        udtTitleFormatData = g_DataDisplayFormatData.Item("HOKENSYA_NO")
        DrawOutputData(e, m_udtData(g_CountPage).H02, udtTitleFormatData, False)
        '保険者区分
        udtTitleFormatData = g_DataDisplayFormatData.Item("HOKENSYA_KUBUN")
        DrawOutputData(e, m_udtData(g_CountPage).H03, udtTitleFormatData, False)
        '都道府県名
        udtTitleFormatData = g_DataDisplayFormatData.Item("FUKEN_NAME")
        DrawOutputData(e, m_udtData(g_CountPage).FUKEN_NAME, udtTitleFormatData, False)
        '保険者名
        udtTitleFormatData = g_DataDisplayFormatData.Item("HOKENSYA_NAME")
        DrawOutputData(e, m_udtData(g_CountPage).HOKENSYA_NAME, udtTitleFormatData, False)

        '***明細部
        ' X01 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K01")
        ' The detail values are drawn in row order K, I, T, where each row's display-format key is
        ' the same as the field name.
        DrawOutputData(e, m_udtData(g_CountPage).K01, udtTitleFormatData, True)

        ' X02 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I01")
        DrawOutputData(e, m_udtData(g_CountPage).I01, udtTitleFormatData, True)

        ' X03 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T01")
        DrawOutputData(e, m_udtData(g_CountPage).T01, udtTitleFormatData, True)

        ' X04 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K02")
        DrawOutputData(e, m_udtData(g_CountPage).K02, udtTitleFormatData, True)

        ' X05 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I02")
        DrawOutputData(e, m_udtData(g_CountPage).I02, udtTitleFormatData, True)

        ' X06 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T02")
        DrawOutputData(e, m_udtData(g_CountPage).T02, udtTitleFormatData, True)

        ' X07 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K03")
        DrawOutputData(e, m_udtData(g_CountPage).K03, udtTitleFormatData, True)

        ' X08 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I03")
        DrawOutputData(e, m_udtData(g_CountPage).I03, udtTitleFormatData, True)

        ' X09 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T03")
        DrawOutputData(e, m_udtData(g_CountPage).T03, udtTitleFormatData, True)

        ' X10 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K04")
        DrawOutputData(e, m_udtData(g_CountPage).K04, udtTitleFormatData, True)

        ' X11 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I04")
        DrawOutputData(e, m_udtData(g_CountPage).I04, udtTitleFormatData, True)

        ' X12 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T04")
        DrawOutputData(e, m_udtData(g_CountPage).T04, udtTitleFormatData, True)

        ' X13 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K05")
        DrawOutputData(e, m_udtData(g_CountPage).K05, udtTitleFormatData, True)

        ' X14 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I05")
        DrawOutputData(e, m_udtData(g_CountPage).I05, udtTitleFormatData, True)

        ' X15 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T05")
        DrawOutputData(e, m_udtData(g_CountPage).T05, udtTitleFormatData, True)

        ' X16 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K06")
        DrawOutputData(e, m_udtData(g_CountPage).K06, udtTitleFormatData, True)

        ' X17 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I06")
        DrawOutputData(e, m_udtData(g_CountPage).I06, udtTitleFormatData, True)

        ' X18 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T06")
        DrawOutputData(e, m_udtData(g_CountPage).T06, udtTitleFormatData, True)

        ' X19 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K07")
        DrawOutputData(e, m_udtData(g_CountPage).K07, udtTitleFormatData, True)

        ' X20 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I07")
        DrawOutputData(e, m_udtData(g_CountPage).I07, udtTitleFormatData, True)

        ' X21 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T07")
        DrawOutputData(e, m_udtData(g_CountPage).T07, udtTitleFormatData, True)

        ' X22 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K08")
        DrawOutputData(e, m_udtData(g_CountPage).K08, udtTitleFormatData, True)

        ' X23 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I08")
        DrawOutputData(e, m_udtData(g_CountPage).I08, udtTitleFormatData, True)

        ' X24 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T08")
        DrawOutputData(e, m_udtData(g_CountPage).T08, udtTitleFormatData, True)

        ' X25 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K09")
        DrawOutputData(e, m_udtData(g_CountPage).K09, udtTitleFormatData, True)

        ' X26 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I09")
        DrawOutputData(e, m_udtData(g_CountPage).I09, udtTitleFormatData, True)

        ' X27 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T09")
        DrawOutputData(e, m_udtData(g_CountPage).T09, udtTitleFormatData, True)

        ' X28 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K10")
        DrawOutputData(e, m_udtData(g_CountPage).K10, udtTitleFormatData, True)

        ' X29 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I10")
        DrawOutputData(e, m_udtData(g_CountPage).I10, udtTitleFormatData, True)

        ' X30 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T10")
        DrawOutputData(e, m_udtData(g_CountPage).T10, udtTitleFormatData, True)

        ' X31 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K11")
        DrawOutputData(e, m_udtData(g_CountPage).K11, udtTitleFormatData, True)

        ' X32 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I11")
        DrawOutputData(e, m_udtData(g_CountPage).I11, udtTitleFormatData, True)

        ' X33 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T11")
        DrawOutputData(e, m_udtData(g_CountPage).T11, udtTitleFormatData, True)

        ' X34 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K12")
        DrawOutputData(e, m_udtData(g_CountPage).K12, udtTitleFormatData, True)

        ' X35 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I12")
        DrawOutputData(e, m_udtData(g_CountPage).I12, udtTitleFormatData, True)

        ' X36 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T12")
        DrawOutputData(e, m_udtData(g_CountPage).T12, udtTitleFormatData, True)

        ' X37 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K13")
        DrawOutputData(e, m_udtData(g_CountPage).K13, udtTitleFormatData, True)

        ' X38 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I13")
        DrawOutputData(e, m_udtData(g_CountPage).I13, udtTitleFormatData, True)

        ' X39 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T13")
        DrawOutputData(e, m_udtData(g_CountPage).T13, udtTitleFormatData, True)

        ' X40 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K14")
        DrawOutputData(e, m_udtData(g_CountPage).K14, udtTitleFormatData, True)

        ' X41 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I14")
        DrawOutputData(e, m_udtData(g_CountPage).I14, udtTitleFormatData, True)

        ' X42 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("T14")
        DrawOutputData(e, m_udtData(g_CountPage).T14, udtTitleFormatData, True)

        ' X43 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K15")
        DrawOutputData(e, m_udtData(g_CountPage).K15, udtTitleFormatData, True)

        ' X44 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I15")
        DrawOutputData(e, m_udtData(g_CountPage).I15, udtTitleFormatData, True)

        '20190501
        'A0202（総額）が消費税（T)に移行 総額：U　
        'X45　所得	"
        udtTitleFormatData = g_DataDisplayFormatData.Item("K16")
        DrawOutputData(e, m_udtData(g_CountPage).K16, udtTitleFormatData, True)

        ' X46 所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("I16")
        DrawOutputData(e, m_udtData(g_CountPage).I16, udtTitleFormatData, True)
        '20190501
        'A0202（総額）が消費税（T)に移行 総額：U
        ' X47 所得
        udtTitleFormatData = g_DataDisplayFormatData.Item("T16")
        DrawOutputData(e, m_udtData(g_CountPage).T16, udtTitleFormatData, True)

        'X48　所得	"
        udtTitleFormatData = g_DataDisplayFormatData.Item("K17")
        DrawOutputData(e, m_udtData(g_CountPage).K17, udtTitleFormatData, True)

        'X49　所得	"
        udtTitleFormatData = g_DataDisplayFormatData.Item("K18")
        DrawOutputData(e, m_udtData(g_CountPage).K18, udtTitleFormatData, True)

        '20190501
        'A0204（H28所得計）→　A0205
        'X209	所得計 基礎
        udtTitleFormatData = g_DataDisplayFormatData.Item("K19")
        DrawOutputData(e, m_udtData(g_CountPage).K19, udtTitleFormatData, True)

        '20190501 A0206 追加
        'X50　所得	
        udtTitleFormatData = g_DataDisplayFormatData.Item("K20")
        DrawOutputData(e, m_udtData(g_CountPage).K20, udtTitleFormatData, True)

        '20180507
        'X54		X2920	0.95.13	
        dispFormat = strNengo

        ' For a two-character era the loop runs once with Idx 0. It inserts four spaces at
        ' position 1, so the first character is followed by four spaces and then the second. It
        ' then appends the two-digit year and the income caption. A one-character era skips the
        ' loop and prints the era alone.
        For Idx As Integer = 0 To strNengo.Length - 2
            dispFormat = dispFormat.Insert(Idx * 4 + Idx + 1, Space(4))
            dispFormat = dispFormat & "  " & strNendoWrVal & "  年　　所　　得"
        Next Idx
        udtTitleFormatData = g_DataDisplayFormatData.Item("SYOTOKU_NENDO")
        DrawOutputData(e, dispFormat, udtTitleFormatData, False)

        '*****世帯状況******************************************************************

        'X353 	総世帯数 所得無し被保険者がいる世帯数		
        udtTitleFormatData = g_DataDisplayFormatData.Item("H04")
        ' H04 to H07 are the four household counts, each drawn with its own display format.
        DrawOutputData(e, m_udtData(g_CountPage).H04, udtTitleFormatData, True)
        'X354 	総世帯数 所得無し世帯主国保	
        udtTitleFormatData = g_DataDisplayFormatData.Item("H05")
        DrawOutputData(e, m_udtData(g_CountPage).H05, udtTitleFormatData, True)
        'X355 	総所得無し世帯数（所得基礎世帯員ゼロ（世帯主の所得は要確認））	
        udtTitleFormatData = g_DataDisplayFormatData.Item("H06")
        DrawOutputData(e, m_udtData(g_CountPage).H06, udtTitleFormatData, True)
        'X356 	総所得無し世帯数（取得金額の所得額が、国保の保険料額を下回る世帯）		
        udtTitleFormatData = g_DataDisplayFormatData.Item("H07")
        DrawOutputData(e, m_udtData(g_CountPage).H07, udtTitleFormatData, True)

        '印字処理（ここまで）

        '一時処理　次ページがあればtrueをセットする
        pCnt = CShort(pCnt + 1)
        ' pCnt was advanced past the current page, so more pages remain while it does not exceed
        ' pMax. For example, with pMax 3 and g_CountPage 2, pCnt becomes 4 and printing stops.
        If Not pCnt > pMax Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' 0 tells the entry point that this page finished. Any later page that fails will
        ' overwrite it.
        g_TemporaryError = 0

        '解放
        m_udtData = Nothing
        strNendo = Nothing
        strNendoValue = Nothing
        strNengo = Nothing
        strNendoWrVal = Nothing
        dispTxt = Nothing
        udtTitleFormatData = Nothing
        dispFormat = Nothing
        jpCalendar = Nothing
        dtmPrintedDate = Nothing

        ' Success returns True after the locals are dropped. The shared record list and layout
        ' globals are left in place for the next page.
        Return True

' Reached on any runtime error or a layout failure. g_TemporaryError then holds 2 or 7, and no
' HasMorePages value has been set on this path.
kj_PrintCyosahyo_HS_Create_Err:

        '解放
        m_udtData = Nothing
        strNendo = Nothing
        strNendoValue = Nothing
        strNengo = Nothing
        strNendoWrVal = Nothing
        dispTxt = Nothing
        udtTitleFormatData = Nothing
        dispFormat = Nothing
        jpCalendar = Nothing
        dtmPrintedDate = Nothing

        ' Returning False does not stop the print loop by itself. The entry point learns of the
        ' failure through g_TemporaryError once Print returns.
        Return False
    End Function

#End Region
End Module
