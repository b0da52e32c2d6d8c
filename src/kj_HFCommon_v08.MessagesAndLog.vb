' Loads the program's text data files into module-level tables, shows and logs messages built from
' shared message fields, and checks dates. kj_GetTextData and kj_GetChkErrTxtData each read a
' file's record count first, size the target table from it, and then fill it. kj_GetChkErrTxt
' reaches kj_KJL_ErrMsgGet through kj_GetChkErrTxtData, and kj_KJL_ErrMsgGet copies native output
' into the check-error tables through a pinned buffer. Callers set kj_strMsgCd and kj_strMsgX/Y/Z;
' kj_DispMsgBox or kj_SystemLog then uses and clears them. Both of those look codes up in
' gl_sysmsg_info_tbl, so kj_GetTextData with type 0 must load that table first.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports gl_SLCommon32

Partial Module kj_HFCommon_v08

    '********************************************************************************
    '*　機能：テキストデータ取得
    '*  引数：(I/ ) i_strTxtFileNm : テキストファイル名
    '*　　　：(I/ ) i_lngFileType : テキストファイル種類
    '*　　　：(O/ ) o_strProcess : 処理名
    '*　　　：(O/ ) o_lngdllrtn
    '*　戻値：True=正常終了、False=異常終了
    '*　機能：テキストデータ取得
    '********************************************************************************
    Public Function kj_GetTextData(ByRef i_strTxtFileNm As String, ByRef i_lngFileType As Integer, ByRef o_strProcess As String, ByRef o_lngDllRtn As Integer) As Boolean

        ' Any runtime error jumps to the logging handler, and the function then returns False
        ' because the False result is set before any work.
        On Error GoTo ExceptionHandler

        '五変数設定
        kj_GetTextData = False
        o_strProcess = ""
        o_lngDllRtn = 0

        '--- レコードカウント取得 ---
        Dim recordcnt As Integer
        ' The record count must be known before each ReDim below, because the array upper bound is
        ' count minus one. For example, 12 records give indexes 0 to 11.
        If gl_SLT.RecordGet(i_strTxtFileNm, recordcnt, o_lngDllRtn) = False Then
            o_strProcess = "gl_SLT_RecordGet"
            Exit Function
        End If

        '--- 構造体作成 ---
        Select Case i_lngFileType
            '-- ｼｽﾃﾑﾒﾃｰﾌﾞﾙ --
            Case 0
                ' Type 0 fills the system message table that kj_DispMsgBox and kj_SystemLog later
                ' search by message code.
                ReDim gl_sysmsg_info_tbl.Msg(recordcnt - 1)
                If gl_SLT.SysMsgGet(i_strTxtFileNm, recordcnt, gl_sysmsg_info_tbl, o_lngDllRtn) = False Then
                    o_strProcess = "gl_SLT_SysMsgGet"
                    Exit Function
                End If

                '-- ｺｰﾄﾞ情報ﾃﾞｰﾀ --
            Case 2
                ReDim gl_mas_code_tbl.Code(recordcnt - 1)
                If gl_SLT.TxtCodeInfoGet(i_strTxtFileNm, recordcnt, gl_mas_code_tbl, o_lngDllRtn) = False Then
                    o_strProcess = "gl_SLT_TxtCodeInfoGet"
                    Exit Function
                End If

                '-- 暦情報ﾃﾞｰﾀ --
            Case 5
                ReDim gl_mas_calender_info.era(recordcnt - 1)
                If gl_SLT.TxtCalGet(i_strTxtFileNm, recordcnt, gl_mas_calender_info, o_lngDllRtn) = False Then
                    o_strProcess = "gl_SLT_TxtCalGet"
                    Exit Function
                End If

                '-- 保険者情報
            Case 10
                ' Type 10 uses this program's own reader, not the gl_SLT library. Any type other
                ' than 0, 2, 5 or 10 loads nothing and still returns True.
                ReDim kj_hoken_tbl_rec.dat(recordcnt - 1)
                If kj_KJLH_HokenInfoGet(i_strTxtFileNm, recordcnt, kj_hoken_tbl_rec, o_lngDllRtn) = False Then
                    o_strProcess = "kj_KJLH_HokenInfoGet"
                    Exit Function
                End If

        End Select
        ' True is set only after every step has passed. Each failure path leaves the step name in
        ' o_strProcess and the library code in o_lngDllRtn.
        kj_GetTextData = True

        Exit Function

