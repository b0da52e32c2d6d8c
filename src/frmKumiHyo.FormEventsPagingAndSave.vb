' Runs the survey form's lifecycle, paging and saving, with all state shared through the
' kj_HFVariable_v08 globals and form flags. Load builds the spreadsheet, fills the age table and
' displays the record. The page and save buttons validate the data, write it through
' kj_KJLH_CyosaDataRenewal, clear the delivery-date marker and then either reload the form in
' place or close it. FormClosing and the list button cooperate through blnPrint and blnCancel to
' decide whether the form may close. Load is also re-run by the page handler to show the newly
' fetched record.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "
#End Region

    ''' <summary>
    ''' Leaving any of these buttons clears blnChkForcus, the flag the focus-check logic consults.
    ''' </summary>
    Private Sub cmdCancel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Leave
        blnChkForcus = False
    End Sub

    Private Sub cmdErrALL_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErrALL.Leave
        blnChkForcus = False
    End Sub

    Private Sub cmdPage_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPage.Leave
        Dim Index As Short = cmdPage.GetIndex(eventSender)
        blnChkForcus = False
    End Sub

    Private Sub frmKumiHyo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim strAge As String
        Dim strAgeCalDate As String
        Dim strNengo As String
        Dim strBirthday As String

        strNengo = ""
        strAge = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' blnIniOK makes InitDisp and SetCmb run only on the first load; when cmdPage_Click
        ' re-runs this handler they are skipped.
        If blnIniOK = False Then
            If Not InitDisp() Then
                GoTo LoadErr
            End If
            If Not SetCmb() Then
                GoTo LoadErr
            End If
        End If

        ' In mode 1 the spreadsheet is built with True only on the first load, and no record data
        ' or ages are loaded.
        If kj_HFVariable_v08.kj_lngSagyouKbn = 1 Then
            If blnIniOK = False Then
                CreateSpread(True)
            Else
                CreateSpread(False)
            End If
            BtnCtrl()
        Else
            blnNoFurikae = False
            CreateSpread(False)
            kj_HFVariable_v08.kj_ki_Age_Honnin = CStr(0)
            ' The age table gets slots 0 to 11, so kj_ki_private_rec2 must have at least those
            ' indexes; loop index -1 stands for the principal, whose age goes to kj_ki_Age_Honnin.
            ReDim kj_HFVariable_v08.kj_ki_Age(11)
            For i = -1 To 11
                If i = -1 Then
                    If Trim(kj_HFVariable_v08.kj_ki_private_rec.K_53) <> "" Then   '---2012/09/06
                        strNengo = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)
                        ' The birthday is the first character of K_53, then characters 2-3 and
                        ' 4-5, then "01"; for K_53 = "30512" this gives "3051201".
                        strBirthday = VB.Left(kj_HFVariable_v08.kj_ki_private_rec.K_53, 1) & Mid(kj_HFVariable_v08.kj_ki_private_rec.K_53, 2, 2) & Mid(kj_HFVariable_v08.kj_ki_private_rec.K_53, 4, 2) & "01"  '---2012/07/20 "(00歳)" 和暦 契約者
                        ' The reference date is the ini era code, the two-digit year, characters
                        ' 5-6 of kj_strIniValUsedYear, then day "30".
                        strAgeCalDate = kj_HFVariable_v08.kj_strIniValNengo & _
                                        VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & _
                                        VB6.Format(strNengo, "00") & "30"
                        ' A failed age calculation shows "?" rather than stopping the load.
                        If kj_GetAge(strBirthday, strAgeCalDate, strAge) = False Then
                            strAge = "?"
                        End If
                        kj_HFVariable_v08.kj_ki_Age_Honnin = strAge
                    Else
                        kj_HFVariable_v08.kj_ki_Age_Honnin = ""
                    End If
                Else
                    If Trim(kj_HFVariable_v08.kj_ki_private_rec2(i).K_53) <> "" Then     '---2012/09/06
                        ' Household members get an age only when the first character of K_53 is
                        ' "3" or "4"; any other leading character gives "?", and a blank K_53
                        ' gives an empty age.
                        If VB.Left(kj_HFVariable_v08.kj_ki_private_rec2(i).K_53, 1) >= "3" And _
                        VB.Left(kj_HFVariable_v08.kj_ki_private_rec2(i).K_53, 1) <= "4" Then
                            strNengo = Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5, 2)
                            ' As in the principal branch, the value built from the record is
                            ' passed first and the one built from ini values second, despite the
                            ' variable names.
                            strAgeCalDate = VB.Left(kj_HFVariable_v08.kj_ki_private_rec2(i).K_53, 1) &
                                            Mid(kj_HFVariable_v08.kj_ki_private_rec2(i).K_53, 2, 2) &
                                            Mid(kj_HFVariable_v08.kj_ki_private_rec2(i).K_53, 4, 2) & "01"                                     '---2012/07/20 "(00歳)" 和暦 契約者
                            strBirthday = kj_HFVariable_v08.kj_strIniValNengo & VB6.Format(kj_HFVariable_v08.kj_strIniValNendoW, "00") & VB6.Format(strNengo, "00") & "30"    '---2012/07/20 "(00歳)" 和暦 契約者
                            If kj_GetAge(strAgeCalDate, strBirthday, strAge) = False Then
                                strAge = "?"
                            End If
                        Else
                            strAge = "?"
                        End If
                        kj_HFVariable_v08.kj_ki_Age(i) = strAge
                    Else
                        kj_HFVariable_v08.kj_ki_Age(i) = ""
                    End If
                End If
            Next

            If Not DispData() Then
                GoTo LoadErr
            End If

            ' Runs the input check straight after display, so errors are marked before the user
            ' edits anything.
            cmdChk_Click(cmdChk, New System.EventArgs())
        End If

        Call ChkInput(5)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Set before SetSpreadCellType and the timer so that later loads skip initialisation.
        blnIniOK = True
        Call SetSpreadCellType(Me)
        Timer1.Start()
        Exit Sub

LoadErr:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Any load failure shows the form-initialisation message, then closes and disposes the
        ' form.
        kj_strMsgCd = "B0080"
        kj_strMsgX = "調査票画面表示"
        kj_strMsgY = "frmKumiHyo.form_Load"
        kj_strMsgZ = "フォーム初期処理"
        kj_DispMsgBox()
        Call Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmKumiHyo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Call SSSetFocus()

        ' Focus is set only on the first activation; removing the handler stops later
        ' reactivations from moving the cursor.
        RemoveHandler Me.Activated, AddressOf Me.frmKumiHyo_Activated
    End Sub

    Private Sub frmKumiHyo_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while the list dialog is open, since cmdList_Click sets blnPrint
        ' around it.
        If blnPrint = True Then
            eventArgs.Cancel = True
            Exit Sub
        End If

        If blnCancel = False Then
            '中止しないで閉じる場合 かつ編集中状態でフォーカスが同じ場合
            '対象のセルがイベント契機にならないため終了出来ないことへの対応
            ssKumi_0.EditMode = False
            ' Toggling EditMode off and on ends any edit in progress, so the cell's pending change
            ' is committed before cmdCancel_Click runs.
            ssKumi_1.EditMode = False
            ssKumi_2.EditMode = False
            ssKumi_3.EditMode = False
            ssKumi_4.EditMode = False
            ssKumi_5.EditMode = False
            ssKumi_0.EditMode = True
            ssKumi_1.EditMode = True
            ssKumi_2.EditMode = True
            ssKumi_3.EditMode = True
            ssKumi_4.EditMode = True
            ssKumi_5.EditMode = True
            Call cmdCancel_Click(cmdCancel, New System.EventArgs())
        End If

        ' The form closes only if blnCancel is True after that call; the shared arrays are then
        ' cut back to one element, otherwise closing is cancelled.
        If blnCancel = True Then

            ReDim kj_HFVariable_v08.kj_ki_history_rec(0)
            ReDim kj_HFVariable_v08.kj_ki_history_rec(0).PRIVATES(0)
            ReDim kj_HFVariable_v08.kj_ki_history_rec(0).AGE(0)

            ReDim kj_HFVariable_v08.kj_ki_private_rec2(0)
            ReDim kj_HFVariable_v08.kj_ki_private_ini_rec2(0)
            ReDim kj_HFVariable_v08.kj_ki_Age(0)
            ReDim kj_HFVariable_v08.kj_ki_Age_ini(0)
        Else
            eventArgs.Cancel = True
        End If

    End Sub

    Private Sub cmdList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdList.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' blnPrint stays True for the whole modal dialog so BtnCtrl and FormClosing both see the
        ' print state.
        blnPrint = True
        BtnCtrl()

        frmList.ShowDialog()
        blnPrint = False
        BtnCtrl()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPage.Click
        Dim w_lngRow As Integer
        Dim Index As Short = cmdPage.GetIndex(eventSender)
        Dim w_strRec_No As String = ""

        Dim i As Integer

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' In modes 1 and 2 the check runs with blnErrAll True before paging.
        If kj_HFVariable_v08.kj_lngSagyouKbn = 1 Or kj_HFVariable_v08.kj_lngSagyouKbn = 2 Then
            blnErrAll = True
            Call cmdChk_Click(cmdChk, New System.EventArgs())
            Me.Refresh()
            blnErrAll = False
        End If

        ' When ChangeChk returns False the user is asked to register before moving; the message
        ' depends on whether blnNoFurikae is set.
        If ChangeChk() = False Then

            Call cmdErrALL_Click(cmdErrALL, New System.EventArgs())

            If blnNoFurikae = True Then
                kj_strMsgCd = "B0130"
                kj_strMsgX = "内部の世帯員番号"
                kj_strMsgY = "不正の為、自動番号振替を行ってます"
                kj_strMsgZ = "｢登録｣処理を実行"
            Else
                kj_strMsgCd = "B0110"
                kj_strMsgX = "変更箇所"
                kj_strMsgY = "｢登録｣処理"
                kj_strMsgZ = ""
            End If
            kj_DispMsgBox()

            ' Only a return of 6 or 1 (Yes or OK in the standard result codes) saves; any other
            ' answer pages without saving.
            If kj_intMsgRtn = 6 Or kj_intMsgRtn = 1 Then
                If Not ChkHissuItem() Then
                    Exit Sub
                End If
                If Not kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRTN) Then
                    ' A save failure with a zero return code falls through and still pages; a
                    ' non-zero code shows the error and stays on the current record.
                    If kj_lngDllRTN <> 0 Then
                        kj_strMsgCd = "B0010"
                        kj_strMsgX = "登録"
                        kj_strMsgY = "KJLH_CyosaDataRenewal"
                        kj_strMsgZ = "RTN = " & Str(kj_lngDllRTN)
                        Call kj_DispMsgBox()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                Else
                    '登録が成功したら納品日を削除する
                    If kj_strTargetNohinDate <> "―" Then
                        ' After a good save the delivery-date file is deleted and both the
                        ' variable and the ini value are set to "―", so this runs only once per
                        ' delivery.
                        If kj_DeleteFile(kj_strTargetNohinFile) = True Then
                            kj_strTargetNohinDate = "―"
                            kj_strIniValNohinDatKI = "―"
                            Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI)
                        End If
                    End If

                    ' If ClearType fails the move is abandoned and ShoriNext restores the old row.
                    If ClearType() = False Then
                        GoTo ShoriNext
                    End If
                End If

            End If

        End If

        '申請書
        w_lngRow = kj_lngRow
        ' The current row and record number are kept so ShoriNext can restore them when the move
        ' fails.
        w_strRec_No = kj_strRec_No

        If (Index = 0) Then
            ' Index 0 is the previous-page button; any other index moves forward.
            kj_lngRow -= 1
        Else
            kj_lngRow += 1
        End If

        With kj_print_rec(kj_lngRow)
            ' rec_no is expected to hold a Chr(0) terminator; the record number is the trimmed
            ' text before it.
            kj_strRec_No = Trim(VB.Left(.rec_no, InStr(.rec_no, Chr(0)) - 1))
        End With

        If kj_KJLH_CyosaDataGet(kj_strCyousa_Cd, kj_strTargetCyosaDat, kj_strRec_No, kj_lngDllRTN) = False Then
            If kj_lngDllRTN = -1 Then
                kj_strMsgCd = "B0030"
                kj_strMsgX = "データ"
                kj_strMsgY = ""
                kj_strMsgZ = ""
            Else
                kj_strMsgCd = "B0010"
                kj_strMsgX = "登録"
                kj_strMsgY = "KJLH_CyosaDataGet"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRTN)
            End If
        Else
            ' A record flagged as deleted ("1") cannot be shown: current records are copied into
            ' the ini copies and the form closes.
            If kj_header_rec.H_Del_flg = "1" Then

                kj_strMsgCd = "B0900"
                kj_strMsgX = "ナンバリング番号 = " & kj_strRec_No & " は削除済みの為、データが存在しません。" & Chr(13) & "再検索して下さい。"
                kj_strMsgY = ""
                kj_strMsgZ = ""
                kj_DispMsgBox()

                kj_header_ini_rec = kj_header_rec
                kj_ki_details_ini_rec = kj_ki_details_rec
                kj_ki_private_ini_rec = kj_ki_private_rec
                ReDim kj_ki_private_ini_rec2(11)
                ReDim kj_ki_Age_ini(11)
                ' Copies every index of kj_ki_private_rec2 into arrays sized 0 to 11, so its upper
                ' bound must not exceed 11.
                For i = LBound(kj_HFVariable_v08.kj_ki_private_rec2) To UBound(kj_HFVariable_v08.kj_ki_private_rec2)
                    kj_ki_private_ini_rec2(i) = kj_ki_private_rec2(i)
                    kj_ki_Age_ini(i) = kj_ki_Age(i)
                Next
                Me.Close()
                Me.Dispose()
                Exit Sub
            Else
                ' On a good fetch the index counters are reset and Load redraws the form; this
                ' exit skips ShoriNext, so the new row and record number stay in effect.
                kj_lngNowIdx = 0
                kj_lngMaxSeq = 99
                Call frmKumiHyo_Load(Me, New System.EventArgs())
                kj_strMsgCd = ""
                kj_strMsgX = ""
                kj_strMsgY = ""
                kj_strMsgZ = ""
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

ShoriNext:

        ' If a VB error is pending it is logged to the system log; otherwise any message set on a
        ' failed path is shown now.
        If Err.Number <> 0 Then
            Call gl_Com.VbErrorVB6(KJ_strIniPgName, KJ_strIniLogDir & "\" & KJ_strIniSysLog, "frmKumiHyo.cmdPage_Click", "調査票登録画面", "前・次頁ﾎﾞﾀﾝ", Err.Number, Err.Description)
        Else
            If kj_strMsgCd <> "" Then
                Call kj_DispMsgBox()
            End If
        End If

        ' Only failed moves reach here, so the saved position is put back.
        kj_lngRow = w_lngRow
        kj_strRec_No = w_strRec_No

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdSave_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Leave
        blnChkForcus = False
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        If Not ChkHissuItem() Then
            Exit Sub
        End If

        kj_strMsgCd = "B0090"
        kj_strMsgX = "登録"
        kj_strMsgY = ""
        kj_strMsgZ = ""
        kj_DispMsgBox()

        ' A return of 7 (No in the standard result codes) stops the save; any other answer
        ' proceeds.
        If kj_intMsgRtn = 7 Then
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The input check runs again before writing so the stored data reflects the latest
        ' validation.
        Call cmdChk_Click(cmdChk, New System.EventArgs())

        If kj_KJLH_CyosaDataRenewal(kj_strCyousa_Cd, kj_lngDllRTN) = False Then
            ' A false return with a zero code shows no message.
            If kj_lngDllRTN <> 0 Then
                kj_strMsgCd = "B0010"
                kj_strMsgX = "登録"
                kj_strMsgY = "KJLH_CyosaDataRenewal"
                kj_strMsgZ = "RTN = " & Str(kj_lngDllRTN)
                Call kj_DispMsgBox()
            End If
        Else
            '登録が成功したら納品日を削除する
            If kj_strTargetNohinDate <> "―" Then
                If kj_DeleteFile(kj_strTargetNohinFile) = True Then
                    kj_strTargetNohinDate = "―"
                    kj_strIniValNohinDatKI = "―"
                    Call gl_Com.WriteIniVB6(KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_strIniValNohinDatKI)
                End If
            End If
            ' Mode 1 stays on the form and rebuilds the spreadsheet; other modes clear the form
            ' and move to the next record if lblNext is enabled, otherwise they close.
            If kj_lngSagyouKbn = 1 Then
                Call CreateSpread(False)
                BtnCtrl()
            Else
                If ClearType() = True Then
                    If lblNext.Enabled = True Then
                        ' cmdPage.Item(1) gives the handler a non-zero index, which pages forward.
                        Call cmdPage_Click(cmdPage.Item(1), New System.EventArgs())
                    Else
                        Call Me.Close()
                        Me.Dispose()
                    End If
                End If
            End If
        End If

        ' K_50 is reset to Chr(0) whether or not the save succeeded.
        kj_ki_details_rec.K_50 = CStr(Chr(0))
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Class
