' Fills list controls from in-memory code tables: kj_SetObject adds the entries to any object that
' has an Items collection, and kj_SetSsObject builds a combo box cell type for a Spread sheet.
' Both choose the source by table name: the master code table (after gl_SLT.TxtCodeInfoChg finds
' where the requested column starts), the calendar era table, or, for kj_SetObject only, the
' insurance table. Text fields are cut at their first Chr(0) and trimmed. Both return False on bad
' input, on lookup failure or on a runtime error, which is logged through gl_Com.VbErrorVB6.
Option Strict Off
Option Explicit On

Imports FarPoint.Win

Partial Module kj_HFCommon_v08
    '　機能：　ｺﾝﾌﾞﾎﾞｯｸｽ用ｺｰﾄﾞ情報設定
    '　返送：　True:正常　False:以上
    '　引数：　strSysTblNameはｼｽﾃﾑ管理テーブル名
    '　　　　：　strColNameはｺｰﾄﾞ名称（大分類コード)　　
    '　　　　：　io_objListは設定されるオプションボタン配列
    '　　　　：　o_strProcessはエラー発生関数名）
    '　備考：　
    Public Function kj_SetObject(ByRef i_strSysTblName As String, ByRef i_strColName As String, ByRef i_strCd As String, ByRef i_strOutType As Integer, ByRef io_objList As Object, ByRef o_strProcess As String, ByRef o_lngDllRtn As Integer) As Boolean
        ' Any runtime error, including Left receiving -1 when a field has no Chr(0), jumps to
        ' ErrorHandler and leaves the result False.
        On Error GoTo ErrorHandler

        Dim strCodeName As String
        Dim strColName As String

        Dim lngCodeIdx As Integer
        Dim lngLoopCnt As Integer

        ' The outputs are reset first, so every early Exit Function below returns False with
        ' o_strProcess empty unless a step sets it.
        kj_SetObject = False
        o_lngDllRtn = 0
        o_strProcess = ""

        If i_strSysTblName = "" Then
            Exit Function
        End If

        ' The master code table is looked up by column name and code, so both must be given; the
        ' other tables ignore them here.
        If i_strSysTblName = "s_gl_mas_code_info_tbl" And (i_strColName = "" Or i_strCd = "") Then
            Exit Function
        End If

        'オブジェクトの初期化
        io_objList.Items.Clear()

        lngLoopCnt = 0

        ' The list was already cleared above, so a failed lookup or an unknown table name leaves
        ' it empty.
        If (i_strSysTblName = "s_gl_mas_code_info_tbl") Then

            'マスターコード設定
            If gl_SLT.TxtCodeInfoChg(i_strColName, i_strCd,
                            gl_mas_code_tbl.code_num, gl_mas_code_tbl,
                            lngCodeIdx, o_lngDllRtn) = False Then

                ' The caller gets the failing step's name here and TxtCodeInfoChg's return code in
                ' o_lngDllRtn.
                o_strProcess = "gl_SLT_TxtCodeInfoChg"
                Exit Function
            End If

            With gl_mas_code_tbl
                ' The loop starts at the index returned by TxtCodeInfoChg and stops at the first
                ' row whose column name differs, so rows of one column must be contiguous in
                ' gl_mas_code_tbl.
                For lngLoopCnt = lngCodeIdx To .code_num - 1
                    strColName = Trim(Microsoft.VisualBasic.Left(.Code(lngLoopCnt).col_name, InStr(.Code(lngLoopCnt).col_name, Chr(0)) - 1))
                    If strColName = i_strColName Then
                        ' Type 1 shows cd_jp_name1; any other value shows cd_jp_name2.
                        If i_strOutType = 1 Then
                            strCodeName = Trim(Microsoft.VisualBasic.Left(.Code(lngLoopCnt).cd_jp_name1, InStr(.Code(lngLoopCnt).cd_jp_name1, Chr(0)) - 1))
                        Else
                            strCodeName = Trim(Microsoft.VisualBasic.Left(.Code(lngLoopCnt).cd_jp_name2, InStr(.Code(lngLoopCnt).cd_jp_name2, Chr(0)) - 1))
                        End If
                        io_objList.items.Add(strCodeName)
                    Else
                        Exit For
                    End If
                Next lngLoopCnt
            End With

        ElseIf (i_strSysTblName = "s_gl_mas_calendar_info_tbl") Then
            ' Each era item is "output_cd name", with the full era name for type 1 and the short
            ' name otherwise.
            With gl_mas_calender_info
                For lngLoopCnt = 0 To .era_num - 1
                    '和暦コード格納
                    strCodeName = Trim(Microsoft.VisualBasic.Left(.era(lngLoopCnt).output_cd, InStr(.era(lngLoopCnt).output_cd, Chr(0)) - 1))

                    If i_strOutType = 1 Then
                        '和暦名
                        strCodeName = strCodeName & " " & Trim(Microsoft.VisualBasic.Left(.era(lngLoopCnt).era_name, InStr(.era(lngLoopCnt).era_name, Chr(0)) - 1))
                    Else
                        '略称和暦名
                        strCodeName = strCodeName & " " & Trim(Microsoft.VisualBasic.Left(.era(lngLoopCnt).short_era_name, InStr(.era(lngLoopCnt).short_era_name, Chr(0)) - 1))
                    End If
                    io_objList.Items.Add(strCodeName)
                Next lngLoopCnt
            End With
        ElseIf i_strSysTblName = "kj_hkn_info.txt" Then
            ' Insurance records are byte arrays decoded with code page 932 (Shift-JIS) before the
            ' Chr(0) cut.
            With kj_HFVariable_v08.kj_hoken_tbl_rec
                '保険種別設定
                For lngLoopCnt = 0 To .hoken_num - 1
                    ' A blank code lists every record; otherwise only records whose first two code
                    ' characters equal it are listed.
                    If Trim(i_strCd) <> "" Then
                        If Trim(i_strCd) = Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_cod), 2) Then
                            ' Mid(..., 3) drops those two leading characters, so code "01AB" with
                            ' name "X" becomes the item "AB X".
                            strCodeName = Mid(Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_cod), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_cod), Chr(0)) - 1)), 3) & " " & Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_nam), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_nam), Chr(0)) - 1))
                            io_objList.items.Add(strCodeName)
                        End If
                    Else
                        strCodeName = Mid(Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_cod), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_cod), Chr(0)) - 1)), 3) & " " & Trim(Microsoft.VisualBasic.Left(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_nam), InStr(System.Text.Encoding.GetEncoding(932).GetString(.dat(lngLoopCnt).hoken_nam), Chr(0)) - 1))
                        io_objList.items.Add(strCodeName)
                    End If

                Next lngLoopCnt
            End With
        Else
            ' Unknown table names return False, with the list already cleared.
            Exit Function

        End If

        'TRUE  = 正常終了
        kj_SetObject = True

        'TRUE  = 正常終了
        Exit Function