' The error text is written to the system log file under the configured log directory. This
' handler shows no message box.
ExceptionHandler:
        '-- 例外が発生した時の処理 --
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetTextData", "構造体作成処理", "テキストデータより構造体作成", Err.Number, Err.Description)

    End Function

    '********************************************************************************
    '*	機能： チェックエラーメッセージテキストデータを取得する
    '*	戻値： True  -> 処理OK
    '*          　Fasle -> 処理NG
    '*	備考： なし
    '*
    '*	日付：2014/09/02
    '*  履歴：2014/09/02 v18.00
    '********************************************************************************
    Public Function kj_GetChkErrTxt(ByRef i_lngFileType As Integer) As Boolean

        Dim strPath As String
        Dim lngFileNm As Integer

        On Error GoTo ExceptionHandler

        kj_GetChkErrTxt = False

        ' The message code and the three text fields are set before loading. If a load fails,
        ' kj_DispMsgBox shows code B0010, with the failing step name (returned into kj_strMsgY)
        ' and the return code as detail.
        kj_strMsgCd = "B0010"
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        '-- チェックエラーメッセージ（保険者票） --
        If i_lngFileType = 6 Then

            strPath = kj_strIniTxtDbDir & "\" & kj_strIniErrMsgHS
            lngFileNm = 6

            ' kj_strMsgY is passed as o_strProcess, so a failure puts the name of the failing call
            ' straight into the message's Y text.
            If kj_GetChkErrTxtData(strPath, lngFileNm, kj_strMsgY, kj_lngDllRtn) = False Then
                kj_strMsgX = "チェックエラーメッセージ（保険者票）の構造体作成"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)

                GoTo ExceptionHandler
            End If
            '-- チェックエラーメッセージ（組合員票） --
        ElseIf i_lngFileType = 8 Then

            strPath = kj_strIniTxtDbDir & "\" & kj_strIniErrMsgKI
            lngFileNm = 8

            If kj_GetChkErrTxtData(strPath, lngFileNm, kj_strMsgY, kj_lngDllRtn) = False Then
                kj_strMsgX = "チェックエラーメッセージ（組合員票）の構造体作成"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                GoTo ExceptionHandler
            End If
            '-- チェックエラーメッセージ（世帯票） --
        ElseIf i_lngFileType = 7 Then

            strPath = kj_strIniTxtDbDir & "\" & kj_strIniErrMsgSE
            lngFileNm = 7

            If kj_GetChkErrTxtData(strPath, lngFileNm, kj_strMsgY, kj_lngDllRtn) = False Then
                kj_strMsgX = "チェックエラーメッセージ（世帯票）の構造体作成"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
                GoTo ExceptionHandler
            End If

        End If

        ' Types other than 6, 7 and 8 load nothing and reach this point, so they also return True.
        kj_lngDllRtn = 0
        kj_GetChkErrTxt = True

        Exit Function

