' Calls an external DLL to fill insurer tables, an insurer summary table, prefecture attachment
' counts and survey-data search results, and copies that data into VB structures. Each function
' sizes a string of Chr(0) or spaces from a record count and pins it with a GCHandle. It passes
' the pinned address to the DLL and walks the buffer at fixed strides with Marshal.PtrToStructure
' or StructureToPtr. All functions except kj_KJLH_HokenOffGet first change the current directory
' to kj_strIniBinDir. kj_KJLH_HokenOffGet marshals out a kj_hoken_tbl of the same record type that
' kj_KJLH_HokenInfoGet fills, while the last three functions write into module-level records
' rather than parameters. A nonzero DLL code and a trapped runtime error both jump to the
' function's error label, which returns False.
Option Strict Off
Option Explicit On
Imports gl_common32
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module kj_HFCommon_v08
    '	********************************************************************************
    '	Rm@  :  保険者情報テーブルよりの取得
    '	* 機能  :  KJLH_HokenInfoGet(I文字列, I文字列) As Boolean
    '	* 返り値 :  True  - 正常終了
    '	*          :  False - 異常終了
    '	*  引数 1 : i_strFIleName -   I   格納するファイル名
    '	*  引数 2 : i_lngFileNum  -   I   格納するファイル数
    '	*  機能   : テキストファイルのデータを読込む（Secondaryログ）。
    '	*  備考   :	DLLを呼び出し保険者情報テーブルよりの取得を行う
    '	********************************************************************************
    Public Function kj_KJLH_HokenInfoGet(ByRef i_strFileName As String, ByRef i_lngFileNum As Integer, ByRef o_udtTbl As kj_hoken_tbl, ByRef o_lngRtnCd As Integer) As Boolean

        ' Receives i_lngFileNum records from the DLL for file i_strFileName; o_udtTbl.dat must
        ' already hold at least i_lngFileNum elements because every slot is overwritten, and
        ' o_lngRtnCd carries the DLL's raw return code back to the caller.
        Dim datbuf As String

        Dim lngTmpAddr As System.IntPtr
        Dim lngCurAddr As System.IntPtr

        Dim gch As System.Runtime.InteropServices.GCHandle
        Dim gch2 As System.Runtime.InteropServices.GCHandle

        Dim intCnt As Integer
        Dim intLen As Integer
        Dim i As Integer


        On Error GoTo kj_KJLH_HokenInfoGet_Err

        kj_KJLH_HokenInfoGet = False
        o_lngRtnCd = 0

        ' The buffer is sized at 60 characters per requested record, e.g. 3 records give a
        ' 180-character string that the DLL writes into through the pinned address.
        intLen = i_lngFileNum * 60

        datbuf = New String(Chr(0), intLen)

        ' Pinning keeps the string from moving while the DLL holds its address; the error label
        ' releases it through IsAllocated, so a handle already freed on the success path is not
        ' freed twice.
        gch = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch.AddrOfPinnedObject()
        lngCurAddr = lngTmpAddr

        ' The current directory stays at kj_strIniBinDir after the function returns.
        ChDir(kj_strIniBinDir)

        '   Dll の呼び出し
        o_lngRtnCd = KJLH_HokenInfoGet(i_strFileName & Chr(0), i_lngFileNum, lngCurAddr, intCnt)

        ' A nonzero code falls through to the error label with Err.Number still 0, so nothing is
        ' logged and the function returns False with hoken_num set to 0.
        If o_lngRtnCd <> 0 Then
            '   データなし
        Else
            ' A second pinned handle on the same string supplies the start address for reading;
            ' both handles are released before the successful exit.
            gch2 = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
            lngTmpAddr = gch2.AddrOfPinnedObject()

            '   リターンコード
            '   データチェック

            For i = 0 To i_lngFileNum - 1
                ' Reads all i_lngFileNum slots, not only intCnt of them, stepping by the
                ' marshalled size of kj_hoken_no_tbl each time.
                o_udtTbl.dat(i) = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngTmpAddr, GetType(kj_hoken_no_tbl)), kj_hoken_no_tbl)
                lngTmpAddr = lngTmpAddr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(kj_hoken_no_tbl))
            Next i

            gch2.Free()
            gch.Free()

            ' hoken_num takes the count the DLL reported in intCnt, which can differ from the
            ' number of slots read above.
            o_udtTbl.hoken_num = intCnt
            kj_KJLH_HokenInfoGet = True

            Exit Function
        End If

