' Runs startup checks and form helpers for the program. kj_ChkVersion reads the expected versions
' from the INI file and compares them with the versions read from the program's executables and
' DLLs, then reports every mismatch in one dialog. kj_KJLH_CyosaDataCheck wraps the native
' KJLH_CyosaDataCheck file check. Failures report through the shared kj_strMsgCd/X/Y/Z fields,
' which are set before each step so the L1 label can name the step that failed. SetSpreadCellType
' walks a form's control tree, restyles each FpSpread it finds and fills empty cell types, and
' DisposeGL releases the module's shared globals after all other use of them.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module kj_HFCommon_v08

#Region " バージョンチェック"
    '-------------------------------------------------------------------------------
    '　機能：バージョンﾁｪｯｸ　
    '　引数：無し
    '　戻値：True:ＯＫ False:NG
    '-------------------------------------------------------------------------------
    Public Function kj_ChkVersion() As Boolean

        Dim strFullPath As String
        Dim wstrWk As String
        Dim wstrMsg As String = Nothing

        ' Only slots 0, 1 and 5 to 9 are filled below, and each slot pairs with one INI version
        ' key in the comparisons.
        Dim wAryVer(10) As String

        ' A runtime error jumps to L1 with Err.Number set, while the GoTo L1 branches below arrive
        ' with Err.Number zero, so L1 can tell the two apart.
        On Error GoTo L1

        ' The result stays False on every exit except the success path at the end.
        kj_ChkVersion = False

        kj_strMsgCd = ""
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""

        ' These fields name the step in progress; if GetIniVB6 returns False, L1 shows kj_strMsgX
        ' and logs kj_strMsgY with kj_strMsgZ, so the log names the exact INI key that failed.
        kj_strMsgCd = "B0010"
        kj_strMsgX = "ＩＮＩファイル取得"
        kj_strMsgY = "gl_GetIni"

        '[VERSION]
        kj_strMsgZ = "[VERSION]EXE_MENU"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "EXE_MENU", kj_strIniVerExeMenu) = False Then
            GoTo L1
        Else
            ' A missing key comes back as the text NOT FOUND and is turned into an empty expected
            ' version, so the later comparison passes only if the file's version is also empty;
            ' the same rule applies to each VERSION key below.
            If kj_strIniVerExeMenu = "NOT FOUND" Then
                kj_strIniVerExeMenu = ""
            End If
        End If

        kj_strMsgZ = "[VERSION]EXE_DATA_READ_HF"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "EXE_DATA_READ_HF", kj_strIniVerExeDatRead) = False Then
            GoTo L1
        Else
            If kj_strIniVerExeDatRead = "NOT FOUND" Then
                kj_strIniVerExeDatRead = ""
            End If
        End If

        kj_strMsgZ = "[VERSION]DLL_COMMON"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "DLL_COMMON", kj_strIniVerDllCommon) = False Then
            GoTo L1
        Else
            If kj_strIniVerDllCommon = "NOT FOUND" Then
                kj_strIniVerDllCommon = ""
            End If
        End If

        kj_strMsgZ = "[VERSION]DLL_HAIFU_LIB"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "DLL_HAIFU_LIB", kj_strIniVerDllHfLib) = False Then
            GoTo L1
        Else
            If kj_strIniVerDllHfLib = "NOT FOUND" Then
                kj_strIniVerDllHfLib = ""
            End If
        End If

        kj_strMsgZ = "[VERSION]DLL_HS_DATACHK"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "DLL_HS_DATACHK", kj_strIniVerDllHsDatChk) = False Then
            GoTo L1
        Else
            If kj_strIniVerDllHsDatChk = "NOT FOUND" Then
                kj_strIniVerDllHsDatChk = ""
            End If
        End If

        kj_strMsgZ = "[VERSION]DLL_KI_DATACHK"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "DLL_KI_DATACHK", kj_strIniVerDllKiDatChk) = False Then
            GoTo L1
        Else
            If kj_strIniVerDllKiDatChk = "NOT FOUND" Then
                kj_strIniVerDllKiDatChk = ""
            End If
        End If

        kj_strMsgZ = "[VERSION]DLL_SE_DATACHK"
        If gl_Com.GetIniVB6(KJ_strIniFile, "VERSION", "DLL_SE_DATACHK", kj_strIniVerDllSeDatChk) = False Then
            GoTo L1
        Else
            If kj_strIniVerDllSeDatChk = "NOT FOUND" Then
                kj_strIniVerDllSeDatChk = ""
            End If
        End If

        kj_strMsgZ = "[EXE]DATA_READ_HF_EXE"
        ' This value gets no NOT FOUND handling, and it is used as a file name under
        ' kj_strIniBinDir below.
        If gl_Com.GetIniVB6(KJ_strIniFile, "EXE", "DATA_READ_HF_EXE", kj_strIniDatReadHfExe) = False Then
            GoTo L1
        End If

        ' From here a failure of kj_GetVersionName is reported under the version-check label, with
        ' kj_strMsgZ holding the full path of the file being read.
        kj_strMsgCd = "B0010"
        kj_strMsgX = "バージョンチェック"
        kj_strMsgY = "kj_GetVersionName"


        ' Each path is the bin directory, a backslash and a file name; the data-read executable's
        ' name comes from the INI value read above.
        strFullPath = kj_strIniBinDir & "\" & "kj_HokensyaMenu_v20.exe"
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(0)) = False Then
            GoTo L1
        End If

        strFullPath = kj_strIniBinDir & "\" & kj_strIniDatReadHfExe
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(1)) = False Then
            GoTo L1
        End If

        strFullPath = kj_strIniBinDir & "\" & "KJL_Common_v08.dll"
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(5)) = False Then
            GoTo L1
        End If

        strFullPath = kj_strIniBinDir & "\" & "KJL_Haifu_Lib_v09.dll"
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(6)) = False Then
            GoTo L1
        End If

        strFullPath = kj_strIniBinDir & "\" & "kj_HS_DataChk_v08.dll"
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(7)) = False Then
            GoTo L1
        End If

        strFullPath = kj_strIniBinDir & "\" & "kj_KI_DataChk_v08.dll"
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(8)) = False Then
            GoTo L1
        End If

        strFullPath = kj_strIniBinDir & "\" & "kj_SE_DataChk_v08.dll"
        kj_strMsgZ = "FILE = " & strFullPath
        If kj_GetVersionName(strFullPath, wAryVer(9)) = False Then
            GoTo L1
        End If

        'ＩＮＩファイル内のバージョンと一致しているかチェック()

        If wAryVer(0) <> kj_strIniVerExeMenu Then
            ' Each mismatch adds the file name, then an indented line in parentheses holding the
            ' INI version and the read version separated by marker characters; INI 1.0 against
            ' file 1.1, for example, puts 1.0 before 1.1. The same text goes to the system log,
            ' and all differences are collected before anything is shown.
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerExeMenu & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(0)
            wstrMsg = wstrMsg & "kj_HokensyaMenu_v20.exe" & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(kj_HokensyaMenu_v20.exe" & wstrWk & ")")
        End If

        If wAryVer(1) <> kj_strIniVerExeDatRead Then
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerExeDatRead & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(1)
            wstrMsg = wstrMsg & kj_strIniDatReadHfExe & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(" & kj_strIniDatReadHfExe & wstrWk & ")")
        End If

        If wAryVer(5) <> kj_strIniVerDllCommon Then
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerDllCommon & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(5)
            wstrMsg = wstrMsg & "KJL_Common_v08.dll" & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(KJL_Common_v08.dll" & wstrWk & ")")
        End If

        If wAryVer(6) <> kj_strIniVerDllHfLib Then
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerDllHfLib & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(6)
            wstrMsg = wstrMsg & "KJL_Haifu_Lib_v09.dll" & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(KJL_Haifu_Lib_v09.dll" & wstrWk & ")")
        End If

        If wAryVer(7) <> kj_strIniVerDllHsDatChk Then
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerDllHsDatChk & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(7)
            wstrMsg = wstrMsg & "kj_HS_DataChk_v08.dll" & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(kj_HS_DataChk_v08.dll" & wstrWk & ")")
        End If

        If wAryVer(8) <> kj_strIniVerDllKiDatChk Then
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerDllKiDatChk & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(8)
            wstrMsg = wstrMsg & "kj_KI_DataChk_v08.dll" & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(kj_KI_DataChk_v08.dll" & wstrWk & ")")
        End If

        If wAryVer(9) <> kj_strIniVerDllSeDatChk Then
            wstrWk = " " & ChrW(&H25CB) & " " & kj_strIniVerDllSeDatChk & " " & ChrW(&H2192) & " " & ChrW(&H2715) & " " & wAryVer(9)
            wstrMsg = wstrMsg & "kj_SE_DataChk_v08.dll" & vbCrLf & ChrW(&H3000) & ChrW(&H3000) & "（" & wstrWk & "）" & vbCrLf
            gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & "エラー(kj_SE_DataChk_v08.dll" & wstrWk & ")")
        End If

        ' wstrMsg starts as Nothing, and VB string comparison treats Nothing as empty, so with no
        ' mismatch this test is False. Otherwise one critical dialog lists every differing file,
        ' and the function returns False without clearing the message fields.
        If wstrMsg <> "" Then
            kj_strMsgZ = "以下のファイルのバージョンが違います。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & "【バージョン情報】" & vbCrLf & wstrMsg
            gl_ComParts.MsgBox(kj_strMsgZ, MsgBoxStyle.Critical, kj_strIniPgName)
            Exit Function
        End If

        '初期化
        kj_strMsgCd = ""
        ' Success clears the shared message fields and kj_lngDllRtn, so later callers see no stale
        ' step information.
        kj_strMsgX = ""
        kj_strMsgY = ""
        kj_strMsgZ = ""
        kj_lngDllRtn = 0

        kj_ChkVersion = True

        Exit Function