' The load-failure branches jump here on purpose with kj_strMsgX filled, so a non-empty X means
' show the message box. An empty X with a nonzero Err.Number means a real runtime error, which is
' logged instead. Both paths return False.
ExceptionHandler:
        '-- 例外が発生した時の処理 --
        If kj_strMsgX <> "" Then
            kj_DispMsgBox()
        Else
            If Err.Number <> 0 Then
                gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetChkErrTxt", "初期処理", "ﾁｪｯｸｴﾗｰﾒｯｾｰｼﾞﾃｷｽﾄﾃﾞｰﾀ取得", Err.Number, Err.Description)
            Else
                Exit Function
            End If
        End If

    End Function

    '********************************************************************************
    '*	機能： チェックエラーメッセージテキストデータより構造体を作成する
    '*	戻値： True  -> 処理OK
    '*          　Fasle -> 処理NG
    '*	備考： なし
    '*
    '*	日付：2014/09/02
    '*  履歴：2014/09/02 v18.00
    '********************************************************************************
    Public Function kj_GetChkErrTxtData(ByRef i_strTxtFileNm As String, ByRef i_lngFileType As Integer, ByRef o_strProcess As String, ByRef o_lngDllRtn As Integer) As Boolean

        Dim RecordCnt As Integer

        On Error GoTo ExceptionHandler

        '五変数設定
        kj_GetChkErrTxtData = False
        o_strProcess = ""
        o_lngDllRtn = 0

        '--- レコードカウント取得 ---

        If gl_SLT.RecordGet(i_strTxtFileNm, RecordCnt, o_lngDllRtn) = False Then
            o_strProcess = "gl_SLT_RecordGet"
            Exit Function
        End If

        Select Case i_lngFileType
            Case 6
                ' Each check-error file type has its own pair of tables. Every record gets 100
                ' item slots (0 to 99), which matches the fixed inner loop in kj_KJL_ErrMsgGet and
                ' kj_KJL_ErrMsgChg.
                ReDim kj_errmsg_info_hs.Err_Renamed(RecordCnt - 1)
                ReDim kj_errmsg_item_info_hs.Item(RecordCnt - 1, 99)
                If kj_KJL_ErrMsgGet(i_strTxtFileNm, RecordCnt, kj_errmsg_info_hs, kj_errmsg_item_info_hs, o_lngDllRtn) = False Then
                    o_strProcess = "kj_KJL_ErrMsgGet"
                    Exit Function
                End If
                '--- ﾁｪｯｸｴﾗｰﾒｯｾｰｼﾞﾃｷｽﾄﾃﾞｰﾀ作成（組合員票） ---
            Case 8
                ReDim kj_errmsg_info_ki.Err_Renamed(RecordCnt - 1)
                ReDim kj_errmsg_item_info_ki.Item(RecordCnt - 1, 99)
                If kj_KJL_ErrMsgGet(i_strTxtFileNm, RecordCnt, kj_errmsg_info_ki, kj_errmsg_item_info_ki, o_lngDllRtn) = False Then
                    o_strProcess = "kj_KJL_ErrMsgGet"
                    Exit Function
                End If
            Case 7
                ReDim kj_errmsg_info_se.Err_Renamed(RecordCnt - 1)
                ReDim kj_errmsg_item_info_se.Item(RecordCnt - 1, 99)
                If kj_KJL_ErrMsgGet(i_strTxtFileNm, RecordCnt, kj_errmsg_info_se, kj_errmsg_item_info_se, o_lngDllRtn) = False Then
                    o_strProcess = "kj_KJL_ErrMsgGet"
                    Exit Function
                End If
        End Select

        kj_GetChkErrTxtData = True

        Exit Function

ExceptionHandler:
        '-- 例外が発生した時の処理 --
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetChkErrTxtData", "構造体作成処理", "テキストデータより構造体作成", Err.Number, Err.Description)

    End Function


    '********************************************************************************
    '*	機能：メッセージBOXを表示する
    '*　引数：
    '*
    '*	機能	：
    '*	戻値	:True：表示成功　False：表示失敗
    '*	備考	：なし
    '********************************************************************************
    Public Function kj_DispMsgBox() As Boolean


        On Error GoTo ExceptionHandler

        kj_DispMsgBox = False


        ' The dialog takes the code, the X/Y/Z texts and the loaded system message table. The
        ' user's answer comes back in kj_intMsgRtn.
        Call gl_Com.DispMsgBoxVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, kj_strMsgCd, kj_strMsgX, kj_strMsgY, kj_strMsgZ, gl_sysmsg_info_tbl.msg_num, gl_sysmsg_info_tbl, kj_intMsgRtn)

        's10.03
        kj_strMsgCd = ""
        ' The shared fields are cleared after a successful display so the next message does not
        ' pick up old text. If an exception occurs they stay set.
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        kj_DispMsgBox = True

        Exit Function