kj_KJLH_HokenInfoGet_Err:
        ' This label is reached both through On Error and through deliberate jumps; only a real
        ' runtime error is logged through gl_Com.VbErrorVB6.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "KJLH_HokenInfoGet", _
                                       "TXTﾃﾞｰﾀより構造体へ格納", "保険者情報テーブル", _
                                       Err.Number, Err.Description)
        End If

        If gch2.IsAllocated Then gch2.Free()
        If gch.IsAllocated Then gch.Free()

        o_udtTbl.hoken_num = 0

        '   該当レコードなし
        kj_KJLH_HokenInfoGet = False
    End Function


    '	****************************************************************************************************
    '	Rm@  :  保険者配列番号返し
    '	* 機能  :  kj_KJLH_HokenOffGet(I文字列, I文字列, I整数, I構造体配列, O整数) As Boolean
    '	* 返り値 :  True  - 正常終了
    '	*          :  False - 異常終了
    '	*  引数 1 : i_strCd           -   I   年金ｺｰﾄﾞ
    '	*  引数 2 : i_udtInfoTbl      -   I   構造体配列
    '	*  引数 3 : i_lngFileNum      -   I   構造体配列の配列数
    '	*  引数 4 : i_strCyousaCd     -   I   帳票種類
    '	*  引数 5 : o_lngOft          -   O   配列オフセット
    '	*  機能   : 配列番号を返す。
    '	*  備考   : DLLを呼び出し保険者配列番号を返す
    '	****************************************************************************************************
    Public Function kj_KJLH_HokenOffGet(ByRef i_strCd As String, ByRef i_strCyousaCd As String, ByRef i_lngFileNum As Integer, ByRef i_udtInfoTbl As kj_hoken_tbl, _
                                    ByRef o_lngOft As Integer, ByRef o_lngRtnCd As Integer) As Boolean


        ' Looks up an offset in i_udtInfoTbl through the DLL and returns it in o_lngOft; on any
        ' rejection or failure o_lngOft is reset to 0 and the result is False.
        Dim datbuf As String
        Dim lngCurAddr As System.IntPtr
        Dim gch As System.Runtime.InteropServices.GCHandle
        Dim lngTmpAddr As System.IntPtr

        Dim i As Integer
        Dim length As Integer

        On Error GoTo kj_KJLH_HokenOffGet_Err

        kj_KJLH_HokenOffGet = False
        o_lngOft = 0
        o_lngRtnCd = 0


        ' Under Option Strict Off, Trim turns the integer count into text that still compares to
        ' 0, so a count of 0 is rejected along with blank codes; these jumps raise no error and
        ' therefore log nothing.
        If (Trim(i_strCd) = "") Or (Trim(i_strCyousaCd) = "") Or (Trim(i_lngFileNum) = 0) Then    '指定がない場合
            '過去形式の .IniファイルによりEXE起動を行った場合(本来はこのルーチンに来ないが) 98.08.06
            GoTo kj_KJLH_HokenOffGet_Err
        End If
        '   検索番号より数値
        If gl_Com.LenBStrConvVB6(i_strCyousaCd) > 1 Then
            GoTo kj_KJLH_HokenOffGet_Err
        End If

        ' The survey type may be at most one unit long and the code at most five, as measured by
        ' gl_Com.LenBStrConvVB6; longer values are rejected before any memory is pinned.
        If gl_Com.LenBStrConvVB6(i_strCd) > 5 Then '5桁以下
            GoTo kj_KJLH_HokenOffGet_Err
        End If

        ' Uses the same 60-per-record sizing as kj_KJLH_HokenInfoGet, but fills with spaces
        ' because every record is written into the buffer below.
        length = i_lngFileNum * 60
        datbuf = Space(length)

        gch = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch.AddrOfPinnedObject()
        lngCurAddr = lngTmpAddr

        For i = 0 To i_lngFileNum - 1
            ' Copies each table entry into the buffer back to back, advancing by the marshalled
            ' size of kj_hoken_no_tbl, the same stride kj_KJLH_HokenInfoGet uses when reading.
            Runtime.InteropServices.Marshal.StructureToPtr(i_udtInfoTbl.dat(i), lngTmpAddr, False)
            lngTmpAddr = lngTmpAddr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(kj_hoken_no_tbl))
        Next i

        '   Dll の呼び出し
        '99.02.15 I_注意
        '        return値チェック
        '        Delphi) 0=正常
        '        VB)     0=正常                                       //100=該当なし　-1=エラー？
        '99.02.18 return値チェック
        '        VB)     0=正常 その他=異常
        o_lngRtnCd = KJLH_HokenOffsetGet(i_strCd & Chr(0), CInt(i_strCyousaCd), i_lngFileNum, lngCurAddr, o_lngOft)

        ' The handle is freed right after the call, so the success and failure branches below both
        ' run with it already released.
        gch.Free()

        If o_lngRtnCd <> 0 Then
            GoTo kj_KJLH_HokenOffGet_Err
        End If

        kj_KJLH_HokenOffGet = True

        Exit Function

