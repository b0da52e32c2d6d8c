' Fetches one survey record, identified by file name and record number, through the
' KJLH_CyosaDataGet routine and copies it into module-level record structures. A null-filled
' string is pinned and its address handed to the routine, which fills it. The buffer is then
' walked with a moving pointer: a common header first, then the detail layout selected by the
' survey code. Results go only into shared module fields such as kj_header_rec, so callers read
' those after a True return.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports kj_HokensyaMenu_v20.kj_HFVariable_v08
Imports kj_HokensyaMenu_v20.kj_HFCommon_v08

Partial Module kj_HFCommon_v08

    ''' <summary>
    ''' Returns True only on full success; o_lngRtnCd carries the routine's return code, or 0 if the
    ''' call was never made.
    ''' </summary>
    Public Function kj_KJLH_CyosaDataGet(ByRef i_strCyousaCd As String, ByRef i_strFileName As String, ByRef i_strRecNo As String, ByRef o_lngRtnCd As Integer) As Boolean
        On Error GoTo ErrorHandler
        kj_KJLH_CyosaDataGet = False
        ' Reset so that an early exit or validation failure reports no routine error.
        o_lngRtnCd = 0
        '調査票ヘッダ部、印刷票部、内部保存票部
        Dim strBuffer As String
        Dim lngHFDLen As Integer
        Dim i As Integer
        Dim i_SAddr As IntPtr 'アドレス格納
        Dim j_SAddr As IntPtr 'アドレス計算用（アドレスもどす）
        Dim bufhandle As System.Runtime.InteropServices.GCHandle
        Dim bufhandle2 As System.Runtime.InteropServices.GCHandle


        ' Blank input returns False with nothing fetched and nothing logged.
        If Trim(i_strCyousaCd) = "" Or Trim(i_strFileName) = "" Or Trim(i_strRecNo) = "" Then
            Exit Function
        End If

        ' Reaching ErrorHandler by GoTo leaves Err.Number at 0, so these validation failures
        ' return False silently.
        If gl_Com.LenBStrConvVB6(i_strCyousaCd) > 1 Then
            GoTo ErrorHandler
        End If

        If gl_Com.LenBStrConvVB6(i_strRecNo) > 10 Then
            GoTo ErrorHandler
        End If

        ' The first 50 characters hold the common part, and each code adds its own section; for
        ' code "2" the buffer is 50 + 1805 = 1855 characters. Any other code keeps only 50.
        lngHFDLen = 50
        Select Case i_strCyousaCd
            Case "1"
                lngHFDLen = lngHFDLen + 412 '調査票ヘッダ部＋印刷票部
            Case "3"
                lngHFDLen = lngHFDLen + 237 '内部保存票部
            Case "2"
                lngHFDLen = lngHFDLen + 1805
        End Select

        strBuffer = New String(vbNullChar, lngHFDLen)

        ' Pinning keeps the string at a fixed address while the routine writes into it.
        bufhandle = System.Runtime.InteropServices.GCHandle.Alloc(strBuffer, System.Runtime.InteropServices.GCHandleType.Pinned)
        i_SAddr = bufhandle.AddrOfPinnedObject()
        j_SAddr = i_SAddr
        'カレントディレクトリを移動する
        ChDir(kj_strIniBinDir)

        '調査票データの取得
        If kj_strIniValUserKbn = "1" Then
            '個人は入力前データを取得
            o_lngRtnCd = KJLH_CyosaDataGet(CInt(i_strCyousaCd), kj_strIniDatDir & "\" & i_strFileName & vbNullChar, i_strRecNo & vbNullChar, j_SAddr)
        Else
            '事業所は入力後データを取得
            o_lngRtnCd = KJLH_CyosaDataGet(CInt(i_strCyousaCd), kj_strIniInDatDir & "\" & i_strFileName & vbNullChar, i_strRecNo & vbNullChar, j_SAddr)
        End If

        ' A nonzero code skips parsing; the code stays in o_lngRtnCd and, with Err.Number at 0,
        ' nothing is logged.
        If o_lngRtnCd <> 0 Then
            GoTo ErrorHandler
        End If

        bufhandle2 = System.Runtime.InteropServices.GCHandle.Alloc(strBuffer, System.Runtime.InteropServices.GCHandleType.Pinned)
        j_SAddr = bufhandle2.AddrOfPinnedObject()

        '共通部設定
        kj_header_rec = Marshal.PtrToStructure(j_SAddr, GetType(header_rec))
        ' Steps past the header by its unmanaged size so the next structure starts where the
        ' header ends; Option Strict Off converts the Long back to IntPtr.
        j_SAddr = j_SAddr.ToInt64 + Marshal.SizeOf(GetType(header_rec))
        Select Case i_strCyousaCd
            ' Code "1" has a single detail block, so the pointer is not advanced further.
            Case "1"
                '詳細レコード部設定
                kj_hs_details_rec = Marshal.PtrToStructure(j_SAddr, GetType(hs_details_format))
            Case "3"
                '詳細レコード部設定
                kj_ki_details_rec = Marshal.PtrToStructure(j_SAddr, GetType(ki_details_format))
                j_SAddr = j_SAddr.ToInt64 + Marshal.SizeOf(GetType(ki_details_format))
                '詳細レコード部設定
                kj_ki_private_rec = Marshal.PtrToStructure(j_SAddr, GetType(ki_private_format))
                j_SAddr = j_SAddr.ToInt64 + Marshal.SizeOf(GetType(ki_private_format))

                ' Twelve entries, 0 to 11, are read back to back, one structure size apart.
                ReDim kj_ki_private_rec2(11)
                For i = 0 To 11
                    kj_ki_private_rec2(i) = Marshal.PtrToStructure(j_SAddr, GetType(ki_private_format2))
                    j_SAddr = j_SAddr.ToInt64 + Marshal.SizeOf(GetType(ki_private_format2))
                Next
            Case "2"
                '詳細レコード部設定
                kj_se_details_rec = Marshal.PtrToStructure(j_SAddr, GetType(se_details_format))
                j_SAddr = j_SAddr.ToInt64 + Marshal.SizeOf(GetType(se_details_format))

                ' Thirteen entries, 0 to 12, are read in sequence.
                ReDim kj_se_private_rec(12)
                For i = 0 To 12
                    kj_se_private_rec(i) = Marshal.PtrToStructure(j_SAddr, GetType(se_private_format))
                    j_SAddr = j_SAddr.ToInt64 + Marshal.SizeOf(GetType(se_private_format))
                Next

                '初期化
                If Trim(kj_se_private_rec(10).D_02) = vbNullChar Then
                    For i = 0 To 2
                        kj_se_private_rec(10 + i).SETAI_REC_NO = "  "   '  X(02)
                        kj_se_private_rec(10 + i).D_02 = " "           ' 9
                        kj_se_private_rec(10 + i).D_03 = " "           ' 9
                        kj_se_private_rec(10 + i).D_04 = " "           ' 9
                        kj_se_private_rec(10 + i).D_05 = "     "       '  X(05)
                        kj_se_private_rec(10 + i).D_06 = " "           ' 9
                        kj_se_private_rec(10 + i).D_07 = "  "          '  X(02)
                        kj_se_private_rec(10 + i).D_08 = "          " '   X(10)
                        kj_se_private_rec(10 + i).D_12 = "        "    '  X(08)
                        kj_se_private_rec(10 + i).D_13 = "          "  '  X(10)
                        kj_se_private_rec(10 + i).D_15 = "      "      '  X(06)
                        kj_se_private_rec(10 + i).D_16 = "          "  '  X(10)
                        kj_se_private_rec(10 + i).D_17 = "          "  '  X(10)
                    Next
                End If
        End Select

        ' Both handles are released before returning so the string is no longer pinned.
        bufhandle.Free()
        bufhandle2.Free()

        '調査票データの取得成功
        kj_KJLH_CyosaDataGet = True
        Exit Function

ErrorHandler:
        If bufhandle.IsAllocated Then bufhandle.Free()
        If bufhandle2.IsAllocated Then bufhandle2.Free()
        ' Only runtime errors are logged, naming the program, the log file and the error details.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, _
                "KJLH_CyosaDataGet", "調査票ﾃﾞｰﾀ取得", "ﾚｺｰﾄﾞ通番より取得", Err.Number, Err.Description)
        End If

    End Function


End Module