ExceptionHandler:
        '-- 例外が発生した時の処理 --
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_DispMsgBox", "ﾒｯｾｰｼﾞBOX表示", _
                                            "ﾒｯｾｰｼﾞBOXを表示する", Err.Number, kj_strPgName & Err.Description)

    End Function

    '********************************************************************************
    '*	機能：システムログに出力する
    '*　引数：
    '*
    '*	機能	：
    '*	戻値	:True：取得成功　False：取得失敗
    '*	備考	：なし
    '********************************************************************************
    Public Function kj_SystemLog(ByRef i_lngEndKnd As Integer) As Boolean

        Dim strMessage As String
        Dim i As Integer
        Dim lngRtn As Integer

        On Error GoTo ExceptionHandler

        Dim blnRtn As Boolean
        blnRtn = False

        kj_SystemLog = False


        ' This looks up kj_strMsgCd in the system message table and returns its index in i. A
        ' return of -1 or -2 gets a specific explanation here. Any other failure code leaves
        ' strMessage empty, so the message falls to the unknown-content text further down.
        If gl_SLT.SysMsgChg(kj_strMsgCd, gl_sysmsg_info_tbl.msg_num, gl_sysmsg_info_tbl, i, lngRtn) = False Then
            If lngRtn = -1 Then
                strMessage = "エラーコード" & kj_strMsgCd & "の内容にNULLが含まれてます。"
            Else
                If lngRtn = -2 Then
                    strMessage = "エラーコード" & kj_strMsgCd & "は存在しません。"
                End If
            End If
        Else
            ' The stored text is expected to be null-terminated and is cut at the first null
            ' character. If there is no null, InStr returns 0, Left receives -1, and the resulting
            ' error goes to the handler.
            strMessage = Trim(Left(gl_sysmsg_info_tbl.Msg(i).Sys_Msg2, InStr(gl_sysmsg_info_tbl.Msg(i).Sys_Msg2, vbNullChar) - 1))
        End If

        '-- ログデータ作成（システムメッセージテーブル変換あり） --

        If strMessage <> "" Then
            ' The placeholders XXXX, YYYY and ZZZZ in the message template are replaced with
            ' kj_strMsgX, kj_strMsgY and kj_strMsgZ, in that order.
            If gl_Com.ReplaceStringVB6(strMessage, "XXXX", kj_strMsgX, "1") = False Then
                Resume Next
            End If
            If gl_Com.ReplaceStringVB6(strMessage, "YYYY", kj_strMsgY, "1") = False Then
                Resume Next
            End If
            If gl_Com.ReplaceStringVB6(strMessage, "ZZZZ", kj_strMsgZ, "1") = False Then
                Resume Next
            End If
        Else
            strMessage = "エラーコード" & kj_strMsgCd & "の内容は不明です。"
        End If


        ' i_lngEndKnd is passed through unchanged as the log entry's kind. A failed write only
        ' sets blnRtn.
        If gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, i_lngEndKnd, kj_strMsgCd, strMessage) = False Then
            blnRtn = True
        End If

        ' On a failed write there is no Exit Function, so control falls through into the handler
        ' below. The function then returns False and the message fields are not cleared.
        If blnRtn = True Then
        Else

            's10.03
            kj_strMsgCd = ""
            kj_strMsgX = ""
            kj_strMsgY = ""
            kj_strMsgZ = ""

            kj_SystemLog = True
            Exit Function
        End If

