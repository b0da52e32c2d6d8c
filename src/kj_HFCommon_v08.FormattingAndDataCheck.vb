' Provides the display formatting helpers and the survey-data check for this module. kj_SetFormat
' groups characters in threes, and kj_SetFormatTen inserts an implied decimal point.
' kj_GetNoKanma, kj_GetNoKanmaSpace and kj_GetNoTen strip commas or periods and then pad the
' result through gl_Com. kj_DataCheck loads the master table first and then branches on the survey
' kind. For kind "3" it encodes module-level records into a pinned buffer, passes that buffer to
' kj_KI_DataChk, reads the returned errors back from kj_strErrMBuf and only then runs the
' combination checks.
Imports Microsoft.VisualBasic.Compatibility

Partial Module kj_HFCommon_v08

    '-------------------------------------------------------------------------------
    '　機能：書式設定をする
    '-------------------------------------------------------------------------------
    '　引数：  IO    i_strDate     : 処理対象文字
    '　戻値：STRING                : 処理対象文字(書式設定後)
    '-------------------------------------------------------------------------------
    Public Function kj_SetFormat(ByRef i_strData As String) As String

        Dim i As Short
        Dim j As Short
        Dim strBaseFormat As String
        Dim strFormat As String

        '-- チェック

        If Trim(i_strData) = "" Then
            ' Blank or all-space input returns an empty string instead of being formatted.
            kj_SetFormat = ""
            Exit Function
        End If

        ' Text that IsNumeric rejects is grouped character by character, so a code such as
        ' "12A4567" still gets separators.
        If IsNumeric(i_strData) = False Then
            j = InStr(1, Trim(i_strData), "-", CompareMethod.Text)
            ' j = 1 means the trimmed text starts with a minus sign.
            If j = 1 Then
                If Trim(i_strData) = "-" Then
                    kj_SetFormat = Trim(i_strData)
                    Exit Function
                Else
                    ' A second "-" after the leading one, as in "-12-3", returns the trimmed text
                    ' with no grouping.
                    i = InStr(j + 1, i_strData, "-", CompareMethod.Text)
                    If i > j Then
                        kj_SetFormat = Trim(i_strData)
                        Exit Function
                    Else
                        ' The text is not a number, so Format returns it trimmed and unchanged.
                        kj_SetFormat = VB6.Format(Mid(Trim(i_strData), j), "###,###,##0")
                    End If
                End If
            Else
                ' One "@" placeholder per character, so every character of the text has a slot in
                ' the format.
                strBaseFormat = New String("@", Len(Trim(i_strData)))

                '-- 書式設定文字列作成

                For i = 1 To Len(Trim(i_strData))
                    ' The format is built by prepending, so the comma count starts from the right.
                    ' Length 7 gives "@,@@@,@@@", and "12A4567" comes out as "1,2A4,567".
                    If i Mod 3 = 0 Then
                        ' No comma is placed before the leftmost placeholder, so length 6 gives
                        ' "@@@,@@@" rather than ",@@@,@@@".
                        If i = Len(Trim(i_strData)) Then
                            strFormat = Mid(strBaseFormat, i, 1) & strFormat
                        Else
                            strFormat = "," & Mid(strBaseFormat, i, 1) & strFormat
                        End If
                    Else
                        strFormat = Mid(strBaseFormat, i, 1) & strFormat
                    End If

                Next

                '-- 書式設定実行

                kj_SetFormat = VB6.Format(Trim(i_strData), strFormat)
            End If
        Else
            '-- 文字数が大きい場合の対処
            i_strData = Int(CDec(i_strData))
            ' The assignment above writes back into the caller's variable because the parameter is
            ' ByRef. Int floors toward negative infinity, so "1234567.89" leaves "1234567" with
            ' the caller and returns "1,234,567", and "-1.5" becomes "-2". CDec keeps up to 28
            ' significant digits, which avoids the rounding that a Double would introduce on long
            ' digit strings.
            kj_SetFormat = VB6.Format(CDec(i_strData), "###,###,##0")
        End If

    End Function

    '-------------------------------------------------------------------------------
    '　機能：書式設定をする(10進数用)
    '-------------------------------------------------------------------------------
    '　引数：  IO    i_strDate     : 処理対象文字
    '　戻値：STRING                : 処理対象文字(書式設定後)
    '-------------------------------------------------------------------------------
    Public Function kj_SetFormatTen(ByRef i_strData As String, ByRef i_lngSeisu As Integer, ByRef i_lngSyousu As Integer) As String

        ' Treats the input as a fixed-width value without a decimal point. The first i_lngSeisu
        ' characters are the integer part and the next i_lngSyousu characters are the fraction.
        Dim strBaseFormat As String
        Dim strPutData As String
        Dim strRtn As String
        Dim i As Short
        '-- チェック

        If Trim(i_strData) = "" Then
            ' Blank input returns an empty string without any formatting.
            kj_SetFormatTen = ""
            Exit Function
        End If

        If IsNumeric(i_strData) = False Then
            ' Non-numeric text that contains a "-" anywhere is only split by placeholders, with no
            ' numeric formatting.
            i = InStr(1, Trim(i_strData), "-", CompareMethod.Text)
            If i > 0 Then
                '-- 文字列を含む場合
                strBaseFormat = New String("@", i_lngSeisu) & "." & New String("@", i_lngSyousu)
                ' VB6 "@" placeholders fill from the right. With widths 3 and 2, "AB-CD" becomes
                ' "AB-.CD".
                strRtn = VB6.Format(Trim(i_strData), strBaseFormat)
            Else

                '-- 文字列を含まない場合
                If IsNumeric(Left(i_strData, i_lngSeisu)) = False Then
                    ' If the integer-width prefix is not numeric, the same placeholder-only layout
                    ' is used.
                    strBaseFormat = New String("@", i_lngSeisu) & "." & New String("@", i_lngSyousu)
                    strRtn = VB6.Format(Trim(i_strData), strBaseFormat)
                Else
                    '-- 書式設定実行
                    strRtn = VB6.Format(Left(Trim(i_strData), i_lngSeisu), "##0")
                    ' "##0" drops leading zeros from the integer part, while the "@" format leaves
                    ' the fraction characters as they are.
                    strPutData = VB6.Format(Mid(Trim(i_strData), 1 + i_lngSeisu, i_lngSyousu), New String("@", i_lngSyousu))
                    strRtn = strRtn & "." & strPutData
                End If
            End If
        Else
            '-- 書式設定実行
            strRtn = VB6.Format(Left(Trim(i_strData), i_lngSeisu), "##0")
            ' The "0" format pads the fraction with zeros. With widths 3 and 2, "00705" gives
            ' "7.05", and the shorter "0071" gives "7.01".
            strPutData = VB6.Format(Mid(Trim(i_strData), 1 + i_lngSeisu, i_lngSyousu), New String("0", i_lngSyousu))
            strRtn = strRtn & "." & strPutData
        End If

        kj_SetFormatTen = strRtn

    End Function
    '-------------------------------------------------------------------------------
    '　機能：文字列中から｢,｣を取り除く
    '-------------------------------------------------------------------------------
    '　引数：  IO    i_strDate     : 処理対象文字
    '　戻値：STRING                : 処理対象文字
    '-------------------------------------------------------------------------------
    Public Function kj_GetNoKanma(ByRef i_strData As String, ByRef i_intLen As Short) As String
        ' Removes every comma and, when i_intLen is positive, fills the result to that length with
        ' "0" using gl_Com.FillStringVB6.
        Dim strData As String

        strData = i_strData
        '-- ｢,｣を取り除く
        If gl_Com.ReplaceStringVB6(strData, ",", "", "1") = False Then
            ' If the replace call reports failure, the result falls back to the caller's original
            ' text.
            strData = i_strData
        End If

        ' A Nothing result is turned into an empty string so the fill step and the caller always
        ' receive a String.
        If IsNothing(strData) Then
            strData = ""
        End If

        '-- 文字列長が指定されている場合は、それにあう様に加工
        If i_intLen > 0 Then
            ' If the fill fails, the result reverts to the original input, which means the commas
            ' return as well.
            If gl_Com.FillStringVB6(strData, "0", i_intLen, "1") = False Then
                strData = i_strData
            End If

        End If

        kj_GetNoKanma = strData

    End Function
    '-------------------------------------------------------------------------------
    '　機能：文字列中から｢,｣を取り除く("0"パディングなし）
    '-------------------------------------------------------------------------------
    '　引数：  IO    i_strDate     : 処理対象文字
    '　戻値：STRING                : 処理対象文字
    '-------------------------------------------------------------------------------
    Public Function kj_GetNoKanmaSpace(ByRef i_strData As String, ByRef i_intLen As Short) As String
        ' Follows the same steps as kj_GetNoKanma, except that the fill character is a space
        ' instead of "0".
        Dim strData As String

        strData = i_strData
        '-- ｢,｣を取り除く
        If gl_Com.ReplaceStringVB6(strData, ",", "", "1") = False Then
            strData = i_strData
        End If

        If IsNothing(strData) Then
            strData = ""
        End If

        '-- 文字列長が指定されている場合は、それにあう様に加工
        If i_intLen > 0 Then
            ' If the fill fails, the result reverts to the original input, commas included.
            If gl_Com.FillStringVB6(strData, " ", i_intLen, "1") = False Then
                strData = i_strData
            End If

        End If

        kj_GetNoKanmaSpace = strData

    End Function

    '-------------------------------------------------------------------------------
    '　機能：文字列中から｢.｣を取り除く
    '-------------------------------------------------------------------------------
    '　引数：  IO    i_strDate     : 処理対象文字
    '　戻値：STRING                : 処理対象文字
    '-------------------------------------------------------------------------------
    Public Function kj_GetNoTen(ByRef i_strData As String, ByRef i_intLen As Short) As String
        Dim strData As String

        If Trim(i_strData) = "" Then
            ' Unlike the comma helpers, blank input is returned exactly as given, spaces included.
            kj_GetNoTen = i_strData
            Exit Function
        End If

        strData = i_strData
        '-- ｢.｣を取り除く
        If gl_Com.ReplaceStringVB6(strData, ".", "", "1") = False Then
            strData = i_strData
        End If

        If IsNothing(strData) Then
            strData = ""
        End If

        '-- 文字列長が指定されている場合は、それにあう様に加工
        If i_intLen > 0 Then

            ' After the periods are removed, the fill character depends on whether the text is
            ' numeric. "12.5" becomes "125" and is filled with "0", while "A.1" becomes "A1" and
            ' is filled with spaces.
            If IsNumeric(strData) Then
                If gl_Com.FillStringVB6(strData, "0", i_intLen, "1") = False Then
                    strData = i_strData
                End If
            Else
                If gl_Com.FillStringVB6(strData, " ", i_intLen, "1") = False Then
                    strData = i_strData
                End If
            End If

        End If

        kj_GetNoTen = strData

    End Function

    '-------------------------------------------------------------------------------
    '　機能：データの内容チェック
    '-------------------------------------------------------------------------------
    '　引数：  IO    i_strDate     : 処理対象文字
    '　戻値：STRING                : 処理対象文字(6ヶタカンマ付き前半)
    '-------------------------------------------------------------------------------
    Public Function kj_DataCheck(ByRef i_strCyosaKbn As String,
                                 ByRef i_lngChkKnd As Integer, _
                                 ByRef i_strDate As String, _
                                 ByRef i_blnINI As Boolean, _
                                 ByRef o_lngErrCnt As Integer, _
                                 ByRef o_lngRtnCd As Integer) As Boolean

        ' Checks one survey record of kind i_strCyosaKbn. It returns True once checking has
        ' finished and reports the number of errors in o_lngErrCnt and the return code in
        ' o_lngRtnCd. Every jump to kj_DataCheck_Err leaves the result False.
        Dim lngPtr As IntPtr
        Dim hGCHandle As Runtime.InteropServices.GCHandle
        Dim lngSize As Integer
        Dim lngAdr As IntPtr
        Dim strBufWork As String

        Dim i As Short
        Dim j As Short

        Dim lngIryoFukaSTD As Integer
        Dim lngIryoFukaSTDLast As Integer
        Dim lngKaigoFukaSTD As Integer
        Dim lngKaigoFukaSTDLast As Integer
        Dim lngKokiFukaSTD As Integer
        Dim lngKokiFukaSTDLast As Integer
        Dim lngKisoKoujyoSTD As Integer
        Dim lngKoreiNenrei As Integer
        Dim lngNenkinP As Integer

        Dim strTemp As String
        On Error GoTo kj_DataCheck_Err

        ' These defaults make every early jump to the label report failure with zero errors and a
        ' zero return code.
        kj_DataCheck = False
        o_lngErrCnt = 0
        o_lngRtnCd = 0

        ' Only check kinds up to 4 are handled. Any larger value skips straight to the label with
        ' no runtime error set, which produces the B0080 message.
        If i_lngChkKnd <= 4 Then
            ' The date must measure 7 under gl_Com.LenBStrConvVB6; any other length is rejected
            ' before anything is loaded.
            If gl_Com.LenBStrConvVB6(i_strDate) <> 7 Then GoTo kj_DataCheck_Err

            ' These settings are copied into locals, but only lngKoreiNenrei is passed on, to
            ' kj_KI_DataChk.
            lngIryoFukaSTD = kj_strIniValIryoFuka
            lngIryoFukaSTDLast = kj_strIniValIryoFukaLast
            lngKaigoFukaSTD = kj_strIniValKaigoFuka
            lngKaigoFukaSTDLast = kj_strIniValKaigoFukaLast
            lngKokiFukaSTD = kj_strIniValKokiFuka
            lngKokiFukaSTDLast = kj_strIniValKokiFukaLast
            lngKisoKoujyoSTD = kj_strIniValKisoKoujyo
            lngKoreiNenrei = kj_strIniValRoujinAge
            lngNenkinP = kj_strIniValNenkin

            ' The master table for the date has to load before any check. On failure, kj_strMsgY
            ' names the failing step for the message.
            If kj_SetKjMasterTbl(i_strDate, True) = False Then
                '-- マスター取得でエラー・警告
                kj_strMsgY = "kj_SetkjMasterTbl"
                GoTo kj_DataCheck_Err
            End If
            kj_blnKJMasterTbl = True

            Select Case i_strCyosaKbn
                Case "1"
                    ' The buffer size depends on the survey kind. A kind outside "1", "2" and "3"
                    ' leaves the size at 0, so the buffer is empty.
                    lngSize = lngSize + 412
                Case "3"
                    lngSize = lngSize + 237
                Case "2"
                    lngSize = lngSize + 1805
            End Select

            strBufWork = Space(lngSize)
            '-- ポインタを割り当てる
            hGCHandle = Runtime.InteropServices.GCHandle.Alloc(strBufWork, Runtime.InteropServices.GCHandleType.Pinned)
            lngPtr = hGCHandle.AddrOfPinnedObject()
            lngAdr = lngPtr


            Select Case i_strCyosaKbn
                Case "1"
                    ' The value from HS_chkHokensyaCU is overwritten, so kind "1" always reports
                    ' True here and reports its error count separately.
                    kj_DataCheck = HS_chkHokensyaCU()
                    o_lngErrCnt = HS_getHokensyaErrCnt()
                    kj_DataCheck = True
                Case "3"
                    '--組合せチェックは後処理で行う
                    strTemp = CStr(kj_ki_details_rec.K_50)
                    If Val(CStr(kj_ki_details_rec.K_50)) > 10 Then kj_ki_details_rec.K_50 = CStr(10)

                    ' Each field is encoded as code page 932 bytes in the byte-layout record,
                    ' which is the form StructureToPtr copies into the buffer.
                    kj_ki_details_rec_byte.K_01 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_01)
                    kj_ki_details_rec_byte.K_02 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_02)
                    kj_ki_details_rec_byte.K_03 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_03)
                    kj_ki_details_rec_byte.K_04 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_04)
                    kj_ki_details_rec_byte.K_11 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_11)
                    kj_ki_details_rec_byte.K_12 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_12)
                    kj_ki_details_rec_byte.K_13 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_13)
                    kj_ki_details_rec_byte.K_21 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_21)
                    kj_ki_details_rec_byte.K_22 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_22)
                    kj_ki_details_rec_byte.K_23 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_23)
                    kj_ki_details_rec_byte.K_31 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_31)
                    kj_ki_details_rec_byte.K_32 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_32)
                    kj_ki_details_rec_byte.K_33 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_33)
                    kj_ki_details_rec_byte.K_41 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_41)
                    kj_ki_details_rec_byte.K_42 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_42)
                    kj_ki_details_rec_byte.K_43 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_43)
                    kj_ki_details_rec_byte.K_50 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_details_rec.K_50)

                    ' Records are written back to back: the details record, then the private
                    ' record, then 12 private2 records. lngPtr advances by each structure's
                    ' marshalled size.
                    Runtime.InteropServices.Marshal.StructureToPtr(kj_ki_details_rec_byte, lngPtr, False)
                    lngPtr = CType(lngPtr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(ki_details_format_byte)), IntPtr)

                    kj_ki_private_rec_byte.K_51 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_51)
                    kj_ki_private_rec_byte.K_52 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_52)
                    kj_ki_private_rec_byte.K_53 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_53)
                    kj_ki_private_rec_byte.K_54 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec.K_54)

                    Runtime.InteropServices.Marshal.StructureToPtr(kj_ki_private_rec_byte, lngPtr, False)
                    lngPtr = CType(lngPtr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(ki_private_format_byte)), IntPtr)

                    ' Indexes 0 to 11 make 12 records. ReDim Preserve grows the byte array one
                    ' element at a time and keeps the earlier entries.
                    For i = 0 To 11
                        ReDim Preserve kj_ki_private_rec2_byte(i)
                        kj_ki_private_rec2_byte(i).K_51 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec2(i).K_51)
                        kj_ki_private_rec2_byte(i).K_52 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec2(i).K_52)
                        kj_ki_private_rec2_byte(i).K_53 = System.Text.Encoding.GetEncoding(932).GetBytes(kj_ki_private_rec2(i).K_53)

                        Runtime.InteropServices.Marshal.StructureToPtr(kj_ki_private_rec2_byte(i), lngPtr, False)
                        lngPtr = CType(lngPtr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(ki_private_format2_byte)), IntPtr)
                    Next

                    ' lngAdr still points to the start of the buffer, while lngPtr has moved past
                    ' the last record.
                    o_lngRtnCd = kj_KI_DataChk(i_lngChkKnd, kj_master_tbl_info, lngKoreiNenrei, lngAdr, o_lngErrCnt)
                    ' Restores the saved K_50 so the cap to 10 does not persist in the module
                    ' record.
                    kj_ki_details_rec.K_50 = CType(strTemp, Char())

                Case "2"
                    ' As with kind "1", the check's result is replaced by True.
                    kj_DataCheck = SE_chkSetaiCU()
                    o_lngErrCnt = SE_getSetaiErrCnt()
                    kj_DataCheck = True
            End Select
            ' The buffer handle is released for every kind before the results are examined.
            hGCHandle.Free()

            ' Return code 5 is treated as fatal. With no runtime error set, the label shows it in
            ' the B0080 message.
            If o_lngRtnCd = 5 Then GoTo kj_DataCheck_Err

            Select Case i_strCyosaKbn
                Case "1"

                Case "3"
                    ''-- エラーが復元されているため、エラー格納領域にコピー
                    With kj_errmsg_info_ki
                        '対象エラーの取得

                        hGCHandle = Runtime.InteropServices.GCHandle.Alloc(kj_strErrMBuf, Runtime.InteropServices.GCHandleType.Pinned)
                        ' kj_strErrMBuf is read as a sequence: each CHK_ERR_INFO_STR entry is
                        ' followed by exactly 100 CHK_ERR_ITEM entries, repeated Err_num times.
                        lngPtr = hGCHandle.AddrOfPinnedObject()
                        For i = 0 To .Err_num - 1
                            ' Each error header is copied into Err_Renamed before its 100 items
                            ' are read into row i of Item.
                            .Err_Renamed(i) = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngPtr, GetType(CHK_ERR_INFO_STR)), CHK_ERR_INFO_STR)
                            lngPtr = CType(lngPtr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(CHK_ERR_INFO_STR)), IntPtr)
                            For j = 0 To 99
                                kj_errmsg_item_info_ki.Item(i, j) = CType(Runtime.InteropServices.Marshal.PtrToStructure(lngPtr, GetType(CHK_ERR_ITEM)), CHK_ERR_ITEM)
                                lngPtr = CType(lngPtr.ToInt64 + Runtime.InteropServices.Marshal.SizeOf(GetType(CHK_ERR_ITEM)), IntPtr)
                            Next j
                        Next i

                        hGCHandle.Free()


                    End With

                    '-- 組合せチェック エラー判定

                    kumiai_chk()

                    ' The combination checks run only after the restored errors are stored, which
                    ' they need in place.
                    kumiai_err_chk()

                    ' Replaces the count from kj_KI_DataChk with the count from the combination
                    ' checks.
                    o_lngErrCnt = KI_getKumiaiErrCnt()

                Case "2"

            End Select

            ' This exit skips the error label on success.
            kj_DataCheck = True
            Exit Function

        Else

        End If

kj_DataCheck_Err:

        ' A nonzero Err.Number means a runtime error caught by On Error, which is logged to the
        ' system log file. The deliberate GoTo jumps leave it at zero and show message B0080
        ' instead.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_DataCheck", "調査票データチェック処理", "エラーチェックをする", Err.Number, Err.Description)
        Else
            kj_strMsgCd = "B0080"
            kj_strMsgX = "調査票データチェック処理"
            kj_strMsgY = "kj_DataCheck"
            ' The message includes the return code and kj_strRec_No so the failing record can be
            ' identified.
            kj_strMsgZ = "RTN = " & CStr(o_lngRtnCd) & " REC_NO = " & kj_strRec_No
            Call kj_DispMsgBox()
        End If

    End Function

End Module