L1:
        ' A runtime error is logged through VbErrorVB6, while a GoTo from a failed step shows a
        ' dialog and writes a log line built from the message fields; kj_strMsgCd is set before
        ' any such GoTo, so that branch always reports.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_ChkVersion", "初期処理", "ﾊﾞｰｼﾞｮﾝﾁｪｯｸ", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                gl_ComParts.MsgBox(kj_strMsgX & "は失敗しました｡" & vbCr & "処理を終了します。", MsgBoxStyle.Critical, kj_strIniPgName)
                gl_Com.WriteSystemLogVB6(kj_strIniLogDir & "\" & kj_strIniSysLog, 3, "0", kj_strMsgX & " 失敗(" & kj_strMsgY & " " & kj_strMsgZ & ")")
            End If
        End If

        Exit Function

    End Function
#End Region

#Region " 調査票ﾌｧｲﾙﾁｪｯｸ"
    ' ---------------------------------------------------------------------------
    ' 機能：調査票ﾌｧｲﾙﾁｪｯｸ 
    ' 引数：[I/ ]i_strFileName :調査票ﾌｧｲﾙ名（パス付き）
    '      ：[ /O]o_lngRtnCd  :戻り値     ０･･･異常なし
    '                                     ０以外･･･異常あり
    ' 戻値：結果 True:ＯＫ False:NG
    ' ---------------------------------------------------------------------------
    Public Function kj_KJLH_CyosaDataCheck(ByRef i_strFileName As String, ByRef o_lngRtnCd As Integer) As Boolean
        On Error GoTo L1
        '初期処理
        kj_KJLH_CyosaDataCheck = False
        ' The code is reset first, so a caller sees 0 when the name is blank.
        o_lngRtnCd = 0
        'データが未設定の時
        If Trim(i_strFileName) = "" Then
        Else
            ' A blank or all-space name skips the check and returns True. Otherwise the name is
            ' passed with a trailing null character to the native check, and any nonzero result is
            ' handed back in o_lngRtnCd while the function returns False.
            o_lngRtnCd = KJLH_CyosaDataCheck(i_strFileName & ChrW(0))
            If o_lngRtnCd <> 0 Then
                Exit Function
            End If
        End If
        kj_KJLH_CyosaDataCheck = True
        Exit Function

        ' エラー時の処理
L1:
        ' On a runtime error o_lngRtnCd keeps the value it had reached, which is 0 if the error
        ' came before the native call returned.
        If Err.Number <> 0 Then
            gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "kj_KJLH_CyosaDataCheck", "調査票ﾌｧｲﾙﾁｪｯｸ", "調査票ﾌｧｲﾙﾁｪｯｸ内ｴﾗｰ", Err.Number, Err.Description)
        End If

        kj_KJLH_CyosaDataCheck = False
    End Function
