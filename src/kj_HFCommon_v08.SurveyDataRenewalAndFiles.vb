' Serializes module-level survey records into fixed-layout buffers, passes them to native routines
' in kj_HFVariable_v08, and reads the updated records back; it also wraps a native submission-file
' routine and provides helpers that check list and log files and delete a file. For renewal, a
' header and a block chosen by the class ("1", "2" or "3") are written in sequence into a pinned,
' space-filled string. That pointer and a second pinned 124-character count buffer go to the
' native call, and both are unmarshalled afterwards in the same order. Both native wrappers change
' the current directory to kj_strIniBinDir before calling. Each public function reports failure
' with a False return, and the native wrappers also set o_lngRtnCd.
Imports System.Runtime.InteropServices
Imports System.Text

Partial Module kj_HFCommon_v08

    '************************************************************************************************
    '*  関数名      : kj_KJLH_CyosaDataRenewal
    '*  処理名      : 調査票データ更新用作成
    '*
    '*  パラメタ説明: (INP)i_strCyosaKbn    : 調査票区分
    '*              : (OUT)o_lngRtnCd       : リターンコード (0以外:ERROR)
    '*
    '*  機能説明    : 
    '*
    '*  戻り値      : True   - 正常
    '*              : False  - 異常
    '*
    '*  補足説明    : 
    '*
    '************************************************************************************************
    Public Function kj_KJLH_CyosaDataRenewal(ByRef i_strCyosaKbn As String, _
                                             ByRef o_lngRtnCd As Integer) As Boolean

        ' A runtime error jumps to the error label, and so does a nonzero native return code
        ' through the explicit GoTo further down; either way the function keeps the False set
        ' below.
        On Error GoTo kj_KJLH_CyosaDataRenewal_Err

        Dim bufPointer As IntPtr
        Dim intDatalen As Integer
        Dim recPointer As IntPtr

        ' Defaults are set first so every early exit returns False with o_lngRtnCd at 0.
        kj_KJLH_CyosaDataRenewal = False
        o_lngRtnCd = 0

        '削除データの場合は、作成しない
        If Trim(i_strCyosaKbn) = "" Then
            ' A blank class is never sent to the native routine; the function returns False with
            ' o_lngRtnCd still 0.
            Exit Function
        End If

        '調査票区分 = 送信者情報でない場合
        If gl_Com.LenBStrConvVB6(i_strCyosaKbn) <= 1 Then
            'Bufferクリア
            intDatalen = 50

            ' The buffer length is 50 for the header plus the block for the class: "1" gives 462,
            ' "3" gives 287 and "2" gives 1855, while any other one-character class keeps 50 and
            ' writes only the header. Space creates that many UTF-16 characters, so for "2" the
            ' pinned area is 3710 bytes.
            Select Case i_strCyosaKbn
                Case "1"
                    intDatalen = intDatalen + 412
                Case "3"
                    intDatalen = intDatalen + 237
                Case "2"
                    intDatalen = intDatalen + 1805
                Case Else
            End Select

            ' 全てに対して、Spaceで初期化する。
            Dim i_hFile_str As String = Space(intDatalen)
            Dim intSubScript As Integer

            ' Pinning fixes the string's character data at one address, so the raw pointer stays
            ' valid while structures are written into it and while the native routine uses it;
            ' recPointer keeps the start because bufPointer is advanced.
            Dim gch As GCHandle = GCHandle.Alloc(i_hFile_str, GCHandleType.Pinned)
            bufPointer = gch.AddrOfPinnedObject()
            recPointer = bufPointer

            'HEADER REC
            kj_header_rec_byte.H_Year = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Year)          '固定値"20"
            kj_header_rec_byte.H_Record = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Record)        '固定値"01"
            kj_header_rec_byte.H_Make_date = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Make_date)  '調査票日付
            kj_header_rec_byte.H_Chosa_knd = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Chosa_knd)  '調査対象期間月
            kj_header_rec_byte.H_Make_kbn = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Make_kbn)    '作成区分
            kj_header_rec_byte.H_Err_Flg = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Err_Flg)      'エラー
            kj_header_rec_byte.H_Ret_Flg = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Ret_Flg)      '戻入
            kj_header_rec_byte.H_Punch_Flg = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Punch_Flg)  'ﾊﾟﾝﾁ入力
            kj_header_rec_byte.H_Make_time1 = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Make_time1) '作成日時
            kj_header_rec_byte.H_Reserved01 = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Reserved01) '予備
            kj_header_rec_byte.H_Del_flg = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Del_flg)
            kj_header_rec_byte.H_Reserved02 = Encoding.GetEncoding(932).GetBytes(kj_header_rec.H_Reserved02)
            kj_header_rec_byte.A_22 = Encoding.GetEncoding(932).GetBytes(kj_header_rec.A_22)              '予備項目として使用
            kj_header_rec_byte.A_23 = Encoding.GetEncoding(932).GetBytes(kj_header_rec.A_23)              '保険者団体コード
            ' The header is written at the start of the buffer, then bufPointer moves forward by
            ' the marshalled size of header_rec_byte so the next block follows with no gap.
            Marshal.StructureToPtr(kj_header_rec_byte, bufPointer, False)
            bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(header_rec_byte)), IntPtr)

            Select Case i_strCyosaKbn
                Case "1"
                    ' Class "1" marshals kj_hs_details_rec as it is, without a byte-form
                    ' conversion.
                    Marshal.StructureToPtr(kj_hs_details_rec, bufPointer, False)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(hs_details_format)), IntPtr)
                Case "3"
                    ' Class "3" writes three parts in a row: the detail block, a private block,
                    ' and then 12 repeated entries, each converted to code page 932 first.
                    kj_ki_details_rec_byte.K_01 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_01)
                    kj_ki_details_rec_byte.K_02 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_02)
                    kj_ki_details_rec_byte.K_03 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_03)
                    kj_ki_details_rec_byte.K_04 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_04)

                    kj_ki_details_rec_byte.K_11 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_11)
                    kj_ki_details_rec_byte.K_12 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_12)
                    kj_ki_details_rec_byte.K_13 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_13)

                    kj_ki_details_rec_byte.K_21 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_21)
                    kj_ki_details_rec_byte.K_22 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_22)
                    kj_ki_details_rec_byte.K_23 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_23)

                    kj_ki_details_rec_byte.K_31 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_31)
                    kj_ki_details_rec_byte.K_32 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_32)
                    kj_ki_details_rec_byte.K_33 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_33)

                    kj_ki_details_rec_byte.K_41 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_41)
                    kj_ki_details_rec_byte.K_42 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_42)
                    kj_ki_details_rec_byte.K_43 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_43)

                    kj_ki_details_rec_byte.K_50 = Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_50)

                    Marshal.StructureToPtr(kj_ki_details_rec_byte, bufPointer, False)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(ki_details_format_byte)), IntPtr)

                    kj_ki_private_rec_byte.K_51 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_51)
                    kj_ki_private_rec_byte.K_52 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_52)
                    kj_ki_private_rec_byte.K_53 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_53)
                    kj_ki_private_rec_byte.K_54 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_54)

                    Marshal.StructureToPtr(kj_ki_private_rec_byte, bufPointer, False)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(ki_private_format_byte)), IntPtr)

                    ' Indexes 0 to 11 give 12 entries; ReDim Preserve grows the byte array by one
                    ' slot per pass and keeps the entries already converted.
                    For intSubScript = 0 To 11

                        ReDim Preserve kj_ki_private_rec2_byte(intSubScript)

                        kj_ki_private_rec2_byte(intSubScript).K_51 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec2(intSubScript).K_51)
                        kj_ki_private_rec2_byte(intSubScript).K_52 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec2(intSubScript).K_52)
                        kj_ki_private_rec2_byte(intSubScript).K_53 = Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec2(intSubScript).K_53)

                        Marshal.StructureToPtr(kj_ki_private_rec2_byte(intSubScript), bufPointer, False)
                        bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(ki_private_format2_byte)), IntPtr)
                    Next
                Case "2"
                    ' Class "2" writes the detail block and then 13 private entries (0 to 12)
                    ' directly from kj_se_private_rec, without byte conversion.
                    Marshal.StructureToPtr(kj_se_details_rec, bufPointer, False)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(se_details_format)), IntPtr)
                    For intSubScript = 0 To 12

                        Marshal.StructureToPtr(kj_se_private_rec(intSubScript), bufPointer, False)
                        bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(se_private_format)), IntPtr)
                    Next
                Case Else
            End Select

            ' The second buffer holds 124 space characters. Its pinned address goes to the native
            ' call as cntPointer and is read back below as one kj_hokensya_cnt_tbl entry.
            intDatalen = 124
            Dim cntPointer As IntPtr

            Dim i_hFile_str2 As String = Space(intDatalen)
            Dim gch2 As GCHandle = GCHandle.Alloc(i_hFile_str2, GCHandleType.Pinned)
            bufPointer = gch2.AddrOfPinnedObject()
            cntPointer = bufPointer

            ' カレントディレクトリを入れ込む
            ChDir(kj_strIniBinDir)

            ' The class and the header error flag are converted to Integer. A one-character class
            ' that is not numeric, such as "A", passes the length check but makes this conversion
            ' throw, which sends control to the error label.
            o_lngRtnCd = kj_HFVariable_v08.KJLH_CyosaDataRenewal(CType(i_strCyosaKbn, Integer),
                                                                kj_lngSagyouKbn,
                                                                CType(CType(kj_header_rec.H_Err_Flg, String), Integer),
                                                                recPointer, cntPointer)


            ' A nonzero native code jumps to the error label with Err.Number at 0. Nothing is
            ' logged, and the caller gets False with the native code in o_lngRtnCd.
            If o_lngRtnCd <> 0 Then
                GoTo kj_KJLH_CyosaDataRenewal_Err
            End If

            'PointerをStructureに変換する。
            Dim gch3 As GCHandle = GCHandle.Alloc(i_hFile_str, GCHandleType.Pinned)
            bufPointer = gch3.AddrOfPinnedObject()
            ' The string buffer is pinned again and read back into the string-form header_rec.
            ' Offsets now use the marshalled sizes of the non-byte types, so those sizes must
            ' equal the byte forms written above or the following blocks will be read from the
            ' wrong place.
            kj_header_rec = CType(Marshal.PtrToStructure(bufPointer, GetType(header_rec)), header_rec)
            bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(header_rec)), IntPtr)

            Select Case i_strCyosaKbn
                Case "1"
                    ' For class "1", nothing follows the detail block, so the pointer is not
                    ' advanced.
                    kj_hs_details_rec = CType(Marshal.PtrToStructure(bufPointer, GetType(hs_details_format)), hs_details_format)
                Case "3"
                    kj_ki_details_rec = CType(Marshal.PtrToStructure(bufPointer, GetType(ki_details_format)), ki_details_format)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(ki_details_format)), IntPtr)
                    kj_ki_private_rec = CType(Marshal.PtrToStructure(bufPointer, GetType(ki_private_format)), ki_private_format)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(ki_private_format)), IntPtr)
                    ' The 12 entries are read back in the order they were written, into
                    ' kj_ki_private_rec2.
                    For intSubScript = 0 To 11
                        kj_ki_private_rec2(intSubScript) = CType(Marshal.PtrToStructure(bufPointer, GetType(ki_private_format2)), ki_private_format2)
                        bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(ki_private_format2)), IntPtr)

                    Next
                Case "2"
                    kj_se_details_rec = CType(Marshal.PtrToStructure(bufPointer, GetType(se_details_format)), se_details_format)
                    bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(se_details_format)), IntPtr)
                    ' The 13 entries are read back in write order into kj_se_private_rec.
                    For intSubScript = 0 To 12
                        kj_se_private_rec(intSubScript) = CType(Marshal.PtrToStructure(bufPointer, GetType(se_private_format)), se_private_format)
                        bufPointer = CType(bufPointer.ToInt64() + Marshal.SizeOf(GetType(se_private_format)), IntPtr)
                    Next
                Case Else
            End Select

            Dim gch4 As GCHandle = GCHandle.Alloc(i_hFile_str2, GCHandleType.Pinned)
            bufPointer = gch4.AddrOfPinnedObject()
            'STRUCTURE 配列のRedim
            ReDim kj_hokensya_kanri_tbl_rec.dat(0)
            kj_hokensya_kanri_tbl_rec.hoken_num = 1
            kj_hokensya_kanri_tbl_rec.dat(0) = CType(Marshal.PtrToStructure(bufPointer, GetType(kj_hokensya_cnt_tbl)), kj_hokensya_cnt_tbl)


            ' Each Alloc above is paired with one Free here. gch and gch3 both pin i_hFile_str,
            ' and gch2 and gch4 both pin i_hFile_str2.
            gch.Free()
            gch2.Free()
            gch3.Free()
            gch4.Free()

            ' True is reached only for a processed class whose native call returned 0 and whose
            ' read-back raised no error.
            kj_KJLH_CyosaDataRenewal = True
        End If

        Exit Function