' kj_SetObject was set to False at the start, so after logging the function returns False.
ErrorHandler:
        'エラー内容表示
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_SetObject", "ｵﾌﾞｼﾞｪｸﾄ設定", "ｺｰﾄﾞ情報を取得、ｵﾌﾞｼﾞｪｸﾄに出力", Err.Number, Err.Description)

    End Function
    '　機能：　ワークシートコンボボックス用ｺｰﾄﾞ情報設定
    '　返送：　True:正常　False:以上
    '　引数：　strSysTblNameはｼｽﾃﾑ管理テーブル名　　
    '　　　　：　i_blnSpace=False : comboの先頭に空行を設定 True : なし
    '　　　　：　io_objSSはﾜｰｸｼｰﾄ
    '　　　　：　i_lngColはｺﾝﾎﾞﾎﾞｯｸｽを設定する列位置
    '　　　　：　i_lngRowはｺﾝﾎﾞﾎﾞｯｸｽを設定する開始行位置
    '　　　　：　o_strProcessはエラー発生関数名）
    '　備考：　
    Public Function kj_SetSsObject(ByRef i_strSysTblName As String, _
                                    ByRef i_strColName As String, _
                                    ByRef i_strCd As String, _
                                    ByRef i_lngOutType As Integer, _
                                    ByRef io_objSS As FarPoint.Win.Spread.FpSpread, _
                                    ByRef i_lngCol As Integer, _
                                    ByRef i_lngRow As Integer, _
                                    ByRef i_blnSpace As Boolean, _
                                    ByRef o_strProcess As String, _
                                    ByRef o_lngDllRtn As Integer) As Boolean

        ' Errors jump to ErrorHandler, which also undoes the layout suspension and selection
        ' change made on the sheet.
        On Error GoTo ErrorHandler

        Dim strCodeName As String
        Dim strColName As String

        Dim lngCodeIdx As Integer
        Dim lngLoopCnt As Integer

        Dim strList As String

        kj_SetSsObject = False
        o_lngDllRtn = 0
        o_strProcess = ""

        If i_strSysTblName = "" Then
            Exit Function
        End If

        ' Same rule as kj_SetObject: master code lookups need both the column name and the code.
        If i_strSysTblName = "s_gl_mas_code_info_tbl" And (i_strColName = "" Or i_strCd = "") Then
            Exit Function
        End If

        ' A leading tab makes the first combo item empty when i_blnSpace is False.
        If i_blnSpace = False Then
            strList = vbTab
        End If

        ' Items are gathered as one tab-separated string; unlike kj_SetObject, the insurance table
        ' is not supported here.
        If (i_strSysTblName = "s_gl_mas_code_info_tbl") Then

            'マスターコード設定
            If gl_SLT.TxtCodeInfoChg(i_strColName, i_strCd,
                            gl_mas_code_tbl.code_num, gl_mas_code_tbl,
                            lngCodeIdx, o_lngDllRtn) = False Then

                o_strProcess = "gl_SLT_TxtCodeInfoChg"
                Exit Function
            End If

            With gl_mas_code_tbl
                ' As in kj_SetObject, the walk stops at the first row that belongs to another
                ' column.
                For lngLoopCnt = lngCodeIdx To .code_num - 1
                    strColName = Trim(Microsoft.VisualBasic.Left(.Code(lngLoopCnt).col_name, InStr(.Code(lngLoopCnt).col_name, Chr(0)) - 1))
                    If strColName = i_strColName Then
                        If i_lngOutType = 1 Then
                            strCodeName = Trim(Microsoft.VisualBasic.Left(.Code(lngLoopCnt).cd_jp_name1, InStr(.Code(lngLoopCnt).cd_jp_name1, Chr(0)) - 1))
                        Else
                            strCodeName = Trim(Microsoft.VisualBasic.Left(.Code(lngLoopCnt).cd_jp_name2, InStr(.Code(lngLoopCnt).cd_jp_name2, Chr(0)) - 1))
                        End If
                        ' Each name is followed by a tab, so strList always ends in a tab once an
                        ' item or the blank lead is added.
                        strList = strList & strCodeName & vbTab
                    Else
                        Exit For
                    End If
                Next lngLoopCnt
            End With


        ElseIf (i_strSysTblName = "s_gl_mas_calendar_info_tbl") Then
            With gl_mas_calender_info
                For lngLoopCnt = 0 To .era_num - 1
                    '和暦コード格納
                    strCodeName = Trim(Microsoft.VisualBasic.Left(.era(lngLoopCnt).output_cd, InStr(.era(lngLoopCnt).output_cd, Chr(0)) - 1))

                    If i_lngOutType = 1 Then
                        '和暦名
                        strCodeName = strCodeName & " " & Trim(Microsoft.VisualBasic.Left(.era(lngLoopCnt).era_name, InStr(.era(lngLoopCnt).era_name, Chr(0)) - 1))
                    Else
                        '略称和暦名
                        strCodeName = strCodeName & " " & Trim(Microsoft.VisualBasic.Left(.era(lngLoopCnt).short_era_name, InStr(.era(lngLoopCnt).short_era_name, Chr(0)) - 1))
                    End If
                    strList = strList & strCodeName & vbTab
                Next
            End With

        Else
            ' Unknown table names return False before the sheet is touched.
            Exit Function

        End If


        With io_objSS

            ' The current selections decide which cells get the combo box.
            Dim strActiveCells() As FarPoint.Win.Spread.Model.CellRange = .ActiveSheet.GetSelections()

            ' Suspend SS layout
            .SuspendLayout()

            ' With a selection, each selected range gets its own combo cell type; otherwise the
            ' whole column i_lngCol is used.
            If .ActiveSheet.IsBlockSelected Or strActiveCells.Length > 0 Then
                '複数選択で複数セルあり

                '選択セル分取得
                For lngLoopCnt = 0 To strActiveCells.Length() - 1

                    '８．５　スプレッドシート出力仕様変更
                    ' New cell type
                    Dim cbo As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                    ' The combo is not editable, so the cell can only take values from the list.
                    cbo.Editable = False
                    cbo.ListWidth = 0

                    ' The trailing tab is removed before Split; with i_blnSpace False and names A,
                    ' B, strList is tab A tab B tab, which becomes the items "", "A", "B".
                    If Microsoft.VisualBasic.Right(strList, 1) = vbTab Then
                        cbo.Items = Microsoft.VisualBasic.Left(strList, strList.Length() - 1).Split(vbTab)
                    Else
                        cbo.Items = strList.Split(vbTab)
                    End If

                    ' Apply cell type to specific cell, column, row or sheet
                    .ActiveSheet.Cells(strActiveCells(lngLoopCnt).Row, strActiveCells(lngLoopCnt).Column, _
                                            strActiveCells(lngLoopCnt).Row + strActiveCells(lngLoopCnt).RowCount - 1, _
                                            strActiveCells(lngLoopCnt).Column + strActiveCells(lngLoopCnt).ColumnCount - 1).CellType = cbo
                Next lngLoopCnt
            Else
                '複数選択で単一セル

                Dim lngStartRow As Integer
                ' In this branch rows run from 0 to RowCount - 1 and i_lngCol is 1-based: column 3
                ' becomes column index 2.
                Dim lngEndRow As Integer
                Dim lngStartCol As Integer
                Dim lngEndCol As Integer

                '開始行設定
                lngStartRow = 0

                '最終行取得
                lngEndRow = .ActiveSheet.RowCount()

                '開始桁設定
                lngStartCol = i_lngCol

                '終了桁設定
                lngEndCol = i_lngCol

                ' New cell type
                Dim cbo As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                cbo.Editable = False
                cbo.ListWidth = 0

                ' With no entries and no blank lead, strList is empty and Split gives one empty
                ' item.
                If Microsoft.VisualBasic.Right(strList, 1) = vbTab Then
                    cbo.Items = Microsoft.VisualBasic.Left(strList, strList.Length() - 1).Split(vbTab)
                Else
                    cbo.Items = strList.Split(vbTab)
                End If

                ' Apply cell type to specific cell, column, row or sheet
                .ActiveSheet.Cells(lngStartRow, lngStartCol - 1, lngEndRow - 1, lngEndCol - 1).CellType = cbo
                '８．５　スプレッドシート出力仕様変更
            End If

            ' The selection is cleared once the cell types are set.
            .ActiveSheet.ClearSelection()

            ' This balances the SuspendLayout call above so the sheet redraws.
            .ResumeLayout()
            ' Afterwards the sheet allows single selection only, whatever policy it had before.
            .ActiveSheet.SelectionPolicy = Spread.Model.SelectionPolicy.Single

        End With

        'TRUE  = 正常終了
        kj_SetSsObject = True

        'TRUE  = 正常終了
        Exit Function

' The result stays False; the lines after the log restore the sheet's layout and selection policy.
ErrorHandler:
        'エラー内容表示
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_SetSsObject", "ｵﾌﾞｼﾞｪｸﾄ設定", "ｺｰﾄﾞ情報を取得、ｵﾌﾞｼﾞｪｸﾄに出力", Err.Number, Err.Description)

        ' ResumeLayout runs even when the error came before SuspendLayout.
        io_objSS.ResumeLayout()

        io_objSS.ActiveSheet.SelectionPolicy = Spread.Model.SelectionPolicy.Single
    End Function
End Module