' This is reached both by real runtime errors and by the write-failure fall-through. In the
' fall-through case Err.Number may be 0.
ExceptionHandler:
        '-- 例外が発生した時の処理 --
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_SystemLog", "ｼｽﾃﾑﾛｸﾞ出力", "ｼｽﾃﾑﾒｯｾｰｼﾞTBLよりﾛｸﾞ出力", Err.Number, kj_strPgName & Err.Description)

    End Function

    '********************************************************************************
    '*	機能：ファイルよりチェックエラーメッセージテーブルを取得する
    '*　引数：
    '*
    '*	機能	：
    '*	戻値	:True：取得成功　False：取得失敗
    '*	備考	：なし
    '********************************************************************************
    Public Function kj_KJL_ErrMsgGet(ByRef i_strFileName As String, ByRef i_lngFileNum As Integer, ByRef o_udtInfoTbl As TBL_ERRMSG_INFO, ByRef o_udtItemTbl As TBL_ERRMSG_ITEM_INFO, ByRef o_lngRtnCd As Integer) As Boolean

        Dim strTmpData As String
        Dim lngPtr As IntPtr
        Dim shtLoopCnt As Short
        Dim shtLoopInnerCnt As Short
        Dim lngStructAddr As IntPtr
        Dim lngDataSize As Integer
        Dim lngErrOft As Integer
        Dim gch As GCHandle

        On Error GoTo ExceptionHandler

        kj_KJL_ErrMsgGet = False
        o_lngRtnCd = 0

        '-- データを受け取る変数を構造体のサイズにあわせる --
        lngDataSize = i_lngFileNum * 1004

        ' The receive buffer is sized as 1004 characters per record, so 3 records give a
        ' 3012-character string. The native reader writes into this memory.
        strTmpData = Space(lngDataSize)


        ' Pinning keeps the string from being moved by the garbage collector while the native call
        ' holds its address.
        gch = GCHandle.Alloc(strTmpData, GCHandleType.Pinned)
        lngPtr = gch.AddrOfPinnedObject
        lngStructAddr = lngPtr

        ' The file name is passed null-terminated. The native side fills the buffer and returns,
        ' in lngErrOft, the value later stored as Err_num.
        o_lngRtnCd = KJL_ErrMsgGet(i_strFileName & vbNullChar, i_lngFileNum, lngStructAddr, lngErrOft)

        ' The pin is released before the return code is checked, so the handle is freed even when
        ' the call fails.
        gch.Free()

        If o_lngRtnCd <> 0 Then
            GoTo ExceptionHandler
        End If

        ' The same string is pinned again to get an address for reading back what the native call
        ' wrote.
        gch = GCHandle.Alloc(strTmpData, GCHandleType.Pinned)
        lngPtr = gch.AddrOfPinnedObject

        '-- 構造体へデータを格納する --
        For shtLoopCnt = 0 To i_lngFileNum - 1
            ' The buffer is read as one CHK_ERR_INFO_STR record followed by exactly 100
            ' CHK_ERR_ITEM entries, repeated once per record. Each pointer advance uses the
            ' marshalled size of the type just read. If i_lngFileNum is 0 the loop is skipped.
            o_udtInfoTbl.Err_Renamed(shtLoopCnt) = Marshal.PtrToStructure(lngPtr, GetType(CHK_ERR_INFO_STR))
            lngPtr = New IntPtr(lngPtr.ToInt64 + Marshal.SizeOf(GetType(CHK_ERR_INFO_STR)))
            For shtLoopInnerCnt = 0 To 99
                o_udtItemTbl.Item(shtLoopCnt, shtLoopInnerCnt) = Marshal.PtrToStructure(lngPtr, GetType(CHK_ERR_ITEM))
                lngPtr = New IntPtr(lngPtr.ToInt64 + Marshal.SizeOf(GetType(CHK_ERR_ITEM)))
            Next

        Next
        '-- 構造体数を格納 --
        o_udtInfoTbl.Err_num = lngErrOft

        '-- ファイナライズ --
        gch.Free()

        kj_KJL_ErrMsgGet = True

        Exit Function