kj_KJLH_HokenOffGet_Err:
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "KJLH_HokenOffsetGet", _
                                       "構造体からﾃﾞｰﾀ取得", "保険者情報テーブル", _
                                       Err.Number, Err.Description)
        End If

        o_lngOft = 0

        '   該当レコードなし
        kj_KJLH_HokenOffGet = False

    End Function


    '	***************************************************************************************
    '	Rm@  :  保険者テーブルの内容取得
    '	* 機能  :  kj_KJLH_KnrTblGet(O整数) As Boolean
    '	* 返り値 :  True      - 正常終了
    '	*           :  False 　 - 異常終了
    '	*  引数 1 : o_lngRtnCd  -   O   呼び出し結果
    '	*  機能   : 保険者テーブルから内容を取得する
    '	*  備考   : DLLを呼び出し保険者テーブルから内容を取得する
    '	***************************************************************************************
    Public Function kj_KJLH_KnrTblGet(ByRef o_lngRtnCd As Integer) As Boolean

        ' Fills the module-level kj_hokensya_kanri_tbl_rec from the DLL, first choosing a maximum
        ' record count that sizes the receive buffer.
        Dim datbuf As String
        Dim datbuf2 As String
        Dim gch As System.Runtime.InteropServices.GCHandle
        Dim gch2 As System.Runtime.InteropServices.GCHandle

        Dim lngTmpAddr As System.IntPtr
        Dim lngCurAddr As System.IntPtr
        Dim lngCount As Integer
        Dim lngMax As Integer
        Dim intLen As Integer
        Dim i As Integer


        On Error GoTo kj_KJLH_KnrTblGet_Err


        kj_KJLH_KnrTblGet = False
        o_lngRtnCd = 0

        '   件数カウント用バッファ領域確保
        '99.02.16
        '99.03.01   '0301  [00]
        '99.03.15 一般使用者はMAX計算を行わないで固定MAX(ex 10000)にする
        If kj_strIniValUserKbn = "1" Then
            ' For user type "1", the maximum equals the number of entries Dir returns for
            ' everything in kj_strIniDatDir; an empty result fails without calling the DLL.
            datbuf = kj_strIniDatDir & "\*"
            datbuf2 = Dir(datbuf) '計算

            If datbuf2 = "" Then
                '   該当データなし
                GoTo kj_KJLH_KnrTblGet_Err
            End If

            Do While datbuf2 <> ""
                lngMax = lngMax + 1
                ' Calling Dir with no argument continues the previous pattern until it returns an
                ' empty string, so lngMax grows by one per entry.
                datbuf2 = Dir()
            Loop
        Else
            '   固定値
            lngMax = 10000
        End If


        ' Allows 124 characters per record, e.g. 3 entries found give a 372-character buffer;
        ' other users always get room for 10000 records.
        intLen = lngMax * 124

        datbuf = New String(Chr(0), intLen)
        gch = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch.AddrOfPinnedObject()
        lngCurAddr = lngTmpAddr
        '   Dll の呼び出し
        ChDir(kj_strIniBinDir)
        ' The DLL receives the maximum it may write and reports the actual number in lngCount; a
        ' count of zero is handled the same as a failure code.
        o_lngRtnCd = KJLH_KnrTblGet(lngMax, lngCurAddr, lngCount)
        If o_lngRtnCd <> 0 Then
            GoTo kj_KJLH_KnrTblGet_Err
        ElseIf lngCount = 0 Then
            '   該当データなし
            GoTo kj_KJLH_KnrTblGet_Err
        Else

            ' The array is resized to exactly lngCount entries, replacing its previous contents;
            ' on failure it is left as it was, but hoken_num is set to 0.
            ReDim kj_hokensya_kanri_tbl_rec.dat(lngCount - 1)

            gch2 = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
            lngTmpAddr = gch2.AddrOfPinnedObject()



            For i = 0 To lngCount - 1
                kj_hokensya_kanri_tbl_rec.dat(i) = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngTmpAddr, GetType(kj_hokensya_cnt_tbl)), _
                                                            kj_hokensya_cnt_tbl)


                ' The stride is the marshalled size of kj_hokensya_cnt_tbl, which is independent
                ' of the 124 used to size the buffer.
                lngTmpAddr = lngTmpAddr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(kj_hokensya_cnt_tbl))
            Next i

            gch.Free()
            gch2.Free()

            kj_hokensya_kanri_tbl_rec.hoken_num = lngCount
            kj_KJLH_KnrTblGet = True

            Exit Function
        End If


