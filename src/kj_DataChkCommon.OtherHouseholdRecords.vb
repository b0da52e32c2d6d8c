' Reads a fixed-width data file line by line and collects, into the shared array
' kj_HFVariable_v08.kj_se_details_All_rec, the detail records of every row except those excluded
' by three filters. Each line is split into a 50-character header and a 934-character detail part,
' which the two buffer structures hold (VBFixedArray(49) and VBFixedArray(933) give upper bounds,
' hence 50 and 934). The header fields decide whether the row is skipped: a delete flag of "1", or
' a header key equal to str_Rec_No. An optional comma-separated list then restricts kept rows by
' their A_21 value.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module kj_DataChkCommon
#Region "被災者　ヘッダー共用体"
    ' ***************************************************************************
    ' 被災者　ヘッダー共用体
    '
    '
    ' ***************************************************************************
    Structure ptypBuff_Head
        'ヘッダー情報
        <VBFixedArray(49)> Public strBuff() As Char
    End Structure
#End Region

#Region "被災者　明細共用体"
    ' ***************************************************************************
    ' 被災者　明細　共用体
    '
    '
    ' ***************************************************************************
    Structure ptypBuff_Detail
        '明細情報
        <VBFixedArray(933)> Public strBuff() As Char
    End Structure
#End Region

    ''' <summary>
    ''' 他保険者情報取得
    ''' 
    ''' 2018.11.28 00.0.0 新規作成
    ''' </summary>
    ''' <param name="str_Rec_No"></param>
    ''' <param name="str_A21"></param>
    ''' <returns>True：取得成功</returns>
    Public Function SE_All_Details_Get(ByVal str_Rec_No As String, Optional ByVal str_A21 As String = "") As Boolean

        ' Any run-time error from here on jumps to PGM_ERR, so the function returns False and the
        ' error is logged rather than thrown to the caller.
        On Error GoTo PGM_ERR                             '処理中にエラーが発生するとPGM_ERRへジャンプ

        ' False is the result for every early exit, including the missing-file case below; only a
        ' complete pass over the file reaches Return True.
        SE_All_Details_Get = False
        ' The wait cursor is reset to Default only in the error block.
        Cursor.Current = Cursors.WaitCursor

        Dim kj_FileName As String                'SEファイル名
        Dim arrWk As Object
        Dim ff As Integer
        Dim i_count As Integer

        Dim CSV_Line As String
        i_count = 0
        ' Resets the shared result array to a single element on every call, so results from an
        ' earlier call never survive. Index 0 is never filled: kept records start at index 1, and
        ' i_count always equals the last used index.
        ReDim kj_HFVariable_v08.kj_se_details_All_rec(0)   ' 2019.12.17 追加

        '取込データの取得 2019.12.10 変更
        If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
            ' The directory depends on the user class read from settings. Class "1" reads from
            ' kj_strIniDatDir and any other value reads from kj_strIniInDatDir; the file name is
            ' the same in both cases.
            kj_FileName = kj_HFVariable_v08.kj_strIniDatDir & "\" & kj_HFVariable_v08.kj_strTargetCyosaDat
        Else
            kj_FileName = kj_HFVariable_v08.kj_strIniInDatDir & "\" & kj_HFVariable_v08.kj_strTargetCyosaDat
        End If

        ' Dir returns an empty string when the file does not exist. The function then leaves with
        ' the result still False and the result array holding only the empty element 0.
        If Dir(kj_FileName) = "" Then
            Exit Function
        End If

        ' The filter list is split once, before the loop. For example, "1, 3" gives {"1", " 3"};
        ' each element is trimmed when compared below, so spaces after commas do no harm.
        arrWk = Split(str_A21, ",")

        ' FreeFile supplies an unused file number, which is then used by EOF, LineInput and
        ' FileClose.
        ff = FreeFile

        FileOpen(ff, kj_FileName, OpenMode.Input)

        ' Each LineInput returns one physical line without its line terminator, so each line is
        ' one header-plus-detail row.
        Do While EOF(ff) = False    'ファイルの終わりに達する瞬間まで
            CSV_Line = LineInput(ff)

            Dim ptypBuff_Head As ptypBuff_Head
            ' Characters 1–50 of the line form the header. With Option Strict Off the string is
            ' converted to a Char array, so a shorter line simply gives a shorter buffer.
            ptypBuff_Head.strBuff = VB.Left(CSV_Line, 50)

            Dim ptypBuff_Detail As ptypBuff_Detail
            ' Characters 51–984 form the detail part. Detail position p therefore equals line
            ' position p + 50; for example, A_21 at detail position 57 is line character 107.
            ptypBuff_Detail.strBuff = VB.Mid(CSV_Line, 51, 934)

            'ヘッダー情報
            Dim header_rec As kj_HFVariable_v08.header_rec
            With header_rec
                ' Mid positions are 1-based within the 50-character header and run contiguously
                ' from 1 to 50, ending with A_23 at 40–50.
                .H_Year = Mid(New String(ptypBuff_Head.strBuff), 1, 4)     ' 西暦年 (yyyy)
                ' Positions 5–14 are the key that is compared with str_Rec_No; the trimmed value
                ' is used for that comparison.
                .H_Record = Mid(New String(ptypBuff_Head.strBuff), 5, 10)   ' レコード区分 "HEADER"
                .H_Make_date = Mid(New String(ptypBuff_Head.strBuff), 15, 8) ' 作成日yyyymmdd 
                .H_Chosa_knd = Mid(New String(ptypBuff_Head.strBuff), 23, 1) ' 1:調査データ作成　(固定)
                .H_Make_kbn = Mid(New String(ptypBuff_Head.strBuff), 24, 1) ' 作成時区分 0:通常 1:再編成時
                .H_Err_Flg = Mid(New String(ptypBuff_Head.strBuff), 25, 1) ' エラーフラグ OK 0:エラーなし エラー時 1
                .H_Ret_Flg = Mid(New String(ptypBuff_Head.strBuff), 26, 1) ' 帳票作成フラグ OK 0－帳票未作成　再作成時 1
                .H_Punch_Flg = Mid(New String(ptypBuff_Head.strBuff), 27, 1) ' パンチフラグ OK 0－パンチデータ未作成 作成時 1
                .H_Make_time1 = Mid(New String(ptypBuff_Head.strBuff), 28, 6) '作成時刻 (時分秒） 
                .H_Reserved01 = Mid(New String(ptypBuff_Head.strBuff), 34, 2) ' Ｙ：保険者　除く　（将来的処理の為）
                ' Header position 36 is the delete flag; a value of "1" makes the loop skip the
                ' row entirely.
                .H_Del_flg = Mid(New String(ptypBuff_Head.strBuff), 36, 1) ' 取込時追加の為
                .H_Reserved02 = Mid(New String(ptypBuff_Head.strBuff), 37, 1) '取込時追加の為
                .A_22 = Mid(New String(ptypBuff_Head.strBuff), 38, 2) '取込時追加の為(被災者としての都道府県コード) 2018.10.29 00.0.0 追加
                .A_23 = Mid(New String(ptypBuff_Head.strBuff), 40, 11) '取込時追加の為(被保険者番号)
            End With

            '明細情報
            Dim se_details As kj_HFVariable_v08.se_details_format
            With se_details
                ' Detail fields are laid out back to back, so each start equals the previous start
                ' plus the previous length. For example, A_01 covers 1–2 and A_02 starts at 3. The
                ' field order is not alphabetical: A_13 and A_14 are followed by A_18 and A_19,
                ' then A_15 and A_16.
                .A_01 = Mid(New String(ptypBuff_Detail.strBuff), 1, 2)
                .A_02 = Mid(New String(ptypBuff_Detail.strBuff), 3, 3)
                .A_03 = Mid(New String(ptypBuff_Detail.strBuff), 6, 2)
                .A_04 = Mid(New String(ptypBuff_Detail.strBuff), 8, 1)
                .A_05 = Mid(New String(ptypBuff_Detail.strBuff), 9, 6)
                .A_06 = Mid(New String(ptypBuff_Detail.strBuff), 15, 1)
                .A_07 = Mid(New String(ptypBuff_Detail.strBuff), 16, 1)
                .A_08 = Mid(New String(ptypBuff_Detail.strBuff), 17, 1)
                .A_09 = Mid(New String(ptypBuff_Detail.strBuff), 18, 1)
                .A_11 = Mid(New String(ptypBuff_Detail.strBuff), 19, 1)
                .A_13 = Mid(New String(ptypBuff_Detail.strBuff), 20, 6)
                .A_14 = Mid(New String(ptypBuff_Detail.strBuff), 26, 6)
                .A_18 = Mid(New String(ptypBuff_Detail.strBuff), 32, 6)
                .A_19 = Mid(New String(ptypBuff_Detail.strBuff), 38, 6)
                .A_15 = Mid(New String(ptypBuff_Detail.strBuff), 44, 6)
                .A_16 = Mid(New String(ptypBuff_Detail.strBuff), 50, 6)
                .A_20 = Mid(New String(ptypBuff_Detail.strBuff), 56, 1)
                ' A_21 is the single character at detail position 57, which the optional str_A21
                ' list is matched against.
                .A_21 = Mid(New String(ptypBuff_Detail.strBuff), 57, 1)
                .A_17 = Mid(New String(ptypBuff_Detail.strBuff), 58, 2)
                ' From here the fields come in groups (B_01–B_10, B_21–B_30, B_41–B_50, E_, C_)
                ' that repeat the same width pattern 11, 11, 9, 9, 12, 8, 12, 12, 9 (with one more
                ' 12 in the B groups). For example, B_01 starts at 60 and B_21 at 60 + 105 = 165.
                .B_01 = Mid(New String(ptypBuff_Detail.strBuff), 60, 11)
                .B_02 = Mid(New String(ptypBuff_Detail.strBuff), 71, 11)
                .B_03 = Mid(New String(ptypBuff_Detail.strBuff), 82, 9)
                .B_04 = Mid(New String(ptypBuff_Detail.strBuff), 91, 9)
                .B_05 = Mid(New String(ptypBuff_Detail.strBuff), 100, 12)
                .B_06 = Mid(New String(ptypBuff_Detail.strBuff), 112, 8)
                .B_07 = Mid(New String(ptypBuff_Detail.strBuff), 120, 12)
                .B_08 = Mid(New String(ptypBuff_Detail.strBuff), 132, 12)
                .B_09 = Mid(New String(ptypBuff_Detail.strBuff), 144, 9)
                .B_10 = Mid(New String(ptypBuff_Detail.strBuff), 153, 12)
                .B_21 = Mid(New String(ptypBuff_Detail.strBuff), 165, 11)
                .B_22 = Mid(New String(ptypBuff_Detail.strBuff), 176, 11)
                .B_23 = Mid(New String(ptypBuff_Detail.strBuff), 187, 9)
                .B_24 = Mid(New String(ptypBuff_Detail.strBuff), 196, 9)
                .B_25 = Mid(New String(ptypBuff_Detail.strBuff), 205, 12)
                .B_26 = Mid(New String(ptypBuff_Detail.strBuff), 217, 8)
                .B_27 = Mid(New String(ptypBuff_Detail.strBuff), 225, 12)
                .B_28 = Mid(New String(ptypBuff_Detail.strBuff), 237, 12)
                .B_29 = Mid(New String(ptypBuff_Detail.strBuff), 249, 9)
                .B_30 = Mid(New String(ptypBuff_Detail.strBuff), 258, 12)
                .B_41 = Mid(New String(ptypBuff_Detail.strBuff), 270, 11)
                .B_42 = Mid(New String(ptypBuff_Detail.strBuff), 281, 11)
                .B_43 = Mid(New String(ptypBuff_Detail.strBuff), 292, 9)
                .B_44 = Mid(New String(ptypBuff_Detail.strBuff), 301, 9)
                .B_45 = Mid(New String(ptypBuff_Detail.strBuff), 310, 12)
                .B_46 = Mid(New String(ptypBuff_Detail.strBuff), 322, 8)
                .B_47 = Mid(New String(ptypBuff_Detail.strBuff), 330, 12)
                .B_48 = Mid(New String(ptypBuff_Detail.strBuff), 342, 12)
                .B_49 = Mid(New String(ptypBuff_Detail.strBuff), 354, 9)
                .B_50 = Mid(New String(ptypBuff_Detail.strBuff), 363, 12)
                .E_01 = Mid(New String(ptypBuff_Detail.strBuff), 375, 11)
                .E_02 = Mid(New String(ptypBuff_Detail.strBuff), 386, 11)
                .E_03 = Mid(New String(ptypBuff_Detail.strBuff), 397, 9)
                .E_04 = Mid(New String(ptypBuff_Detail.strBuff), 406, 9)
                .E_05 = Mid(New String(ptypBuff_Detail.strBuff), 415, 12)
                .E_06 = Mid(New String(ptypBuff_Detail.strBuff), 427, 8)
                .E_07 = Mid(New String(ptypBuff_Detail.strBuff), 435, 12)
                .E_08 = Mid(New String(ptypBuff_Detail.strBuff), 447, 12)
                .E_09 = Mid(New String(ptypBuff_Detail.strBuff), 459, 9)
                .E_21 = Mid(New String(ptypBuff_Detail.strBuff), 468, 11)
                .E_22 = Mid(New String(ptypBuff_Detail.strBuff), 479, 11)
                .E_23 = Mid(New String(ptypBuff_Detail.strBuff), 490, 9)
                .E_24 = Mid(New String(ptypBuff_Detail.strBuff), 499, 9)
                .E_25 = Mid(New String(ptypBuff_Detail.strBuff), 508, 12)
                .E_26 = Mid(New String(ptypBuff_Detail.strBuff), 520, 8)
                .E_27 = Mid(New String(ptypBuff_Detail.strBuff), 528, 12)
                .E_28 = Mid(New String(ptypBuff_Detail.strBuff), 540, 12)
                .E_29 = Mid(New String(ptypBuff_Detail.strBuff), 552, 9)
                .E_41 = Mid(New String(ptypBuff_Detail.strBuff), 561, 11)
                .E_42 = Mid(New String(ptypBuff_Detail.strBuff), 572, 11)
                .E_43 = Mid(New String(ptypBuff_Detail.strBuff), 583, 9)
                .E_44 = Mid(New String(ptypBuff_Detail.strBuff), 592, 9)
                .E_45 = Mid(New String(ptypBuff_Detail.strBuff), 601, 12)
                .E_46 = Mid(New String(ptypBuff_Detail.strBuff), 613, 8)
                .E_47 = Mid(New String(ptypBuff_Detail.strBuff), 621, 12)
                .E_48 = Mid(New String(ptypBuff_Detail.strBuff), 633, 12)
                .E_49 = Mid(New String(ptypBuff_Detail.strBuff), 645, 9)
                .C_01 = Mid(New String(ptypBuff_Detail.strBuff), 654, 11)
                .C_02 = Mid(New String(ptypBuff_Detail.strBuff), 665, 11)
                .C_03 = Mid(New String(ptypBuff_Detail.strBuff), 676, 9)
                .C_04 = Mid(New String(ptypBuff_Detail.strBuff), 685, 9)
                .C_05 = Mid(New String(ptypBuff_Detail.strBuff), 694, 12)
                .C_06 = Mid(New String(ptypBuff_Detail.strBuff), 706, 8)
                .C_07 = Mid(New String(ptypBuff_Detail.strBuff), 714, 12)
                .C_08 = Mid(New String(ptypBuff_Detail.strBuff), 726, 12)
                .C_09 = Mid(New String(ptypBuff_Detail.strBuff), 738, 9)
                .C_21 = Mid(New String(ptypBuff_Detail.strBuff), 747, 11)
                .C_22 = Mid(New String(ptypBuff_Detail.strBuff), 758, 11)
                .C_23 = Mid(New String(ptypBuff_Detail.strBuff), 769, 9)
                .C_24 = Mid(New String(ptypBuff_Detail.strBuff), 778, 9)
                .C_25 = Mid(New String(ptypBuff_Detail.strBuff), 787, 12)
                .C_26 = Mid(New String(ptypBuff_Detail.strBuff), 799, 8)
                .C_27 = Mid(New String(ptypBuff_Detail.strBuff), 807, 12)
                .C_28 = Mid(New String(ptypBuff_Detail.strBuff), 819, 12)
                .C_29 = Mid(New String(ptypBuff_Detail.strBuff), 831, 9)
                .C_41 = Mid(New String(ptypBuff_Detail.strBuff), 840, 11)
                .C_42 = Mid(New String(ptypBuff_Detail.strBuff), 851, 11)
                .C_43 = Mid(New String(ptypBuff_Detail.strBuff), 862, 9)
                .C_44 = Mid(New String(ptypBuff_Detail.strBuff), 871, 9)
                .C_45 = Mid(New String(ptypBuff_Detail.strBuff), 880, 12)
                .C_46 = Mid(New String(ptypBuff_Detail.strBuff), 892, 8)
                .C_47 = Mid(New String(ptypBuff_Detail.strBuff), 900, 12)
                .C_48 = Mid(New String(ptypBuff_Detail.strBuff), 912, 12)
                .C_49 = Mid(New String(ptypBuff_Detail.strBuff), 924, 9)
                ' D_00 covers detail positions 933–934, the last two of the 934-character detail
                ' buffer; nothing after line character 984 is read.
                .D_00 = Mid(New String(ptypBuff_Detail.strBuff), 933, 2)
            End With

            '同一レコードでも明細があればカウントしていたがヘッドの内容で修正した 

            '被災者データの削除データの有無
            If New String(header_rec.H_Del_flg) <> "1" Then   '2019.12.09 追加
                '照会被災者データとの比較
                If Trim(New String(header_rec.H_Record)) <> str_Rec_No Then
                    ' An empty filter keeps every non-deleted row whose key differs from
                    ' str_Rec_No. A non-empty filter keeps such a row only if its A_21 matches an
                    ' element of the list.
                    If str_A21 <> "" Then

                        For k As Integer = 0 To UBound(arrWk)

                            ' Both sides are trimmed, so "3" in the record matches " 3" in the
                            ' list. Exit For stops after the first match, so a value listed twice
                            ' still adds the record only once.
                            If Trim(arrWk(k)) = Trim(New String(se_details.A_21)) Then
                                i_count = i_count + 1
                                ' ReDim Preserve grows the array by one and copies the existing
                                ' elements on each kept row. After three kept rows the array has
                                ' indices 0–3, and index 0 is still the default structure.
                                ReDim Preserve kj_HFVariable_v08.kj_se_details_All_rec(i_count)
                                kj_HFVariable_v08.kj_se_details_All_rec(i_count) = se_details
                                Exit For
                            End If
                        Next

                    Else
                        ' With no filter, every row that passes the delete and key checks is
                        ' appended in the same way as above.
                        i_count = i_count + 1
                        ReDim Preserve kj_HFVariable_v08.kj_se_details_All_rec(i_count)
                        kj_HFVariable_v08.kj_se_details_All_rec(i_count) = se_details
                    End If
                End If
            End If
        Loop

        ' The file is closed only on this normal path; the error path jumps past it.
        FileClose(ff)

        '結果
        Return True

' The error block ends by jumping back to this label.
PGM_EXT:
        Exit Function

        'エラー時処理
PGM_ERR:
        ' Forces the result to False, whatever was assigned before the error.
        SE_All_Details_Get = False

        ' A non-zero Err.Number means a run-time error occurred, which is written to the system
        ' log. Otherwise, a pending message code set elsewhere (kj_strMsgCd) is shown to the user
        ' in a message box.
        If Err.Number <> 0 Then

            ' Passes the program name, the log path built from the log directory and the system
            ' log name, a fixed location and description text, and the error number and message to
            ' the shared error logger.
            Call kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, _
                                       "frmSelect.cmdSearch_Click", "他保険者情報取得", "配列作成失敗", _
                                       Err.Number, Err.Description)

        Else
            '出力処理で定義されたエラーメッセージが処理に引っかかるとここを通る
            If kj_HFVariable_v08.kj_strMsgCd <> "" Then
                '処理中断のメッセージボックスを表示
                kj_HFCommon_v08.kj_DispMsgBox()
            End If
        End If

        'MD v7.00追加 S
        Cursor.Current = Cursors.Default
        'MD v7.00追加 E

        GoTo PGM_EXT


    End Function

End Module