kj_KJLH_CyosaDataRenewal_Err:
        ' Only runtime errors are logged; the nonzero-return path reaches here silently.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "KJLH_CyosaDataRenewal", "調査票ﾃﾞｰﾀ取得", "ﾚｺｰﾄﾞ通番より取得", Err.Number, Err.Description)
        End If
    End Function

    '************************************************************************************************
    '*  関数名      : kj_KJLH_NohinFilMake
    '*  処理名      : ﾚｾﾌﾟﾄｾﾝﾀｰ用ﾌｧｲﾙ作成関数
    '*
    '*  パラメタ説明: (INP)i_lngChousaKnd   : 処理区分
    '*              : (INP)i_lngKbn         : 処理区分
    '*              : (INP)i_strFileName    : 収納ファイル名
    '*              : (OUT)o_lngRtnCd       : リターンコード (0以外:ERROR)
    '*
    '*  機能説明    : 
    '*
    '*  戻り値      : True   - 正常
    '*              : False  - 異常
    '*
    '*  補足説明    : 
    '*
    '************************************************************************************************
    Public Function kj_KJLH_NohinFilMake(ByRef i_lngChousaKnd As Integer, _
                                        ByRef i_lngKbn As Integer, ByRef i_strFileName As String, _
                                        ByRef o_lngRtnCd As Integer) As Boolean

        ' A runtime error or a nonzero return code from the native routine both end at the error
        ' label with the result still False.
        On Error GoTo kj_KJLH_NohinFilMake_Err

        kj_KJLH_NohinFilMake = False

        o_lngRtnCd = 0

        ' カレントディレクトリを入れ込む
        ChDir(kj_strIniBinDir)

        '関数に渡す引数の型には、明示的ヌル終了が必要
        '0x00を付加
        o_lngRtnCd = kj_HFVariable_v08.KJLH_NohinFilMake(i_lngChousaKnd, _
                                                        i_lngKbn, _
                                                        i_strFileName & Chr(0))

        ' A nonzero code skips logging because Err.Number is 0, so the caller must rely on
        ' o_lngRtnCd, which holds the native value.
        If o_lngRtnCd <> 0 Then
            GoTo kj_KJLH_NohinFilMake_Err
        End If

        '正常終了
        kj_KJLH_NohinFilMake = True
        Exit Function