ExceptionHandler:
        '-- 例外が発生した時の処理 --
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, _
                                "kj_KJL_ErrMsgGet", "TXTﾃﾞｰﾀより構造体へ格納", "ﾁｪｯｸｴﾗｰﾒｯｾｰｼﾞﾃｰﾌﾞﾙ", Err.Number, Err.Description)
        End If
        ' Every failure, including a nonzero native return with no runtime error (which is not
        ' logged), leaves the table's count at 0, so callers see no usable entries.
        o_udtInfoTbl.Err_num = 0
        Exit Function

    End Function

    '********************************************************************************
    '*	機能：チェック内容より該当レコードの位置を返す
    '*　引数：  (I/ ) i_strCd=チェックコード
    '*　　　：  (I/ ) i_lngFileNum=構造体数
    '*　　　：  (I/ ) i_udtInfoTbl=エラーメッセージテーブル
    '*　　　：  (I/ ) i_udtItemTbl=エラーメッセージテーブル
    '*　　　：  (O/ ) o_lngOft=位置
    '*	機能	：
    '*	戻値	:True： 成功　False：失敗
    '*	備考	：なし
    '********************************************************************************
    Public Function kj_KJL_ErrMsgChg(ByRef i_strCd As String, ByRef i_lngFileNum As Integer, ByRef i_udtInfoTbl As TBL_ERRMSG_INFO, ByRef i_udtItemTbl As TBL_ERRMSG_ITEM_INFO, ByRef o_lngOft As Integer, ByRef o_lngRtnCd As Integer) As Boolean

        Dim strTmpData As String
        Dim lngPtr As IntPtr
        Dim shtLoopCnt As Short
        Dim shtLoopInnerCnt As Short
        Dim lngStructAddr As IntPtr
        Dim lngDataSize As Integer
        Dim gch As GCHandle

        On Error GoTo ExceptionHandler

        kj_KJL_ErrMsgChg = False
        o_lngOft = 0
        o_lngRtnCd = 0

        '-- 長さチェック --
        If gl_Com.LenBStrConvVB6(i_strCd) > 15 Then
            GoTo ExceptionHandler
        End If

        '-- データを受け取る変数を構造体のサイズにあわせる --
        lngDataSize = i_lngFileNum * 1004

        ' The buffer uses the same size and layout as in kj_KJL_ErrMsgGet, because the tables are
        ' written back in exactly that order for the native search.
        strTmpData = Space(lngDataSize)

        gch = GCHandle.Alloc(strTmpData, GCHandleType.Pinned)

        lngPtr = gch.AddrOfPinnedObject
        lngStructAddr = lngPtr

        '-- 構造体へデータを格納する --
        For shtLoopCnt = 0 To i_lngFileNum - 1
            ' fDeleteOld is False because the target is freshly allocated buffer memory, not an
            ' earlier marshalled structure.
            Marshal.StructureToPtr(i_udtInfoTbl.Err_Renamed(shtLoopCnt), lngPtr, False)
            lngPtr = New IntPtr(lngPtr.ToInt64 + Marshal.SizeOf(GetType(CHK_ERR_INFO_STR)))
            For shtLoopInnerCnt = 0 To 99
                Marshal.StructureToPtr(i_udtItemTbl.Item(shtLoopCnt, shtLoopInnerCnt), lngPtr, False)
                lngPtr = New IntPtr(lngPtr.ToInt64 + Marshal.SizeOf(GetType(CHK_ERR_ITEM)))
            Next
        Next

        ' The native call searches the serialized tables for the null-terminated check code and
        ' returns the matching record position in o_lngOft.
        o_lngRtnCd = KJL_ErrMsgChg(i_strCd & vbNullChar, i_lngFileNum, lngStructAddr, o_lngOft)

        '-- ファイナライズ --
        gch.Free()

        ' A nonzero native return is not logged, since Err.Number is 0. It only sends the function
        ' to the handler, which returns False with o_lngOft reset to 0.
        If o_lngRtnCd <> 0 Then
            GoTo ExceptionHandler
        End If

        kj_KJL_ErrMsgChg = True

        Exit Function

