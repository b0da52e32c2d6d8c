' Helpers for an error display screen built on FarPoint spreads and shared module state.
' kj_GetSsItemNo resets background colors on a set of list spreads, then colors each cell whose
' text in a parallel sequence spread matches an error's item number, recording the first colored
' positions in the module's kj_lngTarget fields. kj_GetAge splits era-style date strings into the
' shared era structures and asks the library for an age. kj_GetCodeName resolves a code to a
' display name from the code master, the calendar eras or the insurance table. kj_PrintErrLst
' packs the search key and print records into pinned buffers for a native list routine, reporting
' failures through the kj_strMsg fields.
Option Strict Off
Option Explicit On


Imports gl_Common32.gl_Common32
Imports gl_SLCommon32.gl_SLCommon32
Imports System.Text
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices

Partial Module kj_HFCommon_v08

#Region "関連番号ｾﾙの背面色を変更"
    '********************************************************************************
    '*  機能     : 関連番号ｾﾙの背面色を変更
    '*  返り値   : 0         : 正常終了
    '*           : 0以外     : 異常終了
    '*  機能説明 : SSの関連番号ｾﾙに該当する関連番号の背面色をKJL_GetSsItemNoVBで
    '*           : 設定された行数分をｾﾙ指定HmnSSSeqの行数、ｾﾙ数分ループをまわし
    '********************************************************************************
    Public Function kj_GetSsItemNo(ByRef i_lngDispType As Integer, ByRef i_lngIdx As Integer, ByRef i_lngUserType As Integer, ByRef i_lngMaxSs As Integer, ByRef io_objSSList() As FpSpread, ByRef io_objSSErrCnt() As FpSpread, ByRef i_objSSSeq() As FpSpread, ByRef o_strErrNo As String, ByRef i_objInfo As TBL_ERRMSG_INFO, ByRef i_objItemInfo As TBL_ERRMSG_ITEM_INFO) As Boolean

        ' Returns True only when every selected item number was found in some sequence spread.
        ' When i_lngDispType is 0 only error i_lngIdx is shown; when it is 1 every error passing
        ' the flag, label and kind filters is shown. i_lngUserType is a 1-based character position
        ' into the Err_Knd and Err_Lbl flag strings. i_objSSSeq(n) supplies the item numbers,
        ' io_objSSList(n) is the spread that gets colored, and io_objSSErrCnt(n) holds per-cell
        ' match counts. All three arrays need indexes 0 through i_lngMaxSs.
        On Error GoTo kj_GetSsItemNo_Err

        Dim idx As Integer      'ｶｳﾝﾀ
        Dim x As Integer      'ｶｳﾝﾀ
        Dim i As Integer      'ｶｳﾝﾀ
        Dim y As Integer      'ｶｳﾝﾀ
        Dim strItemNo As String   'ﾃﾞｰﾀｾｯﾄ部ｾﾙ内容
        Dim strHnmItemNo As String   'TBL_ERRMSG_ITEMの関連番号
        Dim vantext As Object     'ｾﾙ内容
        Dim obSpread As FpSpread   'SS
        Dim intSheet As Integer      'SSｶｳﾝﾀ
        Dim Flg As Boolean      '添字にﾀｰｹﾞｯﾄとなる関連番号があるかを保持
        Dim lngErrCntMax As Integer    '重複ｶｳﾝﾄ最大値

        kj_GetSsItemNo = False         'リターン値の初期化

        o_strErrNo = ""

        ' Target positions are stored 1-based below, so 0 means nothing has been colored yet. The
        ' kj_lngTargetRow = 0 test relies on this reset.
        kj_lngTargetSs = 0
        kj_lngTargetCol = 0
        kj_lngTargetRow = 0
        kj_lngTargetSsJyufuku = 0
        kj_lngTargetSsJyufukuCol = 0
        kj_lngTargetSsJyufukuRow = 0

        'ｾﾙの背面色をもとに戻す
        For intSheet = 0 To i_lngMaxSs
            obSpread = io_objSSList(intSheet)
            ' Every suspended spread is resumed both on the normal path and at the error label, so
            ' painting is deferred until all coloring is done.
            obSpread.SuspendLayout()

            '2006/04/07 TBL_CNSLNG_INFOに該当するｾﾙのみｸﾘｱする様に変更
            '2017/06/29 口腔ｽﾘｰﾆﾝｸﾞの個別注意喚起を連番でなく、SS順に変更
            If (kj_strCyousa_Cd = "2" And intSheet = 5) Then
                ' Cells(r1, c1, r2, c2) is an inclusive range. Here column 1 goes back to the
                ' control color and columns 2 onward go white, but only down to row RowCount-2, so
                ' the last row keeps its colors.
                obSpread.ActiveSheet.Cells(0, 1, obSpread.ActiveSheet.RowCount - 2, 1).BackColor = System.Drawing.SystemColors.Control
                obSpread.ActiveSheet.Cells(0, 2, obSpread.ActiveSheet.RowCount - 2, obSpread.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
            Else
                '2006/04/07 口腔の一般注意喚起ﾃﾞｰﾀの場合ｾﾙ内容がうまくクリアされない為
                '           口腔かつ一般かつTBL_CNSLNG_INFOの場合
                If (kj_strCyousa_Cd = "1" And intSheet = 1) Then
                    ' Only selected blocks are cleared on this sheet: all of column 0, column 1
                    ' rows 0-15, and column 2 rows 0-13 plus row 15. Row 14 of column 2 and every
                    ' column past 2 keep their current colors.
                    obSpread.ActiveSheet.Cells(0, 0, obSpread.ActiveSheet.RowCount - 1, 0).BackColor = System.Drawing.Color.White
                    obSpread.ActiveSheet.Cells(0, 1, 15, 1).BackColor = System.Drawing.Color.White
                    obSpread.ActiveSheet.Cells(0, 2, 13, 2).BackColor = System.Drawing.Color.White
                    obSpread.ActiveSheet.Cells(15, 2, 15, 2).BackColor = System.Drawing.Color.White

                Else

                    '2006/04/13 口腔の2ものこちらに統合
                    If (kj_strCyousa_Cd = "1" And intSheet = 2) Then
                        ' Clears columns 0-2 and the last column; any columns in between keep
                        ' their colors.
                        obSpread.ActiveSheet.Cells(0, 0, obSpread.ActiveSheet.RowCount - 1, 2).BackColor = System.Drawing.Color.White
                        obSpread.ActiveSheet.Cells(0, obSpread.ActiveSheet.ColumnCount - 1, obSpread.ActiveSheet.RowCount - 1, obSpread.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                    Else

                        '2006/04/13 定期.3ものも今後実装されたらここに記述
                        If (kj_strCyousa_Cd = "3" And intSheet = 5) Then
                            ' Row 0 is cleared from column 2 to the end. Later rows are cleared
                            ' only from column 2 to the second-last column, so columns 0-1 and the
                            ' last column below row 0 are kept.
                            obSpread.ActiveSheet.Cells(0, 2, 0, obSpread.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                            obSpread.ActiveSheet.Cells(1, 2, obSpread.ActiveSheet.RowCount - 1, obSpread.ActiveSheet.ColumnCount - 2).BackColor = System.Drawing.Color.White
                        Else
                            '2006/04/13 今後のために最終的にこれが条件になるように
                            obSpread.ActiveSheet.Cells(0, 0, obSpread.ActiveSheet.RowCount - 1, obSpread.ActiveSheet.ColumnCount - 1).BackColor = System.Drawing.Color.White
                        End If
                    End If
                End If
            End If
            ' Clears both values and formatting of the matching count spread, so counting in
            ' display type 1 starts from empty cells.
            io_objSSErrCnt(intSheet).ActiveSheet.ClearRange(0, 0, io_objSSErrCnt(intSheet).ActiveSheet.RowCount, io_objSSErrCnt(intSheet).ActiveSheet.ColumnCount, True)
            obSpread = Nothing
        Next intSheet

        If i_lngDispType = 0 Then

            'ｴﾗｰ全てを表示以外

            'SS内のcolをループ
            For i = 0 To i_objInfo.Err_Renamed(i_lngIdx).Item_num - 1
                'SSカウントをループ（0〜５）
                For intSheet = 0 To i_lngMaxSs
                    'SSをカウント(0〜number-1)
                    '***行***
                    For y = 1 To i_objSSSeq(intSheet).ActiveSheet.RowCount
                        '***列***
                        For x = 1 To i_objSSSeq(intSheet).ActiveSheet.ColumnCount
                            'ﾃﾞｰﾀｾｯﾄ部ｾﾙ取得
                            vantext = i_objSSSeq(intSheet).ActiveSheet.GetText(y - 1, x - 1)
                            'KJL_GetItemNoVBでTBL_ERRMSG_ITEM_INFOの関連番号をﾎｯﾄｷｰにしてる
                            strHnmItemNo = Trim(Left$(Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, i).Item_no), InStr(Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(i_lngIdx, i).Item_no), Chr(0)) - 1))
                            '一致している場合
                            If vantext = strHnmItemNo Then
                                ' Each fixed byte field is decoded with code page 932, cut at its
                                ' first NUL and trimmed. The field must contain a NUL, otherwise
                                ' Left$ gets a negative length and the raised error goes to the
                                ' label. Example: Err_Knd "01" with i_lngUserType 2 gives "1",
                                ' which selects the reddish abnormal color; "00" selects the other
                                ' color.
                                If Mid(Trim(Left$(Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(i_lngIdx).Err_Knd), Chr(0)) - 1)), i_lngUserType, 1) = "1" Then
                                    '異常箇所は赤系の色とする
                                    io_objSSList(intSheet).ActiveSheet.Cells(y - 1, x - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF)
                                Else
                                    io_objSSList(intSheet).ActiveSheet.Cells(y - 1, x - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                                End If
                                '今回処理する中で初めて色を変更した場合は、該当するSSのIdxと列、行をﾀｰｹﾞｯﾄとする
                                If kj_lngTargetRow = 0 Then
                                    ' Only the first match across all items and sheets becomes the
                                    ' target. Because x and y start at 1, a hit at cell (row 0,
                                    ' col 3) stores row 1 and col 4.
                                    kj_lngTargetSs = intSheet
                                    kj_lngTargetCol = x
                                    kj_lngTargetRow = y
                                End If
                                Flg = True
                            End If
                        Next x
                    Next y
                Next intSheet

                ' If no sheet held this item number, it is returned in o_strErrNo and control
                ' jumps to the label. Err.Number is 0 there, so nothing is logged, the layouts are
                ' resumed and the result stays False.
                If Flg = False Then
                    o_strErrNo = strHnmItemNo
                    GoTo kj_GetSsItemNo_Err
                End If

                ' Reset per item so each item number must find its own match.
                Flg = False

            Next i
        Else
            ' Display type 1 walks every error. Any value other than 0 or 1 skips coloring, but
            ' the sheets are still cleared.
            If i_lngDispType = 1 Then

                'ｴﾗｰのみ表示

                '該当すI_idx
                For idx = 0 To i_objInfo.Err_num - 1

                    ' An error is used only when all three hold: Err_Flg is not "0", the Err_Lbl
                    ' character at i_lngUserType is "1", and Err_Knd is numeric. Example: flag
                    ' "1", label "10", kind "2" with user type 1 passes; with user type 2 the
                    ' label character is "0" and the error is skipped.
                    If Trim(Left$(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Flg), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Flg), Chr(0)) - 1)) <> "0" And Mid(Trim(Left$(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Lbl), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Lbl), Chr(0)) - 1)), i_lngUserType, 1) = "1" And IsNumeric(Trim(Left$(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Knd), InStr(System.Text.Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Knd), Chr(0)) - 1))) = True Then

                        '数値以外(nullなど)ではエラーとなる為条件に加える

                        For i = 0 To i_objInfo.Err_Renamed(idx).Item_num - 1

                            'SSカウントをループ（0〜５）
                            For intSheet = 0 To i_lngMaxSs
                                'SSをカウント(0〜number-1)
                                '***行***
                                For y = 1 To i_objSSSeq(intSheet).ActiveSheet.RowCount

                                    '***列***
                                    For x = 1 To i_objSSSeq(intSheet).ActiveSheet.ColumnCount
                                        'ｾﾙ取得
                                        vantext = i_objSSSeq(intSheet).ActiveSheet.GetText(y - 1, x - 1)
                                        'KJL_GetItemNoVBでERRMSG_ITEM_INFOの関連番号をﾎｯﾄｷｰにしてる
                                        strItemNo = Trim(Left$(Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(idx, i).Item_no), InStr(Encoding.GetEncoding(932).GetString(i_objItemInfo.Item(idx, i).Item_no), Chr(0)) - 1))
                                        ' vantext is an Object compared to a String under Option
                                        ' Strict Off, so the comparison is late-bound on the cell
                                        ' text.
                                        If vantext = strItemNo Then
                                            '文字色を変更する為には先に決めた色になっていなければ実行
                                            If Mid(Trim(Left$(Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Knd), InStr(Encoding.GetEncoding(932).GetString(i_objInfo.Err_Renamed(idx).Err_Knd), Chr(0)) - 1)), i_lngUserType, 1) = "1" Then

                                                ' An abnormal error always paints the reddish color,
                                                ' even over a cell another error colored first.
                                                io_objSSList(intSheet).ActiveSheet.Cells(y - 1, x - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF)
                                            Else

                                                '異常は上書きしない
                                                If io_objSSList(intSheet).ActiveSheet.Cells(y - 1, x - 1).BackColor <> System.Drawing.ColorTranslator.FromOle(&H8080FF) Then
                                                    ' A non-abnormal error never downgrades a cell that
                                                    ' an earlier error already made reddish.
                                                    io_objSSList(intSheet).ActiveSheet.Cells(y - 1, x - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                                                End If

                                            End If
                                            'エラーカウントスプレッドの該当カウントに重複数を挿入
                                            If io_objSSErrCnt(intSheet).ActiveSheet.RowCount >= y And io_objSSErrCnt(intSheet).ActiveSheet.ColumnCount >= x Then
                                                ' An empty count cell counts as 0. The late-bound
                                                ' addition turns text such as "2" into 3, so a cell
                                                ' matched by three errors ends up holding 3.
                                                vantext = io_objSSErrCnt(intSheet).ActiveSheet.GetText(y - 1, x - 1)
                                                If IsNothing(vantext) = True Or vantext = "" Then
                                                    vantext = 0
                                                End If
                                                io_objSSErrCnt(intSheet).ActiveSheet.SetText(y - 1, x - 1, vantext + 1)
                                            Else
                                                ' A hit outside the count spread's bounds counts as
                                                ' 0, so it raises the maximum to at least 1.
                                                vantext = 0
                                            End If
                                            ' lngErrCntMax is the highest overlap count seen on
                                            ' any sheet and drives the duplicate highlight below.
                                            If lngErrCntMax < vantext + 1 Then
                                                lngErrCntMax = vantext + 1
                                            End If
                                            '背面色変更したフラグをセット
                                            Flg = True
                                        End If
                                    Next x
                                Next y
                            Next intSheet

                            '該当するｾﾙがひとつも見つからなかったら
                            If Flg = False Then
                                ' Same exit as in display type 0. Cells already colored for
                                ' earlier errors keep their new colors.
                                o_strErrNo = strItemNo
                                GoTo kj_GetSsItemNo_Err
                            End If

                            ' Cleared per item, as in display type 0.
                            Flg = False
                        Next i
                    End If
                Next idx
            End If
        End If

        If i_lngDispType = 1 Then
            ' Runs only when some cell was matched by more than one error. Every cell whose count
            ' equals the maximum gets a third color that replaces the red or other color. Example:
            ' if the counts are 1, 2 and 2, both cells holding 2 are recolored.
            If lngErrCntMax > 1 Then
                For intSheet = 0 To i_lngMaxSs
                    For y = 1 To io_objSSErrCnt(intSheet).ActiveSheet.RowCount
                        For x = 1 To io_objSSErrCnt(intSheet).ActiveSheet.ColumnCount
                            vantext = io_objSSErrCnt(intSheet).ActiveSheet.GetText(y - 1, x - 1)
                            If Trim(CStr(vantext)) <> "" Then
                                ' The count text is compared to an Integer through late binding,
                                ' so "2" equals 2.
                                If vantext = lngErrCntMax Then
                                    io_objSSList(intSheet).ActiveSheet.Cells(y - 1, x - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF00)
                                    ' The duplicate position is stored 1-based like the other
                                    ' target fields. The test reads the sheet field, which is
                                    ' still 0 while no duplicate has been stored.
                                    If kj_lngTargetSsJyufuku = 0 Then
                                        kj_lngTargetSsJyufuku = intSheet
                                        kj_lngTargetSsJyufukuCol = x
                                        kj_lngTargetSsJyufukuRow = y
                                    End If
                                End If
                            End If
                        Next x
                    Next y
                Next intSheet
            End If
        End If

        For intSheet = 0 To i_lngMaxSs
            io_objSSList(intSheet).ResumeLayout()
        Next

        ' Resume has already run for every sheet, so only the success result remains to be set.
        kj_GetSsItemNo = True   'リターン値の設定

        Exit Function

' Reached both by runtime errors and by the missing-item jumps. Only runtime errors are logged,
' and the result stays False on both paths.
kj_GetSsItemNo_Err:
        'エラー処理
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetSsItemNo", "関連番号表示", "該当する関連番号ｾﾙの背面色を変更", Err.Number, Err.Description)
        End If

        For intSheet = 0 To i_lngMaxSs
            io_objSSList(intSheet).ResumeLayout()
        Next

    End Function
#End Region

#Region "年齢取得"
    '********************************************************************************
    '* 機能     : 年齢取得
    '* 返り値   : 0         : 正常終了
    '*          : 上記以外  : 異常終了
    '* 機能説明 : 生年月日、基準日付を
    '*          : gl_SLD_ConvToAgeに渡して検診時点での年齢を返す
    '********************************************************************************
    Public Function kj_GetAge(ByRef i_strBirth As String, _
                               ByRef i_strKijun As String, _
                               ByRef o_strAge As String) As Boolean

        ' Returns False with "?" for non-numeric input or a runtime error. When the library
        ' conversion fails, o_strAge is "?" but the result is True.
        On Error GoTo kj_GetAge
        kj_GetAge = False

        Dim intAge As Integer

        '生年月日が数値でなければエラー
        If Not (IsNumeric(i_strBirth)) Then
            o_strAge = "?"
            Exit Function
        End If

        '検診年月が数値でなければエラー
        If Not (IsNumeric(i_strKijun)) Then
            o_strAge = "?"
            Exit Function
        End If

        ' The input is expected as 7 characters: era code (1), year within era (2), month (2) and
        ' day (2). Each piece is NUL-terminated for the library structure. Example: "3121105"
        ' gives era "3", year "12", month "11", day "05".
        With gl_era_data_info_tbl_birth
            .era_cd = Mid(i_strBirth, 1, 1) & Chr(0)
            .jp_year = Mid(i_strBirth, 2, 2) & Chr(0)
            .month_Renamed = Mid(i_strBirth, 4, 2) & Chr(0)
            .day_Renamed = Mid(i_strBirth, 6, 2) & Chr(0)
            .era_dat = Chr(0)
            .reserved1 = Chr(0)
        End With

        With gl_era_data_info_tbl_standard
            .era_cd = Mid(i_strKijun, 1, 1) & Chr(0)
            .jp_year = Mid(i_strKijun, 2, 2) & Chr(0)
            .month_Renamed = Mid(i_strKijun, 4, 2) & Chr(0)
            .day_Renamed = Mid(i_strKijun, 6, 2) & Chr(0)
            .era_dat = Chr(0)
            .reserved1 = Chr(0)
        End With
        ' Uses the shared calendar master and its era count. The library's own return code is left
        ' in kj_lngDllRtn.
        If Not (gl_SLD.ConvToAge1(gl_mas_calender_info.era_num, _
                                  gl_mas_calender_info, _
                                  gl_era_data_info_tbl_birth, _
                                  gl_era_data_info_tbl_standard, _
                                  intAge, _
                                  kj_lngDllRtn)) Then
            o_strAge = "?"
        Else
            o_strAge = CStr(intAge)
        End If
        kj_GetAge = True

        Exit Function

' The label shares the function's name. It logs every error that reaches it and leaves the result
' False.
kj_GetAge:
        'エラー処理
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetAge", "年齢取得", "gl_SLD_ConvToAgeから年齢取得", Err.Number, Err.Description)
        o_strAge = "?"
    End Function
#End Region

#Region "コード名取得"
    '********************************************************************************
    '* 機能     : コード名取得
    '* 返り値   : 0         : 正常終了
    '*          : 0以外     : 異常終了
    '********************************************************************************
    Public Function kj_GetCodeName(ByRef i_strSysTblName As String, _
                                   ByRef i_strColName As String, _
                                   ByRef i_strCd As String, _
                                   ByRef i_lngOutType As Integer, _
                                   ByRef o_strCodeNm As String, _
                                   ByRef o_strProcess As String, _
                                   ByRef o_lngDllRtn As Integer) As Boolean

        ' The source is chosen by i_strSysTblName. i_lngOutType 1 picks the long name, any other
        ' value the short or second name. On a lookup failure o_strProcess names the failing step;
        ' missing input or an unknown table name returns False with an empty o_strProcess.
        On Error GoTo kj_GetCodeName

        Dim lngIdx As Integer
        Dim lngMax As Integer
        Dim lngRtn As Integer

        kj_GetCodeName = False
        o_strCodeNm = ""
        o_lngDllRtn = 0
        o_strProcess = ""

        ' Both the table name and the code are required; exits with False and nothing logged.
        If i_strSysTblName = "" Or i_strCd = "" Then
            Exit Function
        End If
        ' The code master lookup needs a column name in addition to the code.
        If i_strSysTblName = "s_gl_mas_code_info_tbl" And i_strColName = "" Then
            Exit Function
        End If

        lngIdx = 0

        If i_strSysTblName = "s_gl_mas_code_info_tbl" Then
            'ｸﾞﾛｰﾊﾞﾙ配列にｾｯﾄ
            If Not (gl_SLT.TxtCodeInfoChg(i_strColName, _
                                          i_strCd, _
                                          gl_mas_code_tbl.code_num, _
                                          gl_mas_code_tbl, _
                                          lngRtn, _
                                          o_lngDllRtn)) Then
                ' o_lngDllRtn keeps the library's code for the caller.
                o_strProcess = "gl_SLT_TxtCodeInfoChg"
                Exit Function
            End If
            With gl_mas_code_tbl
                If i_lngOutType = 1 Then
                    ' lngRtn is the row index returned by TxtCodeInfoChg. The name field is cut at
                    ' its first NUL, which must be present.
                    o_strCodeNm = Trim(Left$(.Code(lngRtn).cd_jp_name1, InStr(.Code(lngRtn).cd_jp_name1, Chr(0)) - 1))
                Else
                    o_strCodeNm = Trim(Left$(.Code(lngRtn).cd_jp_name2, InStr(.Code(lngRtn).cd_jp_name2, Chr(0)) - 1))
                End If
            End With
        Else
            If i_strSysTblName = "s_gl_mas_calendar_info_tbl" Then
                With gl_mas_calender_info
                    ' Linear scan over era_num entries matching output_cd. The first match wins
                    ' because of Exit For.
                    lngMax = .era_num - 1
                    For lngIdx = 0 To lngMax
                        If i_strCd = Trim(Left$(.era(lngIdx).output_cd, InStr(.era(lngIdx).output_cd, Chr(0)) - 1)) Then
                            If i_lngOutType = 1 Then
                                o_strCodeNm = Trim(Left$(.era(lngIdx).era_name, InStr(.era(lngIdx).era_name, Chr(0)) - 1))
                            Else
                                o_strCodeNm = Trim(Left$(.era(lngIdx).short_era_name, InStr(.era(lngIdx).short_era_name, Chr(0)) - 1))
                            End If
                            Exit For
                        End If
                    Next lngIdx

                    ' An empty name means no era matched, so this function's own name is reported
                    ' as the failing step.
                    If o_strCodeNm = "" Then
                        o_strProcess = "kj_GetCodeName"
                        Exit Function
                    End If
                End With
            Else
                ' kj_strCyousa_Cd must convert with CInt; otherwise the error goes to the label.
                If i_strSysTblName = "kj_hkn_info.txt" Then
                    If Not (kj_KJLH_HokenOffGet(i_strCd, _
                                     CInt(kj_strCyousa_Cd), _
                                     kj_hoken_tbl_rec.hoken_num, _
                                     kj_hoken_tbl_rec, _
                                     lngRtn, _
                                     o_lngDllRtn)) Then
                        o_strProcess = "kj_KJLH_HokenOffGet"
                        Exit Function
                    End If
                    With kj_hoken_tbl_rec
                        ' hoken_nam is a byte field decoded with code page 932 and cut at its
                        ' first NUL.
                        o_strCodeNm = Trim(Left$(Encoding.GetEncoding(932).GetString(.dat(lngRtn).hoken_nam), InStr(Encoding.GetEncoding(932).GetString(.dat(lngRtn).hoken_nam), Chr(0)) - 1))
                    End With
                Else
                    ' An unrecognized table name returns False without setting o_strProcess.
                    Exit Function

                End If
            End If
        End If

        kj_GetCodeName = True                               'ﾘﾀｰﾝ値の設定

        Exit Function

        'エラー処理
kj_GetCodeName:
        ' Only runtime errors are logged; lookup failures exit before this point.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetCodeName", "コード名取得", "コード名取得", Err.Number, Err.Description)
        End If

    End Function
#End Region

#Region "調査票ﾘｽﾄﾌｫｰﾏｯﾄ作成処理"

    Public Function kj_PrintErrLst(ByRef i_lngChousaKnd As String, ByRef o_lngRtnCd As Integer) As Boolean

        ' i_lngChousaKnd is a String converted with CInt at the call, so non-numeric text raises
        ' an error and goes to the label.
        On Error GoTo kj_PrintErrLst

        kj_strMsgY = "kj_PrintErrLst"
        o_lngRtnCd = 0

        Dim c As Short
        Dim i As IntPtr
        Dim p As IntPtr
        ' 20 characters are 40 bytes of .NET string memory, used as the target for the search key
        ' structure.
        Dim buf As String = New String(vbNullChar, 20)
        Dim buffer As IntPtr
        Dim hGCH As GCHandle
        Dim hGCH2 As GCHandle

        ' Pinning keeps the address fixed until Free. i keeps the start of the search key while p
        ' moves on.
        hGCH = GCHandle.Alloc(buf, GCHandleType.Pinned)
        p = hGCH.AddrOfPinnedObject
        i = p
        Marshal.StructureToPtr(kj_search_key_tbl_rec, p, False)

        ' 64 characters, or 128 bytes, are reserved per record_rec, and the print records are
        ' written one after another from buffer.
        buf = New String(vbNullChar, 64 * kj_search_key_tbl_rec.record_rec)
        hGCH2 = GCHandle.Alloc(buf, GCHandleType.Pinned)
        p = hGCH2.AddrOfPinnedObject
        buffer = p

        ' UBound walks every element of kj_print_rec. The pointer advances by the marshaled size
        ' of kj_data_result_tbl for each record.
        For c = 0 To UBound(kj_print_rec)
            Marshal.StructureToPtr(kj_print_rec(c), p, False)
            p = p.ToInt64 + Marshal.SizeOf(GetType(kj_data_result_tbl))
        Next

        'ﾘｽﾄ作成
        o_lngRtnCd = KJLH_CyosaLst(CInt(i_lngChousaKnd), i, buffer)

        ' A non-zero native result jumps to the label with Err.Number 0, which shows message B0080
        ' with the return code and kj_strRec_No.
        If o_lngRtnCd <> 0 Then
            kj_strMsgY = "KJL_ErrLstWrite"
            GoTo kj_PrintErrLst
        Else
            'ﾒﾓﾘ解放
            hGCH.Free()
            ' Both handles are freed before leaving, so the native call must not keep the
            ' addresses.
            hGCH2.Free()
            ' Clears the shared message fields so a later kj_DispMsgBox does not show stale text.
            kj_strMsgCd = ""
            kj_strMsgX = ""
            kj_strMsgY = ""
            kj_strMsgZ = ""
            kj_PrintErrLst = True
            Exit Function
        End If

kj_PrintErrLst:
        ' Runtime errors are logged. Non-zero native results instead fill the kj_strMsg fields and
        ' show the message box.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_PrintErrLst", "調査票ﾘｽﾄﾌｫｰﾏｯﾄ作成処理", "KJL_ErrLstWriteにてﾘｽﾄ作成", Err.Number, Err.Description)
        Else
            kj_strMsgCd = "B0080"
            kj_strMsgX = "調査票ﾘｽﾄﾌｫｰﾏｯﾄ作成処理"
            kj_strMsgZ = "RTN = " & CStr(o_lngRtnCd) & " REC_NO = " & kj_strRec_No
            kj_DispMsgBox()
        End If

        'ﾒﾓﾘ解放
        If hGCH.IsAllocated Then hGCH.Free()
        ' IsAllocated lets the label free only handles that were actually allocated, whether the
        ' error came before or after the native call.
        If hGCH2.IsAllocated Then hGCH2.Free()

        kj_PrintErrLst = False

    End Function

#End Region

End Module
