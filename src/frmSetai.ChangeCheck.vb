' Decides whether the data on this screen has been edited since it was loaded. It compares
' snapshot copies of the detail, header and per-member records (the *_ini_ variables) field by
' field against the working copies. ChangeChk returns True only when every compared field matches.
' It returns False on the first difference, on any runtime error, and whenever work mode 2 is
' paired with the blnNoFurikae flag. The snapshots and working records are class state shared with
' the rest of frmSetai, so the snapshots must be filled before this runs for the result to mean
' anything.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports gl_Common32.GL_CommonVB6
Imports GrapeCity.Win.Spreads
Imports System.ComponentModel
Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

#Region "変数宣言"
#End Region
#Region "変更チェック"
    ''' <summary>
    ''' True means nothing differs, so callers should read False as "changed". An error also yields
    ''' False. Checking stops at the first mismatching field, and the fields after it are never
    ''' examined.
    ''' </summary>
    Function ChangeChk() As Boolean
        ' Any runtime error jumps to the same label used for the normal "changed" exit. The label
        ' tells the two apart by Err.Number, so an error is logged and the function still returns
        ' False.
        On Error GoTo ChangeChk_Err

        Dim i As Integer

        ' Starting at False makes every early GoTo exit report "changed", whether it comes from a
        ' mismatch or an error. Only reaching the end of all comparisons sets True.
        ChangeChk = False
        ' In work mode 2 with blnNoFurikae set, no fields are compared at all. Base_ZyouhouSet
        ' runs and the function returns False, so the screen counts as changed whatever the field
        ' values are.
        If kj_lngSagyouKbn = 2 Then
            If blnNoFurikae Then
                'ベースの情報設定
                Call Base_ZyouhouSet()
                ' Err.Number is 0 at this point, so the handler logs nothing and this is simply an
                ' early exit with the False result.
                GoTo ChangeChk_Err
            End If
        Else
            ' In every other mode the flag is cleared. A later call in mode 2 therefore skips the
            ' comparison only if something sets the flag again after this.
            blnNoFurikae = False
        End If

        ' The outer With targets the snapshot, so each bare .X_nn is the load-time value and
        ' kj_se_details_rec.X_nn is the current value.
        With kj_se_details_ini_rec
            ' Each field is turned into a String before comparing, so the test is on the text
            ' content rather than on array references. References could differ even when the text
            ' is equal.
            If New String(.A_01) <> New String(kj_se_details_rec.A_01) Then GoTo ChangeChk_Err
            If New String(.A_02) <> New String(kj_se_details_rec.A_02) Then GoTo ChangeChk_Err
            If New String(.A_03) <> New String(kj_se_details_rec.A_03) Then GoTo ChangeChk_Err
            If New String(.A_04) <> New String(kj_se_details_rec.A_04) Then GoTo ChangeChk_Err
            If New String(.A_05) <> New String(kj_se_details_rec.A_05) Then GoTo ChangeChk_Err
            If New String(.A_06) <> New String(kj_se_details_rec.A_06) Then GoTo ChangeChk_Err
            If New String(.A_07) <> New String(kj_se_details_rec.A_07) Then GoTo ChangeChk_Err
            If New String(.A_08) <> New String(kj_se_details_rec.A_08) Then GoTo ChangeChk_Err
            If New String(.A_09) <> New String(kj_se_details_rec.A_09) Then GoTo ChangeChk_Err
            ' A_10 and A_12 are not in this list, so an edit to only those fields leaves the
            ' result True. The same holds for every number skipped in the B, E and C groups below.
            If New String(.A_11) <> New String(kj_se_details_rec.A_11) Then GoTo ChangeChk_Err
            If New String(.A_13) <> New String(kj_se_details_rec.A_13) Then GoTo ChangeChk_Err
            If New String(.A_14) <> New String(kj_se_details_rec.A_14) Then GoTo ChangeChk_Err
            If New String(.A_15) <> New String(kj_se_details_rec.A_15) Then GoTo ChangeChk_Err
            If New String(.A_16) <> New String(kj_se_details_rec.A_16) Then GoTo ChangeChk_Err
            If New String(.A_17) <> New String(kj_se_details_rec.A_17) Then GoTo ChangeChk_Err
            If New String(.A_18) <> New String(kj_se_details_rec.A_18) Then GoTo ChangeChk_Err
            If New String(.A_19) <> New String(kj_se_details_rec.A_19) Then GoTo ChangeChk_Err
            If New String(.A_20) <> New String(kj_se_details_rec.A_20) Then GoTo ChangeChk_Err
            If New String(.A_21) <> New String(kj_se_details_rec.A_21) Then GoTo ChangeChk_Err

            'ヘッダ情報
            If New String(kj_header_ini_rec.A_22) <> New String(kj_header_rec.A_22) Then GoTo ChangeChk_Err
            ' These two header checks use the separate header snapshot and working record, not the
            ' details pair named in the With. Only A_22 and A_23 of the header are compared.
            If New String(kj_header_ini_rec.A_23) <> New String(kj_header_rec.A_23) Then GoTo ChangeChk_Err

            ' The B group covers three blocks of ten: 01 to 10, 21 to 30 and 41 to 50.
            If New String(.B_01) <> New String(kj_se_details_rec.B_01) Then GoTo ChangeChk_Err
            If New String(.B_02) <> New String(kj_se_details_rec.B_02) Then GoTo ChangeChk_Err
            If New String(.B_03) <> New String(kj_se_details_rec.B_03) Then GoTo ChangeChk_Err
            If New String(.B_04) <> New String(kj_se_details_rec.B_04) Then GoTo ChangeChk_Err
            If New String(.B_05) <> New String(kj_se_details_rec.B_05) Then GoTo ChangeChk_Err
            If New String(.B_06) <> New String(kj_se_details_rec.B_06) Then GoTo ChangeChk_Err
            If New String(.B_07) <> New String(kj_se_details_rec.B_07) Then GoTo ChangeChk_Err
            If New String(.B_08) <> New String(kj_se_details_rec.B_08) Then GoTo ChangeChk_Err
            If New String(.B_09) <> New String(kj_se_details_rec.B_09) Then GoTo ChangeChk_Err
            If New String(.B_10) <> New String(kj_se_details_rec.B_10) Then GoTo ChangeChk_Err
            If New String(.B_21) <> New String(kj_se_details_rec.B_21) Then GoTo ChangeChk_Err
            If New String(.B_22) <> New String(kj_se_details_rec.B_22) Then GoTo ChangeChk_Err
            If New String(.B_23) <> New String(kj_se_details_rec.B_23) Then GoTo ChangeChk_Err
            If New String(.B_24) <> New String(kj_se_details_rec.B_24) Then GoTo ChangeChk_Err
            If New String(.B_25) <> New String(kj_se_details_rec.B_25) Then GoTo ChangeChk_Err
            If New String(.B_26) <> New String(kj_se_details_rec.B_26) Then GoTo ChangeChk_Err
            If New String(.B_27) <> New String(kj_se_details_rec.B_27) Then GoTo ChangeChk_Err
            If New String(.B_28) <> New String(kj_se_details_rec.B_28) Then GoTo ChangeChk_Err
            If New String(.B_29) <> New String(kj_se_details_rec.B_29) Then GoTo ChangeChk_Err
            If New String(.B_30) <> New String(kj_se_details_rec.B_30) Then GoTo ChangeChk_Err
            If New String(.B_41) <> New String(kj_se_details_rec.B_41) Then GoTo ChangeChk_Err
            If New String(.B_42) <> New String(kj_se_details_rec.B_42) Then GoTo ChangeChk_Err
            If New String(.B_43) <> New String(kj_se_details_rec.B_43) Then GoTo ChangeChk_Err
            If New String(.B_44) <> New String(kj_se_details_rec.B_44) Then GoTo ChangeChk_Err
            If New String(.B_45) <> New String(kj_se_details_rec.B_45) Then GoTo ChangeChk_Err
            If New String(.B_46) <> New String(kj_se_details_rec.B_46) Then GoTo ChangeChk_Err
            If New String(.B_47) <> New String(kj_se_details_rec.B_47) Then GoTo ChangeChk_Err
            If New String(.B_48) <> New String(kj_se_details_rec.B_48) Then GoTo ChangeChk_Err
            If New String(.B_49) <> New String(kj_se_details_rec.B_49) Then GoTo ChangeChk_Err
            If New String(.B_50) <> New String(kj_se_details_rec.B_50) Then GoTo ChangeChk_Err
            ' Unlike B, the E group stops at 09, 29 and 49 in each block, so E_10, E_30 and E_50
            ' are not compared.
            If New String(.E_01) <> New String(kj_se_details_rec.E_01) Then GoTo ChangeChk_Err
            If New String(.E_02) <> New String(kj_se_details_rec.E_02) Then GoTo ChangeChk_Err
            If New String(.E_03) <> New String(kj_se_details_rec.E_03) Then GoTo ChangeChk_Err
            If New String(.E_04) <> New String(kj_se_details_rec.E_04) Then GoTo ChangeChk_Err
            If New String(.E_05) <> New String(kj_se_details_rec.E_05) Then GoTo ChangeChk_Err
            If New String(.E_06) <> New String(kj_se_details_rec.E_06) Then GoTo ChangeChk_Err
            If New String(.E_07) <> New String(kj_se_details_rec.E_07) Then GoTo ChangeChk_Err
            If New String(.E_08) <> New String(kj_se_details_rec.E_08) Then GoTo ChangeChk_Err
            If New String(.E_09) <> New String(kj_se_details_rec.E_09) Then GoTo ChangeChk_Err
            If New String(.E_21) <> New String(kj_se_details_rec.E_21) Then GoTo ChangeChk_Err
            If New String(.E_22) <> New String(kj_se_details_rec.E_22) Then GoTo ChangeChk_Err
            If New String(.E_23) <> New String(kj_se_details_rec.E_23) Then GoTo ChangeChk_Err
            If New String(.E_24) <> New String(kj_se_details_rec.E_24) Then GoTo ChangeChk_Err
            If New String(.E_25) <> New String(kj_se_details_rec.E_25) Then GoTo ChangeChk_Err
            If New String(.E_26) <> New String(kj_se_details_rec.E_26) Then GoTo ChangeChk_Err
            If New String(.E_27) <> New String(kj_se_details_rec.E_27) Then GoTo ChangeChk_Err
            If New String(.E_28) <> New String(kj_se_details_rec.E_28) Then GoTo ChangeChk_Err
            If New String(.E_29) <> New String(kj_se_details_rec.E_29) Then GoTo ChangeChk_Err
            If New String(.E_41) <> New String(kj_se_details_rec.E_41) Then GoTo ChangeChk_Err
            If New String(.E_42) <> New String(kj_se_details_rec.E_42) Then GoTo ChangeChk_Err
            If New String(.E_43) <> New String(kj_se_details_rec.E_43) Then GoTo ChangeChk_Err
            If New String(.E_44) <> New String(kj_se_details_rec.E_44) Then GoTo ChangeChk_Err
            If New String(.E_45) <> New String(kj_se_details_rec.E_45) Then GoTo ChangeChk_Err
            If New String(.E_46) <> New String(kj_se_details_rec.E_46) Then GoTo ChangeChk_Err
            If New String(.E_47) <> New String(kj_se_details_rec.E_47) Then GoTo ChangeChk_Err
            If New String(.E_48) <> New String(kj_se_details_rec.E_48) Then GoTo ChangeChk_Err
            If New String(.E_49) <> New String(kj_se_details_rec.E_49) Then GoTo ChangeChk_Err
            ' The C group follows the same 01-09, 21-29, 41-49 pattern as E.
            If New String(.C_01) <> New String(kj_se_details_rec.C_01) Then GoTo ChangeChk_Err
            If New String(.C_02) <> New String(kj_se_details_rec.C_02) Then GoTo ChangeChk_Err
            If New String(.C_03) <> New String(kj_se_details_rec.C_03) Then GoTo ChangeChk_Err
            If New String(.C_04) <> New String(kj_se_details_rec.C_04) Then GoTo ChangeChk_Err
            If New String(.C_05) <> New String(kj_se_details_rec.C_05) Then GoTo ChangeChk_Err
            If New String(.C_06) <> New String(kj_se_details_rec.C_06) Then GoTo ChangeChk_Err
            If New String(.C_07) <> New String(kj_se_details_rec.C_07) Then GoTo ChangeChk_Err
            If New String(.C_08) <> New String(kj_se_details_rec.C_08) Then GoTo ChangeChk_Err
            If New String(.C_09) <> New String(kj_se_details_rec.C_09) Then GoTo ChangeChk_Err
            If New String(.C_21) <> New String(kj_se_details_rec.C_21) Then GoTo ChangeChk_Err
            If New String(.C_22) <> New String(kj_se_details_rec.C_22) Then GoTo ChangeChk_Err
            If New String(.C_23) <> New String(kj_se_details_rec.C_23) Then GoTo ChangeChk_Err
            If New String(.C_24) <> New String(kj_se_details_rec.C_24) Then GoTo ChangeChk_Err
            If New String(.C_25) <> New String(kj_se_details_rec.C_25) Then GoTo ChangeChk_Err
            If New String(.C_26) <> New String(kj_se_details_rec.C_26) Then GoTo ChangeChk_Err
            If New String(.C_27) <> New String(kj_se_details_rec.C_27) Then GoTo ChangeChk_Err
            If New String(.C_28) <> New String(kj_se_details_rec.C_28) Then GoTo ChangeChk_Err
            If New String(.C_29) <> New String(kj_se_details_rec.C_29) Then GoTo ChangeChk_Err
            If New String(.C_41) <> New String(kj_se_details_rec.C_41) Then GoTo ChangeChk_Err
            If New String(.C_42) <> New String(kj_se_details_rec.C_42) Then GoTo ChangeChk_Err
            If New String(.C_43) <> New String(kj_se_details_rec.C_43) Then GoTo ChangeChk_Err
            If New String(.C_44) <> New String(kj_se_details_rec.C_44) Then GoTo ChangeChk_Err
            If New String(.C_45) <> New String(kj_se_details_rec.C_45) Then GoTo ChangeChk_Err
            If New String(.C_46) <> New String(kj_se_details_rec.C_46) Then GoTo ChangeChk_Err
            If New String(.C_47) <> New String(kj_se_details_rec.C_47) Then GoTo ChangeChk_Err
            If New String(.C_48) <> New String(kj_se_details_rec.C_48) Then GoTo ChangeChk_Err
            If New String(.C_49) <> New String(kj_se_details_rec.C_49) Then GoTo ChangeChk_Err
            ' D_00 is the only D field compared in the details record. The other D fields belong
            ' to the per-member records checked in the loop.
            If New String(.D_00) <> New String(kj_se_details_rec.D_00) Then GoTo ChangeChk_Err
            ' The loop runs over the snapshot array's bounds and uses the same i to index the
            ' working arrays kj_se_private_rec and kj_se_Age. If a working array is shorter, the
            ' index raises an error, which the handler logs and turns into False. Elements past
            ' the snapshot's upper bound are never compared. For example, a snapshot with UBound 3
            ' checks members 0 to 3 only, even if the working array has six entries.
            For i = 0 To UBound(kj_se_private_ini_rec)
                ' This inner With rebinds the dot, so inside the loop .D_02 and the rest refer to
                ' the snapshot member record, not the details record.
                With kj_se_private_ini_rec(i)
                    ' SETAI_REC_NO is compared position by position. If the same members come back
                    ' in a different order, that counts as a change.
                    If New String(.SETAI_REC_NO) <> New String(kj_se_private_rec(i).SETAI_REC_NO) Then GoTo ChangeChk_Err
                    If New String(.D_02) <> New String(kj_se_private_rec(i).D_02) Then GoTo ChangeChk_Err
                    If New String(.D_03) <> New String(kj_se_private_rec(i).D_03) Then GoTo ChangeChk_Err
                    If New String(.D_04) <> New String(kj_se_private_rec(i).D_04) Then GoTo ChangeChk_Err
                    If New String(.D_05) <> New String(kj_se_private_rec(i).D_05) Then GoTo ChangeChk_Err
                    If New String(.D_06) <> New String(kj_se_private_rec(i).D_06) Then GoTo ChangeChk_Err
                    If New String(.D_07) <> New String(kj_se_private_rec(i).D_07) Then GoTo ChangeChk_Err
                    If New String(.D_08) <> New String(kj_se_private_rec(i).D_08) Then GoTo ChangeChk_Err
                    If New String(.D_12) <> New String(kj_se_private_rec(i).D_12) Then GoTo ChangeChk_Err
                    If New String(.D_13) <> New String(kj_se_private_rec(i).D_13) Then GoTo ChangeChk_Err
                    If New String(.D_15) <> New String(kj_se_private_rec(i).D_15) Then GoTo ChangeChk_Err
                    If New String(.D_16) <> New String(kj_se_private_rec(i).D_16) Then GoTo ChangeChk_Err
                    If New String(.D_17) <> New String(kj_se_private_rec(i).D_17) Then GoTo ChangeChk_Err
                    ' Ages live in separate parallel arrays and are compared directly with <>, not
                    ' through New String.
                    If kj_se_Age_ini(i) <> kj_se_Age(i) Then GoTo ChangeChk_Err
                End With
            Next i

            ' Reached only when every comparison above matched and no error occurred.
            ChangeChk = True
        End With

' Mismatch exits, the mode-2 early exit and errors all land here. The normal path after the True
' assignment also falls through this label, and with Err.Number at 0 it logs nothing.
ChangeChk_Err:
        ' A mismatch exit leaves Err.Number at 0, so only a real runtime error reaches the logging
        ' call.
        If Err.Number <> 0 Then
            ' Logs the error number and description together with the program name, the log path
            ' built from the ini directory and file name, and this routine's name and
            ' descriptions. The return value stays False, because ChangeChk is set to True only
            ' after all checks pass.
            Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.ChangeChk", "変更チェック", "画面修正しているかﾁｪｯｸを行う", Err.Number, Err.Description)
        End If
    End Function
#End Region


End Class
