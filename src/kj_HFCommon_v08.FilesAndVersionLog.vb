' Checks and copies files, then writes environment and version details to OSVersion.log in the log
' directory. The functions communicate through the shared message fields kj_strMsgCd, kj_strMsgX,
' kj_strMsgY and kj_strMsgZ. Each function fills these fields before calling kj_SystemLog,
' kj_DispMsgBox or its own ERR_OPEN handler, and those read the fields back. Every function has
' one ERR_OPEN label, reached either by a runtime error or by a deliberate GoTo while Err.Number
' is still 0, and the handler branches on that number. kj_strIniLogDir must already be set before
' any logging or version output here, and kj_GetKjVerInfo also needs KJ_strIniFile and kj_strKJ.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module kj_HFCommon_v08

    '*******************************************************************************
    '* Suikn法定帳票作成システム                                                   *
    '*-----------------------------------------------------------------------------*
    '* 機能  : ファイル存在チェック
    '*-----------------------------------------------------------------------------*
    '* 返り値    : True=チェックOK False=チェックNG
    '*******************************************************************************
    Public Function kj_ChkFile( _
                            ByRef i_strInFile As String, _
                            ByRef i_strOutFile As String, _
                            ByRef i_strSyori As String) _
                            As Boolean
        '
        ' エラー処理
        On Error GoTo ERR_OPEN
        '

        '処理結果
        kj_ChkFile = False
        ' ChkExistFileVB6 fills this flag, which the code reads as "1" for present and "0" for
        ' absent. The function's Boolean result only says whether the check itself succeeded.
        Dim strRtn As String

        '入力ファイル名チェック
        If Trim(i_strInFile) = "" Or Trim(i_strOutFile) = "" Then
            ' A blank or whitespace-only name returns False at once, with no message shown or
            ' logged.
            Exit Function
        End If

        '出力ファイルが存在する場合の処理 
        If gl_Com.ChkExistFileVB6(i_strOutFile, strRtn) = True Then
            If strRtn = "1" Then
                ' The And isolates the read-only bit from other attributes such as archive. A
                ' read-only target ends the check with False after message B0140, so the caller
                ' never attempts a write that would fail.
                If (GetAttr(i_strOutFile) And vbReadOnly) = vbReadOnly Then
                    kj_strMsgCd = "B0140"
                    kj_strMsgX = "既に存在しているファイル(" & i_strOutFile & ")"
                    kj_strMsgY = "読み取り専用になっています"
                    kj_strMsgZ = "ファイルの属性を変更するか、削除"
                    kj_DispMsgBox()
                    Exit Function
                Else
                    Beep()
                    kj_strMsgX = "存在しているファイルに上書きします。" & vbCr & "よろしいですか？"
                    kj_strMsgX = kj_strMsgX & vbCr & "(" & i_strOutFile & ")"
                    ' Only Yes lets the check continue; No and Cancel both return False.
                    kj_intMsgRtn = MsgBox(kj_strMsgX, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, kj_strIniPgName)
                    ' The fields are cleared after the prompt so the prompt text is not later
                    ' taken for a pending error message.
                    kj_strMsgCd = ""
                    kj_strMsgX = ""
                    kj_strMsgY = ""
                    kj_strMsgZ = ""
                    If kj_intMsgRtn = MsgBoxResult.No Or kj_intMsgRtn = MsgBoxResult.Cancel Then
                        Exit Function
                    End If
                End If
            End If
        End If

        '入力ファイルが存在しない場合の処理
        If gl_Com.ChkExistFileVB6(i_strInFile, strRtn) = True Then
            If strRtn = "0" Then
                ' The fields are filled twice: first for the system log line, then rewritten with
                ' the quoted path for the dialog shown by the handler.
                kj_strMsgCd = "B0030"
                kj_strMsgX = "ファイル"
                kj_strMsgY = ""
                kj_strMsgZ = i_strInFile
                Call kj_SystemLog(gl_LOG_ERROR)
                kj_strMsgCd = "B0030"
                kj_strMsgX = """" & i_strInFile & """ "
                kj_strMsgZ = i_strInFile
                ' Err.Number is 0 on this jump, so the handler takes its Else branch, shows
                ' message B0030 through kj_DispMsgBox, and the function returns False.
                GoTo ERR_OPEN
            End If
        Else
            ' A failed existence check is treated exactly like a missing input file.
            kj_strMsgCd = "B0030"
            kj_strMsgX = "ファイル"
            kj_strMsgY = ""
            kj_strMsgZ = i_strInFile
            Call kj_SystemLog(gl_LOG_ERROR)
            kj_strMsgCd = "B0030"
            kj_strMsgX = """" & i_strInFile & """ "
            kj_strMsgZ = i_strInFile
            GoTo ERR_OPEN
        End If

        ' Reached only when both names are non-blank, the output is absent or overwrite was
        ' confirmed, and the input file exists.
        kj_ChkFile = True
        Exit Function

        '==============================