ExceptionHandler:
        '-- 例外が発生した時の処理 --
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, _
                                "kj_KJL_ErrMsgChg", "構造体からﾃﾞｰﾀ取得", "ﾁｪｯｸｴﾗｰﾒｯｾｰｼﾞﾃｰﾌﾞﾙ", Err.Number, Err.Description)
        End If
        ' Callers always get position 0 on failure, including when the code is longer than the
        ' 15-unit limit checked above.
        o_lngOft = 0

    End Function

    '********************************************************************************
    '*	機能：体真年号を西暦に変換、日付チェック
    '*　引数：   (I/ ) i_strDate=体真年月日(YYYYMMDD)
    '*　　　：
    '*	機能	：
    '*	戻値	:True：正常　False：異常
    '*	備考	：なし
    '********************************************************************************
    Public Function kj_ChkDate(ByRef i_strDate As String) As Boolean

        On Error GoTo ExceptionHandler

        kj_ChkDate = False
        '7→8桁対象
        If Len(i_strDate) <> 7 Then
            ' Only 7-character input is accepted. Any other length returns False without calling
            ' either converter.
            Exit Function
        End If

        '長さ分だけスペースを作成
        gl_era_data_info_tbl.era_cd = Left(i_strDate, 1) & vbNullChar
        ' The input is split as era code (1 character), year (2), month (2) and day (2), each
        ' null-terminated. For example, "5010203" gives era "5", year "01", month "02" and day
        ' "03".
        gl_era_data_info_tbl.jp_year = Mid(i_strDate, 2, 2) & vbNullChar
        gl_era_data_info_tbl.month_Renamed = Mid(i_strDate, 4, 2) & vbNullChar
        gl_era_data_info_tbl.day_Renamed = Mid(i_strDate, 6, 2) & vbNullChar
        gl_era_data_info_tbl.era_dat = i_strDate & vbNullChar
        gl_era_data_info_tbl.reserved1 = vbNullChar
        ' The output fields are pre-filled with nulls at fixed widths (5, 3, 3, 32 and 5
        ' characters), so the converter has sized buffers to write into. The converted date is
        ' left in gl_year_data_info_tbl for the caller.
        gl_year_data_info_tbl.year_Renamed = New String(vbNullChar, 5)
        gl_year_data_info_tbl.month_Renamed = New String(vbNullChar, 3)
        gl_year_data_info_tbl.day_Renamed = New String(vbNullChar, 3)
        gl_year_data_info_tbl.year_dat = New String(vbNullChar, 32)

        gl_year_data_info_tbl.reserved1 = New String(vbNullChar, 5)

        ' Era codes 5 and above go to this program's own converter, and lower codes go to the
        ' gl_SLD library converter. Both must return True with kj_lngDllRtn equal to 0 for the
        ' date to count as valid.
        If gl_era_data_info_tbl.era_cd >= 5 Then
            '令和対応
            If kj_vb_SLD_EraToYear_normal(gl_mas_calender_info.era_num, gl_mas_calender_info, gl_era_data_info_tbl, gl_year_data_info_tbl, kj_lngDllRtn) = True Then
                '正常終了(kj_lngDllRtn=0)の場合にはTrueを返す
                If kj_lngDllRtn = 0 Then
                    kj_ChkDate = True
                End If
            End If
        Else
            If gl_SLD.EraToYear_normal(gl_mas_calender_info.era_num, gl_mas_calender_info, gl_era_data_info_tbl, gl_year_data_info_tbl, kj_lngDllRtn) = True Then
                '正常終了(kj_lngDllRtn=0)の場合にはTrueを返す
                If kj_lngDllRtn = 0 Then
                    kj_ChkDate = True
                End If
            End If
        End If

        ' The library return code is reset after the check, so callers get only the Boolean result
        ' and not the converter's code.
        kj_lngDllRtn = 0

        Exit Function

ExceptionHandler:
        '-- 例外が発生した時の処理 --
        gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, _
                            "kj_ChkDate", "日付ﾁｪｯｸ", "日付ﾁｪｯｸをする", Err.Number, Err.Description)

    End Function

End Module