kj_KJLH_NohinFilMake_Err:
        ' The log entry names the native routine and records the runtime error number and
        ' description.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "KJLH_NohinFilMake", "提出用ファイルの作成", "提出用ファイルの作成", Err.Number, Err.Description)
        End If
    End Function


    '************************************************************************************************
    '*  関数名      : kj_ChkLstFile
    '*  処理名      : リストファイルがあるかチェックする。
    '*
    '*  パラメタ説明: (INP)i_strLstName : 帳票名
    '*              : (INP)i_strLstFIle : 帳票ファイル名
    '*
    '*  機能説明    : 
    '*
    '*  戻り値      : True   - 正常
    '*              : False  - 異常
    '*
    '*  補足説明    : 
    '*
    '************************************************************************************************
    Public Function kj_ChkLstFile(ByRef i_strLstName As String, _
                                  ByRef i_strLstFIle As String) As Boolean

        On Error GoTo kj_ChkLstFile_Err

        Dim strLstFileCheck As String       'ファイル存在チェック用

        kj_ChkLstFile = False

        ' gl_Com.ChkExistFileVB6 reports through its return value and a flag string. Only a True
        ' return with flag "0" shows message B0030, which uses the list name and file name, and
        ' returns False. Every other outcome, including a False return from the check, gives True.
        If gl_Com.ChkExistFileVB6(i_strLstFIle, strLstFileCheck) = True Then
            If strLstFileCheck = "0" Then
                kj_strMsgCd = "B0030"
                kj_strMsgX = i_strLstName            '帳票名
                kj_strMsgY = i_strLstFIle            'ファイル名
                kj_strMsgZ = ""

                kj_DispMsgBox()
                Exit Function
            End If
        End If

        kj_ChkLstFile = True
        Exit Function