kj_KJLH_KnrTblGet_Err:
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "KJLH_KnrTblGet", _
                                       "TXTﾃﾞｰﾀより構造体へ格納", "保険者情報テーブル", _
                                       Err.Number, Err.Description)
        End If

        If gch.IsAllocated Then gch.Free()
        If gch2.IsAllocated Then gch2.Free()

        kj_hokensya_kanri_tbl_rec.hoken_num = 0

        '   該当レコードなし
        kj_KJLH_KnrTblGet = False

    End Function


    '	********************************************************************************
    '	Rm@  :  添付書Ⅰ取得
    '	* 機能  :  kj_KJLH_TenpusyoGet1(O整数) As Boolean
    '	* 返り値 :  True      - 正常終了
    '	*           :  False 　 - 異常終了
    '	*  引数 1 : o_lngRtnCd  -   O   呼び出し結果
    '	*  機能   : 都道府県添付書用データを取得する。
    '	*  備考   : DLLを呼び出し都道府県添付書用データを取得する。
    '	********************************************************************************
    Public Function kj_KJLH_TenpusyoGet1(ByRef o_lngRtnCd As Integer) As Boolean

        ' Reads a fixed block of integers from the DLL into the module-level
        ' kj_ken_tenpusyo_tbl_rec; the layout ends at byte 88 (two counts plus four arrays of five
        ' 4-byte integers), which fits inside the 88-character string.
        Dim datbuf As String
        Dim gch As System.Runtime.InteropServices.GCHandle

        Dim lngTmpAddr As System.IntPtr
        Dim lngCurAddr As System.IntPtr

        On Error GoTo kj_KJLH_TenpusyoGet1_Err

        kj_KJLH_TenpusyoGet1 = False
        o_lngRtnCd = 0

        datbuf = New String(Chr(0), 88)

        gch = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch.AddrOfPinnedObject()
        lngCurAddr = lngTmpAddr

        'カレントディレクトリ変更
        ChDir(kj_strIniBinDir)

        '   Dll の呼び出し

        o_lngRtnCd = KJLH_TenpusyoGet1(lngCurAddr)

        If o_lngRtnCd <> 0 Then
            '   該当データなし
        Else

            ' Initialize is called before the array elements are assigned; a nonzero return code
            ' leaves the record untouched.
            kj_ken_tenpusyo_tbl_rec.Initialize()

            ' The first two integers sit at byte offsets 0 and 4.
            kj_ken_tenpusyo_tbl_rec.hs_ci_cnt = System.Runtime.InteropServices.Marshal.PtrToStructure(lngTmpAddr, GetType(Integer))
            kj_ken_tenpusyo_tbl_rec.hs_km_cnt = System.Runtime.InteropServices.Marshal.PtrToStructure(New System.IntPtr(lngTmpAddr.ToInt64 + 4), GetType(Integer))

            For i As Integer = 0 To 4

                ' Each array starts 20 bytes after the previous one, at offsets 8, 28, 48 and 68;
                ' e.g. se_hi_cnt(2) is read from byte 28 + 2 * 4 = 36, and ki_hi_cnt(4) from byte
                ' 84, the last integer.
                kj_ken_tenpusyo_tbl_rec.se_ho_cnt(i) = System.Runtime.InteropServices.Marshal.PtrToStructure(New System.IntPtr(lngTmpAddr.ToInt64 + 8 + i * 4), _
                                                        GetType(Integer))
                kj_ken_tenpusyo_tbl_rec.se_hi_cnt(i) = System.Runtime.InteropServices.Marshal.PtrToStructure(New System.IntPtr(lngTmpAddr.ToInt64 + 28 + i * 4), _
                                                        GetType(Integer))
                kj_ken_tenpusyo_tbl_rec.ki_ho_cnt(i) = System.Runtime.InteropServices.Marshal.PtrToStructure(New System.IntPtr(lngTmpAddr.ToInt64 + 48 + i * 4), _
                                                        GetType(Integer))
                kj_ken_tenpusyo_tbl_rec.ki_hi_cnt(i) = System.Runtime.InteropServices.Marshal.PtrToStructure(New System.IntPtr(lngTmpAddr.ToInt64 + 68 + i * 4), _
                                                        GetType(Integer))

            Next i

            gch.Free()

            kj_KJLH_TenpusyoGet1 = True

            Exit Function
        End If


