' Starts the report program: it creates the shared helper objects, reads the BIN directory name
' from KJ_HF.ini beside the executable, and takes the data root as the part of the executable path
' before that name. It then sets up logging and runs the OS, version and initial-data steps in
' order. Any failed step jumps to ErrorExit, which then ends the process.
Option Strict Off
Option Explicit On


Module Start
    Public Sub Main()

        Const strThisSub As String = "Start.Main"

        Dim strOpeMsg As String = ""

        '初期設定  2013/01/04
        gl_SLT = New gl_SLCommon32.GL_SLTable
        gl_Com = New gl_Common32.GL_CommonVB6

        On Error GoTo ErrorExit
        Dim blnSysLogFlg As Boolean
        blnSysLogFlg = False

        kj_strPgName = "報告システム"
        kj_strIniPgName = "国民健康保険実態調査　報告システム"

        ' If the BIN name is absent from the path, InStr returns 0 and Left gets -1, which raises
        ' an error and lands in ErrorExit with this message.
        strOpeMsg = "初期情報取得は失敗しました｡" & vbCr & "処理を終了します。"
        'IniFileの名称をセット
        KJ_strIniFile = My.Application.Info.DirectoryPath & "\KJ_HF.ini"

        '情報のセット
        If gl_Com.GetIniVB6(KJ_strIniFile, "DIR", "BIN", kj_strIniBinDir) = False Then GoTo ErrorExit

        'データのパスをセット
        kj_strKJ = Left(My.Application.Info.DirectoryPath, InStr(My.Application.Info.DirectoryPath, kj_strIniBinDir) - 1)

        'ログパスの設定
        If kj_GetLogData() = False Then GoTo ErrorExit

        ' From here a failure is written to the system log as a forced termination instead of
        ' being shown in a message box.
        blnSysLogFlg = True

        If gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, gl_LOG_START, "0", kj_strPgName & " 起動") = False Then GoTo ErrorExit

        'OSの種類とバージョンを取得する
        If kj_GetOSVerInfo() = False Then GoTo ErrorExit

        'KJ・（SL）ファイルのバージョンアップチェック
        If kj_GetKjVerInfo() = False Then GoTo ErrorExit

        If kj_ChkVersion() = False Then GoTo ErrorExit

        '初期情報取得
        If kj_GetData() = False Then GoTo ErrorExit

        Exit Sub
ErrorExit:
        If blnSysLogFlg = False Then
            Call MsgBox(strOpeMsg, MsgBoxStyle.Critical, kj_strIniPgName)
        Else
            Call gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 6, "0", kj_strPgName & " 強制終了(Main)")
        End If
        End

    End Sub
End Module
