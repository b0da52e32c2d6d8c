' Fills five spread grids on this form and validates what they hold. DispData writes the
' prefecture into ssList_0 and household and member counts from kj_ken_tenpusyo_tbl_rec into
' ssList_2, ssList_3 and ssList_4. When a flag file reports "1", it reads one fixed-width line and
' fills ssList_1 and column 1 of ssList_3 and ssList_4 from it. ChkAttachedData then reads columns
' 1 and 2 of ssList_3 and ssList_4 back and checks each row against bounds built from the same
' record's arrays, so the record must be loaded first. BtnCtrl enables or disables the print
' controls from blnPrint.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmAppendKmIdSe
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------
    '   関数名      : DispData
    '   機能        :
    '   返り値      : 
    '   備考        :
    '--------------------------------------------------------------------------------
    Function DispData() As Boolean

        ' FileOpenVB6 sets this file number; the error handler closes the file only when it is
        ' non-zero, so an error raised before the open skips the close.
        Dim intFileNo As Short
        Dim strBuff As String
        ' Filled by ChkExistFileVB6 with the flag read for the attachment file; only the value "1"
        ' leads to the line being read.
        Dim strFilBuff As String
        Dim intBuffCt As Integer
        Dim intRowCt As Integer
        Dim intColCt As Integer

        strBuff = ""
        strFilBuff = ""

        On Error GoTo DispData_Err

        ' Stays False on every error path and becomes True only after all grids are filled and
        ' layout is resumed.
        DispData = False

        ' All five grids stay suspended while cells are written, so both the normal exit and the
        ' error handler must resume each of them.
        ssList_0.SuspendLayout()
        ssList_1.SuspendLayout()
        ssList_2.SuspendLayout()
        ssList_3.SuspendLayout()
        ssList_4.SuspendLayout()

        '////////////////////////////////////////////////////////////
        '   都道府県名
        '////////////////////////////////////////////////////////////
        ssList_0.ActiveSheet.SetText(0, 0, kj_strIniValTodoufukenNo & " " & kj_strIniValTodoufukenName)

        '////////////////////////////////////////////////////////////
        '   世帯数・組合員数
        '////////////////////////////////////////////////////////////
        With kj_ken_tenpusyo_tbl_rec
            ' Row 0 shows the total and then its two parts, for example 1200 and 300 giving
            ' "1,500", "1,200" and "300".
            ssList_2.ActiveSheet.SetText(0, 0, VB6.Format(.hs_ci_cnt + .hs_km_cnt, "##,###,##0")) 'ADD 2020/08/28 CHANGE
            ssList_2.ActiveSheet.SetText(0, 1, VB6.Format(.hs_ci_cnt, "##,###,##0"))              'ADD 2020/08/28 CHANGE
            ssList_2.ActiveSheet.SetText(0, 2, VB6.Format(.hs_km_cnt, "##,###,##0"))              'ADD 2020/08/28 CHANGE

            ' Rows 0 to 4 take one array element each, and row 5 takes their sum; a Nothing array
            ' puts "0" in all six rows, while a present array must have indices 0 to 4.
            If Not .se_ho_cnt Is Nothing Then
                ssList_3.ActiveSheet.SetText(0, 0, VB6.Format(.se_ho_cnt(0), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(1, 0, VB6.Format(.se_ho_cnt(1), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(2, 0, VB6.Format(.se_ho_cnt(2), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(3, 0, VB6.Format(.se_ho_cnt(3), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(4, 0, VB6.Format(.se_ho_cnt(4), "##,###,##0"))
                ' Row 5 is the total of the five groups, for example 10+20+30+40+50 shown as
                ' "150".
                ssList_3.ActiveSheet.SetText(5, 0, VB6.Format(.se_ho_cnt(0) + .se_ho_cnt(1) + .se_ho_cnt(2) + .se_ho_cnt(3) + .se_ho_cnt(4), "###,###,##0"))
            Else
                ssList_3.ActiveSheet.SetText(0, 0, "0")
                ssList_3.ActiveSheet.SetText(1, 0, "0")
                ssList_3.ActiveSheet.SetText(2, 0, "0")
                ssList_3.ActiveSheet.SetText(3, 0, "0")
                ssList_3.ActiveSheet.SetText(4, 0, "0")
                ssList_3.ActiveSheet.SetText(5, 0, "0")
            End If

            ' Column 2 holds the second array for the same five rows plus a total; column 1 is
            ' left for the values that come from the attachment line.
            If Not .se_hi_cnt Is Nothing Then
                ssList_3.ActiveSheet.SetText(0, 2, VB6.Format(.se_hi_cnt(0), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(1, 2, VB6.Format(.se_hi_cnt(1), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(2, 2, VB6.Format(.se_hi_cnt(2), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(3, 2, VB6.Format(.se_hi_cnt(3), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(4, 2, VB6.Format(.se_hi_cnt(4), "##,###,##0"))
                ssList_3.ActiveSheet.SetText(5, 2, VB6.Format(.se_hi_cnt(0) + .se_hi_cnt(1) + .se_hi_cnt(2) + .se_hi_cnt(3) + .se_hi_cnt(4), "###,###,##0"))
            Else
                ssList_3.ActiveSheet.SetText(0, 2, "0")
                ssList_3.ActiveSheet.SetText(1, 2, "0")
                ssList_3.ActiveSheet.SetText(2, 2, "0")
                ssList_3.ActiveSheet.SetText(3, 2, "0")
                ssList_3.ActiveSheet.SetText(4, 2, "0")
                ssList_3.ActiveSheet.SetText(5, 2, "0")
            End If

            ' The member grid uses the same six-row layout as the household grid, with ki_ho_cnt
            ' in column 0 and ki_hi_cnt in column 2.
            If Not .ki_ho_cnt Is Nothing Then
                ssList_4.ActiveSheet.SetText(0, 0, VB6.Format(.ki_ho_cnt(0), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(1, 0, VB6.Format(.ki_ho_cnt(1), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(2, 0, VB6.Format(.ki_ho_cnt(2), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(3, 0, VB6.Format(.ki_ho_cnt(3), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(4, 0, VB6.Format(.ki_ho_cnt(4), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(5, 0, VB6.Format(.ki_ho_cnt(0) + .ki_ho_cnt(1) + .ki_ho_cnt(2) + .ki_ho_cnt(3) + .ki_ho_cnt(4), "###,###,##0"))
            Else
                ssList_4.ActiveSheet.SetText(0, 0, "0")
                ssList_4.ActiveSheet.SetText(1, 0, "0")
                ssList_4.ActiveSheet.SetText(2, 0, "0")
                ssList_4.ActiveSheet.SetText(3, 0, "0")
                ssList_4.ActiveSheet.SetText(4, 0, "0")
                ssList_4.ActiveSheet.SetText(5, 0, "0")
            End If

            If Not .ki_hi_cnt Is Nothing Then
                ssList_4.ActiveSheet.SetText(0, 2, VB6.Format(.ki_hi_cnt(0), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(1, 2, VB6.Format(.ki_hi_cnt(1), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(2, 2, VB6.Format(.ki_hi_cnt(2), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(3, 2, VB6.Format(.ki_hi_cnt(3), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(4, 2, VB6.Format(.ki_hi_cnt(4), "##,###,##0"))
                ssList_4.ActiveSheet.SetText(5, 2, VB6.Format(.ki_hi_cnt(0) + .ki_hi_cnt(1) + .ki_hi_cnt(2) + .ki_hi_cnt(3) + .ki_hi_cnt(4), "###,###,##0"))
            Else
                ssList_4.ActiveSheet.SetText(0, 2, "0")
                ssList_4.ActiveSheet.SetText(1, 2, "0")
                ssList_4.ActiveSheet.SetText(2, 2, "0")
                ssList_4.ActiveSheet.SetText(3, 2, "0")
                ssList_4.ActiveSheet.SetText(4, 2, "0")
                ssList_4.ActiveSheet.SetText(5, 2, "0")
            End If
        End With


        '////////////////////////////////////////////////////////////
        '   添付ファイル
        '////////////////////////////////////////////////////////////
        If gl_Com.ChkExistFileVB6(kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf, strFilBuff) = True Then
            ' The flag must be exactly "1"; any other value, or a missing file, leaves ssList_1
            ' and column 1 as they were, and the function still returns True.
            If strFilBuff = "1" Then
                If gl_ComParts.FileOpenVB6(kj_strIniOutDatDir & "\" & kj_strIniLstTenpuKenHf, intFileNo, GL_B_FileOpen_MODE_INPUT) = True Then
                    '---- Modify START  '-----
                    strBuff = LineInput(intFileNo)
                    ' Parsing happens only after the close succeeds, and it works on the single
                    ' line already read into strBuff, which holds consecutive 8-character fields.
                    If gl_ComParts.FileCloseVB6(intFileNo) = True Then
                        ' Fields 1 to 3 (characters 1-8, 9-16 and 17-24) fill the three cells of
                        ' ssList_1 row 0.
                        ssList_1.ActiveSheet.SetText(0, 0, VB6.Format(Strings.Left(strBuff, 8), "##,###,##0"))
                        ssList_1.ActiveSheet.SetText(0, 1, VB6.Format(Mid(strBuff, 9, 8), "##,###,##0"))
                        ssList_1.ActiveSheet.SetText(0, 2, VB6.Format(Mid(strBuff, 17, 8), "##,###,##0"))

                        ' Character 49 starts the seventh field, so characters 25-48 (three
                        ' fields) are skipped.
                        intBuffCt = 49

                        ' Each row uses ColumnCount fields, but only the second of them is
                        ' written, into column 1; rows 0 to RowCount-2 are filled and the last row
                        ' is left alone. With three columns, row 0 reads characters 57-64 and row
                        ' 1 reads 81-88.
                        For intRowCt = 1 To ssList_3.ActiveSheet.RowCount - 1
                            For intColCt = 1 To ssList_3.ActiveSheet.ColumnCount
                                If intColCt <> 2 Then
                                ElseIf intColCt = 2 Then
                                    ssList_3.ActiveSheet.SetText(intRowCt - 1, intColCt - 1, VB6.Format(Mid(strBuff, intBuffCt, 8), "##,###,##0"))
                                End If
                                ' The offset moves forward for every column, including skipped
                                ' ones, so the field position stays aligned with the grid's column
                                ' count.
                                intBuffCt = intBuffCt + 8
                            Next intColCt
                        Next intRowCt

                        ' The member grid continues from the offset where the household grid
                        ' stopped, using the same field-per-column rule.
                        For intRowCt = 1 To ssList_4.ActiveSheet.RowCount - 1
                            For intColCt = 1 To ssList_4.ActiveSheet.ColumnCount
                                If intColCt <> 2 Then
                                ElseIf intColCt = 2 Then
                                    ssList_4.ActiveSheet.SetText(intRowCt - 1, intColCt - 1, VB6.Format(Mid(strBuff, intBuffCt, 8), "##,###,##0"))
                                End If
                                intBuffCt = intBuffCt + 8
                            Next intColCt
                        Next intRowCt
                        '---- Modify END    '-----
                    End If
                End If
            End If
        End If

        ssList_0.ResumeLayout()
        ssList_1.ResumeLayout()
        ssList_2.ResumeLayout()
        ssList_3.ResumeLayout()
        ssList_4.ResumeLayout()

        ' The file close already happened inside the read branch, so no file stays open on this
        ' path.
        DispData = True

        Exit Function

        '////////////////////////////////////////////////////////////
        '   エラー処理
        '////////////////////////////////////////////////////////////
DispData_Err:
        ' Logs the error number and description under this form's and method's names, then
        ' releases the file and layout before returning False.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmAppendKmIdSe.DispData", "データ表示", "DispData", Err.Number, Err.Description)
        If intFileNo <> 0 Then FileClose(intFileNo)
        ssList_0.ResumeLayout()
        ssList_1.ResumeLayout()
        ssList_2.ResumeLayout()
        ssList_3.ResumeLayout()
        ssList_4.ResumeLayout()
    End Function

    '--------------------------------------------------------------------------------
    '   処理名      :ボタン制御処理
    '   機能        :
    '   返り値      : 
    '   備考        :
    '--------------------------------------------------------------------------------
    Sub BtnCtrl()

        ' blnPrint decides all four controls together: all are disabled while printing and
        ' re-enabled when it ends, so the user cannot start a second print or cancel midway.
        If blnPrint = True Then
            '////////////////////////////////////////////////////////////
            '   印刷中
            '///////////////////////////////////////////////////////////
            fraTenpu.Enabled = False
            cmdCancel.Enabled = False
            cmdPrint.Enabled = False
            picPrint.Enabled = False
        Else
            '////////////////////////////////////////////////////////////
            '   印刷終了
            '///////////////////////////////////////////////////////////
            fraTenpu.Enabled = True
            cmdCancel.Enabled = True
            cmdPrint.Enabled = True
            picPrint.Enabled = True
        End If

    End Sub

    '--------------------------------------------------------------------------------
    '   関数名      : ChkAttachedData()
    '   機能        : 添付データのチェック
    '   返り値      : 
    '   備考        :
    '--------------------------------------------------------------------------------
    Private Function ChkAttachedData() As Boolean
        Dim strVal As Object
        Dim intRowCt As Integer
        Dim intSeHoCnt(4) As Integer
        Dim intSeHiCnt(4) As Integer
        Dim intKiHoCnt(4) As Integer
        Dim intKiHiCnt(4) As Integer
        Dim intmaxSeHoCnt() As Integer
        Dim blnSeHoChk(4) As Boolean
        Dim blnKiHoChk(4) As Boolean
        Dim blnChk As Boolean

        ChkAttachedData = False

        ' Multipliers for rows 0 to 4 (groups A to E in the message below); the member check
        ' reuses the same values.
        intmaxSeHoCnt = New Integer() {50, 100, 150, 200, 400}

        With ssList_3
            '////////////////////////////////////////////////////////////
            '   世帯調査(現在数)
            '////////////////////////////////////////////////////////////
            For intRowCt = 0 To 4
                ' Blank cells count as 0, so an empty current count in a row with zero surveyed
                ' count passes.
                strVal = .ActiveSheet.GetText(intRowCt, 1)
                If Trim(strVal) <> "" Then
                    ' This function sets no error handler, so text that CInt cannot convert raises
                    ' an error to the caller.
                    intSeHoCnt(intRowCt) = CInt(strVal)
                Else
                    intSeHoCnt(intRowCt) = 0
                End If
                strVal = .ActiveSheet.GetText(intRowCt, 2)
                If Trim(strVal) <> "" Then
                    intSeHiCnt(intRowCt) = CInt(strVal)
                Else
                    intSeHiCnt(intRowCt) = 0
                End If
            Next
        End With

        '////////////////////////////////////////////////////////////
        '   組合員調査(現在数)
        '////////////////////////////////////////////////////////////
        With ssList_4
            For intRowCt = 0 To 4
                strVal = .ActiveSheet.GetText(intRowCt, 1)
                If Trim(strVal) <> "" Then
                    intKiHoCnt(intRowCt) = CInt(strVal)
                Else
                    intKiHoCnt(intRowCt) = 0
                End If
                strVal = .ActiveSheet.GetText(intRowCt, 2)
                If Trim(strVal) <> "" Then
                    intKiHiCnt(intRowCt) = CInt(strVal)
                Else
                    intKiHiCnt(intRowCt) = 0
                End If
            Next
        End With


        ' Set when any of the five rows of either grid fails; that single flag decides the result.
        blnChk = False
        For intRowCt = 0 To 4
            '////////////////////////////////////////////////////////////
            '   世帯調査(世帯調査)
            '////////////////////////////////////////////////////////////
            If intSeHiCnt(intRowCt) = 0 Then
                ' With a zero value in column 2, any positive current count fails, and zero
                ' passes.
                If intSeHoCnt(intRowCt) > 0 Then
                    blnSeHoChk(intRowCt) = True
                    blnChk = True
                Else
                    blnSeHoChk(intRowCt) = False
                End If
            Else
                '////////////////////////// Ver1.20 
                If ((intSeHiCnt(intRowCt) - kj_ken_tenpusyo_tbl_rec.se_ho_cnt(intRowCt)) * intmaxSeHoCnt(intRowCt) < intSeHoCnt(intRowCt)) And (intSeHoCnt(intRowCt) < (intSeHiCnt(intRowCt) + kj_ken_tenpusyo_tbl_rec.se_ho_cnt(intRowCt)) * intmaxSeHoCnt(intRowCt)) Then
                    ' Passes only strictly inside the bounds. For row 0 (x50), with column 2 = 10
                    ' and se_ho_cnt(0) = 2, the bounds are 8x50=400 and 12x50=600, so 401 to 599
                    ' pass and 400 or 600 fail.
                    blnSeHoChk(intRowCt) = False
                Else
                    blnSeHoChk(intRowCt) = True
                    blnChk = True
                End If
            End If
            ' The member rows use the same rule, with ki_ho_cnt as the margin and the household
            ' multipliers.
            If intKiHiCnt(intRowCt) = 0 Then
                If intKiHoCnt(intRowCt) > 0 Then
                    blnKiHoChk(intRowCt) = True
                    blnChk = True
                Else
                    blnKiHoChk(intRowCt) = False
                End If
            Else
                '////////////////////////// Ver1.20 
                If ((intKiHiCnt(intRowCt) - kj_ken_tenpusyo_tbl_rec.ki_ho_cnt(intRowCt)) * intmaxSeHoCnt(intRowCt) < intKiHoCnt(intRowCt)) And (intKiHoCnt(intRowCt) < (intKiHiCnt(intRowCt) + kj_ken_tenpusyo_tbl_rec.ki_ho_cnt(intRowCt)) * intmaxSeHoCnt(intRowCt)) Then
                    ' Same strict range for members; for example, in row 1 (x100) with column 2 =
                    ' 5 and ki_ho_cnt(1) = 1, only 401 to 599 pass.
                    blnKiHoChk(intRowCt) = False
                Else
                    blnKiHoChk(intRowCt) = True
                    blnChk = True
                End If
            End If
        Next

        ' On any failure, the message code and two text parts are set for kj_DispMsgBox, and the
        ' function returns False.
        If blnChk = True Then
            kj_strMsgCd = "B0160"
            kj_strMsgX = "入力した現在世帯数又は現在組合員数について、" & vbCrLf & "下記(1)及び(2)を御確認ください"
            kj_strMsgY = vbCrLf & "(1)現在世帯数は、以下の条件で入力してください。" & vbCrLf & vbCrLf & "世帯調査" & vbCrLf & _
                " A群：(被調査世帯数-調査票作成保険者数)x 50<現在世帯数<(被調査世帯数+調査票作成保険者数)x  50" & vbCrLf & _
                " B群：(被調査世帯数-調査票作成保険者数)x100<現在世帯数<(被調査世帯数+調査票作成保険者数)x100" & vbCrLf & _
                " C群：(被調査世帯数-調査票作成保険者数)x150<現在世帯数<(被調査世帯数+調査票作成保険者数)x150" & vbCrLf & _
                " D群：(被調査世帯数-調査票作成保険者数)x200<現在世帯数<(被調査世帯数+調査票作成保険者数)x200" & vbCrLf & _
                " E群：(被調査世帯数-調査票作成保険者数)x400<現在世帯数<(被調査世帯数+調査票作成保険者数)x400" & vbCrLf & vbCrLf & _
                "※組合員調査も同様" & vbCrLf & vbCrLf & _
                "(2)調査票作成保険者数が｢0｣の時、" & vbCrLf & _
                "   現在世帯数 または 現在組合員数の入力は不要です"

            ' kj_DispMsgBox reads the kj_strMsgCd, kj_strMsgX and kj_strMsgY values set just
            ' above.
            Call kj_DispMsgBox()
        Else
            ' True only when every row of both grids passed.
            ChkAttachedData = True
        End If

    End Function

End Class
