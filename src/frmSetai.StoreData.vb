' Copies what the user entered on the six grids ssSetai_0 to ssSetai_5 into the shared fixed-width
' records held in kj_HFVariable_v08: the header record, the details record, and a 13-slot array of
' member records with a parallel age array. Each cell is read as text, trimmed, passed with a
' width to kj_GetNoKanma or kj_GetNoKanmaSpace, and stored as a char array. When kj_lngSagyouKbn
' is 1, the header is rebuilt first, and its record number comes from RecordGet. After the grids,
' Set_D00_A17 runs, and then the trimmed A_21 value decides whether SE_All_Details_Get fills
' kj_se_details_All_rec or that array is cut back to one element. Any runtime error goes to a
' logging handler, and SetData returns False.
Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

#Region "  システム共通関数 "
#Region "  [SetData] 格納処理 "
    '************************************************************************************************
    '  関数名 : SetData()
    '  Return Value:  True  - 正常
    '                 False - 異常
    '************************************************************************************************
    Public Function SetData() As Boolean

        ' Row index, 1-based; each GetText call subtracts one because the grid cells are addressed
        ' from 0.
        Dim i As Integer        '行カウンタ
        ' Column index, 1-based like i; the Select Case branches below are written against these
        ' 1-based numbers.
        Dim j As Integer        'カラムカウンタ
        ' Record number for the header: 1 when nothing can be counted, otherwise one more than the
        ' count RecordGet reports.
        Dim lngRecCnt As Integer    'レコード数
        ' Raw cell value from GetText; every use converts it with CStr and trims it before mapping
        ' it to a field.
        Dim Val As Object       'シートデータ
        Dim Data As String = ""

        ' Used as the index when blanking the member array, and then reused while scanning each
        ' row of ssSetai_5.
        Dim lngCnt As Integer
        ' Slot of kj_se_private_rec and kj_se_Age that receives the current ssSetai_5 row; it
        ' advances once per grid row, whether or not the row is blank.
        Dim lngSvCnt As Integer

        ' Accumulates the three cells (columns 6, 7 and 8 of ssSetai_5) that are joined into D_05;
        ' column 6 overwrites it, so each row starts afresh.
        Dim strBirth As String = ""

        ' From here on, any runtime error jumps to ERR_SYORI, which logs it; no Resume follows, so
        ' the function ends there with its result still False.
        On Error GoTo ERR_SYORI

        ' The result stays False unless the end of the body is reached, so a caller sees True only
        ' when every grid was copied without an error.
        SetData = False

        ' This outer With supplies the object for .RecordGet below; the inner With on
        ' kj_se_details_rec takes over for the grid fields.
        With kj_HFVariable_v08.gl_SLT
            'ヘッダ部情報

            If kj_HFVariable_v08.kj_lngSagyouKbn = 1 Then
                ' Header fields are rebuilt only in work mode 1; in other modes the header already
                ' held in kj_header_rec is kept, apart from A_22 and A_23, which the ssSetai_1
                ' loop always overwrites.
                kj_HFVariable_v08.kj_header_rec.H_Year = kj_HFVariable_v08.kj_strIniValNendoS.ToCharArray
                ' When hoken_num is 0, the data file is not consulted, and the new record is
                ' numbered 1.
                If kj_HFVariable_v08.kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then
                    lngRecCnt = 1
                Else
                    ' RecordGet is asked about the file kj_strIniDatDir\kj_strTargetCyosaDat and
                    ' reports its record count through lngRecCnt; a False result is treated as "no
                    ' records yet".
                    If Not (.RecordGet(kj_HFVariable_v08.kj_strIniDatDir & "\" & kj_HFVariable_v08.kj_strTargetCyosaDat, lngRecCnt, kj_HFVariable_v08.kj_lngDllRtn)) Then
                        ' The return code is cleared on this path so that a failed count does not
                        ' leave a nonzero kj_lngDllRtn for later callers; numbering restarts at 1.
                        kj_HFVariable_v08.kj_lngDllRtn = 0
                        lngRecCnt = 1
                    Else
                        ' The new record follows the existing ones: if RecordGet reports 4, the
                        ' header gets record number 5.
                        lngRecCnt = lngRecCnt + 1
                    End If
                End If
                ' The number goes through kj_GetNoKanma with 10 as its width argument; this same
                ' H_Record is later passed, as a string, to SE_All_Details_Get.
                kj_HFVariable_v08.kj_header_rec.H_Record = kj_HFCommon_v08.kj_GetNoKanma(CStr(lngRecCnt), 10).ToCharArray
                kj_HFVariable_v08.kj_header_rec.H_Chosa_knd = "2" '調査種別
                kj_HFVariable_v08.kj_header_rec.H_Make_kbn = "2" '作成区分
                ' The creation date and time are left blank (8 and 6 spaces) rather than stamped
                ' here.
                kj_HFVariable_v08.kj_header_rec.H_Make_date = Space(8)      '作成日時
                kj_HFVariable_v08.kj_header_rec.H_Err_Flg = "0" 'エラーフラグ
                kj_HFVariable_v08.kj_header_rec.H_Ret_Flg = " " '帰りフラグ
                kj_HFVariable_v08.kj_header_rec.H_Punch_Flg = " " 'パンチフラグ
                kj_HFVariable_v08.kj_header_rec.H_Reserved01 = Space(2) '予約
                kj_HFVariable_v08.kj_header_rec.H_Reserved02 = Space(1) '予約
                kj_HFVariable_v08.kj_header_rec.H_Del_flg = " " '削除フラグ
                kj_HFVariable_v08.kj_header_rec.H_Make_time1 = Space(6) '作成時刻
                ' A_22 and A_23 are blanked before the grid loop runs, so columns 7 and 8 of
                ' ssSetai_1, which are read later, replace these spaces; reversing the order would
                ' erase the user's entries.
                kj_HFVariable_v08.kj_header_rec.A_22 = Space(2)  '継続後照会場所コード
                kj_HFVariable_v08.kj_header_rec.A_23 = Space(11)  '継続後備考

            End If

            '世帯主関連情報 D-02-1_01･02 
            With kj_HFVariable_v08.kj_se_details_rec
                ' Only row 0 and the first two columns of ssSetai_0 are mapped; any further
                ' columns are read but fall through the Select Case.
                For j = 1 To ssSetai_0.ActiveSheet.ColumnCount
                    Val = ssSetai_0.ActiveSheet.GetText(0, j - 1)
                    Data = Trim$(CStr(Val))
                    Select Case j
                        Case 1
                            ' Width 2 for A_01 and width 3 for A_02, as passed to kj_GetNoKanma.
                            .A_01 = kj_HFCommon_v08.kj_GetNoKanma(Data, 2).ToCharArray       '登録記号番号
                        Case 2
                            .A_02 = kj_HFCommon_v08.kj_GetNoKanma(Data, 3).ToCharArray      '処理年月日
                    End Select
                Next

                ' Only row 0 of ssSetai_1 is read; columns 1 to 18 are mapped, and any later
                ' columns are ignored.
                For j = 1 To ssSetai_1.ActiveSheet.ColumnCount
                    Val = ssSetai_1.ActiveSheet.GetText(0, j - 1)
                    Data = Trim$(CStr(Val))
                    Select Case j
                        Case 1
                            ' A blank cell is stored directly as two spaces instead of going
                            ' through kj_GetNoKanma, which here handles only non-blank text.
                            If Data = "" Then
                                .A_03 = Space(2).ToCharArray 'レコード番号
                            Else
                                .A_03 = kj_HFCommon_v08.kj_GetNoKanma(Data, 2).ToCharArray 'レコード番号
                            End If
                        Case 2
                            ' Single-character code columns keep just the first character of the
                            ' cell, so a cell showing "2 description" is stored as "2".
                            Data = Trim$(Strings.Left(Data, 1))
                            .A_04 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'エラーフラグ
                        Case 3
                            If Data = "" Then
                                .A_05 = Space(6).ToCharArray 'データ区分
                            Else
                                ' Same blank handling as A_03, with a width of 6.
                                .A_05 = kj_HFCommon_v08.kj_GetNoKanma(Data, 6).ToCharArray '被保険者証Ｎo
                            End If
                        Case 4
                            Data = Trim$(Strings.Left(Data, 1))
                            .A_06 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'データ区分
                        Case 5
                            Data = Trim$(Strings.Left(Data, 1))
                            .A_07 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'データ区分
                        Case 6
                            Data = Trim$(Strings.Left(Data, 1))
                            .A_08 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'データ区分
                        Case 7
                            ' Columns 7 and 8 go to the header record, not to kj_se_details_rec,
                            ' and they are written in every work mode.
                            kj_HFVariable_v08.kj_header_rec.A_22 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 2).ToCharArray  '継続後照会場所コード
                        Case 8
                            kj_HFVariable_v08.kj_header_rec.A_23 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray  '継続後備考
                        Case 9
                            Data = Trim$(Strings.Left(Data, 1))
                            .A_09 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray '事由コード
                        Case 10
                            Data = Trim$(Strings.Left(Data, 1))
                            ' The field numbers do not follow the column order: column 10 fills
                            ' A_11, columns 11 to 16 fill A_13, A_14, A_18, A_19, A_15 and A_16,
                            ' and columns 17 and 18 fill A_20 and A_21.
                            .A_11 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray  'システム処理区分
                        Case 11
                            .A_13 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray  '事由発生日
                        Case 12
                            .A_14 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray  '事由記載日
                        Case 13
                            .A_18 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray  '生年月日 
                        Case 14
                            .A_19 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray '生年月日 
                        Case 15
                            .A_15 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray  '届発生日
                        Case 16
                            .A_16 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray  '届出日
                        Case 17
                            Data = Trim$(Strings.Left(Data, 1))
                            .A_20 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray  '続柄コード
                        Case 18
                            Data = Trim$(Strings.Left(Data, 1))
                            ' A_21, taken from column 18, is the value that later selects the
                            ' SE_All_Details_Get variant, so changing this column mapping changes
                            ' that branch.
                            .A_21 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray  '性別コード 
                    End Select
                Next


                '世帯主関連情報 D-02-1_03
                For i = 1 To ssSetai_2.ActiveSheet.RowCount
                    ' ssSetai_2 is read as a 3-row table; row 1 fills B_01 to B_10, row 2 fills
                    ' B_21 to B_30, and row 3 fills B_41 to B_50.
                    For j = 1 To ssSetai_2.ActiveSheet.ColumnCount
                        Val = ssSetai_2.ActiveSheet.GetText((i - 1), (j - 1))
                        Data = Trim$(CStr(Val))
                        ' Rows past the third and columns past the tenth are read but fall through
                        ' both Select Case blocks, so they are ignored.
                        Select Case i
                            Case 1
                                Select Case j
                                    Case 1
                                        ' The per-column widths are 11, 11, 9, 9, 12, 8, 12, 12,
                                        ' 9, 12, and they repeat in the same order for each of the
                                        ' three rows.
                                        .B_01 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .B_02 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .B_03 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .B_04 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .B_05 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .B_06 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .B_07 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .B_08 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .B_09 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 10
                                        .B_10 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                End Select
                            Case 2
                                Select Case j
                                    Case 1
                                        ' Second row: same widths as row 1, shifted into the B_2x
                                        ' fields.
                                        .B_21 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .B_22 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .B_23 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .B_24 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .B_25 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .B_26 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .B_27 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .B_28 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .B_29 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 10
                                        .B_30 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                End Select
                            Case 3
                                Select Case j
                                    Case 1
                                        ' Third row: same widths again, into the B_4x fields.
                                        .B_41 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .B_42 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .B_43 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .B_44 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .B_45 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .B_46 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .B_47 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .B_48 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .B_49 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 10
                                        .B_50 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                End Select
                        End Select
                    Next
                Next

                '世帯関連情報 E-02-1_01
                For i = 1 To ssSetai_3.ActiveSheet.RowCount
                    ' ssSetai_3 follows the ssSetai_2 pattern with nine columns: rows 1 to 3 fill
                    ' E_01 to E_09, E_21 to E_29 and E_41 to E_49.
                    For j = 1 To ssSetai_3.ActiveSheet.ColumnCount
                        Val = ssSetai_3.ActiveSheet.GetText((i - 1), (j - 1))
                        Data = Trim$(CStr(Val))
                        ' The widths match the first nine columns of ssSetai_2; a tenth column, if
                        ' present, is ignored.
                        Select Case i
                            Case 1
                                Select Case j
                                    Case 1
                                        .E_01 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .E_02 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .E_03 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .E_04 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .E_05 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .E_06 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .E_07 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .E_08 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .E_09 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                End Select
                            Case 2
                                Select Case j
                                    Case 1
                                        ' Second row of ssSetai_3, written to the E_2x fields.
                                        .E_21 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .E_22 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .E_23 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .E_24 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .E_25 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .E_26 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .E_27 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .E_28 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .E_29 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                End Select
                            Case 3
                                Select Case j
                                    Case 1
                                        ' Third row of ssSetai_3, written to the E_4x fields.
                                        .E_41 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .E_42 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .E_43 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .E_44 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .E_45 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .E_46 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .E_47 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .E_48 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .E_49 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                End Select
                        End Select
                    Next
                Next

                '世帯市町村情報 C-02-1_01
                For i = 1 To ssSetai_4.ActiveSheet.RowCount
                    ' ssSetai_4 repeats the same nine-column, three-row layout into the C_ fields:
                    ' C_01 to C_09, C_21 to C_29 and C_41 to C_49.
                    For j = 1 To ssSetai_4.ActiveSheet.ColumnCount
                        Val = ssSetai_4.ActiveSheet.GetText((i - 1), (j - 1))
                        Data = Trim$(CStr(Val))
                        Select Case i
                            Case 1
                                Select Case j
                                    Case 1
                                        .C_01 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .C_02 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .C_03 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .C_04 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .C_05 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .C_06 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .C_07 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .C_08 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .C_09 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                End Select
                            Case 2
                                Select Case j
                                    Case 1
                                        ' Second row of ssSetai_4, written to the C_2x fields.
                                        .C_21 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .C_22 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .C_23 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .C_24 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .C_25 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .C_26 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .C_27 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .C_28 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .C_29 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                End Select
                            Case 3
                                Select Case j
                                    Case 1
                                        ' Third row of ssSetai_4, written to the C_4x fields.
                                        .C_41 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 2
                                        .C_42 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 11).ToCharArray
                                    Case 3
                                        .C_43 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 4
                                        .C_44 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                    Case 5
                                        .C_45 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 6
                                        .C_46 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray
                                    Case 7
                                        .C_47 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 8
                                        .C_48 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 12).ToCharArray
                                    Case 9
                                        .C_49 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 9).ToCharArray
                                End Select
                        End Select
                    Next
                Next
            End With

            '世帯員関連情報 D-02-2
            ReDim kj_HFVariable_v08.kj_se_private_rec(12)
            ' Both arrays are re-created with indexes 0 to 12 (13 slots), which discards any
            ' member data from an earlier call.
            ReDim kj_HFVariable_v08.kj_se_Age(12)
            ' Every slot is filled with spaces at each field's width, so slots that no grid row
            ' reaches still hold correctly sized blank fields; D_05 gets 5 spaces to match the
            ' 1+2+2 characters assembled below.
            For lngCnt = 0 To UBound(kj_HFVariable_v08.kj_se_private_rec)
                ' Age strings start empty, not space-padded; only rows read from the grid replace
                ' them.
                kj_HFVariable_v08.kj_se_Age(lngCnt) = ""
                With kj_HFVariable_v08.kj_se_private_rec(lngCnt)
                    .SETAI_REC_NO = Space(2).ToCharArray
                    .D_02 = Space(1).ToCharArray
                    .D_03 = Space(1).ToCharArray
                    .D_04 = Space(1).ToCharArray
                    .D_05 = Space(5).ToCharArray
                    .D_06 = Space(1).ToCharArray
                    .D_07 = Space(2).ToCharArray
                    .D_08 = Space(10).ToCharArray
                    .D_12 = Space(8).ToCharArray
                    .D_13 = Space(10).ToCharArray
                    .D_15 = Space(6).ToCharArray
                    .D_16 = Space(10).ToCharArray
                    .D_17 = Space(10).ToCharArray
                End With
            Next
            ' The first grid row goes to slot 0.
            lngSvCnt = 0
            ' The last row of ssSetai_5 is not read, because the loop stops at RowCount - 1; with
            ' 14 usable rows, slots 0 to 12 are filled, and a 15th usable row would index slot 13,
            ' raise an error and end in ERR_SYORI.
            For i = 1 To ssSetai_5.ActiveSheet.RowCount - 1
                lngCnt = 0
                'レコード数カウント
                For j = 3 To ssSetai_5.ActiveSheet.ColumnCount
                    Val = ssSetai_5.ActiveSheet.GetText((i - 1), (j - 1))
                    Data = Trim$(CStr(Val))
                    If Data = "" Then
                        lngCnt = lngCnt + 1
                    End If
                Next
                ' Column 1 is skipped; columns 2 to 17 are mapped into the slot chosen by
                ' lngSvCnt.
                For j = 2 To ssSetai_5.ActiveSheet.ColumnCount
                    With kj_HFVariable_v08.kj_se_private_rec(lngSvCnt)
                        Val = ssSetai_5.ActiveSheet.GetText((i - 1), (j - 1))
                        Data = Trim$(CStr(Val))
                        Select Case j
                            Case 2
                                Data = Trim$(Data)
                                ' Unlike A_03, a blank record number is not special-cased; it goes
                                ' through kj_GetNoKanma like any other value.
                                .SETAI_REC_NO = kj_HFCommon_v08.kj_GetNoKanma(Data, 2).ToCharArray
                            Case 3
                                Data = Trim$(Strings.Left(Data, 1))
                                .D_02 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'エラーフラグ
                            Case 4
                                Data = Trim$(Strings.Left(Data, 1))
                                .D_03 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'データ区分
                            Case 5
                                Data = Trim$(Strings.Left(Data, 1))
                                .D_04 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'データ区分
                            Case 6
                                Data = Trim$(Strings.Left(Data, 1))
                                ' Column 6 starts strBirth from its first character, and columns 7
                                ' and 8 then append to it; this works only because j runs upward,
                                ' so reordering these cases would corrupt D_05.
                                strBirth = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1) '年齢
                            Case 7
                                Data = Trim$(CStr(Val))
                                If Data = "" Then
                                    ' A blank column 7 contributes two spaces, keeping the later
                                    ' parts at fixed positions.
                                    strBirth = strBirth & Space(2)
                                Else
                                    strBirth = strBirth & kj_HFCommon_v08.kj_GetNoKanma(Data, 2) '年齢
                                End If
                            Case 8
                                Data = Trim$(CStr(Val))
                                If Data = "" Then
                                    ' D_05 is assigned only when column 8 is reached, as column
                                    ' 6's part plus two characters from column 7 and two from
                                    ' column 8; with columns 7 and 8 both blank, that is the first
                                    ' part followed by four spaces.
                                    .D_05 = (strBirth & Space(2)).ToCharArray '生年月日
                                Else
                                    .D_05 = (strBirth & kj_HFCommon_v08.kj_GetNoKanma(Data, 2)).ToCharArray '生年月日
                                End If
                            Case 9
                                ' The age is kept in the parallel kj_se_Age array at the same
                                ' index as the member record, as trimmed text with no width
                                ' formatting.
                                kj_HFVariable_v08.kj_se_Age(lngSvCnt) = Trim$(CStr(Val))
                            Case 10
                                Data = Trim$(Strings.Left(Data, 1))
                                .D_06 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 1).ToCharArray 'データ区分
                            Case 11
                                ' The relationship code keeps two characters, unlike the
                                ' one-character code columns.
                                Data = Trim$(Strings.Left(Data, 2))
                                .D_07 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 2).ToCharArray '続柄コード
                            Case 12
                                .D_08 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 10).ToCharArray '被保険者氏名
                            Case 13
                                .D_12 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 8).ToCharArray '共済番号
                            Case 14
                                .D_13 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 10).ToCharArray '退職年月日
                            Case 15
                                .D_15 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 6).ToCharArray  '届発生日
                            Case 16
                                .D_16 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 10).ToCharArray '届出日
                            Case 17
                                .D_17 = kj_HFCommon_v08.kj_GetNoKanmaSpace(Data, 10).ToCharArray '届出日
                        End Select
                    End With
                Next
                ' Advances to the next slot even if every cell in the row was blank, so slot
                ' numbers follow grid row numbers.
                lngSvCnt = lngSvCnt + 1
            Next
            ' Runs only after the header, the details record and the whole member array have been
            ' filled from the grids.
            Set_D00_A17()
            With kj_HFVariable_v08.kj_se_details_rec
                ' Branches on the A_21 value taken from column 18 of ssSetai_1; trimming means a
                ' blank field falls to Case Else.
                Select Case Trim$(CStr(.A_21))
                    Case "3", "5"
                        ' Codes 3 and 5 share one call, which is passed the header record number
                        ' as a string together with the selector "3,5".
                        Call SE_All_Details_Get(CStr(kj_HFVariable_v08.kj_header_rec.H_Record), "3,5") '形式DataをRecordへ書込み
                    Case "1" 'フッティング
                        Call SE_All_Details_Get(CStr(kj_HFVariable_v08.kj_header_rec.H_Record), "1") '形式DataをRecordへ書込み
                    Case Else
                        ' Any other code leaves kj_se_details_All_rec with a single element at
                        ' index 0, replacing whatever it held before.
                        ReDim kj_HFVariable_v08.kj_se_details_All_rec(0)
                End Select
            End With
            ' Reached only when every step above completed without raising an error.
            SetData = True

        End With
        ' Keeps the normal path from falling through into the error handler.
        Exit Function

ERR_SYORI:

        ' Writes the program name, the log path built from kj_strIniLogDir and kj_strIniSysLog,
        ' this method's location, and Err.Number and Err.Description; records that were partly
        ' filled before the error are left as they are.
        kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, _
                            kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, _
                            "frmSetai.SetData", _
                            "データ編集", _
                            "画面上のデータを構造体へ格納", _
                            Err.Number, _
                            Err.Description)

    End Function
#End Region
#End Region

End Class