ERR_OPEN:
        ' A runtime error is logged through VbErrorVB6 under i_strSyori. A deliberate jump shows a
        ' dialog only if a message code was set.
        If Err().Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_ChkFile", i_strSyori, "ファイル存在チェック", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                Call kj_DispMsgBox()
            End If
        End If

    End Function

    '*******************************************************************************
    '* Suikn法定帳票作成システム                                                   *
    '*-----------------------------------------------------------------------------*
    '* 機能  : ファイルコピー
    '*-----------------------------------------------------------------------------*
    '* 返り値    : 0=未実行 1=実行完了 
    '*******************************************************************************
    Public Function kj_CopyFile _
                  ( _
                  ByRef i_strInFile As String, _
                  ByRef i_strOutFile As String, _
                  ByRef i_strSyori As String _
                  ) _
                  As Boolean
        '
        ' エラー処理
        On Error GoTo ERR_OPEN
        '
        ' 処理結果
        kj_CopyFile = False

        '*** エラーメッセージ初期化 ***
        kj_strMsgCd = ""

        '入力ファイル名チェック
        If Trim(i_strInFile) = "" Or Trim(i_strOutFile) = "" Then
            ' kj_strMsgCd was cleared just above, so a blank name returns False with an empty
            ' message code.
            Exit Function
        End If

        '*** システムログ出力 START
        kj_strMsgCd = "B0050"
        kj_strMsgX = i_strSyori
        kj_strMsgY = "FileCopy"
        ' Records both paths, e.g. "FILE = C:\a.txt -> D:\b.txt", and this text stays in
        ' kj_strMsgZ for the completion log.
        kj_strMsgZ = "FILE = " & i_strInFile & " -> " & i_strOutFile
        Call kj_SystemLog(gl_LOG_START)
        '*** システムログ出力 END

        'ファイルコピー
        FileCopy(i_strInFile, i_strOutFile)

        Dim strRtn As String
        ' The copy is confirmed by checking that the target exists. Only a "1" result returns
        ' True.
        If gl_Com.ChkExistFileVB6(i_strOutFile, strRtn) = True Then
            ' A missing target is logged as B0030, then control falls through to Exit Function
            ' with False.
            If strRtn = "0" Then
                kj_strMsgCd = "B0030"
                kj_strMsgX = i_strSyori
                kj_strMsgY = "FileCopy"
                kj_strMsgZ = "NO FILE = " & i_strOutFile
                Call kj_SystemLog(gl_LOG_ERROR)
                '                       ファイル存在せず
            ElseIf strRtn = "1" Then
                ' Y is overwritten but kj_strMsgZ still holds the "FILE = ... -> ..." text, so the
                ' completion log line carries the same paths as the start line.
                kj_strMsgCd = "B0060"

                kj_strMsgX = i_strSyori
                kj_strMsgY = "FileCopy"
                '*** システムログ出力 START
                Call kj_SystemLog(gl_LOG_NORMAL)
                '*** システムログ出力 END
                kj_CopyFile = True
                Exit Function
                '                                       ファイル存在
            End If
        Else
            ' A failed check is logged as B0080 and returns False. Any flag other than "0" or "1"
            ' also returns False, but without a log line.
            kj_strMsgCd = "B0080"
            kj_strMsgX = i_strSyori
            kj_strMsgY = "gl_ChkExistFile"
            kj_strMsgZ = "FILE = " & i_strOutFile
            ' システムログ出力
            Call kj_SystemLog(gl_LOG_ERROR)
        End If

        '処理終了
        Exit Function

        '*******************************************************************************
        '*                              エラー処理
        '*******************************************************************************
