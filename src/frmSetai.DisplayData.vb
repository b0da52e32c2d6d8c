' Shows the currently selected record on the frmSetai form, reading from shared records that the
' form's other code fills: kj_se_details_rec, kj_header_rec, the kj_se_private_rec array and
' kj_se_Age. It suspends spread redraw, clears the input sheets, and resolves prefecture, insurer
' and error-class names through kj_GetCodeName into the header labels. It then writes detail
' fields into ssSetai_0 to ssSetai_4, and per-slot private records into rows of ssSetai_5. Combo
' cells are selected by stepping through item indexes until the cell's displayed text starts with
' the stored code. Before the private records are shown, their SETAI_REC_NO values are renumbered
' in place and blnNoFurikae is set, so the shared data can change just by being displayed. After
' filling, GetGoukei and ChkInput(5) run and redraw is restored; on any error the failure is
' logged and the function returns False.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

#Region "データ表示"
    ''' <summary>
    ''' データ表示
    ''' </summary>
    ''' <returns>True:表示完了、False:中断</returns>
    Public Function DispData() As Boolean

        ' i is reused in three roles: the sheet counter in the clearing loop, then the item index
        ' in every combo search. k indexes kj_se_private_rec, and j picks the ssSetai_5 row.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim strCodeName1 As String = ""
        Dim strCodeName2 As String = ""

        ' Any runtime error jumps to DispData_Err, which logs it and re-enables drawing. This
        ' includes a failed CDbl on a record number, a failed cast of a cell type, or k past the
        ' end of kj_se_private_rec.
        On Error GoTo DispData_Err

        ' Set before anything else can fail, so the error path returns False; only the Return True
        ' at the end yields success.
        DispData = False

        ' intNo is the running sequence number that the renumbering pass compares each record
        ' number against. blnErr is only used by the dental (A_08) combo, where it becomes True
        ' once a matching item is found.
        Dim intNo As Integer
        Dim blnErr As Boolean
        Dim kjCmbDetail As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim kjCmb As FarPoint.Win.Spread.CellType.ComboBoxCellType

        '再描画禁止
        Call SSReDraw(False)

        ' Every sheet is cleared before any value is written, so a field left blank in this record
        ' cannot show the previous record's value. The later CType casts of cell types to
        ' ComboBoxCellType depend on these cells still being combo cells after the clear.
        For i = 1 To 5

            Select Case i

                Case 1
                    With ssSetai_1
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With

                Case 2
                    With ssSetai_2
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With

                Case 3
                    With ssSetai_3
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With

                Case 4
                    With ssSetai_4
                        .ActiveSheet.ClearRange(0, 0, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With

                Case 5
                    With ssSetai_5
                        ' ssSetai_5 is cleared only from column 2 onward, so columns 0 and 1 keep
                        ' their content from record to record. The row fill below writes only
                        ' columns 2 to 16.
                        .ActiveSheet.ClearRange(0, 2, .ActiveSheet.RowCount, .ActiveSheet.ColumnCount, True)
                    End With

            End Select

        Next

        '都道府県名の取得・表示
        If kj_GetCodeName("s_gl_mas_code_info_tbl", "todoufuken_cd", kj_se_details_rec.A_01, 2, strCodeName1, strCodeName2, kj_lngDllRtn) = False Then
            ' If the prefecture lookup for A_01 fails, the label shows asterisks instead of a
            ' name.
            Me.lblPrefecture.Text = "＊＊＊"
        Else
            Me.lblPrefecture.Text = strCodeName1
        End If


        '保険者名の取得・表示
        '置換後都道府県コード=KEYの都道府県コード、元号・和暦=KEYの保険者番号 -> KEY値 
        '置換後都道府県コード=KEYの都道府県コード、元号・和暦<>保険者番号 -> CODEMの名称 
        '置換後都道府県コード<>KEYの都道府県コード -> CODEMの名称
        If kj_strIniValUserKbn = "1" Then
            ' For user kind "1", the insurer name comes straight from the ini settings when both
            ' the prefecture (A_01) and A_02 equal the ini values. Otherwise it is looked up in
            ' kj_hkn_info.txt.
            If kj_se_details_rec.A_01 = kj_strIniValTodoufukenNo And kj_se_details_rec.A_02 = kj_strIniValHokensyaNo Then
                Me.lblAssoc.Text = kj_strIniValHokensyaName
            Else
                '保険者情報ファイルから取得
                If kj_GetCodeName("kj_hkn_info.txt", " ", kj_se_details_rec.A_01 & kj_se_details_rec.A_02, 1, strCodeName1, strCodeName2, kj_lngDllRtn) = False Then
                    Me.lblAssoc.Text = "＊＊＊＊"
                Else
                    Me.lblAssoc.Text = strCodeName1
                End If
            End If
        Else
            ' Other user kinds still compare the prefecture with the ini value, but compare A_02
            ' with kj_strKeyHokensyaNo and show kj_strKeyHokensyaName on a match.
            If kj_se_details_rec.A_01 = kj_strIniValTodoufukenNo And kj_se_details_rec.A_02 = kj_strKeyHokensyaNo Then
                Me.lblAssoc.Text = kj_strKeyHokensyaName
            Else
                '保険者情報ファイルから取得
                If kj_GetCodeName("kj_hkn_info.txt", " ", kj_se_details_rec.A_01 & kj_se_details_rec.A_02, 1, strCodeName1, strCodeName2, kj_lngDllRtn) = False Then
                    Me.lblAssoc.Text = "＊＊＊＊"
                Else
                    Me.lblAssoc.Text = strCodeName1
                End If
            End If
        End If

        'エラー区分名の取得・表示
        '保険者のエラー区分を表示
        If kj_GetCodeName("s_gl_mas_code_info_tbl", "err_kbn", kj_header_rec.H_Err_Flg, 2, strCodeName1, strCodeName2, kj_lngDllRtn) = False Then
            ' A failed error-class lookup leaves the label empty rather than showing the asterisks
            ' used for the name labels.
            Me.lblErrKbn.Text = ""
        Else
            Me.lblErrKbn.Text = strCodeName1
        End If

        ' The background colour follows H_Err_Flg: "1" gives red with white text, "2" gives yellow
        ' with black text, and "0", blank or any other value gives the normal control colour.
        Select Case kj_header_rec.H_Err_Flg
            Case "1"
                Me.lblErrKbn.BackColor = Color.Red
                Me.lblErrKbn.ForeColor = Color.White
            Case "2"
                Me.lblErrKbn.BackColor = Color.Yellow
                Me.lblErrKbn.ForeColor = Color.Black
            Case Else   '"0"、不正な場合
                Me.lblErrKbn.BackColor = System.Drawing.SystemColors.Control
                Me.lblErrKbn.ForeColor = Color.Black
        End Select

        '作成年月の表示
        If Trim(kj_header_rec.H_Make_date) = "" Then
            '未入力の場合はスペースを表示
            Me.lblUpdate.Text = ""
        Else
            ' Each @ takes one character of the stored value, so an eight-character value
            ' "12345678" is shown as "1234/56/78".
            Me.lblUpdate.Text = VB6.Format(CStr(kj_header_rec.H_Make_date), "@@@@/@@/@@")
        End If

        '管理番号の表示
        Me.lblBango.Text = kj_header_rec.H_Record

        ' ページの表示
        Me.lblPage.Text = kj_lngRow + 1 & "/" & kj_lngRow_All

        With kj_se_details_rec
            '都道府県番号
            Me.ssSetai_0.ActiveSheet.SetText(0, 0, .A_01)
            '医療機関種別コード
            Me.ssSetai_0.ActiveSheet.SetText(0, 1, .A_02)

            '施設名コード
            Me.ssSetai_1.ActiveSheet.SetText(0, 0, .A_03)

            ' Gives the blank branch below an object to set EditorValue on before any cell's combo
            ' type has been fetched. Later blank branches act on whichever cell type the variable
            ' last held.
            kjCmbDetail = New FarPoint.Win.Spread.CellType.ComboBoxCellType

            '開設者_分類
            If Trim(.A_04) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                ' Setting Value to -1 while the combo is in index mode leaves it with no item
                ' selected.
                Me.ssSetai_1.ActiveSheet.Cells(0, 1).Value = -1
            Else
                ' Selection pattern shared by every combo: fetch the cell's own combo type, switch
                ' it to index mode, then assign indexes 0, 1, 2 and so on, reading back the cell
                ' text each time. For items "1:…" and "2:…" with A_04 "2", index 0 fails and index
                ' 1 matches, so item 1 stays selected. A_04 is compared untrimmed with a single
                ' character, so only a one-character code can match; with no match, the last item
                ' stays selected.
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 1).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 1).Text, 1) = .A_04 Then
                        Exit For
                    End If
                Next
            End If

            '病院区分
            Me.ssSetai_1.ActiveSheet.SetText(0, 2, .A_05)

            ' Same blank-or-search rule as A_04, applied to column 3 with code A_06.
            If Trim(.A_06) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                Me.ssSetai_1.ActiveSheet.Cells(0, 3).Value = -1
            Else
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 3).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 3).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 3).Text, 1) = .A_06 Then
                        Exit For
                    End If
                Next
            End If

            '一般
            If Trim(.A_07) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                ' A blank A_07 clears column 4's selection; a non-blank value is searched the same
                ' way as the other combos.
                Me.ssSetai_1.ActiveSheet.Cells(0, 4).Value = -1
            Else
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 4).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 4).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 4).Text, 1) = .A_07 Then
                        Exit For
                    End If
                Next
            End If

            '歯科
            If Trim(.A_08) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                ' A blank dental code (A_08) leaves column 5 with no selection.
                Me.ssSetai_1.ActiveSheet.Cells(0, 5).Value = -1
            Else
                'デフォルト値初期化
                blnErr = False
                ' blnErr was reset just before this search so it reflects only this combo's
                ' outcome.
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 5).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 5).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 5).Text, 1) = .A_08 Then
                        'フラグON
                        blnErr = True
                        Exit For
                    End If
                Next
                '該当するものがない場合は初期化する
                If blnErr = False Then
                    kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                    Me.ssSetai_1.ActiveSheet.Cells(0, 5).Value = -1
                End If
            End If

            ' Columns 6 and 7 of sheet 1 take their values from the header record (A_22, A_23),
            ' not from the details record used for the rest of this sheet.
            Me.ssSetai_1.ActiveSheet.SetText(0, 6, kj_SetFormat(kj_header_rec.A_22))

            Me.ssSetai_1.ActiveSheet.SetText(0, 7, kj_SetFormat(kj_header_rec.A_23))

            '紹介状況
            If Trim(.A_09) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                ' The referral status (A_09) goes to column 8 using the same first-character
                ' search.
                Me.ssSetai_1.ActiveSheet.Cells(0, 8).Value = -1
            Else
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 8).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 8).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 8).Text, 1) = .A_09 Then
                        Exit For
                    End If
                Next
            End If

            '地域加算点数表
            If Trim(.A_11) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                ' The regional addition code (A_11) goes to column 9; note that fields A_10 and
                ' A_12 are not displayed.
                Me.ssSetai_1.ActiveSheet.Cells(0, 9).Value = -1
            Else
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 9).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 9).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 9).Text, 1) = .A_11 Then
                        Exit For
                    End If
                Next
            End If

            '二次医療圏
            Me.ssSetai_1.ActiveSheet.SetText(0, 10, kj_SetFormat(.A_13))
            '算定対象地域用＿組合せ加算コード
            Me.ssSetai_1.ActiveSheet.SetText(0, 11, kj_SetFormat(.A_14))
            '開始年月
            Me.ssSetai_1.ActiveSheet.SetText(0, 12, kj_SetFormat(.A_18))
            '終了年月
            Me.ssSetai_1.ActiveSheet.SetText(0, 13, kj_SetFormat(.A_19))
            'コピー用診療所個所数
            Me.ssSetai_1.ActiveSheet.SetText(0, 14, kj_SetFormat(.A_15))
            '施設名漢字
            Me.ssSetai_1.ActiveSheet.SetText(0, 15, kj_SetFormat(.A_16))

            '事後処理区分
            If Trim(.A_20) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                ' The post-processing code (A_20) goes to column 16, and the error-class code
                ' (A_21) goes to column 17 below.
                Me.ssSetai_1.ActiveSheet.Cells(0, 16).Value = -1
            Else
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 16).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 16).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 16).Text, 1) = .A_20 Then
                        Exit For
                    End If
                Next
            End If

            'エラー区分
            If Trim(.A_21) = "" Then
                'デフォルト値無
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                Me.ssSetai_1.ActiveSheet.Cells(0, 17).Value = -1
            Else
                kjCmbDetail = CType(Me.ssSetai_1.ActiveSheet.Cells(0, 17).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                kjCmbDetail.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                For i = 0 To kjCmbDetail.Items.Length - 1
                    Me.ssSetai_1.ActiveSheet.Cells(0, 17).Value = i

                    If Strings.Left(Me.ssSetai_1.ActiveSheet.Cells(0, 17).Text, 1) = .A_21 Then
                        Exit For
                    End If
                Next
            End If

            '職員数計 - 常勤
            Me.ssSetai_2.ActiveSheet.SetText(0, 0, kj_SetFormat(.B_01))
            '  先生方
            Me.ssSetai_2.ActiveSheet.SetText(0, 1, kj_SetFormat(.B_02))
            '  看護婦
            Me.ssSetai_2.ActiveSheet.SetText(0, 2, kj_SetFormat(.B_03))
            '  その他
            Me.ssSetai_2.ActiveSheet.SetText(0, 3, kj_SetFormat(.B_04))
            '職員数計 - 非常勤
            Me.ssSetai_2.ActiveSheet.SetText(0, 4, kj_SetFormat(.B_05))
            '  先生方
            Me.ssSetai_2.ActiveSheet.SetText(0, 5, kj_SetFormat(.B_06))
            '  看護婦
            Me.ssSetai_2.ActiveSheet.SetText(0, 6, kj_SetFormat(.B_07))
            '  その他
            Me.ssSetai_2.ActiveSheet.SetText(0, 7, kj_SetFormat(.B_08))

            '合計
            Me.ssSetai_2.ActiveSheet.SetText(0, 8, kj_SetFormat(.B_09))
            '先生方
            Me.ssSetai_2.ActiveSheet.SetText(0, 9, kj_SetFormat(.B_10))

            '実施届無＿総合入院体制加算有
            Me.ssSetai_2.ActiveSheet.SetText(1, 0, kj_SetFormat(.B_21))

            '　実施届出日
            Me.ssSetai_2.ActiveSheet.SetText(1, 1, kj_SetFormat(.B_22))
            '　総合入院体制加算
            Me.ssSetai_2.ActiveSheet.SetText(1, 2, kj_SetFormat(.B_23))
            '再診　電話等
            Me.ssSetai_2.ActiveSheet.SetText(1, 3, kj_SetFormat(.B_24))
            '入院　４人部屋
            Me.ssSetai_2.ActiveSheet.SetText(1, 4, kj_SetFormat(.B_25))
            '　特別室
            Me.ssSetai_2.ActiveSheet.SetText(1, 5, kj_SetFormat(.B_26))
            '　重症者看護料
            Me.ssSetai_2.ActiveSheet.SetText(1, 6, kj_SetFormat(.B_27))
            '　食事療養基本料
            Me.ssSetai_2.ActiveSheet.SetText(1, 7, kj_SetFormat(.B_28))

            '　　手術室
            Me.ssSetai_2.ActiveSheet.SetText(1, 8, kj_SetFormat(.B_29))
            '　　加算　その他
            Me.ssSetai_2.ActiveSheet.SetText(1, 9, kj_SetFormat(.B_30))

            '導入加算
            Me.ssSetai_2.ActiveSheet.SetText(2, 0, kj_SetFormat(.B_41))
            '　実施届出日
            Me.ssSetai_2.ActiveSheet.SetText(2, 1, kj_SetFormat(.B_42))
            '　対象職員数
            Me.ssSetai_2.ActiveSheet.SetText(2, 2, kj_SetFormat(.B_43))
            '　交付金取得日
            Me.ssSetai_2.ActiveSheet.SetText(2, 3, kj_SetFormat(.B_44))
            '　交付金プラス
            Me.ssSetai_2.ActiveSheet.SetText(2, 4, kj_SetFormat(.B_45))
            '管理栄養士数
            Me.ssSetai_2.ActiveSheet.SetText(2, 5, kj_SetFormat(.B_46))
            '　対象職員数
            Me.ssSetai_2.ActiveSheet.SetText(2, 6, kj_SetFormat(.B_47))
            '　交付金取得日
            Me.ssSetai_2.ActiveSheet.SetText(2, 7, kj_SetFormat(.B_48))
            '　交付金プラス
            Me.ssSetai_2.ActiveSheet.SetText(2, 8, kj_SetFormat(.B_49))
            ' B_50 fills the last cell of ssSetai_2, which has three rows of ten columns: row 0
            ' takes B_01 to B_10, row 1 takes B_21 to B_30, and row 2 takes B_41 to B_50.
            Me.ssSetai_2.ActiveSheet.SetText(2, 9, kj_SetFormat(.B_50))

            '実施届無＿　加算なし
            Me.ssSetai_3.ActiveSheet.SetText(0, 0, kj_SetFormat(.E_01))
            ' 施設数
            Me.ssSetai_3.ActiveSheet.SetText(0, 1, kj_SetFormat(.E_02))
            '　在宅支援診療所
            Me.ssSetai_3.ActiveSheet.SetText(0, 2, kj_SetFormat(.E_03))
            '　機能強化型在宅支援診療所(単独)
            Me.ssSetai_3.ActiveSheet.SetText(0, 3, kj_SetFormat(.E_04))
            '　機能強化型在宅支援診療所(連携)
            Me.ssSetai_3.ActiveSheet.SetText(0, 4, kj_SetFormat(.E_05))
            '               患者数
            Me.ssSetai_3.ActiveSheet.SetText(0, 5, kj_SetFormat(.E_06))
            ' 機能強化型在宅支援病院(単独型/0:該当無,1:該当)
            Me.ssSetai_3.ActiveSheet.SetText(0, 6, kj_SetFormat(.E_07))
            ' 機能強化型在宅支援病院(連携型/0:該当無,1:該当)
            Me.ssSetai_3.ActiveSheet.SetText(0, 7, kj_SetFormat(.E_08))
            '     患者数
            Me.ssSetai_3.ActiveSheet.SetText(0, 8, kj_SetFormat(.E_09))

            '　　　開始年月日１
            Me.ssSetai_3.ActiveSheet.SetText(1, 0, kj_SetFormat(.E_21))
            '		 終了年月日１
            Me.ssSetai_3.ActiveSheet.SetText(1, 1, kj_SetFormat(.E_22))
            '		 届出
            Me.ssSetai_3.ActiveSheet.SetText(1, 2, kj_SetFormat(.E_23))
            '　　　開始年月日２
            Me.ssSetai_3.ActiveSheet.SetText(1, 3, kj_SetFormat(.E_24))
            '		 終了年月日２
            Me.ssSetai_3.ActiveSheet.SetText(1, 4, kj_SetFormat(.E_25))
            '		 届出
            Me.ssSetai_3.ActiveSheet.SetText(1, 5, kj_SetFormat(.E_26))
            '　　　開始年月日３
            Me.ssSetai_3.ActiveSheet.SetText(1, 6, kj_SetFormat(.E_27))
            '		 終了年月日３
            Me.ssSetai_3.ActiveSheet.SetText(1, 7, kj_SetFormat(.E_28))
            '		 届出
            Me.ssSetai_3.ActiveSheet.SetText(1, 8, kj_SetFormat(.E_29))

            '機能強化型在宅支援診療所(単独)
            'カウント数
            Me.ssSetai_3.ActiveSheet.SetText(2, 0, kj_SetFormat(.E_41))
            '　開始年月日
            Me.ssSetai_3.ActiveSheet.SetText(2, 1, kj_SetFormat(.E_42))
            '　終了年月日
            Me.ssSetai_3.ActiveSheet.SetText(2, 2, kj_SetFormat(.E_43))
            '　届出
            Me.ssSetai_3.ActiveSheet.SetText(2, 3, kj_SetFormat(.E_44))

            '機能強化型在宅支援診療所(連携)
            'カウント数
            Me.ssSetai_3.ActiveSheet.SetText(2, 4, kj_SetFormat(.E_45))
            '　開始年月日
            Me.ssSetai_3.ActiveSheet.SetText(2, 5, kj_SetFormat(.E_46))
            '　終了年月日
            Me.ssSetai_3.ActiveSheet.SetText(2, 6, kj_SetFormat(.E_47))
            '　届出
            Me.ssSetai_3.ActiveSheet.SetText(2, 7, kj_SetFormat(.E_48))
            '機能強化型在宅支援病院
            'カウント数
            Me.ssSetai_3.ActiveSheet.SetText(2, 8, kj_SetFormat(.E_49))

            '　　　　Ｃ 療養病棟入院基本料（１）
            Me.ssSetai_4.ActiveSheet.SetText(0, 0, kj_SetFormat(.C_01))
            ' １               施設数
            Me.ssSetai_4.ActiveSheet.SetText(0, 1, kj_SetFormat(.C_02))
            '　　　　２
            Me.ssSetai_4.ActiveSheet.SetText(0, 2, kj_SetFormat(.C_03))
            '　　　　３
            Me.ssSetai_4.ActiveSheet.SetText(0, 3, kj_SetFormat(.C_04))
            '　　　　４
            Me.ssSetai_4.ActiveSheet.SetText(0, 4, kj_SetFormat(.C_05))

            '　　　　５
            Me.ssSetai_4.ActiveSheet.SetText(0, 5, kj_SetFormat(.C_06))
            '　　　　６
            Me.ssSetai_4.ActiveSheet.SetText(0, 6, kj_SetFormat(.C_07))
            '　　　　７
            Me.ssSetai_4.ActiveSheet.SetText(0, 7, kj_SetFormat(.C_08))
            '　　　　８
            Me.ssSetai_4.ActiveSheet.SetText(0, 8, kj_SetFormat(.C_09))
            ' １               開始年月日
            Me.ssSetai_4.ActiveSheet.SetText(1, 0, kj_SetFormat(.C_21))
            '　　　　２        終了年月日
            Me.ssSetai_4.ActiveSheet.SetText(1, 1, kj_SetFormat(.C_22))
            '　　　　３        理由
            Me.ssSetai_4.ActiveSheet.SetText(1, 2, kj_SetFormat(.C_23))
            '　　　　４        届出
            Me.ssSetai_4.ActiveSheet.SetText(1, 3, kj_SetFormat(.C_24))
            '　　　　５
            Me.ssSetai_4.ActiveSheet.SetText(1, 4, kj_SetFormat(.C_25))
            '　　　　６        退所時訪問指導料
            Me.ssSetai_4.ActiveSheet.SetText(1, 5, kj_SetFormat(.C_26))
            '　　　　７        療養病棟療養環境加算１
            Me.ssSetai_4.ActiveSheet.SetText(1, 6, kj_SetFormat(.C_27))
            '　　　　８        精神又は重症児(者)用
            Me.ssSetai_4.ActiveSheet.SetText(1, 7, kj_SetFormat(.C_28))
            '　　　　９        療養病棟療養環境改善加算１
            Me.ssSetai_4.ActiveSheet.SetText(1, 8, kj_SetFormat(.C_29))

            '一般病棟入院料１               カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 0, kj_SetFormat(.C_41))
            'A200 療養病棟入院基本料（１）  カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 1, kj_SetFormat(.C_42))
            '　　　　２　　　　　　　　　　カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 2, kj_SetFormat(.C_43))
            '　　　　３　　　　　　　　　　カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 3, kj_SetFormat(.C_44))
            ' B001 31 重度認知症疾患療養病棟加算１ カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 4, kj_SetFormat(.C_45))
            ' B001 32 重度認知症疾患療養病棟加算２ カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 5, kj_SetFormat(.C_46))
            '　　　　項目番号「046」○　　　　カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 6, kj_SetFormat(.C_47))
            '　　　　項目番号「065」○　　　　カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 7, kj_SetFormat(.C_48))
            '　　　　項目番号「037」　　　　　カウント数
            Me.ssSetai_4.ActiveSheet.SetText(2, 8, kj_SetFormat(.C_49))

        End With

        ' First pass: renumbers the private records so that non-blank records carry consecutive
        ' numbers. A fully blank slot still advances intNo, so it uses up a number in the
        ' sequence.
        intNo = 0
        For k = 0 To UBound(kj_se_private_rec)
            With kj_se_private_rec(k)
                ' A slot counts as blank only when the record number and all the listed D fields
                ' are blank after trimming. D_17 is not part of this test, even though it is
                ' displayed later.
                If Trim(.SETAI_REC_NO) = "" And Trim(.D_02) = "" And _
                   Trim(.D_03) = "" And Trim(.D_04) = "" And _
                   Trim(.D_05) = "" And Trim(.D_06) = "" And _
                   Trim(.D_07) = "" And Trim(.D_08) = "" And Trim(.D_12) = "" And Trim(.D_13) = "" And Trim(.D_15) = "" And Trim(.D_16) = "" _
                   Then
                    ' The blank slot's position is counted even though nothing is written for it.
                    intNo = intNo + 1
                Else
                    'レコードNoを修正したら連番にして表示する（月遅れのデータがある場合）
                    If k > CDbl(VB6.Format(IIf(Trim(kj_se_details_rec.D_00) = "", "0", CStr(kj_se_details_rec.D_00)), "#0")) Then Exit For
                    ' A stored number that already equals intNo is left unchanged. A differing
                    ' number is rewritten from intNo through kj_GetNoKanma, and blnNoFurikae
                    ' records that the data was changed.
                    If CDbl(kj_SetFormat(Trim(.SETAI_REC_NO))) <> intNo Then
                        ' When intNo is still 0, meaning no slot has been counted yet, the first
                        ' record is expected to be number 1, not 0. A record already numbered 1 is
                        ' therefore not rewritten.
                        If intNo = 0 Then
                            intNo = 1
                            If CDbl(kj_SetFormat(Trim(.SETAI_REC_NO))) <> intNo Then
                                ' Example: non-blank slots 0 and 1 whose numbers read as 1 and 3.
                                ' Slot 0 matches after intNo is raised to 1. Slot 1 is then
                                ' compared with 2 and rewritten to 2.
                                .SETAI_REC_NO = kj_GetNoKanma(CStr(intNo), 2)
                                blnNoFurikae = True
                            End If
                        Else
                            .SETAI_REC_NO = kj_GetNoKanma(CStr(intNo), 2)
                            blnNoFurikae = True
                        End If
                    End If

                    ' The next expected number is one past the number just checked or assigned.
                    intNo = intNo + 1
                End If
            End With
        Next

        ' Second pass: shows the first 13 slots, so kj_se_private_rec must have at least indexes 0
        ' to 12. Any smaller array raises an error that ends in the error handler.
        For k = 0 To 12
            With kj_se_private_rec(k)

                '未入力チェック
                If Trim(.SETAI_REC_NO) = "" And Trim(.D_02) = "" And _
                   Trim(.D_03) = "" And Trim(.D_04) = "" And _
                   Trim(.D_05) = "" And Trim(.D_06) = "" And _
                   Trim(.D_07) = "" And Trim(.D_08) = "" And Trim(.D_12) = "" And Trim(.D_13) = "" And Trim(.D_15) = "" And Trim(.D_16) = "" _
                   Then
                    ' Blank slots skip straight to the label at the end of the With block, leaving
                    ' their row as cleared.
                    GoTo DispData_Next
                End If

                ' The inner loop only locates the target row: a record numbered n (0 to 12) goes
                ' to row n. For example, number 3 lands in row 3, and a number outside 0 to 12 is
                ' not shown at all.
                For j = 1 To 13
                    ' Uses the record number produced by the renumbering pass above, so the pass
                    ' order matters.
                    If CDbl(j - 1) = CDbl(kj_SetFormat(.SETAI_REC_NO)) Then

                        kjCmb = New FarPoint.Win.Spread.CellType.ComboBoxCellType

                        If Trim(.D_02) = "" Then
                            'デフォルトを設定
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 2).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                            Me.ssSetai_5.ActiveSheet.Cells(j - 1, 2).Value = -1
                        Else
                            ' Same item search as on sheet 1, here with the row given by the
                            ' record number; D_02 is compared untrimmed with one character.
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 2).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                            For i = 0 To kjCmb.Items.Length - 1
                                Me.ssSetai_5.ActiveSheet.Cells(j - 1, 2).Value = i

                                If Strings.Left(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 2).Text, 1) = .D_02 Then
                                    Exit For
                                End If
                            Next
                        End If

                        If Trim(.D_03) = "" Then
                            'デフォルトを設定
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 3).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                            Me.ssSetai_5.ActiveSheet.Cells(j - 1, 3).Value = -1
                        Else
                            ' D_03 is searched in column 3 by its first character, with no reset
                            ' when nothing matches.
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 3).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                            For i = 0 To kjCmb.Items.Length - 1
                                Me.ssSetai_5.ActiveSheet.Cells(j - 1, 3).Value = i

                                If Strings.Left(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 3).Text, 1) = .D_03 Then
                                    Exit For
                                End If
                            Next
                        End If
                        If Trim(.D_04) = "" Then
                            '空白のデフォルト時の処理
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 4).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                            Me.ssSetai_5.ActiveSheet.Cells(j - 1, 4).Value = -1
                        Else
                            ' D_04 is handled like D_03, but in column 4.
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 4).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                            For i = 0 To kjCmb.Items.Length - 1
                                Me.ssSetai_5.ActiveSheet.Cells(j - 1, 4).Value = i

                                If Strings.Left(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 4).Text, 1) = .D_04 Then
                                    Exit For
                                End If
                            Next
                        End If
                        If Trim(.D_05) = "" Then
                            '空白のデフォルト時の処理
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 5).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                            Me.ssSetai_5.ActiveSheet.Cells(j - 1, 5).Value = -1
                        Else
                            ' D_05 is a composite field: only its first character selects the
                            ' column 5 combo item.
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 5).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                            For i = 0 To kjCmb.Items.Length - 1
                                Me.ssSetai_5.ActiveSheet.Cells(j - 1, 5).Value = i

                                ' Unlike the other combo searches, D_05 is cut to its first
                                ' character before the comparison.
                                If Strings.Left(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 5).Text, 1) = Strings.Left(.D_05, 1) Then
                                    Exit For
                                End If
                            Next
                        End If
                        '療養病棟入院基本料（１）算定病床数
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 6, Trim(Mid(.D_05, 2, 2)))
                        '療養病棟入院基本料（２）算定病床数
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 7, Trim(Strings.Right(.D_05, 2)))

                        ' The age comes from the parallel array kj_se_Age at the slot index k, not
                        ' at the display row.
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 8, CStr(kj_se_Age(k)))

                        ' D_06 is matched against the column 9 items by its first character.
                        If Trim(.D_06) = "" Then
                            'デフォルトを設定
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 9).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                            Me.ssSetai_5.ActiveSheet.Cells(j - 1, 9).Value = -1
                        Else
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 9).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                            For i = 0 To kjCmb.Items.Length - 1
                                Me.ssSetai_5.ActiveSheet.Cells(j - 1, 9).Value = i

                                If Strings.Left(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 9).Text, 1) = .D_06 Then
                                    Exit For
                                End If
                            Next
                        End If
                        '退所時訪問指導料
                        If Trim(.D_07) = "" Then
                            'デフォルトを設定
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 10).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
                            Me.ssSetai_5.ActiveSheet.Cells(j - 1, 10).Value = -1
                        Else
                            ' Column 10 is searched for the visit guidance fee code D_07.
                            kjCmb = CType(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 10).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
                            kjCmb.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index

                            For i = 0 To kjCmb.Items.Length - 1
                                Me.ssSetai_5.ActiveSheet.Cells(j - 1, 10).Value = i

                                ' D_07 is compared with the first two characters of the item text,
                                ' so its codes are two characters long.
                                If Strings.Left(Me.ssSetai_5.ActiveSheet.Cells(j - 1, 10).Text, 2) = .D_07 Then
                                    Exit For
                                End If
                            Next
                        End If
                        '療養病棟療養環境加算１（の点数）
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 11, kj_SetFormat(.D_08))
                        '療養病棟療養環境加算２（の点数）
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 12, kj_SetFormat(.D_12))
                        '療養病棟療養環境改善加算１（療養環境加算1）
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 13, kj_SetFormat(.D_13))
                        '療養病棟療養環境改善加算2（療養環境加算2）
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 14, kj_SetFormat(.D_15))
                        '療養病棟療養環境改善加算（1の点数）
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 15, kj_SetFormat(.D_16))
                        '療養病棟療養環境改善加算（2の点数）
                        Me.ssSetai_5.ActiveSheet.SetText(j - 1, 16, kj_SetFormat(.D_17))

                        ' Once the record's row is filled, the remaining rows are not checked.
                        Exit For
                    End If
                Next

' Target of the skip for blank slots; execution continues with the next slot.
DispData_Next:
            End With

        Next

        ' Runs only after every sheet has been written, so GetGoukei and ChkInput(5) see the newly
        ' displayed record.
        Call GetGoukei()
        Call ChkInput(5)

        ' Redraw is restored before returning, so the whole fill appears at once.
        Call SSReDraw(True)

        ' Returning here keeps the success path from falling into the error handler below it.
        Return True

DispData_Err:

        ' Logs the form name, the step name, the error number and the error message to the system
        ' log file under the ini log folder. The function then falls off the end, returning the
        ' False set at the start.
        Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmSetai.DispData", "データ表示", "DispData", Err.Number, Err.Description)
        ' Re-enables drawing on the error path too, so the sheets are not left frozen after a
        ' failed display.
        Call SSReDraw(True)

    End Function
#End Region


End Class
