' Fills shared module state at startup: one function asks the OS version API for platform and
' version numbers, the other loads log settings from the INI file into kj_HFVariable_v08 fields.
' The INI loader stops at the first failure, so values read before it keep their new contents
' while later fields stay unchanged.
Option Strict Off
Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports GrapeCity.Win.DropDown
Imports GrapeCity.Win.Editors
Imports GrapeCity.Spreadsheet
Imports GrapeCity.Spreadsheet.Data
Imports GrapeCity.Documents.Excel
Imports gl_SLCommon32

Partial Module kj_HFCommon_v08


    Public gl_sysmsg_info_tbl As ClsVariable.TBL_SYSMSG_INFO


    ' Windowsのバージョン情報を取得
    '********************************************************************************
    '*    機能：	OSのバージョン情報取得
    '       IN：
    '       OUT：o_strOs	OSバージョン情報
    '********************************************************************************
    Function kj_OSChk(ByRef o_strOs As String) As Boolean
        Dim kj_Ret As Boolean
        Dim OSV As kj_HFVariable_v08.OSVERSIONINFO

        ' Only the platform 2, version 5.0 branch sets True; every other outcome returns False.
        kj_Ret = False

        '構造体サイズを代入しておかないとAPIがエラー
        With OSV
            .dwOSVersionInfoSize = Len(OSV)
        End With

        Dim ret As Integer = kj_HFVariable_v08.GetVersionEx(OSV)
        ' Platform ids other than 1 and 2 match no case, so o_strOs keeps whatever the caller
        ' passed in.
        Select Case OSV.dwPlatformId
            Case 1
                o_strOs = "Windows95 or Windows98 "
            Case 2
                '.NET framework対応だからバージョンでOSを判断。
                o_strOs = CStr(OSV.dwMajorVersion) & "." & CStr(OSV.dwMinorVersion)
                ' Example: major 5, minor 0 gives "5.0", becoming "Windows2000(5.0) " with True;
                ' major 6, minor 1 gives "6.1", becoming "不明OS " with False.
                If (o_strOs = "4.0") Then
                    o_strOs = "WindowsNT(" & o_strOs & ") "
                ElseIf (o_strOs = "5.0") Then
                    o_strOs = "Windows2000(" & o_strOs & ") "
                    kj_Ret = True
                Else
                    o_strOs = "不明OS "
                End If
        End Select
        kj_OSChk = kj_Ret
    End Function


    '********************************************************************************
    '*	機能：	ログ関連のINI情報取得
    '		      IN：
    '		      OUT：True:OK False:NG
    '	備考：
    '********************************************************************************
    Function kj_GetLogData() As Boolean

        '初期化
        kj_GetLogData = False

        'INI取得関連のキー情報取得
        If gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "SYS", "SYS_NAME", kj_HFVariable_v08.kj_strIniSysName) = False Then
            Exit Function
        End If

        If gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "DIR", "LOG", kj_HFVariable_v08.kj_strIniLogDir) = False Then
            Exit Function
        Else
            'INIファイルに記録された値にルートパスをつける
            kj_HFVariable_v08.kj_strIniLogDir = kj_HFVariable_v08.kj_strKJ & kj_HFVariable_v08.kj_strIniLogDir
            Dim strRet As String = Nothing
            ' A True return with strRet "0" is treated as a missing directory and creates it; a
            ' False return fails the whole load.
            If (gl_Com.ChkExistDirVB6(kj_HFVariable_v08.kj_strIniLogDir, strRet)) Then
                If (strRet = "0") Then
                    MkDir(kj_HFVariable_v08.kj_strIniLogDir)
                End If
            Else
                Exit Function
            End If
        End If

        ' Each read writes a shared field, so callers should check the result before relying on
        ' any of them.
        If gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "LOG", "SYS_LOG", kj_HFVariable_v08.kj_strIniSysLog) = False Then
            Exit Function
        End If

        If gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "SYS", "PG_NAME", kj_HFVariable_v08.kj_strIniPgName) = False Then
            Exit Function
        End If

        ' Reached only after all four INI reads succeed and the log directory step passes.
        kj_GetLogData = True

    End Function


End Module