#End Region

    Public Function kj_ReplaceMessage(ByVal i_strMsg As String) As String

        Dim strDefault As String = i_strMsg

        ' Each @...@ placeholder is replaced by its INI value formatted with thousands separators
        ' and at least one digit, so 1234567 becomes 1,234,567 and 0 stays 0. Every placeholder
        ' ends in @, so @VAL_IRYO_FUKA@ never matches inside @VAL_IRYO_FUKA_LAST@, and the order
        ' of these calls does not matter.
        strDefault = Replace(strDefault, "@VAL_IRYO_FUKA@", VB6.Format(kj_strIniValIryoFuka, "###,###,##0"))
        strDefault = Replace(strDefault, "@VAL_IRYO_FUKA_LAST@", VB6.Format(kj_strIniValIryoFukaLast, "###,###,##0"))
        strDefault = Replace(strDefault, "@VAL_KOUKI_FUKA@", VB6.Format(kj_strIniValKokiFuka, "###,###,##0"))
        strDefault = Replace(strDefault, "@VAL_KOUKI_FUKA_LAST@", VB6.Format(kj_strIniValKokiFukaLast, "###,###,##0"))
        strDefault = Replace(strDefault, "@VAL_KAIGO_FUKA@", VB6.Format(kj_strIniValKaigoFuka, "###,###,##0"))
        strDefault = Replace(strDefault, "@VAL_KAIGO_FUKA_LAST@", VB6.Format(kj_strIniValKaigoFukaLast, "###,###,##0"))

        Return strDefault

    End Function

    Public Sub SetSpreadCellType(ByRef Frm As Form)
        Dim CtrlCount As Integer
        ' Only the form's direct children are visited here, and GetChildControl descends into
        ' nested containers.
        For CtrlCount = 0 To Frm.Controls.Count - 1
            GetChildControl(Frm.Controls(CtrlCount))
        Next
    End Sub

    Private Sub GetChildControl(ByRef Ctrl As Control)
        ' Children are handled before the control itself, so the tree is walked depth-first and a
        ' grid nested inside another container is still reached.
        If Ctrl.Controls.Count > 0 Then
            Dim ChildCount As Integer
            For ChildCount = 0 To Ctrl.Controls.Count - 1
                '//コントロールを再帰的に呼び出し
                GetChildControl(Ctrl.Controls(ChildCount))
            Next
        End If
        ' The runtime type name must be exactly FpSpread, so a control of a derived type with a
        ' different name is not restyled.
        If Ctrl.GetType().Name = "FpSpread" Then
            Dim ssCtrl As FarPoint.Win.Spread.FpSpread

            Dim RowIndex As Integer
            Dim ColIndex As Integer


            Dim headerRenderer As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer

            '背景色の設定
            ssCtrl = DirectCast(Ctrl, FarPoint.Win.Spread.FpSpread)
            ssCtrl.FocusRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer(0)

            ' Only the active sheet's corner and headers are recoloured to the system control
            ' colour, so other sheets keep their header colours, while SetCellType below covers
            ' every sheet.
            For RowIndex = 0 To ssCtrl.ActiveSheet.SheetCorner.RowCount - 1
                ssCtrl.ActiveSheet.SheetCorner.Rows(RowIndex).BackColor = System.Drawing.SystemColors.Control
            Next

            For ColIndex = 0 To ssCtrl.ActiveSheet.SheetCorner.ColumnCount - 1
                ssCtrl.ActiveSheet.SheetCorner.Columns(ColIndex).BackColor = System.Drawing.SystemColors.Control
            Next

            For RowIndex = 0 To ssCtrl.ActiveSheet.ColumnHeader.RowCount - 1
                ssCtrl.ActiveSheet.ColumnHeader.Rows(RowIndex).BackColor = System.Drawing.SystemColors.Control
            Next

            For ColIndex = 0 To ssCtrl.ActiveSheet.ColumnHeader.Columns.Count - 1
                ssCtrl.ActiveSheet.ColumnHeader.Columns(ColIndex).BackColor = System.Drawing.SystemColors.Control
            Next

            For ColIndex = 0 To ssCtrl.ActiveSheet.RowHeader.ColumnCount - 1
                ssCtrl.ActiveSheet.RowHeader.Columns(ColIndex).BackColor = System.Drawing.SystemColors.Control
            Next
            For RowIndex = 0 To ssCtrl.ActiveSheet.RowHeader.Rows.Count - 1
                ssCtrl.ActiveSheet.RowHeader.Rows(RowIndex).BackColor = System.Drawing.SystemColors.Control
            Next

            '------------------------------------------------------------
            '2015/11/25 Windows10対応 ADD START
            '------------------------------------------------------------


            '見出しでのマウスオーバー時の背景色

            headerRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer()
            ' One renderer instance serves both the column headers and the row headers. Its
            ' mouse-over colour equals the header background, so hovering over a header does not
            ' change its colour.
            headerRenderer.ActiveMouseOverBackColor = System.Drawing.SystemColors.Control

            ssCtrl.ActiveSheet.ColumnHeader.DefaultStyle.Renderer = headerRenderer
            ssCtrl.ActiveSheet.RowHeader.DefaultStyle.Renderer = headerRenderer

            '------------------------------------------------------------
            '2015/11/25 Windows10対応 ADD END
            '------------------------------------------------------------

            Call SetCellType(ssCtrl)
        End If

    End Sub

    Private Sub SetCellType(ByRef ssCtrl As FarPoint.Win.Spread.FpSpread)
        '//未設定行に既定のセルタイプを設定

        Dim intRowIndex As Integer
        Dim intColIndex As Integer
        Dim intSheetIndex As Integer

        ' For every sheet, each cell with no cell type of its own gets its column's cell type, or
        ' failing that the sheet default style's. Cells that already have a type are left as they
        ' are, and a cell stays without a type when neither source has one. The work is rows times
        ' columns per sheet, so 100 rows by 20 columns visits 2000 cells.
        For intSheetIndex = 0 To ssCtrl.Sheets.Count - 1
            For intRowIndex = 0 To ssCtrl.Sheets(intSheetIndex).RowCount - 1
                For intColIndex = 0 To ssCtrl.Sheets(intSheetIndex).ColumnCount - 1
                    If ssCtrl.Sheets(intSheetIndex).Cells(intRowIndex, intColIndex).CellType Is Nothing Then
                        If ssCtrl.Sheets(intSheetIndex).Columns(intColIndex).CellType Is Nothing = False Then
                            ssCtrl.Sheets(intSheetIndex).Cells(intRowIndex, intColIndex).CellType = ssCtrl.Sheets(intSheetIndex).Columns(intColIndex).CellType
                        Else
                            If ssCtrl.Sheets(intSheetIndex).DefaultStyle.CellType Is Nothing = False Then
                                ssCtrl.Sheets(intSheetIndex).Cells(intRowIndex, intColIndex).CellType = ssCtrl.Sheets(intSheetIndex).DefaultStyle.CellType
                            End If
                        End If
                    End If
                Next
            Next
        Next

    End Sub
    Public Sub DisposeGL()
        ' Each shared global is set to Nothing. Code that calls members of gl_Com, such as
        ' kj_ChkVersion and the error path of kj_KJLH_CyosaDataCheck, must run before this.
        gl_Com = Nothing
        gl_sysmsg_info_tbl = Nothing
        gl_mas_item_tbl = Nothing
        gl_mas_code_tbl = Nothing
        gl_mas_calender_info = Nothing
        gl_era_data_info_tbl = Nothing
        gl_era_data_info_tbl_standard = Nothing
        gl_era_data_info_tbl_birth = Nothing
        gl_year_data_info_tbl = Nothing
        gl_mas_class_tbl = Nothing
        gl_mas_cd_range_tbl = Nothing
        gl_SLT = Nothing
        gl_SLD = Nothing
        gl_SLL = Nothing
    End Sub


End Module
