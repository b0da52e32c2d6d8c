' Prints entry lists page by page from a fixed-width Shift_JIS list file, 100 rows to a page,
' placing each value where an XML layout definition says. It also holds the shared drawing,
' printer setup, progress window and log-start helpers. kj_PrintEntryList_KI loads the layout and
' the rows into module-level tables, works out g_TotalPage and stores its renderer name in
' g_SelectForm. It then calls PrintInformationInit, PrintSetting and the document's Print in that
' order; each PrintPage event goes to PrtDocument_PrintPage, which calls the matching *_Create
' renderer and then advances g_CountPage. The renderers draw through DrawOutputData and report
' failure through their result and g_TemporaryError, which the driver turns into its status and
' log entry.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports GrapeCity.Spreadsheet.Data
Imports GrapeCity.Win.Spreadsheet
Imports System.IO
Imports System.Drawing.Printing

Partial Module kj_PRCommon

    '-------------------------------------------------------------------------------
    ' クラス名  : kj_PRCommon
    '-------------------------------------------------------------------------------


    ' ローカル変数宣言


    Public Function kj_PrintEntryList_SE_Create(ByRef e As Drawing.Printing.PrintPageEventArgs) As Boolean

        ' Draws one page of the SE list from g_GetData_Entry_Se and tells the print run whether
        ' another page follows. g_CountPage holds the pages already finished, because
        ' PrtDocument_PrintPage raises it only after this returns, so the page drawn here is
        ' g_CountPage + 1. Any exception, including an empty list at _GetData(0), jumps to
        ' Err_Renamed and returns False.
        On Error GoTo Err_Renamed

        Dim _GetData As List(Of kj_PRVariable_v08.print_format_entry_se)
        _GetData = g_GetData_Entry_Se
        Dim strEraName As String
        Dim strYear As String
        strEraName = kj_HFVariable_v08.kj_strIniValNengoKanji
        strYear = kj_HFVariable_v08.kj_strIniValNendoW

        Dim _DataDisplayFormat As clsDataDisplayFormat

        Dim _CountPage As Int16 = g_CountPage + 1
        Dim _TotalPage As Int16 = g_TotalPage

        ' On failure code 7 stays in g_TemporaryError, because the reset to 0 further down is
        ' never reached.
        If XmlDefineFormatCreate(e) <> True Then ' 改ページ定義の定義
            g_TemporaryError = 7
            GoTo Err_Renamed
        End If


        ' タイトル部、ページ番号の印刷
        Dim _ValText As String = "  " & strEraName & "  " & strYear & "  年度 "
        _DataDisplayFormat = g_DataDisplayFormatData("TITLE_NENDO")
        DrawOutputData(e, _ValText, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("PAGE_NUMBER")
        DrawOutputData(e, _CountPage.ToString & "／" & _TotalPage.ToString, _DataDisplayFormat)

        ' Header fields come from the first record only, so every page repeats them and the list
        ' needs at least one record.
        _DataDisplayFormat = g_DataDisplayFormatData("FUKEN_NO")
        DrawOutputData(e, _GetData(0).FUKEN_NO, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("FUKEN_NAME")
        DrawOutputData(e, _GetData(0).FUKEN_NAME, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("HOKEN_NO")
        DrawOutputData(e, _GetData(0).HOKEN_NO, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("HOKEN_NAME")
        DrawOutputData(e, _GetData(0).HOKEN_NAME, _DataDisplayFormat)

        ' 高速化対応 2013/6/3
        ' 明細の印刷
        For i As Integer = 1 To 100
            ' Slot i stops once it passes the records left for this page. For example, with 150
            ' records on page 2, 150 - 100 = 50 remain, so slots 1 to 50 are drawn.
            If i > _GetData.Count - (100 * (_CountPage - 1)) Then
                Exit For
            End If

            ' ii is the 1-based row number across the whole list, printed as the sequence number
            ' and, minus one, used as the list index; page 2 slot 1 gives ii = 101 and index 100.
            Dim ii As Integer = i + 100 * (_CountPage - 1)

            ' Each slot has its own layout entries, keyed by slot number 1 to 100, so a key
            ' missing from the layout makes the draw throw and the page fail.
            _DataDisplayFormat = g_DataDisplayFormatData("KOUBAN_" & i.ToString)
            DrawOutputData(e, ii.ToString, _DataDisplayFormat)

            _DataDisplayFormat = g_DataDisplayFormatData("NUMBERING_BANGO_" & i.ToString)
            DrawOutputData(e, _GetData(ii - 1).A02, _DataDisplayFormat)

            _DataDisplayFormat = g_DataDisplayFormatData("CHUSHUTSU_BANGO_" & i.ToString)
            DrawOutputData(e, _GetData(ii - 1).A03, _DataDisplayFormat)

            _DataDisplayFormat = g_DataDisplayFormatData("ERROR_KUBUN_" & i.ToString)
            ' Codes 0, 1 and 2 are printed with their label; any other value leaves the cell
            ' blank.
            Select Case _GetData(ii - 1).A04
                Case "0"
                    DrawOutputData(e, "0 正常", _DataDisplayFormat)
                Case "1"
                    DrawOutputData(e, "1 エラー", _DataDisplayFormat)
                Case "2"
                    DrawOutputData(e, "2 警告", _DataDisplayFormat)
            End Select
        Next

        ' The next page number against the total decides HasMorePages. With 2 pages, page 1 gives
        ' 2 <= 2 (more) and page 2 gives 3 > 2 (stop).
        _CountPage = _CountPage + 1

        ' The log's print count is the planned page total, rewritten on each page drawn.
        kj_PRVariable_v08.kj_udtPrtLog.PrintCount = g_TotalPage

        If _CountPage <= _TotalPage Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' A clean page resets the shared error code; PrtDocument_PrintPage can still replace it
        ' after this returns, for example on a cancel.
        g_TemporaryError = 0

        '　終了処理
        _GetData = Nothing
        strEraName = Nothing
        strYear = Nothing
        _ValText = Nothing
        _GetData = Nothing

        kj_PrintEntryList_SE_Create = True
        _DataDisplayFormat = Nothing

        Exit Function

' Error exit: returning False makes the page handler stop the document when the progress window is
' open.
Err_Renamed:
        strEraName = Nothing
        strYear = Nothing
        _ValText = Nothing
        _GetData = Nothing
        kj_PrintEntryList_SE_Create = False
        _DataDisplayFormat = Nothing
    End Function

    ''' <summary>
    ''' Prints the whole KI list and returns True only when every page printed without error.
    ''' o_lngStatus follows the stage so a failure shows where it stopped: -2 while a file is read,
    ''' 2 while the layout is parsed, then the code from the print dialog or the page handler (0
    ''' success, -3 cancel, 7 print failure).
    ''' </summary>
    Public Function kj_PrintEntryList_KI(i_lngHWnd As Integer, ByRef o_lngStatus As Integer) As Boolean
        ' パスの設定
        Dim _pathXMLFile As String = kj_HFVariable_v08.kj_strIniWRDir & "\" & kj_HFVariable_v08.kj_strIniWrEntryAllKiHf
        Dim _pathCsvFile As String = kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniLstEntryAllKiHf
        Dim _itemList As String()
        ' 値の初期化
        Call InitializeValue()
        ' XML定義ファイルの読込み処理。タグの待避処理
        If kj_LogInit("調査票登録一覧（組合員票）", o_lngStatus) = False Then GoTo Err_Renamed
        ' -2 marks a file problem, here the XML layout.
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = _pathXMLFile ' エラーログ出力用フィル名を設定
        If GetXmlTagList(_pathXMLFile, g_XmlList) = False Then GoTo Err_Renamed
        ' 用紙情報の取得処理
        o_lngStatus = 2
        ' From here a failure reports 2. These readers fill the shared tables that PrintSetting,
        ' DrawOutputData and the renderers read: margins, document name, page direction and one
        ' display format per layout key.
        If GetPageInfo(g_XmlList, g_PageInfo) = False Then GoTo Err_Renamed
        ' タイトル情報の取得処理
        If GetTitleData(g_XmlList, g_TitleData) = False Then GoTo Err_Renamed
        ' 本文情報の取得処理
        If GetBodyData(g_XmlList, g_BodyData) = False Then GoTo Err_Renamed
        ' データ編集用項目定義
        If GetDataDisplayFormat(g_XmlList, g_DataDisplayFormatData) = False Then GoTo Err_Renamed

        Dim _ShiftJis As System.Text.Encoding
        ' The list file is Shift_JIS and its fields are cut by byte offset below, so the same
        ' encoding both reads the file and re-encodes each line.
        _ShiftJis = System.Text.Encoding.GetEncoding("shift_jis")

        Dim _CsvFile As StreamReader = Nothing
        o_lngStatus = -2
        kj_PRVariable_v08.kj_udtPrtLog.FileName = _pathCsvFile ' エラーログ出力用フィル名を設定
        Try
            _CsvFile = New IO.StreamReader(_pathCsvFile, _ShiftJis)
            ' Splitting on CRLF gives one element per line, plus an empty one after a final CRLF.
            _itemList = Split(_CsvFile.ReadToEnd, vbCrLf)
        Catch ex As Exception
            ' A read failure keeps status -2 with the CSV path as the logged file name.
            If _CsvFile IsNot Nothing Then _CsvFile.Close()
            GoTo Err_Renamed
        End Try
        If _CsvFile IsNot Nothing Then
            _CsvFile.Close()
        End If

        Dim _GetData_Entry_Ki As New List(Of kj_PRVariable_v08.print_format_entry_ki)
        Dim _temp_entry_ki As New kj_PRVariable_v08.print_format_entry_ki

        ' The upper bound skips the last element, which is the empty piece after the file's final
        ' CRLF; a last line without a CRLF is not read either.
        For i As Integer = 0 To _itemList.Length - 1 - 1
            Dim _byteArr() As Byte
            ' Offsets count Shift-JIS bytes, not characters, because a full-width character takes
            ' two bytes. A line shorter than 75 bytes makes GetString throw, and that ends the run
            ' with the current status.
            Try
            _byteArr = _ShiftJis.GetBytes(_itemList(i).ToString)

            ' Byte layout of each 75-byte line: A02 0–9, A03 10–14, A04 15, UPD_TIME 16–29,
            ' FUKEN_NO 30–31, FUKEN_NAME 32–41, HOKEN_NO 42–44, HOKEN_NAME 45–74.
            _temp_entry_ki.A02 = _ShiftJis.GetString(_byteArr, 0, 10)
            _temp_entry_ki.A03 = _ShiftJis.GetString(_byteArr, 10, 5)
            _temp_entry_ki.A04 = _ShiftJis.GetString(_byteArr, 15, 1)

            _temp_entry_ki.UPD_TIME = _ShiftJis.GetString(_byteArr, 16, 14)

            _temp_entry_ki.FUKEN_NO = _ShiftJis.GetString(_byteArr, 30, 2)
            _temp_entry_ki.FUKEN_NAME = _ShiftJis.GetString(_byteArr, 32, 10)
            _temp_entry_ki.HOKEN_NO = _ShiftJis.GetString(_byteArr, 42, 3)
            _temp_entry_ki.HOKEN_NAME = _ShiftJis.GetString(_byteArr, 45, 30)
            _GetData_Entry_Ki.Add(_temp_entry_ki)
            Catch ex As Exception
                GoTo Err_Renamed
            End Try
        Next

        g_GetData_Entry_Ki = _GetData_Entry_Ki

        ' Pages hold 100 rows, rounded up: 250 rows give Fix(2.5) + 1 = 3 pages, 200 rows give
        ' exactly 2, and an empty list gives 0.
        If g_GetData_Entry_Ki.Count Mod 100 = 0 Then
            g_TotalPage = g_GetData_Entry_Ki.Count / 100
        Else
            g_TotalPage = Fix(g_GetData_Entry_Ki.Count / 100) + 1
        End If

        ' PrtDocument_PrintPage dispatches on this exact string, so it has to match a Case there.
        g_SelectForm = "kj_PrintEntryList_KI"

        'プリントオブジェクト初期設定処理 
        PrintInformationInit()
        ' 印刷処理
        If PrintSetting(g_PrtDocument, g_PrtDialog, g_PageInfo, o_lngStatus) = True Then
            ' 印刷処理
            g_PrtDocument.Print()
            ' 終了処理
            If g_TemporaryError = -1 Then
                ' A stored -1 is reported as a cancel (-3), and the progress window is closed if
                ' still open.
                o_lngStatus = -3

                If g_PrintPageNumForm IsNot Nothing Then
                    g_PrintPageNumForm.Close()
                    g_PrintPageNumForm = Nothing
                End If
            Else
                ' Any other nonzero code left by the page handler, such as -3 for a cancel or 7
                ' for a failed page, becomes the status and falls through to the error exit.
                If g_TemporaryError <> 0 Then
                    o_lngStatus = g_TemporaryError
                Else
                    ' On success, status 0 and the end time go into the log record before it is
                    ' written; then the shared print state is released.
                    o_lngStatus = 0
                    kj_PRVariable_v08.kj_udtPrtLog.PrintStatus = 0
                    kj_PRVariable_v08.kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
                    _itemList = Nothing

                    _pathXMLFile = Nothing
                    _pathCsvFile = Nothing

                    _ShiftJis = Nothing
                    _CsvFile = Nothing
                    _temp_entry_ki = Nothing
                    _GetData_Entry_Ki = Nothing
                    kj_OutputLog() ' 終了メッセージをログ出力
                    Call CleanupValue()
                    Return True
                End If
            End If
        End If
' Reached by GoTo, by a cancelled or failed print dialog, or by falling through after a print
' error; the status at this point is logged as the run's result.
Err_Renamed:
        kj_PRVariable_v08.kj_udtPrtLog.PrintStatus = o_lngStatus
        kj_PRVariable_v08.kj_udtPrtLog.ExecEndTime = Now.ToString("HH:mm:ss")
        kj_OutputLog() ' 終了メッセージをログ出力
        Call CleanupValue()
        Return False
    End Function

    ''' <summary>
    ''' Same page logic as kj_PrintEntryList_SE_Create, using the same layout keys, but over
    ''' g_GetData_Entry_Ki as filled by kj_PrintEntryList_KI.
    ''' </summary>
    Public Function kj_PrintEntryList_KI_Create(ByRef e As Drawing.Printing.PrintPageEventArgs) As Boolean
        On Error GoTo Err_Renamed

        Dim _GetData As List(Of kj_PRVariable_v08.print_format_entry_ki)
        _GetData = g_GetData_Entry_Ki
        Dim strEraName As String
        Dim strYear As String
        strEraName = kj_HFVariable_v08.kj_strIniValNengoKanji
        strYear = kj_HFVariable_v08.kj_strIniValNendoW

        Dim _DataDisplayFormat As clsDataDisplayFormat

        ' One more than the pages already finished, so the first event draws page 1.
        Dim _CountPage As Int16 = g_CountPage + 1
        Dim _TotalPage As Int16 = g_TotalPage

        If XmlDefineFormatCreate(e) <> True Then ' 改ページ定義の定義
            g_TemporaryError = 7
            GoTo Err_Renamed
        End If


        ' タイトル部、ページ番号の印刷
        Dim _ValText As String = "  " & strEraName & "  " & strYear & "  年度 "
        _DataDisplayFormat = g_DataDisplayFormatData("TITLE_NENDO")
        DrawOutputData(e, _ValText, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("PAGE_NUMBER")
        DrawOutputData(e, _CountPage.ToString & "／" & _TotalPage.ToString, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("FUKEN_NO")
        DrawOutputData(e, _GetData(0).FUKEN_NO, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("FUKEN_NAME")
        DrawOutputData(e, _GetData(0).FUKEN_NAME, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("HOKEN_NO")
        DrawOutputData(e, _GetData(0).HOKEN_NO, _DataDisplayFormat)

        _DataDisplayFormat = g_DataDisplayFormatData("HOKEN_NAME")
        DrawOutputData(e, _GetData(0).HOKEN_NAME, _DataDisplayFormat)

        ' 高速化対応 2013/6/3
        ' 明細の印刷
        For i As Integer = 1 To 100
            ' 100 rows per page, matching the page count worked out in kj_PrintEntryList_KI; the
            ' last page of 250 rows draws slots 1 to 50 (250 - 200).
            If i > _GetData.Count - (100 * (_CountPage - 1)) Then
                Exit For
            End If

            Dim ii As Integer = i + 100 * (_CountPage - 1)

            _DataDisplayFormat = g_DataDisplayFormatData("KOUBAN_" & i.ToString)
            DrawOutputData(e, ii.ToString, _DataDisplayFormat)

            _DataDisplayFormat = g_DataDisplayFormatData("NUMBERING_BANGO_" & i.ToString)
            DrawOutputData(e, _GetData(ii - 1).A02, _DataDisplayFormat)

            _DataDisplayFormat = g_DataDisplayFormatData("CHUSHUTSU_BANGO_" & i.ToString)
            DrawOutputData(e, _GetData(ii - 1).A03, _DataDisplayFormat)

            _DataDisplayFormat = g_DataDisplayFormatData("ERROR_KUBUN_" & i.ToString)
            Select Case _GetData(ii - 1).A04
                Case "0"
                    DrawOutputData(e, "0 正常", _DataDisplayFormat)
                Case "1"
                    DrawOutputData(e, "1 エラー", _DataDisplayFormat)
                Case "2"
                    DrawOutputData(e, "2 警告", _DataDisplayFormat)
            End Select
        Next

        _CountPage = _CountPage + 1

        kj_PRVariable_v08.kj_udtPrtLog.PrintCount = g_TotalPage

        If _CountPage <= _TotalPage Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        g_TemporaryError = 0

        '　終了処理
        _GetData = Nothing
        strEraName = Nothing
        strYear = Nothing
        _ValText = Nothing
        _GetData = Nothing

        kj_PrintEntryList_KI_Create = True
        _DataDisplayFormat = Nothing

        Exit Function

Err_Renamed:
        strEraName = Nothing
        strYear = Nothing
        _ValText = Nothing
        _GetData = Nothing
        kj_PrintEntryList_KI_Create = False
        _DataDisplayFormat = Nothing
    End Function

    ''' <summary>
    ''' Draws one value at the place a layout entry defines, offset by the left and top margins in
    ''' g_PageInfo. A "Font" entry draws text in the entry's font and alignment, a "Circle" entry
    ''' draws an ellipse and ignores value, and any other kind draws nothing.
    ''' </summary>
    Private Sub DrawOutputData(ByRef e As Drawing.Printing.PrintPageEventArgs, ByVal value As String, ByVal defini As clsDataDisplayFormat, Optional ByVal ketaKugiri As Boolean = False)
        Dim _Point As Drawing.PointF
        Dim _CirclePoint As Drawing.PointF
        Dim _PageInfo As Hashtable = g_PageInfo

        If defini.DrawwingFormat = "Font" Then
            ' 桁区切り
            If ketaKugiri Then
                If value.Trim = "" Then Exit Sub
                value = Long.Parse(value).ToString("#,0")
            End If

            Dim _Font As New Drawing.Font(defini.FontName, defini.FontSize, defini.FontStyle)
            ' The measured size centres the text on CenterY in every mode except the wrapped
            ' branch, and also on CenterX in Center.
            Dim _Size As Drawing.SizeF = e.Graphics.MeasureString(value, _Font)
            Dim _Format As New Drawing.StringFormat

            Select Case defini.FontDisplayFormat
                Case "Center"
                    ' The anchor is margin + field start + CenterX; subtracting half the text size
                    ' puts the text's middle on it. For example, margin 20, start 100, CenterX 30
                    ' and width 40 give X = 130.
                    _Point.X = CSng(_PageInfo("MarginLeft")) + defini.StartPoint_Hor + defini.CenterX - _Size.Width / 2
                    _Point.Y = CSng(_PageInfo("MarginTop")) + defini.StartPoint_Ver + defini.CenterY - _Size.Height / 2
                    e.Graphics.DrawString(value, _Font, Drawing.Brushes.Black, _Point.X, _Point.Y, _Format)

                Case "RightToLeft"
                    _Format.FormatFlags = Drawing.StringFormatFlags.DirectionRightToLeft
                    Dim _Prefix As String
                    Dim _Index As Integer
                    ' Leading non-digit characters are moved to the end in reverse order, so
                    ' "AB12" becomes "12BA". The loop stops before the last character, so "AB"
                    ' moves only A and gives "BA". An empty value throws at Substring(0, 1).
                    If Not IsNumeric(value.Substring(0, 1)) Then
                        _Prefix = ""
                        _Index = 0
                        Do While _Index < value.Length - 1
                            If Not IsNumeric(value.Substring(_Index, 1)) Then
                                _Prefix = value.Substring(_Index, 1) & _Prefix
                                _Index = _Index + 1
                            Else
                                Exit Do
                            End If
                        Loop
                        value = value.Substring(_Index) & _Prefix
                    End If
                    _Point.X = CSng(_PageInfo("MarginLeft")) + defini.StartPoint_Hor + defini.CenterX
                    _Point.Y = CSng(_PageInfo("MarginTop")) + defini.StartPoint_Ver + defini.CenterY - _Size.Height / 2
                    e.Graphics.DrawString(value, _Font, Drawing.Brushes.Black, _Point.X, _Point.Y, _Format)

                Case "LeftToRight"
                    ' NoWrap inside a rectangle Width - CenterX wide and Hight tall clips text
                    ' that runs past the field instead of wrapping it.
                    _Format.FormatFlags = Drawing.StringFormatFlags.DisplayFormatControl Or Drawing.StringFormatFlags.NoWrap
                    _Point.X = CSng(_PageInfo("MarginLeft")) + defini.StartPoint_Hor + defini.CenterX
                    _Point.Y = CSng(_PageInfo("MarginTop")) + defini.StartPoint_Ver + defini.CenterY - _Size.Height / 2
                    Dim _Rect As New Drawing.RectangleF(_Point.X, _Point.Y, defini.Width - defini.CenterX, defini.Hight)
                    e.Graphics.DrawString(value, _Font, Drawing.Brushes.Black, _Rect, _Format)

                Case "LeftToRightAndKaigyo"
                    ' Text narrower than Width is drawn as in LeftToRight. Wider text is raised by
                    ' one full line height and wrapped in the same rectangle, so two lines sit
                    ' centred on CenterY.
                    If _Size.Width < defini.Width Then
                        _Format.FormatFlags = Drawing.StringFormatFlags.DisplayFormatControl Or Drawing.StringFormatFlags.NoWrap
                        _Point.X = CSng(_PageInfo("MarginLeft")) + defini.StartPoint_Hor + defini.CenterX
                        _Point.Y = CSng(_PageInfo("MarginTop")) + defini.StartPoint_Ver + defini.CenterY - _Size.Height / 2
                        Dim _Rect As New Drawing.RectangleF(_Point.X, _Point.Y, defini.Width - defini.CenterX, defini.Hight)
                        e.Graphics.DrawString(value, _Font, Drawing.Brushes.Black, _Rect, _Format)
                    Else
                        _Point.X = CSng(_PageInfo("MarginLeft")) + defini.StartPoint_Hor + defini.CenterX
                        _Point.Y = CSng(_PageInfo("MarginTop")) + defini.StartPoint_Ver + defini.CenterY - _Size.Height
                        Dim _Rect As New Drawing.RectangleF(_Point.X, _Point.Y, defini.Width - defini.CenterX, defini.Hight)
                        e.Graphics.DrawString(value, _Font, Drawing.Brushes.Black, _Rect)
                    End If
            End Select
            _Format.Dispose()
            _Font.Dispose()

        ElseIf defini.DrawwingFormat = "Circle" Then
            ' The ellipse's box starts at the field's corner, without CenterX, and spans Width by
            ' Hight.
            _CirclePoint.X = CSng(_PageInfo("MarginLeft")) + defini.StartPoint_Hor
            _CirclePoint.Y = CSng(_PageInfo("MarginTop")) + defini.StartPoint_Ver
            e.Graphics.DrawEllipse(Drawing.Pens.Black, _CirclePoint.X, _CirclePoint.Y, defini.Width, defini.Hight)
        End If

        _PageInfo = Nothing
    End Sub

    ''' <summary>
    ''' Builds a new document and progress window for each run. StandardPrintController prints
    ''' without the framework's status dialog, so this window, with its page label and cancel
    ''' button, is the only progress display. Clicking the button sets the window's DialogResult to
    ''' Cancel, which PrtDocument_PrintPage checks between pages.
    ''' </summary>
    Public Sub PrintInformationInit()
        g_PrtDocument = New Drawing.Printing.PrintDocument
        AddHandler g_PrtDocument.PrintPage, AddressOf PrtDocument_PrintPage
        g_PrtDocument.PrintController = New Drawing.Printing.StandardPrintController
        g_PrtDialog = New PrintDialog
        g_PrintPageNumForm = New Form
        g_PrintPageNumLabel = New Label
        g_PrintPageNumButton = New Button

        g_PrintPageNumForm.ShowInTaskbar = False
        g_PrintPageNumForm.Text = "印刷中"
        g_PrintPageNumForm.Size = New Drawing.Size(270, 160)
        g_PrintPageNumLabel.Location = New Drawing.Point(90, 40)
        g_PrintPageNumButton.Name = "キャンセル"
        g_PrintPageNumButton.Text = "キャンセル"
        g_PrintPageNumButton.Location = New Drawing.Point(90, 70)
        g_PrintPageNumButton.Size = New Drawing.Size(80, 20)
        g_PrintPageNumButton.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Applies paper and margins from the page table, shows the progress window, then the printer
    ''' dialog. Returns True only on OK, with status 0. Cancel gives -3, and any other result or an
    ''' exception gives 7; both failure paths close the progress window.
    ''' </summary>
    Public Function PrintSetting(ByVal prtDocument As Drawing.Printing.PrintDocument, ByVal prtDialog As PrintDialog, ByVal _table As Hashtable, ByRef o_lngStatus As Integer) As Boolean
        On Error GoTo Err_Renamed

        Dim _PageSettings As New Drawing.Printing.PageSettings
        prtDocument.DocumentName = CStr(_table("DocumentName"))
        Dim _Result As DialogResult

        With _PageSettings
            ' The last A4 size listed for the dialog's current printer wins; if none is listed,
            ' the new PageSettings keeps its default paper.
            For Each _PaperSize As Drawing.Printing.PaperSize In prtDialog.PrinterSettings.PaperSizes
                If _PaperSize.Kind = Drawing.Printing.PaperKind.A4 Then
                    .PaperSize = _PaperSize
                End If
            Next
            .Margins = New Drawing.Printing.Margins(CInt(CSng(_table("MarginLeft"))), CInt(CSng(_table("MarginRight"))), CInt(CSng(_table("MarginTop"))), CInt(CSng(_table("MarginBottom"))))
            ' A True PageDirection prints landscape, given as the paper's shape: Mono lays a Landscape page out
            ' landscape and also asks CUPS to turn it, which turns every page after the first.
            If CBool(_table("PageDirection")) Then .PaperSize = New Drawing.Printing.PaperSize(.PaperSize.PaperName, .PaperSize.Height, .PaperSize.Width)
        End With

        prtDocument.DefaultPageSettings = _PageSettings
        prtDialog.Document = prtDocument

        g_PrintPageNumLabel.Text = "0 / " & g_TotalPage.ToString & " ページ"
        g_PrintPageNumLabel.AutoSize = True
        g_PrintPageNumForm.Controls.Add(g_PrintPageNumLabel)
        g_PrintPageNumForm.Controls.Add(g_PrintPageNumButton)
        g_PrintPageNumForm.Show()
        ' DoEvents lets the window paint before the modal print dialog takes over.
        Application.DoEvents()
        ' A new form starts with ControlBox True, so toggling it removes the title-bar buttons.
        g_PrintPageNumForm.ControlBox = Not g_PrintPageNumForm.ControlBox

        _Result = prtDialog.ShowDialog()
        If _Result = DialogResult.OK Then
            o_lngStatus = 0
            Return True
        ElseIf _Result = DialogResult.Cancel Then
            o_lngStatus = -3
            If g_PrintPageNumForm IsNot Nothing Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
            End If
            Return False
        End If

Err_Renamed:
        o_lngStatus = 7
        If g_PrintPageNumForm IsNot Nothing Then
            g_PrintPageNumForm.Close()
            g_PrintPageNumForm = Nothing
        End If
        Return False
    End Function

    ''' <summary>
    ''' Runs for each page: the renderer named by g_SelectForm draws it and sets HasMorePages, then
    ''' the shared counter advances and the progress window is updated. An unmatched g_SelectForm
    ''' leaves _Result False.
    ''' </summary>
    Private Sub PrtDocument_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim _Result As Boolean
        ' Layouts are in points: Mono's printer graphics places text in points whatever the page unit.
        e.Graphics.PageUnit = GraphicsUnit.Point

        Select Case g_SelectForm
            Case "kj_PrintCyosahyo_HS"
                _Result = kj_PrintCyosahyo_HS_Create(e)
            Case "kj_PrintCyosahyo_SE"
                _Result = kj_PrintCyosahyo_SE_Create(e)
            Case "kj_PrintCyosahyo_KI"
                _Result = kj_PrintCyosahyo_KI_Create(e)
            Case "kj_PrintTenpu_KEN"
                _Result = kj_PrintTenpu_KEN_Create(e)
            Case "kj_PrintTenpu_SE"
                _Result = kj_PrintTenpu_SE_Create(e)
            Case "kj_PrintTenpu_KI"
                _Result = kj_PrintTenpu_KI_Create(e)
            Case "kj_PrintEntryList_SE"
                _Result = kj_PrintEntryList_SE_Create(e)
            Case "kj_PrintEntryList_KI"
                _Result = kj_PrintEntryList_KI_Create(e)
        End Select

        ' Advanced after the renderer runs, so each renderer sees the count of pages finished
        ' before its own.
        g_CountPage = g_CountPage + 1

        If g_PrintPageNumForm IsNot Nothing Then
            g_PrintPageNumLabel.Text = g_CountPage.ToString & " / " & g_TotalPage.ToString & " ページ　　"
            ' DoEvents handles a pending click on the cancel button before the checks below.
            Application.DoEvents()

            ' キャンセル
            If g_PrintPageNumForm.DialogResult = DialogResult.Cancel Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
                e.HasMorePages = False
                g_TemporaryError = -3
                Exit Sub
            End If

            If Not _Result Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
                e.HasMorePages = False
                g_TemporaryError = 7
                Exit Sub
            End If

            ' After the last page the window closes, and later events skip this whole block.
            If g_CountPage >= g_TotalPage Then
                g_PrintPageNumForm.Close()
                g_PrintPageNumForm = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a print log record for a report and opens the log file for appending. Returns True
    ''' with status 0 once the file is open. A failed open logs the log path as the file name and
    ''' gives -2, as any exception does.
    ''' </summary>
    Private Function kj_LogInit(ByRef i_strReportName As String, ByRef o_lngStatus As Integer) As Boolean
        On Error GoTo Err_Renamed

        o_lngStatus = 6

        Dim _Culture As New Globalization.CultureInfo("ja-JP", True)
        ' With the Japanese calendar, the g and y specifiers print the era name and the year
        ' within that era.
        _Culture.DateTimeFormat.Calendar = New Globalization.JapaneseCalendar

        kj_PRVariable_v08.kj_udtPrtLog.ReportTitle = i_strReportName
        kj_PRVariable_v08.kj_udtPrtLog.ExecDate = Now.ToString("gy年MM月dd日(ddd)", _Culture)
        kj_PRVariable_v08.kj_udtPrtLog.ExecStartTime = Now.ToString("HH:mm:ss")
        kj_PRVariable_v08.kj_udtPrtLog.ExecEndTime = ""
        kj_PRVariable_v08.kj_udtPrtLog.FileName = ""
        kj_PRVariable_v08.kj_udtPrtLog.ItemName = ""
        kj_PRVariable_v08.kj_udtPrtLog.PrintStatus = 0
        kj_PRVariable_v08.kj_udtPrtLog.PrintCount = "0"
        ' -1 marks the file number as not yet opened before it is passed to FileOpenVB6.
        kj_PRVariable_v08.kj_intPrtLogFileNo = -1

        If gl_ComParts.FileOpenVB6(kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniLstPrintLog, kj_PRVariable_v08.kj_intPrtLogFileNo, GL_B_FileOpen_MODE_APPEND) = False Then
            kj_PRVariable_v08.kj_udtPrtLog.FileName = kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniLstPrintLog
            o_lngStatus = -2
            Return False
        End If

        o_lngStatus = 0
        Return True

Err_Renamed:
        o_lngStatus = -2
        Return False
    End Function

End Module
