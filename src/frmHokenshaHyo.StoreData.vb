Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.ComponentModel
Imports System.Windows.Forms


Partial Friend Class frmHokenshaHyo
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 画面上のデータを構造体へ格納
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function SetData() As Boolean
        ' lngCnt is given to RecordGet as an argument and then holds the basis for the new record
        ' number; when RecordGet fails, or the table has no data, it is set to 1.
        Dim lngCnt As Integer
        Dim strSURYO As String = ""
        Dim i As Integer
        ' j is declared Object and holds the CStr of each cell's text; with Option Strict Off,
        ' Trim(j) and Strings.Left(Trim(j), 2) convert it late.
        Dim j As Object

        '********************************************************************************
        'ここから下のソースコードがエラー発生時のジャンプ先となります
        '********************************************************************************
        On Error GoTo ErrorHandler
        '------------------------------------------------------------
        '   ローカル変数初期化
        '------------------------------------------------------------
        SetData = False

        '------------------------------------------------------------
        '   共通情報（ヘッダーレコード）
        '------------------------------------------------------------
        If kj_HFVariable_v08.kj_lngSagyouKbn = 1 Then   'データ新規作成
            ' The header is built only for new data (kj_lngSagyouKbn = 1); in any other mode
            ' kj_header_rec keeps whatever values it already held, and only the detail fields
            ' below are refreshed.
            With kj_HFVariable_v08.kj_header_rec
                .H_Year = kj_strIniValNendoS
                ' With hoken_num at 0 the data file is not read at all, and numbering starts at 1.
                If kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then 'まだ一件もデータがない場合
                    lngCnt = 1                      'レコード№は“１”
                Else
                    With kj_HFVariable_v08.gl_SLT
                        ' RecordGet reads from the path kj_strIniDatDir & "\" &
                        ' kj_strTargetCyosaDat; on failure kj_lngDllRtn is cleared to 0 and
                        ' numbering falls back to 1 instead of raising an error.
                        If Not .RecordGet(kj_strIniDatDir & "\" & kj_strTargetCyosaDat, lngCnt, kj_lngDllRtn) Then  '取得失敗
                            kj_lngDllRtn = 0
                            lngCnt = 1    'レコード№は“１”
                        Else
                            ' Example: if RecordGet returns True with lngCnt = 5, the new header
                            ' gets record number 6.
                            lngCnt = lngCnt + 1     '最後のレコードの次のレコード№をセット
                        End If
                    End With
                End If
                ' The number goes through CStr, then kj_GetNoKanma with width 10; lngCnt = 6 is
                ' passed as "6" with 10.
                .H_Record = kj_GetNoKanma(CStr(lngCnt), 10)
                .H_Chosa_knd = "1"
                .H_Make_kbn = "2"                             '作成区分:2　新規追加:1 上書:2
                ' The blank fields are filled with spaces of widths 8, 2, 1, 6, 2 and 11; the
                ' single-character flags get " ", and Err_Flg gets "0".
                .H_Make_date = Space(8)
                .H_Err_Flg = "0"
                .H_Ret_Flg = " "
                .H_Punch_Flg = " "
                .H_Reserved01 = Space(2)
                .H_Reserved02 = Space(1)
                .H_Del_flg = " "
                .H_Make_time1 = Space(6)
                .A_22 = Space(2)
                .A_23 = Space(11)
            End With
        End If

        ' From here every field is read from the screen in every mode, including modes where the
        ' header above was skipped.
        With kj_hs_details_rec

            ' The loop runs to the sheet's ColumnCount, but only columns 1 to 3 are mapped. Extra
            ' columns are read and ignored; with fewer columns, the unmapped fields keep their
            ' earlier values.
            For i = 1 To ssHokensha_0.ActiveSheet.ColumnCount

                ' GetText takes a zero-based row and column, so loop index i reads column i - 1 of
                ' row 0.
                j = CStr(ssHokensha_0.ActiveSheet.GetText(0, i - 1))
                strSURYO = Trim(j)
                Select Case i
                    Case 1
                        .H_01 = kj_GetNoKanma(strSURYO, 2)
                    Case 2
                        .H_02 = kj_GetNoKanma(strSURYO, 3)
                    Case 3
                        ' Column 3 keeps only the first two characters of the trimmed text,
                        ' trimmed again; for example "05 abc" becomes "05" before it goes to
                        ' kj_GetNoKanma with width 2.
                        strSURYO = Trim(Strings.Left(Trim(j), 2))
                        .H_03 = kj_GetNoKanma(strSURYO, 2)
                End Select
            Next

            ' Row 0 of ssHokensha_2 fills H_04 to H_07 in column order, each through
            ' kj_GetNoKanmaSpace with width 12. As above, columns past the fourth are ignored.
            For i = 1 To ssHokensha_2.ActiveSheet.ColumnCount

                j = CStr(ssHokensha_2.ActiveSheet.GetText(0, i - 1))
                strSURYO = Trim(j)
                Select Case i
                    Case 1
                        .H_04 = kj_GetNoKanmaSpace(strSURYO, 12)
                    Case 2
                        .H_05 = kj_GetNoKanmaSpace(strSURYO, 12)
                    Case 3
                        .H_06 = kj_GetNoKanmaSpace(strSURYO, 12)
                    Case 4
                        .H_07 = kj_GetNoKanmaSpace(strSURYO, 12)
                End Select
            Next


            ' Column 0 of ssHokensha_1 fills K_01 to K_20 from rows 0 to 19, the row index being
            ' the field number minus one. Each uses width 7.
            j = CStr(ssHokensha_1.ActiveSheet.GetText(0, 0))
            strSURYO = Trim(j)
            .K_01 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(1, 0))
            strSURYO = Trim(j)
            .K_02 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(2, 0))
            strSURYO = Trim(j)
            .K_03 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(3, 0))
            strSURYO = Trim(j)
            .K_04 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(4, 0))
            strSURYO = Trim(j)
            .K_05 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(5, 0))
            strSURYO = Trim(j)
            .K_06 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(6, 0))
            strSURYO = Trim(j)
            .K_07 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(7, 0))
            strSURYO = Trim(j)
            .K_08 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(8, 0))
            strSURYO = Trim(j)
            .K_09 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(9, 0))
            strSURYO = Trim(j)
            .K_10 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(10, 0))
            strSURYO = Trim(j)
            .K_11 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(11, 0))
            strSURYO = Trim(j)
            .K_12 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(12, 0))
            strSURYO = Trim(j)
            .K_13 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(13, 0))
            strSURYO = Trim(j)
            .K_14 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(14, 0))
            strSURYO = Trim(j)
            .K_15 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(15, 0))
            strSURYO = Trim(j)
            .K_16 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(16, 0))
            strSURYO = Trim(j)
            .K_17 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(17, 0))
            strSURYO = Trim(j)
            .K_18 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(18, 0))
            strSURYO = Trim(j)
            .K_19 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(19, 0))
            strSURYO = Trim(j)
            .K_20 = kj_GetNoKanmaSpace(strSURYO, 7)


            ' Column 1 of ssHokensha_1 fills I_01 to I_16 from rows 0 to 15, with the same width 7
            ' and the same row-to-field rule as the K fields.
            j = CStr(ssHokensha_1.ActiveSheet.GetText(0, 1))
            strSURYO = Trim(j)
            .I_01 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(1, 1))
            strSURYO = Trim(j)
            .I_02 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(2, 1))
            strSURYO = Trim(j)
            .I_03 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(3, 1))
            strSURYO = Trim(j)
            .I_04 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(4, 1))
            strSURYO = Trim(j)
            .I_05 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(5, 1))
            strSURYO = Trim(j)
            .I_06 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(6, 1))
            strSURYO = Trim(j)
            .I_07 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(7, 1))
            strSURYO = Trim(j)
            .I_08 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(8, 1))
            strSURYO = Trim(j)
            .I_09 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(9, 1))
            strSURYO = Trim(j)
            .I_10 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(10, 1))
            strSURYO = Trim(j)
            .I_11 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(11, 1))
            strSURYO = Trim(j)
            .I_12 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(12, 1))
            strSURYO = Trim(j)
            .I_13 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(13, 1))
            strSURYO = Trim(j)
            .I_14 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(14, 1))
            strSURYO = Trim(j)
            .I_15 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(15, 1))
            strSURYO = Trim(j)
            .I_16 = kj_GetNoKanmaSpace(strSURYO, 7)

            ' Column 2 of ssHokensha_1 fills the T fields by the same row-to-field rule, rows 0 to
            ' 13 giving T_01 to T_14.
            j = CStr(ssHokensha_1.ActiveSheet.GetText(0, 2))
            strSURYO = Trim(j)
            .T_01 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(1, 2))
            strSURYO = Trim(j)
            .T_02 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(2, 2))
            strSURYO = Trim(j)
            .T_03 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(3, 2))
            strSURYO = Trim(j)
            .T_04 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(4, 2))
            strSURYO = Trim(j)
            .T_05 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(5, 2))
            strSURYO = Trim(j)
            .T_06 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(6, 2))
            strSURYO = Trim(j)
            .T_07 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(7, 2))
            strSURYO = Trim(j)
            .T_08 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(8, 2))
            strSURYO = Trim(j)
            .T_09 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(9, 2))
            strSURYO = Trim(j)
            .T_10 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(10, 2))
            strSURYO = Trim(j)
            .T_11 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(11, 2))
            strSURYO = Trim(j)
            .T_12 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(12, 2))
            strSURYO = Trim(j)
            .T_13 = kj_GetNoKanmaSpace(strSURYO, 7)
            j = CStr(ssHokensha_1.ActiveSheet.GetText(13, 2))
            strSURYO = Trim(j)
            .T_14 = kj_GetNoKanmaSpace(strSURYO, 7)
            ' Row 15 goes to T_16. Row 14 is not read, and T_15 is not assigned in this method, so
            ' it keeps whatever value the structure already held.
            j = CStr(ssHokensha_1.ActiveSheet.GetText(15, 2))
            strSURYO = Trim(j)
            .T_16 = kj_GetNoKanmaSpace(strSURYO, 7)

        End With

        ' True is reached only when every read and assignment above ran without a runtime error.
        SetData = True
        Exit Function

        '********************************************************************************
        '   エラー時のジャンプ先
        '********************************************************************************
ErrorHandler:
        ' The error is logged through gl_Com.VbErrorVB6 with the program name, the log file path,
        ' this method's name, and Err.Number and Err.Description. SetData then stays False, and
        ' kj_hs_details_rec may be left partly updated, with fields before the failing cell
        ' already overwritten.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmHokenshaHyo.SetData", "データ編集", "画面上のデータを構造体へ格納", Err.Number, Err.Description)
    End Function

End Class