kj_KJLH_TenpusyoGet1_Err:
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, _
                                       kj_strIniLogDir & "\" & kj_strIniSysLog, _
                                       "kj_KJLH_TenpusyoGet1", _
                                       "都道府県添付書データ取得", _
                                                                  "", _
                                       Err.Number, Err.Description)
        End If

        If gch.IsAllocated Then gch.Free()

        '   該当レコードなし
        kj_KJLH_TenpusyoGet1 = False

    End Function
    '	********************************************************************************
    '	Rm@  :  調査票ﾃﾞｰﾀの条件により検索
    '	* 機能  :  kj_KJLH_CyosaDatSearch(I論理, I文字列, I文字列, I文字列, I文字列, O整数) As Boolean
    '	* 返り値 :  True      - 正常終了
    '	*           :  False 　 - 異常終了
    '	*  引数 6 : o_lngRtnCd  -   O   呼び出し結果
    '	*  機能   : 調査票ﾃﾞｰﾀを条件により検索する。
    '	*  備考   : DLLを呼び出し調査票ﾃﾞｰﾀを検索する。
    '	********************************************************************************
    Public Function kj_KJLH_CyosaDatSearch(ByRef i_blnKihon As Boolean, ByRef i_strHknNo As String, ByRef i_strCyosaKbn As String, ByRef i_strErrKbn As String, ByRef i_strFile As String, ByRef o_lngRtnCd As Integer) As Boolean

        ' Searches survey file i_strFile through the DLL with a key record and copies the results
        ' into kj_data_result_rec when i_blnKihon is True, or into kj_list_rec otherwise; the
        ' array not chosen keeps its previous contents.
        Dim datbuf As String
        Dim datbuf2 As String

        Dim lngTmpAddr As System.IntPtr
        Dim lngAllocAddr As System.IntPtr
        Dim lngAllocAddr2 As System.IntPtr
        Dim intLen As Integer
        Dim i As Integer

        Dim gch1 As System.Runtime.InteropServices.GCHandle
        Dim gch2 As System.Runtime.InteropServices.GCHandle
        Dim gch3 As System.Runtime.InteropServices.GCHandle
        Dim gch4 As System.Runtime.InteropServices.GCHandle


        On Error GoTo kj_KJLH_CyosaDatSearch_Err

        kj_KJLH_CyosaDatSearch = False
        o_lngRtnCd = 0

        ' A blank insurer number, or values longer than three, one and one units as measured by
        ' gl_Com.LenBStrConvVB6, returns False without logging.
        If Trim(i_strHknNo) = "" Then  'データなし
            GoTo kj_KJLH_CyosaDatSearch_Err
        End If
        '   検索番号より数値
        If gl_Com.LenBStrConvVB6(i_strHknNo) > 3 Then '3桁以下
            GoTo kj_KJLH_CyosaDatSearch_Err
        End If
        '   調査区分より数値
        If gl_Com.LenBStrConvVB6(i_strCyosaKbn) > 1 Then
            GoTo kj_KJLH_CyosaDatSearch_Err
        End If
        '   エラー区分より数値
        If gl_Com.LenBStrConvVB6(i_strErrKbn) > 1 Then
            GoTo kj_KJLH_CyosaDatSearch_Err
        End If
        '   検索キー生成
        '   値設定
        With kj_search_key_tbl_rec

            ' CInt raises a runtime error for a blank or non-numeric survey type; that error
            ' reaches the error label and is logged.
            .cyosa_kbn = CInt(i_strCyosaKbn)
            ' The insurer number is zero-padded to three digits, e.g. 7 becomes 007, and
            ' null-terminated for the DLL.
            .hkn_no = VB6.Format(i_strHknNo, "000") & Chr(0)

            .err_kbn = i_strErrKbn & Chr(0)
            ' record_num gives the DLL its capacity, matching the 10000 records of 64 bytes
            ' allocated for results; record_rec starts at 0, so a key the DLL does not update
            ' reads as no data.
            .record_num = 10000
            .record_rec = 0

        End With

        '   検索キーバッファサイズ
        intLen = 20

        ' The key record is marshalled into a pinned 20-character buffer that the DLL reads and
        ' updates in place.
        datbuf = New String(Chr(0), intLen)

        gch1 = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch1.AddrOfPinnedObject()
        lngAllocAddr = lngTmpAddr

        '  ↓↓↓95/01/10 継承
        System.Runtime.InteropServices.Marshal.StructureToPtr(kj_search_key_tbl_rec, lngTmpAddr, False)
        lngTmpAddr = lngTmpAddr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(kj_search_key_tbl))

        '   結果用バッファ領域確保
        '   kj_data_result_tbl  はfloatで受けると浮動小数点エラー回避
        '   ↓↓↓1994/12/23 継承
        intLen = 10000 * 64

        datbuf2 = New String(Chr(0), intLen) 'バッファ領域確保

        gch2 = Runtime.InteropServices.GCHandle.Alloc(datbuf2, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch2.AddrOfPinnedObject()
        lngAllocAddr2 = lngTmpAddr


        '   Dll の呼び出し
        'カレントディレクトリ変更
        ChDir(kj_strIniBinDir)

        o_lngRtnCd = KJLH_CyosaDataSearch(i_strFile & Chr(0), lngAllocAddr, lngAllocAddr2)
        If o_lngRtnCd <> 0 Then
            GoTo kj_KJLH_CyosaDatSearch_Err
        End If

        ' After the call, the key is read back from the same buffer, and record_rec now holds the
        ' number of result records.
        gch3 = Runtime.InteropServices.GCHandle.Alloc(datbuf, Runtime.InteropServices.GCHandleType.Pinned)
        lngTmpAddr = gch3.AddrOfPinnedObject()


        kj_search_key_tbl_rec = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngTmpAddr, GetType(kj_search_key_tbl)), kj_search_key_tbl)

        If kj_search_key_tbl_rec.record_rec = 0 Then  'データなしの場合
            '   該当データなし
            GoTo kj_KJLH_CyosaDatSearch_Err
        Else

            gch4 = Runtime.InteropServices.GCHandle.Alloc(datbuf2, Runtime.InteropServices.GCHandleType.Pinned)
            lngTmpAddr = gch4.AddrOfPinnedObject()

            If i_blnKihon Then
                ' Resizing to record_rec - 1 gives exactly record_rec elements, e.g. 2 results
                ' give indexes 0 and 1.
                ReDim kj_data_result_rec(kj_search_key_tbl_rec.record_rec - 1)
            Else
                ReDim kj_list_rec(kj_search_key_tbl_rec.record_rec - 1)
            End If
            '   結果バッファセット
            '   ↓↓↓95/01/10 継承
            '   必要レコード数セット

            For i = 0 To kj_search_key_tbl_rec.record_rec - 1

                If i_blnKihon Then
                    kj_data_result_rec(i) = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngTmpAddr, GetType(kj_data_result_tbl)), _
                                                    kj_data_result_tbl)

                Else
                    kj_list_rec(i) = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngTmpAddr, GetType(kj_data_result_tbl)), _
                                                kj_data_result_tbl)

                End If


                ' Results are read at a fixed 64-byte stride rather than the marshalled size, e.g.
                ' the second record starts 64 bytes after the buffer start.
                lngTmpAddr = lngTmpAddr.ToInt64 + 64
            Next i

            gch1.Free()
            gch2.Free()
            gch3.Free()
            gch4.Free()
            kj_KJLH_CyosaDatSearch = True
            Exit Function
        End If


kj_KJLH_CyosaDatSearch_Err:
        ' Deliberate jumps for blank or over-long input, a nonzero return code or zero results
        ' arrive with Err.Number 0 and are not logged.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "KJLH_CyosaDataSearch", _
                                       "調査票ﾃﾞｰﾀ取得", "調査票ﾃﾞｰﾀの条件により検索", _
                                       Err.Number, Err.Description)
        End If

        If gch1.IsAllocated Then gch1.Free()
        If gch2.IsAllocated Then gch2.Free()
        If gch3.IsAllocated Then gch3.Free()
        If gch4.IsAllocated Then gch4.Free()

        '   該当レコードなし
        kj_KJLH_CyosaDatSearch = False

    End Function

End Module
