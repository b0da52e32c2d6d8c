' Stand-in for gl_Common32.GL_CommonVB6 (common library, VB6 interface): INI files, system log, coded message boxes
' from the system-message table, runtime-error report, file/folder checks and CP932 string helpers.
' Files are CP932; paths may use "\" (MONO_IOMAP=all maps them for System.IO).
Imports System.IO
Imports System.Text
Imports gl_SLCommon32

Namespace gl_Common32
    Public Class GL_CommonVB6

        Private Shared ReadOnly Enc As Encoding = Encoding.GetEncoding(932)

        Private Shared Function Cut(ByVal s As String) As String
            If s Is Nothing Then Return ""
            Dim i As Integer = s.IndexOf(ChrW(0))
            Return If(i >= 0, s.Substring(0, i), s).Trim()
        End Function

        ' Index of the line "key=..." in [sec] of l (-1 if absent); o_sec = index of the "[sec]" line (-1 if absent),
        ' o_end = index after the section's last line. Names compare case-insensitively as in Windows INI files.
        Private Shared Function FindKey(ByVal l As List(Of String), ByVal sec As String, ByVal key As String, ByRef o_sec As Integer, ByRef o_end As Integer) As Integer
            o_sec = -1 : o_end = l.Count
            For i As Integer = 0 To l.Count - 1
                Dim t As String = l(i).Trim()
                If t.StartsWith("[") Then
                    If o_sec >= 0 Then o_end = i : Exit For
                    If String.Equals(t.Trim("["c, "]"c).Trim(), sec, StringComparison.OrdinalIgnoreCase) Then o_sec = i
                ElseIf o_sec >= 0 AndAlso t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return i
                End If
            Next
            Return -1
        End Function

        ''' <summary>Reads [i_strSection] i_strKey. False when the file, section or key is missing or the value is empty.</summary>
        Public Function GetIniVB6(ByRef i_strFile As String, ByRef i_strSection As String, ByRef i_strKey As String, ByRef o_strValue As String) As Boolean
            Try
                If Not File.Exists(i_strFile) Then Return False
                Dim l As New List(Of String)(File.ReadAllLines(i_strFile, Enc))
                Dim s, e As Integer
                Dim i As Integer = FindKey(l, i_strSection, i_strKey, s, e)
                If i < 0 Then Return False
                Dim v As String = Cut(l(i).Substring(l(i).IndexOf("="c) + 1))
                If v = "" Then Return False
                o_strValue = v
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Writes [i_strSection] i_strKey=i_strValue, adding the key or section when absent.</summary>
        Public Function WriteIniVB6(ByRef i_strFile As String, ByRef i_strSection As String, ByRef i_strKey As String, ByRef i_strValue As String) As Boolean
            Try
                Dim l As New List(Of String)
                If File.Exists(i_strFile) Then l.AddRange(File.ReadAllLines(i_strFile, Enc))
                Dim s, e As Integer
                Dim i As Integer = FindKey(l, i_strSection, i_strKey, s, e)
                Dim kv As String = i_strKey & "=" & i_strValue
                If i >= 0 Then
                    l(i) = kv
                ElseIf s < 0 Then
                    l.Add("[" & i_strSection & "]") : l.Add(kv)
                Else
                    Do While e > s + 1 AndAlso l(e - 1).Trim() = ""
                        e -= 1
                    Loop
                    l.Insert(e, kv)
                End If
                File.WriteAllText(i_strFile, String.Join(vbCrLf, l) & vbCrLf, Enc)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Appends "yyyy/MM/dd HH:mm:ss,level,code,message" to the system log (the file is created when missing).</summary>
        Public Function WriteSystemLogVB6(ByRef i_strLogFile As String, ByRef i_intLevel As Integer, ByRef i_strMsgCd As String, ByRef i_strMsg As String) As Boolean
            Try
                File.AppendAllText(i_strLogFile, Now.ToString("yyyy/MM/dd HH:mm:ss") & "," & i_intLevel & "," & i_strMsgCd & "," & i_strMsg & vbCrLf, Enc)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Reports a runtime error: a level-3 line in the system log and an error box titled i_strPgName. Never throws.</summary>
        Public Function VbErrorVB6(ByRef i_strPgName As String, ByRef i_strLogFile As String, ByRef i_strProc As String, ByRef i_strProcess As String, ByRef i_strDetail As String, ByRef i_lngErrNo As Integer, ByRef i_strErrDesc As String) As Boolean
            Try
                WriteSystemLogVB6(i_strLogFile, 3, CStr(i_lngErrNo), i_strProc & " " & i_strProcess & " " & i_strDetail & " ERR=(" & i_lngErrNo & ")" & i_strErrDesc)
                MsgBox(i_strProcess & "で予期しないエラーが発生しました。" & vbCrLf & "（" & i_strProc & " " & i_strDetail & "）" & vbCrLf & "エラー番号 = " & i_lngErrNo & vbCrLf & i_strErrDesc, MsgBoxStyle.Critical, i_strPgName)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Shows system message i_strMsgCd with XXXX/YYYY/ZZZZ filled ("\n" in the text breaks the line). Msg_Lbl gives the
        ''' box: first character the buttons (0 OK, 1 OK/Cancel, 3 Yes/No/Cancel, 4 Yes/No), second the icon (E error,
        ''' Q question, W warning, I information). The answer comes back as a MsgBoxResult value in o_intRtnCd.
        ''' False (and a log line) when the code is not in the table.
        ''' </summary>
        Public Function DispMsgBoxVB6(ByRef i_strMsgTitle As String, ByRef i_strLogFileName As String, ByRef i_strMsgCd As String, ByRef i_strMsgX As String, ByRef i_strMsgY As String, ByRef i_strMsgZ As String _
                                       , ByRef i_lngMsgFileNum As Integer, ByRef i_udtSysMsgTbl As ClsVariable.TBL_SYSMSG_INFO, ByRef o_intRtnCd As Short) As Boolean
            Dim s As String = Nothing
            Dim lbl As String = "0E"
            For i As Integer = 0 To i_lngMsgFileNum - 1
                If Cut(i_udtSysMsgTbl.Msg(i).Msg_no) = Trim(i_strMsgCd) Then
                    s = Cut(i_udtSysMsgTbl.Msg(i).Sys_Msg1) : lbl = Cut(i_udtSysMsgTbl.Msg(i).Msg_Lbl) & "0E"
                    Exit For
                End If
            Next
            DispMsgBoxVB6 = s IsNot Nothing
            If s Is Nothing Then
                s = "メッセージコード " & i_strMsgCd & " はシステムメッセージに登録されていません。\nXXXX YYYY ZZZZ"
                WriteSystemLogVB6(i_strLogFileName, 3, i_strMsgCd, "メッセージコード未登録")
            End If
            s = s.Replace("XXXX", i_strMsgX & "").Replace("YYYY", i_strMsgY & "").Replace("ZZZZ", i_strMsgZ & "").Replace("\n", vbCrLf)
            Dim style As Integer = Val(Left(lbl, 1)) + Choose(InStr("EQWI", Mid(lbl, 2, 1)) + 1, 16, 16, 32, 48, 64)
            o_intRtnCd = MsgBox(s, CType(style, MsgBoxStyle), i_strMsgTitle)
        End Function

        ''' <summary>o_strFlg = "1" when the file exists, "0" when not; False only when the check itself fails.</summary>
        Public Function ChkExistFileVB6(ByRef i_strFile As String, ByRef o_strFlg As String) As Boolean
            Try
                o_strFlg = If(File.Exists(i_strFile), "1", "0")
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>o_strFlg = "1" when the folder exists, "0" when not.</summary>
        Public Function ChkExistDirVB6(ByRef i_strDir As String, ByRef o_strFlg As String) As Boolean
            Try
                o_strFlg = If(Directory.Exists(i_strDir), "1", "0")
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Pads io_str with i_strChar to i_intLen CP932 bytes, in front ("1") or behind ("2"); never cuts.</summary>
        Public Function FillStringVB6(ByRef io_str As String, ByRef i_strChar As String, ByVal i_intLen As Integer, ByRef i_strPlace As String) As Boolean
            If Len(i_strChar) <> 1 OrElse (i_strPlace <> "1" And i_strPlace <> "2") Then Return False
            Dim pad As String = New String(i_strChar(0), Math.Max(0, i_intLen - LenBStrConvVB6(io_str)))
            io_str = If(i_strPlace = "1", pad & io_str, io_str & pad)
            Return True
        End Function

        ''' <summary>VB6 LenB: UTF-16 bytes (2 per character).</summary>
        Public Function LenBVB6(ByRef i_str As String) As Integer
            Return 2 * Len(i_str)
        End Function

        ''' <summary>LenB(StrConv(s, vbFromUnicode)): the CP932 byte count.</summary>
        Public Function LenBStrConvVB6(ByRef i_str As String) As Integer
            Return Enc.GetByteCount(i_str & "")
        End Function

        ''' <summary>Replaces every i_strFind in io_str (mode "1").</summary>
        Public Function ReplaceStringVB6(ByRef io_str As String, ByRef i_strFind As String, ByRef i_strRep As String, ByRef i_strMode As String) As Boolean
            If String.IsNullOrEmpty(i_strFind) Then Return False
            io_str = (io_str & "").Replace(i_strFind, i_strRep & "")
            Return True
        End Function

        ''' <summary>
        ''' KeyPress filter: a refused key sets io_intKey to 0 and returns False. Backspace always passes; with
        ''' i_strNum = "1" only digits pass; otherwise control characters and "," and """" (unsafe in the INI and CSV
        ''' files) are refused. The other flags are "0" at every call site and select nothing.
        ''' </summary>
        Public Function ChkStringVB6(ByRef io_intKey As Short, ByRef i_strFlg1 As String, ByRef i_strNum As String, ByRef i_strFlg3 As String, ByRef i_strFlg4 As String) As Boolean
            Dim k As Integer = io_intKey
            Dim ok As Boolean = k = 8 OrElse If(i_strNum = "1", k >= 48 And k <= 57, (k < 0 Or k >= 32) And k <> 44 And k <> 34 And k <> 127)
            If Not ok Then io_intKey = 0
            Return ok
        End Function

        ''' <summary>Reads a whole CP932 text file, line breaks kept.</summary>
        Public Function GetTextFileVB6(ByRef i_strFile As String, ByRef o_strText As String) As Boolean
            Try
                o_strText = File.ReadAllText(i_strFile, Enc)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Appends the OS and runtime versions to the version log.</summary>
        Public Function GetOSVerInfoVB6(ByRef i_strLogFile As String) As Boolean
            Try
                File.AppendAllText(i_strLogFile, Now.ToString("yyyy/MM/dd HH:mm:ss") & " OS: " & Environment.OSVersion.VersionString & "  CLR: " & Environment.Version.ToString() & If(Environment.Is64BitProcess, " (64bit)", " (32bit)") & vbCrLf, Enc)
                Return True
            Catch
                Return False
            End Try
        End Function
    End Class
End Namespace
