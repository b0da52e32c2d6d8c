' Loads the application's INI settings into module-level kj_ variables at startup and turns the
' relative directory entries into full paths under kj_strKJ. kj_GetData reads each key through
' gl_Com.GetIniVB6 in a fixed order. The text-table directory and the system message file come
' first, and that file is loaded with kj_GetTextData before anything else; the remaining
' directories, file names, list and work-file names and VAL settings follow. It creates the input,
' data and output directories when missing, then loads the code, calendar and insurer tables from
' the text-table directory. Progress is tracked in kj_strMsgCd, kj_strMsgX, kj_strMsgY and
' kj_strMsgZ, which the single error label uses to choose between kj_DispMsgBox and a
' runtime-error log.
Option Strict Off
Option Explicit On

Partial Module kj_HFCommon_v08

    '********************************************************************************
    '*　機能：Iniファイルを取得
    '*　引数：なし
    '*　戻値：True:正常終了, False:異常終了
    '*　備考：
    '*********************************************************************************
    Function kj_GetData() As Boolean
        ' Any runtime error raised below, including from MkDir or the gl_Com calls, jumps to
        ' kj_GetData_Err; which branch handles it depends on whether kj_strMsgX is set at that
        ' moment.
        On Error GoTo kj_GetData_Err

        ' Filled by gl_Com.ChkExistDirVB6 and reused for all three directory checks; a directory
        ' is created only when that call returns True and this comes back as "0".
        Dim strCreDir As String

        ' Starts as False so every exit except the final success block, including falling out of
        ' the error label, returns False.
        kj_GetData = False

        '変数の初期化
        kj_strMsgCd = ""
        ' While kj_strMsgX stays empty, a failure reaches the error label's second branch, which
        ' writes a log only when a runtime error is set. So a plain False from GetIniVB6 on the
        ' first two keys shows no message.
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        'テキストファイル　ディレクトリ名
        kj_strMsgZ = "[DIR]TXT_DB"
        ' kj_strMsgZ gets the "[SECTION]KEY" label before each read so the handler's message can
        ' name the failing key; the same pattern repeats for every key below. The first failing
        ' key stops the function, and later settings keep whatever values they held before.
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "TXT_DB", kj_strIniTxtDbDir) = False Then
            GoTo kj_GetData_Err
        End If
        ' The INI value is appended straight onto kj_strKJ with no separator added, so one of the
        ' two must carry the backslash; for example kj_strKJ "C:\KJ" and an INI value "\TXT" give
        ' "C:\KJ\TXT". The other directory keys are joined the same way.
        kj_strIniTxtDbDir = kj_strKJ & kj_strIniTxtDbDir

        'システムメッセージ 読込み
        kj_strMsgZ = "[NAME]SYS_MSG"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "SYS_MSG", kj_strIniSysMsg) = False Then
            GoTo kj_GetData_Err
        End If

        ' The system message file is loaded right after its name is read, before any other key,
        ' using the text-table directory built above joined with a backslash. kj_strMsgY is passed
        ' along and is included in the log text if loading fails.
        If kj_GetTextData(kj_strIniTxtDbDir & "\" & kj_strIniSysMsg, 0, kj_strMsgY, kj_lngDllRtn) = False Then
            ' A fixed message box is shown here rather than kj_DispMsgBox, because the failure
            ' concerns the system message data itself.
            gl_ComParts.MsgBox("システムメッセージの構造体作成に失敗しました。" & vbCr & "処理を終了します。", MsgBoxStyle.Critical, kj_strIniPgName)
            ' Writes level 3 to the system log under kj_strIniLogDir and kj_strIniSysLog. This
            ' function never assigns either, so they must already hold the log location when it
            ' runs. kj_strMsgCd is still empty at this point.
            If gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, kj_strMsgCd, "システムメッセージの構造体作成 強制終了(" & kj_strMsgY & "）") = False Then
                ' Keeping kj_strMsgX empty sends the jump to the handler's runtime-error branch
                ' instead of kj_DispMsgBox.
                kj_strMsgX = ""
                GoTo kj_GetData_Err
            End If
            ' Leaves with the default False after the message and log were written, skipping every
            ' remaining key.
            Exit Function
        Else
            ' From here on kj_strMsgX is non-empty, so any later GetIniVB6 failure or runtime
            ' error goes to kj_DispMsgBox with code "B0010" and the key label held in kj_strMsgZ.
            kj_strMsgCd = "B0010"
            kj_strMsgX = "ＩＮＩファイル取得"
            kj_strMsgY = "gl_GetIni"
        End If

        '家庭訪問DBのデータベースの種類 (0:SQLサーバ 1:Accessデータベース)
        kj_strMsgZ = "[FLG]DB_TYPE"
        ' Stored as the raw string; the value is not checked against 0 or 1 here.
        If gl_Com.GetIniVB6(KJ_strIniFile, "FLG", "DB_TYPE", kj_strIniDbType) = False Then
            GoTo kj_GetData_Err
        End If

        'ログイン後の標準タイトル
        kj_strMsgZ = "[FLG]USER_TYPE"
        If gl_Com.GetIniVB6(KJ_strIniFile, "FLG", "USER_TYPE", kj_strIniUserType) = False Then
            GoTo kj_GetData_Err
        End If

        'バイナリーファイル　ディレクトリ名
        kj_strMsgZ = "[DIR]BIN"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "BIN", kj_strIniBinDir) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strIniBinDir = kj_strKJ & kj_strIniBinDir

        '被保険者ファイルのデータディレクトリ名
        kj_strMsgZ = "[DIR]IN_DATA"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "IN_DATA", kj_strIniInDatDir) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strIniInDatDir = kj_strKJ & kj_strIniInDatDir

        kj_strMsgZ = "[DIR]IN_DATA 存在ﾁｪｯｸ&作成"
        ' Only IN_DATA, DATA and OUT_DATA get this existence check; the text-table, binary,
        ' error-message and work directories are used as read. If ChkExistDirVB6 returns False,
        ' nothing is created and loading continues.
        If gl_Com.ChkExistDirVB6(kj_strIniInDatDir, strCreDir) = True Then
            If strCreDir = "0" Then
                ' If MkDir raises, the handler sees kj_strMsgX set and shows kj_DispMsgBox with
                ' kj_strMsgZ still naming this existence-check-and-create step.
                MkDir(kj_strIniInDatDir)
            End If
        End If

        '置換データセット　ディレクトリ名
        kj_strMsgZ = "[DIR]DATA"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "DATA", kj_strIniDatDir) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strIniDatDir = kj_strKJ & kj_strIniDatDir

        kj_strMsgZ = "[DIR]DATA 存在ﾁｪｯｸ&作成"
        If gl_Com.ChkExistDirVB6(kj_strIniDatDir, strCreDir) = True Then
            If strCreDir = "0" Then
                MkDir(kj_strIniDatDir)
            End If
        End If

        '置換データセット　ディレクトリ名
        kj_strMsgZ = "[DIR]OUT_DATA"
        ' The heading above repeats the one for DATA; this call reads the OUT_DATA key into
        ' kj_strIniOutDatDir.
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "OUT_DATA", kj_strIniOutDatDir) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strIniOutDatDir = kj_strKJ & kj_strIniOutDatDir

        kj_strMsgZ = "[DIR]OUT_DATA 存在ﾁｪｯｸ&作成"
        If gl_Com.ChkExistDirVB6(kj_strIniOutDatDir, strCreDir) = True Then
            If strCreDir = "0" Then
                MkDir(kj_strIniOutDatDir)
            End If
        End If

        'エラーログディレクトリ名
        kj_strMsgZ = "[DIR]ERR_MSG"
        ' The error-message and work directories get the kj_strKJ prefix like the others but are
        ' neither checked nor created.
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "ERR_MSG", kj_strIniErrMsgDir) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strIniErrMsgDir = kj_strKJ & kj_strIniErrMsgDir

        'ワークディレクトリ名
        kj_strMsgZ = "[DIR]WR"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "WR", kj_strIniWRDir) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strIniWRDir = kj_strKJ & kj_strIniWRDir

        'コード情報テーブル名
        kj_strMsgZ = "[NAME]CODE_INFO"
        ' CODE_INFO, CALENDAR_INFO and HOKENSYA_INFO are stored as bare names and are joined to
        ' kj_strIniTxtDbDir only when the tables are loaded at the end.
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "CODE_INFO", kj_strIniCodeInfo) = False Then
            GoTo kj_GetData_Err
        End If

        '西暦年月テーブル名
        kj_strMsgZ = "[NAME]CALENDAR_INFO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "CALENDAR_INFO", kj_strIniCalendarInfo) = False Then
            GoTo kj_GetData_Err
        End If

        'エラーメッセージデータ　ファイル名（共通演算モジュール）
        kj_strMsgZ = "[NAME]ERR_MSG_INSUR"
        ' The error-message, survey data, log and EXE names read from here on are stored exactly
        ' as read, with no directory prefix added in this function.
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "ERR_MSG_INSUR", kj_strIniErrMsgHS) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[NAME]ERR_MSG_ASSOC"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "ERR_MSG_ASSOC", kj_strIniErrMsgKI) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[NAME]ERR_MSG_HOSHLD"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "ERR_MSG_HOSHLD", kj_strIniErrMsgSE) = False Then
            GoTo kj_GetData_Err
        End If

        '照会票データファイル(国保)　ファイル名（kj_TextCyoshahyoMainteより）
        kj_strMsgZ = "[NAME]CYOSA_DATA_HS"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "CYOSA_DATA_HS", kj_strIniCyosaDatHS) = False Then
            GoTo kj_GetData_Err
        End If

        '照会票データファイル(後期)　ファイル名（kj_TextCyoshahyoMainteより）
        kj_strMsgZ = "[NAME]CYOSA_DATA_KI"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "CYOSA_DATA_KI", kj_strIniCyosaDatKI) = False Then
            GoTo kj_GetData_Err
        End If

        '照会票データファイル(社保)　ファイル名（kj_TextCyoshahyoMainteより）
        kj_strMsgZ = "[NAME]CYOSA_DATA_SE"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "CYOSA_DATA_SE", kj_strIniCyosaDatSE) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[NAME]HOKENSYA_INFO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "NAME", "HOKENSYA_INFO", kj_strIniHokensyaInfo) = False Then
            GoTo kj_GetData_Err
        End If

        'データ読込みログファイル名
        kj_strMsgZ = "[LOG]DATA_READ_HS_LOG"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LOG", "DATA_READ_HS_LOG", kj_strIniDatReadHSLog) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LOG]DATA_READ_KI_LOG"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LOG", "DATA_READ_KI_LOG", kj_strIniDatReadKILog) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LOG]DATA_READ_SE_LOG"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LOG", "DATA_READ_SE_LOG", kj_strIniDatReadSELog) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LOG]LIST_PRINT_LOG"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LOG", "LIST_PRINT_LOG", kj_strIniLstPrintLog) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LOG]FILE_READ_ERR_LOG"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LOG", "FILE_READ_ERR_LOG", kj_strIniFileReadErrLog) = False Then
            GoTo kj_GetData_Err
        End If

        'データ読込みＥＸＥファイル
        kj_strMsgZ = "[EXE]DATA_READ_HF_EXE"
        If gl_Com.GetIniVB6(KJ_strIniFile, "EXE", "DATA_READ_HF_EXE", kj_strIniDatReadHfExe) = False Then
            GoTo kj_GetData_Err
        End If

        'リスト作成
        kj_strMsgZ = "[LIST]LST_ENTRY_ALL_KI_HF"
        ' List names are stored as read; nothing here checks that they are non-empty or distinct.
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_ENTRY_ALL_KI_HF", kj_strIniLstEntryAllKiHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_ENTRY_ALL_SE_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_ENTRY_ALL_SE_HF", kj_strIniLstEntryAllSeHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_CYOSAHYO_HS_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_CYOSAHYO_HS_HF", kj_strIniLstCyosahyoHsHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_CYOSAHYO_KI_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_CYOSAHYO_KI_HF", kj_strIniLstCyosahyoKiHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_CYOSAHYO_SE_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_CYOSAHYO_SE_HF", kj_strIniLstCyosahyoSeHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_TENPU_SE_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_TENPU_SE_HF", kj_strIniLstTenpuSeHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_TENPU_KI_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_TENPU_KI_HF", kj_strIniLstTenpuKiHf) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[LIST]LST_TENPU_KEN_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "LIST", "LST_TENPU_KEN_HF", kj_strIniLstTenpuKenHf) = False Then
            GoTo kj_GetData_Err
        End If

        '================================
        'アプリケーション共通参照
        '================================
        'テーブルから取得
        '元号の名称を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_NENGO"
        ' Every VAL value is kept as a string; no numeric or date conversion or range check
        ' happens in this function, so a malformed value surfaces only where it is later used.
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NENGO", kj_strIniValNengo) = False Then
            GoTo kj_GetData_Err
        End If

        '元号の名称の値を定義します。
        kj_strMsgZ = "[VAL]VAL_NENGO_NAME"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NENGO_NAME", kj_strIniValNengoName) = False Then
            GoTo kj_GetData_Err
        End If

        '年度（和暦）を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_NENDO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NENDO", kj_strIniValNendoW) = False Then
            GoTo kj_GetData_Err
        End If

        '年（西暦）を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_YEAR"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_YEAR", kj_strIniValNendoS) = False Then
            GoTo kj_GetData_Err
        End If

        '初期処理時の年号表示（1:和暦, 0:西暦）
        kj_strMsgZ = "[VAL]VAL_USED_YEAR"
        ' The "1" or "0" noted above is stored unchecked, so any other text passes through
        ' unchanged.
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_USED_YEAR", kj_strIniValUsedYear) = False Then
            GoTo kj_GetData_Err
        End If

        '利用者区分を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_USER_KBN"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_USER_KBN", kj_strIniValUserKbn) = False Then
            GoTo kj_GetData_Err
        End If

        '都道府県番号を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_TODOUFUKEN_NO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_TODOUFUKEN_NO", kj_strIniValTodoufukenNo) = False Then
            GoTo kj_GetData_Err
        End If

        '都道府県の名称を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_TODOUFUKEN_NAME"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_TODOUFUKEN_NAME", kj_strIniValTodoufukenName) = False Then
            GoTo kj_GetData_Err
        End If

        '利用者区分が「保険者」の場合、保険者番号を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_HOKENSYA_NO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_HOKENSYA_NO", kj_strIniValHokensyaNo) = False Then
            GoTo kj_GetData_Err
        End If

        '利用者区分が「保険者」の場合、保険者名称を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_HOKENSYA_NAME"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_HOKENSYA_NAME", kj_strIniValHokensyaName) = False Then
            GoTo kj_GetData_Err
        End If

        '保険者区分を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_HOKENSYA_KBN"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_HOKENSYA_KBN", kj_strIniValHokensyaKbn) = False Then
            GoTo kj_GetData_Err
        End If

        '被保険者期間を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_HIHOKENSYA_KIBO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_HIHOKENSYA_KIBO", kj_strIniValHihokensyaKibo) = False Then
            GoTo kj_GetData_Err
        End If

        '国保の対象となる保険者を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_INSUR_TAISYO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_INSUR_TAISYO", kj_strIniValHokenTaisyo) = False Then
            GoTo kj_GetData_Err
        End If

        '後期の対象となる保険者を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_ASSOC_TAISYO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_ASSOC_TAISYO", kj_strIniValKumiaTaisyo) = False Then
            GoTo kj_GetData_Err
        End If

        '社保の対象となる保険者を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_HOSHLD_TAISYO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_HOSHLD_TAISYO", kj_strIniValSetaiTaisyo) = False Then
            GoTo kj_GetData_Err
        End If

        '納品日（国保）を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_NOHIN_DATE_INSUR"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_strIniValNohinDatHS) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[VAL]VAL_NOHIN_DATE_ASSOC"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[VAL]VAL_NOHIN_DATE_HOSHLD"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_strIniValNohinDatSE) = False Then
            GoTo kj_GetData_Err
        End If

        '医療保険料賦課額を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_IRYO_FUKA"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_IRYO_FUKA", kj_strIniValIryoFuka) = False Then
            GoTo kj_GetData_Err
        End If
        '医療保険料賦課額(２月目以降)を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_IRYO_FUKA_LAST"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_IRYO_FUKA_LAST", kj_strIniValIryoFukaLast) = False Then
            GoTo kj_GetData_Err
        End If

        '後期高齢者支援金賦課額を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_KOUKI_FUKA"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_KOUKI_FUKA", kj_strIniValKokiFuka) = False Then
            GoTo kj_GetData_Err
        End If
        '後期高齢者支援金賦課額(２月目以降)を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_KOUKI_FUKA_LAST"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_KOUKI_FUKA_LAST", kj_strIniValKokiFukaLast) = False Then
            GoTo kj_GetData_Err
        End If

        '介護納付金賦課額を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_KAIGO_FUKA"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_KAIGO_FUKA", kj_strIniValKaigoFuka) = False Then
            GoTo kj_GetData_Err
        End If
        '介護納付金賦課額(２月目以降)を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_KAIGO_FUKA_LAST"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_KAIGO_FUKA_LAST", kj_strIniValKaigoFukaLast) = False Then
            GoTo kj_GetData_Err
        End If

        '老人対象年齢を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_ROUJIN_AGE"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_ROUJIN_AGE", kj_strIniValRoujinAge) = False Then
            GoTo kj_GetData_Err
        End If

        '基礎控除額を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_KISO_KOUJYO"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_KISO_KOUJYO", kj_strIniValKisoKoujyo) = False Then
            GoTo kj_GetData_Err
        End If

        '年金を表す値を定義します。
        kj_strMsgZ = "[VAL]VAL_NENKIN"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VAL", "VAL_NENKIN", kj_strIniValNenkin) = False Then
            GoTo kj_GetData_Err
        End If

        'ワークファイル
        'kj_TextUtility
        '照会票：家庭訪問
        kj_strMsgZ = "[WR]WR_CYOSAHYO_HS_HF"
        ' Work-file names are stored as bare names; no path is joined here.
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_CYOSAHYO_HS_HF", kj_strIniWrCyosahyoHsHF) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[WR]WR_CYOSAHYO_KI_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_CYOSAHYO_KI_HF", kj_strIniWrCyosahyoKiHF) = False Then
            GoTo kj_GetData_Err
        End If
        kj_strMsgZ = "[WR]WR_CYOSAHYO_SE_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_CYOSAHYO_SE_HF", kj_strIniWrCyosahyoSeHF) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[WR]WR_ENTRY_ALL_SE_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_ENTRY_ALL_SE_HF", kj_strIniWrEntryAllSeHf) = False Then
            GoTo kj_GetData_Err
        End If
        'kj_TextListMainte
        '一覧：家庭訪問
        kj_strMsgZ = "[WR]WR_ENTRY_ALL_KI_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_ENTRY_ALL_KI_HF", kj_strIniWrEntryAllKiHf) = False Then
            GoTo kj_GetData_Err
        End If
        'kj_TextSheetMainte
        '添付リスト一覧：家庭訪問
        kj_strMsgZ = "[WR]WR_TENPU_KI_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_TENPU_KI_HF", kj_strIniWrTenpuKiHf) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[WR]WR_TENPU_SE_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_TENPU_SE_HF", kj_strIniWrTenpuSeHf) = False Then
            GoTo kj_GetData_Err
        End If

        kj_strMsgZ = "[WR]WR_TENPU_KEN_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "WR", "WR_TENPU_KEN_HF", kj_strIniWrTenpuKenHf) = False Then
            GoTo kj_GetData_Err
        End If

        '変数の初期化
        kj_strMsgX = ""
        ' Clears the message fields before the table loads. kj_strMsgCd keeps "B0010", so a table
        ' failure still goes to kj_DispMsgBox once kj_strMsgX is set below.
        kj_strMsgY = ""
        kj_strMsgZ = ""

        'テキストファイルの内容を構造体にセット
        'コード情報テーブルの取得
        If kj_GetTextData(kj_strIniTxtDbDir & "\" & kj_strIniCodeInfo, 2, kj_strMsgY, kj_lngDllRtn) = False Then
            ' Each table load sets kj_strMsgX to the table's name and kj_strMsgZ to the returned
            ' code. Str puts a leading space before a non-negative number, so a return of 5 gives
            ' "RTN =  5".
            kj_strMsgX = "コード情報テーブルの構造体作成"
            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
            GoTo kj_GetData_Err
        End If

        '西和暦テーブルの取得
        If kj_GetTextData(kj_strIniTxtDbDir & "\" & kj_strIniCalendarInfo, 5, kj_strMsgY, kj_lngDllRtn) = False Then
            ' The three tables load in a fixed order, each with its own selector value, and the
            ' first failure stops the rest.
            kj_strMsgX = "西和暦テーブルの構造体作成"
            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
            GoTo kj_GetData_Err
        End If

        '保険者情報テーブルの取得
        If kj_GetTextData(kj_strIniTxtDbDir & "\" & kj_strIniHokensyaInfo, 10, kj_strMsgY, kj_lngDllRtn) = False Then
            ' The insurer table name comes from the HOKENSYA_INFO key read earlier under the NAME
            ' section.
            kj_strMsgX = "保険者情報テーブルの構造体作成"
            kj_strMsgZ = "RTN = " & Str(kj_lngDllRtn)
            GoTo kj_GetData_Err
        End If

        ' Reset to 0 only on success; after a failed table load it keeps the failing return code.
        kj_lngDllRtn = 0
        ' True is set only after every key was read and all four text files loaded.
        kj_GetData = True
        Exit Function

' The handler never sets True, so the function returns False after it. With kj_strMsgX set,
' kj_DispMsgBox is called, and the message fields prepared above are still set at that point;
' otherwise only a runtime error is logged.
kj_GetData_Err:
        If kj_strMsgX <> "" Then
            kj_DispMsgBox()
        Else
            If Err.Number <> 0 Then
                ' Logs the VB error number and description to the system log along with the
                ' program name and this function's name; when Err.Number is 0 nothing is written.
                gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetData", "初期処理", "ﾃｷｽﾄﾃﾞｰﾀ、INIﾌｧｲﾙ取得", Err.Number, Err.Description)
            End If
        End If
    End Function
End Module