kj_ChkLstFile_Err:
        ' This handler logs whatever error occurred, with no Err.Number test, and the function
        ' stays False.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_ChkLstFile", "ﾘｽﾄ作成済みﾁｪｯｸ", "ﾘｽﾄ作成されているかﾁｪｯｸを行う", Err.Number, Err.Description)
    End Function
    '************************************************************************************************
    '*  関数名      : kj_ChkLogFile
    '*  処理名      : ログファイルがあるかチェックする。
    '*
    '*
    '*  パラメタ説明: (INP)i_strLogFileName : ﾛｸﾞﾌｧｲﾙ名
    '*              : (INP)i_strListName    : 表示メッセージのリスト名
    '*
    '*  機能説明    : 
    '*
    '*  戻り値      : True   - 正常
    '*              : False  - 異常
    '*
    '*  補足説明    : 
    '*
    '************************************************************************************************
    Public Function kj_ChkLogFile(ByRef i_strLogFileName As String, _
                                  ByRef i_strListName As String) As Boolean

        On Error GoTo kj_ChkLogFile_Err

        Dim strLogFileCheck As String       'ファイル存在チェック用

        kj_ChkLogFile = False

        ' The log file name is resolved under kj_strIniLogDir. Flag "1" opens the file and any
        ' other flag shows message B0080. The function returns True in both cases, and also when
        ' the existence check itself returns False; it is False only after a runtime error.
        If gl_Com.ChkExistFileVB6(kj_strIniLogDir & "\" & i_strLogFileName, strLogFileCheck) = True Then
            If strLogFileCheck = "1" Then
                ' The path is wrapped in quotes so a directory or file name with spaces reaches
                ' Notepad as one argument. Shell starts the process and returns without waiting
                ' for it.
                Shell(Environ("windir") & "\Notepad.exe """ & kj_strIniLogDir & "\" & i_strLogFileName & """", AppWinStyle.NormalFocus)
            Else
                kj_strMsgCd = "B0080"
                kj_strMsgX = i_strListName                       'ﾘｽﾄ名
                kj_strMsgY = "kj_ChkLogFile"               'FC名などの呼び出し関数名
                kj_strMsgZ = "NOT FOUND = " & i_strLogFileName
                kj_DispMsgBox()
            End If
        End If

        kj_ChkLogFile = True
        Exit Function

kj_ChkLogFile_Err:
        ' The log entry records the runtime error number and description under this function's
        ' name.
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_ChkLogFile", "ﾛｸﾞﾌｧｲﾙ表示", "実行結果ﾛｸﾞを表示", Err.Number, Err.Description)
    End Function

    '************************************************************************************************
    '*  関数名      : kj_DeleteFile
    '*  処理名      : ファイル削除
    '*
    '*  パラメタ説明: (INP)i_strDelFile   ： 削除ﾌｧｲﾙ名
    '*
    '*  機能説明    : 
    '*
    '*  戻り値      : True   - 正常
    '*              : False  - 異常
    '*
    '*  補足説明    : 
    '*
    '************************************************************************************************
    Public Function kj_DeleteFile(ByRef i_strDelFile As String) As Boolean

        ' Any runtime error goes to the handler, which returns False. This includes GetAttr on a
        ' path that does not exist.
        On Error GoTo kj_DeeteFile_Err

        ' A directory is left alone, and the function returns the Boolean default False because
        ' the result is never assigned on this path.
        If (GetAttr(Trim(i_strDelFile)) And FileAttribute.Directory) = _
                                            FileAttribute.Directory Then
        Else
            ' A read-only file is also skipped and returns False, so a file is deleted only when
            ' it has neither attribute.
            If (GetAttr(Trim(i_strDelFile)) And FileAttribute.ReadOnly) = _
                                            FileAttribute.ReadOnly Then
            Else
                ' The trimmed path is deleted, and True is set only after Kill returns without
                ' error.
                Kill(Trim(i_strDelFile))
                kj_DeleteFile = True
            End If
        End If
        Exit Function

kj_DeeteFile_Err:
        ' Failures are not logged here; the only signal is the False return.
        kj_DeleteFile = False
    End Function

End Module