ERR_OPEN:
        '
        ' エラー発生
        If Err().Number <> 0 Then
            Dim intErr As Integer
            ' The number is saved because kj_SystemLog runs before the branch that chooses the
            ' user text. That choice then depends on the saved copy, not on Err after the call.
            intErr = Err().Number
            ' Error 53 is the runtime's "file not found", meaning the source is missing.
            If Err().Number = 53 Then
                kj_strMsgCd = "B0030"
                kj_strMsgX = i_strSyori
                kj_strMsgY = "FileCopy"
                kj_strMsgZ = i_strInFile
                '*** システムログ出力 START
                Call kj_SystemLog(gl_LOG_ERROR)
                '*** システムログ出力 END
                kj_strMsgY = "FileCopy"
                ' The handler shows no dialog. These fields are left for the caller to read after
                ' the function returns False.
                kj_strMsgZ = "ERR"
            ElseIf Err().Number = 61 _
                Or Err().Number = 70 _
                Or Err().Number = 71 Then
                ' 61, 70 and 71 are the runtime's disk-full, permission-denied and disk-not-ready
                ' errors. The raw error is logged at level 3 first, then the fields are rewritten
                ' as B0081 text for the user.
                kj_strMsgCd = "B0080"
                kj_strMsgX = i_strSyori
                kj_strMsgY = "FileCopy"
                kj_strMsgZ = "ERR = (" & Err().Number & ")" & Err().Description
                '*** システムログ出力 START
                Call kj_SystemLog(3)
                '*** システムログ出力 END
                kj_strMsgCd = "B0081"
                kj_strMsgX = i_strSyori & "処理"
                If intErr = 61 Then
                    ' For example, with Err 70 the fields end up as Y = "出力先が書き込み禁止になっています。" and Z
                    ' = "問題を回避し、再度、" & i_strSyori & "を行って下さい。".
                    kj_strMsgY = "出力先で容量不足が発生しています。"
                ElseIf intErr = 70 Then
                    kj_strMsgY = "出力先が書き込み禁止になっています。"
                Else
                    kj_strMsgY = "出力先、又は、出力元が準備できません。"
                End If
                kj_strMsgZ = "問題を回避し、再度、" & i_strSyori & "を行って下さい。"
            Else
                ' Any other error goes through the same two steps, and the user text lists the
                ' common output-side causes.
                kj_strMsgCd = "B0080"
                kj_strMsgX = i_strSyori
                kj_strMsgY = "FileCopy"
                kj_strMsgZ = "ERR = (" & Err().Number & ")" & Err().Description
                '*** システムログ出力 START
                Call kj_SystemLog(3)
                '*** システムログ出力 END
                kj_strMsgCd = "B0081"
                kj_strMsgX = i_strSyori & "処理"
                kj_strMsgY = "出力先に問題（書込み禁止、ﾌｧｲﾙOPEN中、容量不足、媒体未ｾｯﾄ等）が発生しています。"
                kj_strMsgZ = "問題を回避し、再度、" & i_strSyori & "を行って下さい。"
            End If
        End If

    End Function

    '*******************************************************************************
    '* Suikn法定帳票作成システム                                                   *
    '*-----------------------------------------------------------------------------*
    '* 機能  : OS･ﾌｧｲﾙ情報 出力（OSVersion.log出力）                              *
    '*-----------------------------------------------------------------------------*
    '* 返り値    : 0=未実行 1=実行完了 
    '*******************************************************************************
    Public Function kj_GetOSVerInfo() As Boolean
        '
        ' エラー処理
        On Error GoTo ERR_OPEN
        '
        ' 処理結果
        kj_GetOSVerInfo = False
        '
        ' エラーメッセージ初期化
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        ' 変数
        Dim intFileNo As Integer    ' ファイル番号

        '*** OS･ﾌｧｲﾙ情報 出力（OSVersion.log出力）***
        ' VB
        kj_strMsgY = "gl_GetOSVerInfo"
        ' kj_strMsgY names the step before each call, so the handler can report which step failed.
        ' The Boolean result of GetOSVerInfoVB6 is ignored, so only a raised error reaches the
        ' handler.
        Call gl_Com.GetOSVerInfoVB6(kj_strIniLogDir & "\" & "OSVersion.log")
        ' FreeFile gives an unused file number, and Append keeps what the library just wrote. The
        ' file is closed again at once, so it is not held open while the next library call writes
        ' to the same path.
        intFileNo = FreeFile()
        FileOpen(intFileNo, kj_strIniLogDir & "\" & "OSVersion.log", OpenMode.Append)
        ' PrintLine writes the CR LF plus its own line end, which leaves a blank gap before the
        ' section header.
        PrintLine(intFileNo, vbCrLf)
        ' Each header is written after one call and before the next, so it sits above the output
        ' of the following call.
        PrintLine(intFileNo, " * -- Visual Basic -- *")
        FileClose(intFileNo)

        ' VB
        kj_strMsgY = "gl_GetVBVerInfo"
        Call gl_Com.GetOSVerInfoVB6(kj_strIniLogDir & "\" & "OSVersion.log")
        intFileNo = FreeFile()
        FileOpen(intFileNo, kj_strIniLogDir & "\" & "OSVersion.log", OpenMode.Append)
        PrintLine(intFileNo, vbCrLf)
        PrintLine(intFileNo, " * -- SPREAD -------- *")
        FileClose(intFileNo)

        ' SPREAD
        kj_strMsgY = "gl_GetSpreadVerInfo"
        Call gl_Com.GetOSVerInfoVB6(kj_strIniLogDir & "\" & "OSVersion.log")
        intFileNo = FreeFile()
        FileOpen(intFileNo, kj_strIniLogDir & "\" & "OSVersion.log", OpenMode.Append)
        PrintLine(intFileNo, vbCrLf)
        PrintLine(intFileNo, " * -- Wing Report --- *")
        FileClose(intFileNo)

        ' WIングレポート
        kj_strMsgY = "gl_GetWRVerInfo"
        Call gl_Com.GetOSVerInfoVB6(kj_strIniLogDir & "\" & "OSVersion.log")

        '処理終了
NormalEnd:
        '*** エラーメッセージ初期化 ***
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""
        ' Clearing the fields and kj_lngDllRtn leaves no pending message for the caller after a
        ' True result.
        kj_lngDllRtn = 0

        ' 処理結果
        kj_GetOSVerInfo = True
        Exit Function

        '*******************************************************************************
        '*                              エラー処理
        '*******************************************************************************
ERR_OPEN:
        '
        ' エラー発生
        If Err().Number <> 0 Then
            ' Runtime errors are logged with the fixed processing name "初期処理".
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetOSVerInfo", "初期処理", "OS･ﾌｧｲﾙ情報取得", Err.Number, Err.Description)
        Else
            ' The Else branch acts only when a step name is set. It shows a critical dialog and
            ' writes a level 3 line such as "OS･ﾌｧｲﾙ情報取得失敗(gl_GetSpreadVerInfo RTN = 0)", and the
            ' function returns False.
            If kj_strMsgY <> "" Then
                ' システムログ出力
                kj_strMsgX = "OS･ﾌｧｲﾙ情報取得"
                kj_strMsgZ = "RTN = " & kj_lngDllRtn
                Call MsgBox(kj_strMsgX & "は失敗しました｡" & vbCr & "処理を終了します。", MsgBoxStyle.Critical, kj_strIniPgName)

                Call gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "失敗(" & kj_strMsgY & " " & kj_strMsgZ & ")")
            End If
        End If

    End Function

    '*******************************************************************************
    '* Suikn法定帳票作成システム                                                   *
    '*-----------------------------------------------------------------------------*
    '* 機能  : Suikn各業務 情報 出力（OSVersion.log出力）                         *
    '*-----------------------------------------------------------------------------*
    '* 返り値    : 0=未実行 1=実行完了 
    '*******************************************************************************
    Public Function kj_GetKjVerInfo() As Boolean
        '
        ' エラー処理
        On Error GoTo ERR_OPEN
        '
        ' 処理結果
        kj_GetKjVerInfo = False
        '
        ' エラーメッセージ初期化
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        ' 変数
        Dim intFileNo As Integer    ' ファイル番号
        Dim strFile As String       ' ファイル格納

        ' ■INIﾌｧｲﾙより[DIR]検索キー値を取得する
        '*** Suikn各業務 情報 出力（OSVersion.log出力）***
        '　→[DIR]BIN
        kj_strMsgCd = "B0010"
        ' The fields describe the INI step in advance. If GetIniVB6 returns False, the handler
        ' keeps the non-empty Z and logs, for example, "ＩＮＩファイル取得失敗(gl_GetIni [DIR]BIN)".
        kj_strMsgX = "ＩＮＩファイル取得"
        kj_strMsgY = "gl_GetIni"
        kj_strMsgZ = "[DIR]BIN"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "BIN", kj_strIniBinDir) = False Then
            GoTo ERR_OPEN
        End If
        ' The prefix and the INI value are joined with no separator, so one of them must supply
        ' the backslash. For example, kj_strKJ = "D:\Suikn" and BIN = "\BIN" give "D:\Suikn\BIN".
        ' The result overwrites the shared global.
        kj_strIniBinDir = kj_strKJ & kj_strIniBinDir
        '　→[DIR]TXT_DB
        kj_strMsgZ = "[DIR]TXT_DB"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "TXT_DB", kj_strIniTxtDbDir) = False Then
            GoTo ERR_OPEN
        End If
        kj_strIniTxtDbDir = kj_strKJ & kj_strIniTxtDbDir
        '　→[DIR]WR
        kj_strMsgZ = "[DIR]WR"
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "WR", kj_strIniWRDir) = False Then
            GoTo ERR_OPEN
        End If
        kj_strIniWRDir = kj_strKJ & kj_strIniWRDir

        ' Z is cleared for the directory phase, so on a failure the handler fills it with the
        ' return code from FileVersionInfo.
        kj_strMsgCd = "B0010"
        kj_strMsgX = "各業務情報取得"
        kj_strMsgZ = ""
        ' BIN
        intFileNo = FreeFile()
        FileOpen(intFileNo, kj_strIniLogDir & "\" & "OSVersion.log", OpenMode.Append)
        PrintLine(intFileNo, vbCrLf)
        ' The section header shows the resolved directory path, which ties each group of version
        ' lines to its folder.
        PrintLine(intFileNo, " * -- " & kj_strIniBinDir & " --- *")
        FileClose(intFileNo)
        kj_strMsgY = "gl_SLL_FileVersionInfo(\BIN)"
        ' Dir with a pattern starts a new listing and Dir() continues it, returning "" once no
        ' names remain. An empty folder skips the loop and leaves only its header.
        strFile = Dir(kj_strIniBinDir & "\*")
        Do While strFile <> ""
            If (GetAttr(kj_strIniBinDir & "\" & strFile) And FileAttribute.Normal) = 0 Then
                ' A False return goes to the handler, which shows the message and writes the log
                ' with this step's values.
                If gl_SLL.FileVersionInfo(2, kj_strIniLogDir & "\" & "OSVersion.log", kj_strIniBinDir & "\" & strFile, kj_lngDllRtn) = False Then
                    GoTo ERR_OPEN
                End If
            End If
            ' Dir() continues the most recent pattern, so nothing in this loop may start another
            ' Dir listing.
            strFile = Dir()
        Loop

        ' TXT_DB
        intFileNo = FreeFile()
        FileOpen(intFileNo, kj_strIniLogDir & "\" & "OSVersion.log", OpenMode.Append)
        PrintLine(intFileNo, vbCrLf)
        PrintLine(intFileNo, " * -- " & kj_strIniTxtDbDir & " --- *")
        FileClose(intFileNo)
        ' The TXT_DB step is reported under the label "\TABLE" rather than the key name.
        kj_strMsgY = "gl_SLL_FileVersionInfo(\TABLE)"
        strFile = Dir(kj_strIniTxtDbDir & "\*")
        Do While strFile <> ""
            If (GetAttr(kj_strIniTxtDbDir & "\" & strFile) And FileAttribute.Normal) = 0 Then
                If gl_SLL.FileVersionInfo(2, kj_strIniLogDir & "\" & "OSVersion.log", kj_strIniTxtDbDir & "\" & strFile, kj_lngDllRtn) = False Then
                    GoTo ERR_OPEN
                End If
            End If
            strFile = Dir()
        Loop

        ' WR
        intFileNo = FreeFile()
        FileOpen(intFileNo, kj_strIniLogDir & "\" & "OSVersion.log", OpenMode.Append)
        PrintLine(intFileNo, vbCrLf)
        PrintLine(intFileNo, " * -- " & kj_strIniWRDir & " --- *")
        FileClose(intFileNo)
        ' The WR folder is listed the same way, with its own step label for the handler.
        kj_strMsgY = "gl_SLL_FileVersionInfo(\WR)"
        strFile = Dir(kj_strIniWRDir & "\*")
        Do While strFile <> ""
            If (GetAttr(kj_strIniWRDir & "\" & strFile) And FileAttribute.Normal) = 0 Then
                If gl_SLL.FileVersionInfo(2, kj_strIniLogDir & "\" & "OSVersion.log", kj_strIniWRDir & "\" & strFile, kj_lngDllRtn) = False Then
                    GoTo ERR_OPEN
                End If
            End If
            strFile = Dir()
        Loop

        '処理終了
NormalEnd:

        '*** エラーメッセージ初期化 ***
        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""
        kj_lngDllRtn = 0

        ' 処理結果
        kj_GetKjVerInfo = True
        Exit Function

        '*******************************************************************************
        '*                              エラー処理
        '*******************************************************************************
ERR_OPEN:
        '
        ' エラー発生
        If Err().Number <> 0 Then
            ' Runtime errors are logged under "各業務情報取得", regardless of which phase was running.
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_GetKjVerInfo", "初期処理", "各業務情報取得", Err.Number, Err.Description)
        Else
            If kj_strMsgY <> "" Then
                ' システムログ出力
                If kj_strMsgZ = "" Then
                    ' For example, if FileVersionInfo fails in BIN with kj_lngDllRtn = 5, the log
                    ' line is "各業務情報取得失敗(gl_SLL_FileVersionInfo(\BIN) RTN = 5)".
                    kj_strMsgZ = "RTN = " & kj_lngDllRtn
                End If
                Call MsgBox(kj_strMsgX & "は失敗しました｡" & vbCr & "処理を終了します。", MsgBoxStyle.Critical, kj_strIniPgName)

                Call gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "失敗(" & kj_strMsgY & " " & kj_strMsgZ & ")")
            End If
        End If

    End Function

End Module
