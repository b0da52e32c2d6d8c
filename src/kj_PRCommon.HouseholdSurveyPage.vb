' Draws one page of a survey report onto the printer graphics in the PrintPageEventArgs. Every
' value comes from the element of g_GetData_Cyosahyo_Se at index g_CountPage, and each is placed
' through a layout entry looked up by key in g_DataDisplayFormatData. XmlDefineFormatCreate must
' succeed before anything is drawn; after that the code draws, in fixed order, the headers, the A,
' B, E and C sections, one block per element of the record's setai array, and six column totals
' summed over that array. Coded fields choose a different layout key for each code, so the code
' value decides where its mark lands. g_CountPage is never advanced here: HasMorePages comes from
' comparing g_CountPage plus 2 with g_TotalPage, and failures are trapped by an On Error jump that
' returns False, while this function sets g_TemporaryError to 2 before drawing, 7 when layout
' setup fails and 0 on success.
Partial Module kj_PRCommon

#Region "提出用帳票作成 (1)帳票出力-第6四半期分"
    ''' <summary>
    ''' 帳票出力-第6四半期分用データ作成
    ''' </summary>
    ''' <param name="e">PrintPageEventArgs</param>
    ''' <returns>True-作成OK / False-NG</returns>
    ''' <remarks>各帳票作成処理から対応する処理を呼び出す</remarks>
    Public Function kj_PrintCyosahyo_SE_Create(ByRef e As System.Drawing.Printing.PrintPageEventArgs) As Boolean

        'エラートラップ開始
        On Error GoTo ErrEND_kj_PrintCyosahyo_SE_Create

        'ワーク変数宣言
        Dim wNENDO As String    '対象年度
        ' The era name read from kj_strIniValNengoKanji heads the current-year titles, and outside
        ' the fixed 2019 case it is also copied into wGengou for the prior-year titles.
        Dim wNengoYY As String  '和暦表示
        Dim wNengoNen As String     '和暦表示　○年度
        ' wGengou and wYear together make the era and two-digit year printed in four titles: the
        ' taxable-income title and the medical, support and care premium titles. The branch below
        ' sets both once.
        Dim wGengou As String
        Dim wYear As String
        ' One title buffer is reused. Each title string is built immediately before its own draw,
        ' so no earlier text carries over into a later title.
        Dim wTitle As String

        'データテーブル抽出用変数
        Dim wPRint_Data_Cyosahyo_1 As List(Of kj_PRVariable_v08.print_format_cyosahyo_se)
        ' One layout entry variable is reused for the whole page. Each field first looks up its
        ' own key and then draws with it, so every draw uses the entry fetched just before it.
        Dim wDataFormat As clsDataDisplayFormat   'フォーマット項目設定用

        ' Running sums for the six household columns D08, D12, D13, D15, D16 and D17, filled over
        ' every setai row after all rows are drawn. Long holds sums beyond the 2,147,483,647 limit
        ' of Integer.
        Dim t_GOUKEI_D08 As Long = 0
        Dim t_GOUKEI_D12 As Long = 0
        Dim t_GOUKEI_D13 As Long = 0
        Dim t_GOUKEI_D15 As Long = 0
        Dim t_GOUKEI_D16 As Long = 0
        Dim t_GOUKEI_D17 As Long = 0

        '初期処理
        '印刷用データ格納（帳票別）
        wPRint_Data_Cyosahyo_1 = g_GetData_Cyosahyo_Se

        '和暦保存
        wNengoYY = kj_HFVariable_v08.kj_strIniValNengoKanji

        '対象年度保存
        wNENDO = kj_HFVariable_v08.kj_strIniValNendoW

        ' Set before the first step that can fail. An error trapped after this point therefore
        ' leaves 2 as the status, except when layout setup fails, which stores 7 first. The
        ' success path resets it to 0.
        g_TemporaryError = 2

        '年月日編集用、日付型データの宣言
        Dim CultInfo As System.Globalization.CultureInfo = _
        New System.Globalization.CultureInfo("ja-JP", True)
        CultInfo.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
        Dim c_Date As DateTime = Nothing

        '一時改修
        If kj_HFVariable_v08.kj_strIniValNendoS = "2019" Then
            ' When kj_strIniValNendoS is "2019", the year is fixed at 30 instead of being derived
            ' from wNENDO. The other branch takes the era name from wNengoYY.
            wGengou = "平成"
            wYear = "30"
        Else
            wGengou = wNengoYY
            ' This is the prior fiscal year as two digits: wNENDO "5" gives 4, formatted as "04",
            ' and "12" gives "11". A non-numeric wNENDO makes CInt raise, which jumps to the error
            ' label and returns False before anything is drawn.
            wYear = Format(CInt(wNENDO) - 1, "00")
        End If


        Dim wPageCount As Int16
        Dim wPrintEndPage As Int16

        ' A local counter that starts at g_CountPage + 1. It is incremented once more after
        ' drawing and compared with wPrintEndPage to set HasMorePages; g_CountPage itself is left
        ' unchanged.
        wPageCount = g_CountPage + 1
        ' The end page is held as Int16, so a total above 32,767 cannot be stored and raises an
        ' overflow error into the error label.
        wPrintEndPage = g_TotalPage

        '初期処理出力用XMLデータフォーマット作成
        If XmlDefineFormatCreate(e) = False Then
            '初期処理を行ってください
            g_TemporaryError = 7
            ' Layout setup failed: code 7 is stored and control skips every draw call, so this
            ' function draws nothing on the page and returns False.
            GoTo ErrEND_kj_PrintCyosahyo_SE_Create
        End If

        '年度設定
        wNengoNen = "〔 " + wNengoYY + " " + wNENDO + " 年度 〕"
        ' The header uses the current fiscal year. For example, wNENDO "5" gives "〔 <era> 5 年度 〕",
        ' with the era taken from wNengoYY.
        wDataFormat = g_DataDisplayFormatData("TITLE_NENDO")        '和暦
        DrawOutputData(e, wNengoNen, wDataFormat)

        '国保連合会名
        wDataFormat = g_DataDisplayFormatData("FUKEN_NAME")
        ' From here on every field comes from the record at index g_CountPage, so each page prints
        ' exactly one element of the list.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).FUKEN_NAME, wDataFormat)

        '国保組合名
        wDataFormat = g_DataDisplayFormatData("HOKENSYA_NAME")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).HOKENSYA_NAME, wDataFormat)

        '課税所得の状況
        wTitle = "課税所得の状況（ " + wGengou + " " + wYear + "  年 )"
        ' This title shows the year from the branch above rather than wNENDO. With wNENDO "5" it
        ' reads "課税所得の状況（ <era> 04  年 )"; when kj_strIniValNendoS is "2019" it always shows 平成 30.
        wDataFormat = g_DataDisplayFormatData("KAZEISYOTOKU_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)


        'A-01．組合員数
        wDataFormat = g_DataDisplayFormatData("A01")
        ' The A fields through A11 use the three-argument DrawOutputData. From A13 on, numeric
        ' fields pass True as a fourth argument, and each field keeps the form it has here.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A01, wDataFormat)

        'A-02．世帯数
        wDataFormat = g_DataDisplayFormatData("A02")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A02, wDataFormat)

        'A-03．数
        wDataFormat = g_DataDisplayFormatData("A03")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A03, wDataFormat)

        'A-04．数
        wDataFormat = g_DataDisplayFormatData("A04")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A04, wDataFormat)

        'A-05．課税所得額
        wDataFormat = g_DataDisplayFormatData("A05")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A05, wDataFormat)

        'A-06．普通徴収のみ
        Select Case wPRint_Data_Cyosahyo_1(g_CountPage).A06

            ' Only codes "1" and "2" draw anything. The code chooses between layout keys A06_1 and
            ' A06_2, so the same A06 value is placed at a different spot. Any other value, blank
            ' included, leaves both spots empty.
            Case "1"            '○付記	1．普通徴収のみ

                wDataFormat = g_DataDisplayFormatData("A06_1")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A06, wDataFormat)

            Case "2"            '□付記	2．一部口座振替

                wDataFormat = g_DataDisplayFormatData("A06_2")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A06, wDataFormat)


            Case Else

        End Select

        'A-07．口座振替中
        Select Case wPRint_Data_Cyosahyo_1(g_CountPage).A07

            ' The same scheme as A06: "1" uses key A07_1, "2" uses A07_2, and any other code draws
            ' nothing for A07.
            Case "1"            '○付記	1．口座振替のみ

                wDataFormat = g_DataDisplayFormatData("A07_1")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A07, wDataFormat)

            Case "2"            '□付記	2．口座振替未実施

                wDataFormat = g_DataDisplayFormatData("A07_2")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A07, wDataFormat)


            Case Else

        End Select


        'A-08．納期
        wDataFormat = g_DataDisplayFormatData("A08")
        ' A08, A09 and A11 have no code branch, so their stored text is passed unchanged to their
        ' keys, whether it is blank or not.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A08, wDataFormat)

        'A-09．賦課者数
        wDataFormat = g_DataDisplayFormatData("A09")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A09, wDataFormat)

        'A-011．徴収率
        wDataFormat = g_DataDisplayFormatData("A11")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A11, wDataFormat)


        '2)	２年度以降の数値調書欄
        '【医療分】
        wTitle = wGengou + " " + wYear + "年度 保険料(税)"
        ' The medical, support and care section titles use this key and the next two. All three
        ' use identical text built from wGengou and wYear; only the layout key differs, which
        ' places each copy in its own section.
        wDataFormat = g_DataDisplayFormatData("A_MEDICAL_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)

        'A-13．数	調定額（医療分）
        wDataFormat = g_DataDisplayFormatData("A13")
        ' A13 and A14 are the first fields passed with the extra True argument. The support pair
        ' (A18, A19) and then the care pair (A15, A16) follow the same pattern, drawn in that
        ' order rather than in numeric order.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A13, wDataFormat, True)

        'A-14．数	収納済額（医療分）
        wDataFormat = g_DataDisplayFormatData("A14")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A14, wDataFormat, True)

        '【後期高齢者支援金分】
        wTitle = wGengou + " " + wYear + "年度 保険料(税)"
        wDataFormat = g_DataDisplayFormatData("A_LateElderlyPeople_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)

        'A-18．合計	調定額（後期高齢者支援金分）
        wDataFormat = g_DataDisplayFormatData("A18")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A18, wDataFormat, True)

        'A-19．合計	収納済額（後期高齢者支援金分）
        wDataFormat = g_DataDisplayFormatData("A19")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A19, wDataFormat, True)

        '【介護分】
        wTitle = wGengou + " " + wYear + "年度 保険料(税)"
        wDataFormat = g_DataDisplayFormatData("A_CARE_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)

        'A-15．調定額（介護分）
        wDataFormat = g_DataDisplayFormatData("A15")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A15, wDataFormat, True)

        'A-16．収納済額（介護分）
        wDataFormat = g_DataDisplayFormatData("A16")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A16, wDataFormat, True)

        'A_20．一部負担金減免
        Select Case wPRint_Data_Cyosahyo_1(g_CountPage).A20

            ' Three codes map to keys A20_1, A20_2 and A20_3. As with A06, any value outside "1"
            ' to "3" draws no mark.
            Case "1"            '○付記	1．本人負担分も実施している

                wDataFormat = g_DataDisplayFormatData("A20_1")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A20, wDataFormat)

            Case "2"            '□付記	2．保険給付分だけ実施している

                wDataFormat = g_DataDisplayFormatData("A20_2")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A20, wDataFormat)

            Case "3"            '○□付記	3．　実施していない

                wDataFormat = g_DataDisplayFormatData("A20_3")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A20, wDataFormat)


            Case Else

        End Select

        'A_21．事務費拠出金単価
        wDataFormat = g_DataDisplayFormatData("A21")
        ' A21 uses the three-argument form, the same as A01 to A11, even though it sits after the
        ' amount fields.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).A21, wDataFormat)

        '【集計】
        'H29.11.30　対象年度9年度に追加
        'A_22．世帯数	調定額（合計）
        wDataFormat = g_DataDisplayFormatData("A22")
        ' The two summary values come from the record's nested H00 member, as A_22 and A_23 with
        ' underscores, instead of from top-level fields like the others.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).H00.A_22, wDataFormat, True)

        'H29.11.30　対象年度9年度に追加
        'A_23．世帯数	収納済額（合計）
        wDataFormat = g_DataDisplayFormatData("A23")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).H00.A_23, wDataFormat, True)


        ' Unlike the earlier prior-year titles, this title and the next use wNengoYY and wNENDO
        ' directly, so they show the current fiscal year. The same text is drawn again under keys
        ' E00_NENDO and C00_NENDO.
        wTitle = wNengoYY + " " + wNENDO + " 年度　　保険料（税）賦課状況"
        wDataFormat = g_DataDisplayFormatData("B00_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)
        wTitle = "(" + wNengoYY + " " + wNENDO + " 年度)"
        wDataFormat = g_DataDisplayFormatData("B00_KOTEISISAN_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)

        'Ⅲ．保険料（税）賦課状況（当該年度の固定資産）

        '1．総所得金額（最初の賦課の文書により賦課した者）(2)所得割のみ被保険者
        'B01．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B01")
        ' Every B field from B01 to B50 passes True and has no code branch. Each is drawn at its
        ' own key in the order listed, in groups of household count, insured-person count and
        ' income.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B01, wDataFormat, True)

        'B02．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B02")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B02, wDataFormat, True)

        'B03．総所得額
        wDataFormat = g_DataDisplayFormatData("B03")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B03, wDataFormat, True)

        '2．総所得金額（最初の賦課の文書により賦課した者）(3)所得割と均等割のみ被保険者
        'B04．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B04")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B04, wDataFormat, True)

        'B05．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B05")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B05, wDataFormat, True)

        'B06．総所得額
        wDataFormat = g_DataDisplayFormatData("B06")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B06, wDataFormat, True)

        '3．総所得金額（最初の賦課の文書により賦課した者）(4)所得割と平等割のみ被保険者
        'B07．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B07")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B07, wDataFormat, True)

        'B08．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B08")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B08, wDataFormat, True)

        'B09．総所得額
        wDataFormat = g_DataDisplayFormatData("B09")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B09, wDataFormat, True)

        '4．総所得金額（最初の賦課の文書により賦課した者）(5)所得割と均等割と平等割の３方式被保険者
        'B10．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B10")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B10, wDataFormat, True)

        'B21．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B21")
        ' After B10 the numbering jumps to B21, and after B30 it jumps to B41. Within the B block,
        ' each field name and its layout key match one to one.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B21, wDataFormat, True)

        'B22．数	総所得額
        wDataFormat = g_DataDisplayFormatData("B22")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B22, wDataFormat, True)

        '5．介護分の総所得金額（最初の賦課の文書により賦課した者）(2)所得割のみ被保険者
        'B23．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B23")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B23, wDataFormat, True)

        'B24．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B24")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B24, wDataFormat, True)

        'B25．総所得額
        wDataFormat = g_DataDisplayFormatData("B25")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B25, wDataFormat, True)

        '6．介護分の総所得金額（最初の賦課の文書により賦課した者）(3)所得割と均等割のみ被保険者
        'B26．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B26")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B26, wDataFormat, True)

        'B27．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B27")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B27, wDataFormat, True)

        'B28．総所得額
        wDataFormat = g_DataDisplayFormatData("B28")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B28, wDataFormat, True)

        '7．介護分の総所得金額（最初の賦課の文書により賦課した者）(4)所得割と平等割のみ被保険者
        'B29．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B29")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B29, wDataFormat, True)

        'B30．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B30")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B30, wDataFormat, True)

        'B41．総所得額
        wDataFormat = g_DataDisplayFormatData("B41")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B41, wDataFormat, True)

        '8．介護分の総所得金額（最初の賦課の文書により賦課した者）(5)所得割と均等割と平等割の３方式被保険者
        'B42．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B42")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B42, wDataFormat, True)

        'B43．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B43")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B43, wDataFormat, True)

        'B44．数	総所得額
        wDataFormat = g_DataDisplayFormatData("B44")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B44, wDataFormat, True)

        '9．後期高齢者支援金分の総所得金額（最初の賦課の文書により賦課した者）(2)所得割のみ被保険者
        'B45．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B45")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B45, wDataFormat, True)

        'B46．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B46")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B46, wDataFormat, True)

        'B47．総所得額
        wDataFormat = g_DataDisplayFormatData("B47")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B47, wDataFormat, True)

        '10．後期高齢者支援金分の総所得金額（最初の賦課の文書により賦課した者）(3)所得割と均等割のみ被保険者
        'B48．数	世帯数
        wDataFormat = g_DataDisplayFormatData("B48")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B48, wDataFormat, True)

        'B49．数	被保険者数
        wDataFormat = g_DataDisplayFormatData("B49")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B49, wDataFormat, True)

        'B50．総所得額
        wDataFormat = g_DataDisplayFormatData("B50")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).B50, wDataFormat, True)

        'Ⅳ．保険料（税）賦課状況
        wTitle = wNengoYY + " " + wNENDO + " 年度　　保険料（税）賦課状況"
        wDataFormat = g_DataDisplayFormatData("E00_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)

        'E01．被保険者数	世帯数	
        wDataFormat = g_DataDisplayFormatData("E01")
        ' The E block repeats one pattern: household, insured-person, income, assessed and
        ' collected values for the general, retiree and combined groups, all drawn unconditionally
        ' with True.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E01, wDataFormat, True)

        'E02．被保険者数	被保険者数	
        wDataFormat = g_DataDisplayFormatData("E02")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E02, wDataFormat, True)

        'E03．被保険者数	総所得額	
        wDataFormat = g_DataDisplayFormatData("E03")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E03, wDataFormat, True)

        'E04．被保険者数	調定額	
        wDataFormat = g_DataDisplayFormatData("E04")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E04, wDataFormat, True)

        'E05．被保険者数	収納済額	
        wDataFormat = g_DataDisplayFormatData("E05")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E05, wDataFormat, True)

        'E06．退職被保険者数	世帯数	
        wDataFormat = g_DataDisplayFormatData("E06")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E06, wDataFormat, True)

        'E07．退職被保険者数	被保険者数	
        wDataFormat = g_DataDisplayFormatData("E07")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E07, wDataFormat, True)

        'E08．退職被保険者数	総所得額	
        wDataFormat = g_DataDisplayFormatData("E08")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E08, wDataFormat, True)

        'E09．退職被保険者数	調定額	
        wDataFormat = g_DataDisplayFormatData("E09")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E09, wDataFormat, True)

        'E21．退職被保険者数	収納済額	
        wDataFormat = g_DataDisplayFormatData("E21")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E21, wDataFormat, True)

        'E22．一般+退職被保険者数	数	 世帯数	
        wDataFormat = g_DataDisplayFormatData("E22")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E22, wDataFormat, True)

        'E23．一般+退職被保険者数	数	 被保険者数	
        wDataFormat = g_DataDisplayFormatData("E23")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E23, wDataFormat, True)

        'E24．一般+退職被保険者数	数	 総所得額	
        wDataFormat = g_DataDisplayFormatData("E24")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E24, wDataFormat, True)

        'E25．一般+退職被保険者数	数	 調定額	
        wDataFormat = g_DataDisplayFormatData("E25")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E25, wDataFormat, True)

        'E26．一般+退職被保険者数	数	 収納済額	
        wDataFormat = g_DataDisplayFormatData("E26")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E26, wDataFormat, True)

        'E27．一般のみ被保険者数	被保険者数	 世帯数	
        wDataFormat = g_DataDisplayFormatData("E27")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E27, wDataFormat, True)

        'E28．一般のみ被保険者数	被保険者数	 被保険者数	
        wDataFormat = g_DataDisplayFormatData("E28")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E28, wDataFormat, True)

        'E29．一般のみ被保険者数	被保険者数	 総所得額	
        wDataFormat = g_DataDisplayFormatData("E29")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E29, wDataFormat, True)

        'E41．一般のみ被保険者数	被保険者数	 調定額	
        wDataFormat = g_DataDisplayFormatData("E41")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E41, wDataFormat, True)

        'E42．一般のみ被保険者数	被保険者数	 収納済額	
        wDataFormat = g_DataDisplayFormatData("E42")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E42, wDataFormat, True)

        'E43．医療給付費分	合計	 世帯数	
        wDataFormat = g_DataDisplayFormatData("E43")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E43, wDataFormat, True)

        'E44．医療給付費分	合計	 被保険者数	
        wDataFormat = g_DataDisplayFormatData("E44")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E44, wDataFormat, True)

        'E45．医療給付費分	合計	 総所得額	
        wDataFormat = g_DataDisplayFormatData("E45")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E45, wDataFormat, True)

        'E46．医療給付費分	合計	 調定額	
        wDataFormat = g_DataDisplayFormatData("E46")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E46, wDataFormat, True)

        'E47．医療給付費分	合計	 収納済額	
        wDataFormat = g_DataDisplayFormatData("E47")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E47, wDataFormat, True)

        'E48．後期高齢者支援金分	合計	 世帯数	
        wDataFormat = g_DataDisplayFormatData("E48")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E48, wDataFormat, True)

        'E49．後期高齢者支援金分	合計	 被保険者数	
        wDataFormat = g_DataDisplayFormatData("E49")
        ' The E block ends at E49. The C block title that follows is built exactly like the E
        ' title, only with key C00_NENDO.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).E49, wDataFormat, True)

        'Ⅴ．保険料（税）賦課状況
        wTitle = wNengoYY + " " + wNENDO + " 年度　　保険料（税）賦課状況"
        wDataFormat = g_DataDisplayFormatData("C00_NENDO")        '和暦
        DrawOutputData(e, wTitle, wDataFormat)

        'C01．介護被保険者数(第２号被保険者）	世帯数
        wDataFormat = g_DataDisplayFormatData("C01")
        ' The C block mirrors the E block field for field: C01 to C49 with the same jumps after 09
        ' and 29, all drawn unconditionally with True.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C01, wDataFormat, True)

        'C02．介護被保険者数(第２号被保険者）	被保険者数
        wDataFormat = g_DataDisplayFormatData("C02")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C02, wDataFormat, True)

        'C03．	総所得額
        wDataFormat = g_DataDisplayFormatData("C03")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C03, wDataFormat, True)

        'C04．調定額
        wDataFormat = g_DataDisplayFormatData("C04")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C04, wDataFormat, True)

        'C05．	収納済額	
        wDataFormat = g_DataDisplayFormatData("C05")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C05, wDataFormat, True)

        'C06．	退職被保険者数	世帯数
        wDataFormat = g_DataDisplayFormatData("C06")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C06, wDataFormat, True)

        'C07．	退職被保険者数	被保険者数	
        wDataFormat = g_DataDisplayFormatData("C07")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C07, wDataFormat, True)

        'C08．	退職被保険者数	総所得額	
        wDataFormat = g_DataDisplayFormatData("C08")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C08, wDataFormat, True)

        'C09．	退職被保険者数	調定額	
        wDataFormat = g_DataDisplayFormatData("C09")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C09, wDataFormat, True)

        'C21．	退職被保険者数	収納済額	
        wDataFormat = g_DataDisplayFormatData("C21")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C21, wDataFormat, True)

        'C22．	一般+退職被保険者数	数	世帯数	
        wDataFormat = g_DataDisplayFormatData("C22")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C22, wDataFormat, True)

        'C23．	一般+退職被保険者数	数	被保険者数	
        wDataFormat = g_DataDisplayFormatData("C23")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C23, wDataFormat, True)

        'C24．	一般+退職被保険者数	数	総所得額	
        wDataFormat = g_DataDisplayFormatData("C24")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C24, wDataFormat, True)

        'C25．	一般+退職被保険者数	数	調定額	
        wDataFormat = g_DataDisplayFormatData("C25")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C25, wDataFormat, True)

        'C26．	一般+退職被保険者数	数	収納済額	
        wDataFormat = g_DataDisplayFormatData("C26")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C26, wDataFormat, True)

        'C27．	一般のみ被保険者数	被保険者数	世帯数	
        wDataFormat = g_DataDisplayFormatData("C27")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C27, wDataFormat, True)

        'C28．	一般のみ被保険者数	被保険者数	被保険者数	
        wDataFormat = g_DataDisplayFormatData("C28")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C28, wDataFormat, True)

        'C29．	一般のみ被保険者数	被保険者数	総所得額	
        wDataFormat = g_DataDisplayFormatData("C29")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C29, wDataFormat, True)

        'C41．	一般のみ被保険者数	被保険者数	調定額	
        wDataFormat = g_DataDisplayFormatData("C41")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C41, wDataFormat, True)

        'C42．	一般のみ被保険者数	被保険者数	収納済額	
        wDataFormat = g_DataDisplayFormatData("C42")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C42, wDataFormat, True)

        'C43．	介護給付費分	合計	世帯数	
        wDataFormat = g_DataDisplayFormatData("C43")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C43, wDataFormat, True)

        'C44．	介護給付費分	合計	被保険者数	
        wDataFormat = g_DataDisplayFormatData("C44")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C44, wDataFormat, True)

        'C45．	介護給付費分	合計	総所得額	
        wDataFormat = g_DataDisplayFormatData("C45")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C45, wDataFormat, True)

        'C46．	介護給付費分	合計	調定額	
        wDataFormat = g_DataDisplayFormatData("C46")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C46, wDataFormat, True)

        'C47．	介護給付費分	合計	収納済額	
        wDataFormat = g_DataDisplayFormatData("C47")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C47, wDataFormat, True)

        'C48．	後期高齢者支援金分	合計	世帯数	
        wDataFormat = g_DataDisplayFormatData("C48")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C48, wDataFormat, True)

        'C49．	後期高齢者支援金分	合計	被保険者数	
        wDataFormat = g_DataDisplayFormatData("C49")
        ' This is the last C field. The household section that follows reads the record's setai
        ' array instead of top-level fields.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).C49, wDataFormat, True)

        'D-02．順位
        Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D02

            ' Household row 0 is drawn with literal keys that begin "D0_". Reading setai(0) needs
            ' at least one row; an empty array raises an error that ends at the error label with
            ' False. Row 0 accepts four D02 codes, "1" to "4".
            Case "1"             '連番
                wDataFormat = g_DataDisplayFormatData("D0_2_1")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D02, wDataFormat)

            Case "2"             '新規
                wDataFormat = g_DataDisplayFormatData("D0_2_2")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D02, wDataFormat)

            Case "3"             'H30.3.29 合併異動者追加
                wDataFormat = g_DataDisplayFormatData("D0_2_3")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D02, wDataFormat)

            Case "4"             '改定
                wDataFormat = g_DataDisplayFormatData("D0_2_4")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D02, wDataFormat)

            Case Else

        End Select

        'D-03．基礎識別番号
        If wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D03.Trim = "0" Then
            ' For row 0 the D03 mark is drawn only when the trimmed value is "0", at key D0_3.
            ' Later rows instead branch on codes "1" to "4".
            wDataFormat = g_DataDisplayFormatData("D0_3")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D03, wDataFormat)
        End If

        'D-04．住民票コード
        Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D04

            Case "1"            '住所地コード
                wDataFormat = g_DataDisplayFormatData("D0_4_1")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D04, wDataFormat)

            Case "2"            '仮住所地
                wDataFormat = g_DataDisplayFormatData("D0_4_2")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D04, wDataFormat)

            Case Else

        End Select

        'D-05．０４－１～３の根拠カナ
        Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05

            ' Row 0 accepts all five D05 codes, "1" to "5", each at its own D0_5_n key. Any other
            ' value draws nothing.
            Case "1"            '死亡
                wDataFormat = g_DataDisplayFormatData("D0_5_1")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05, wDataFormat)

            Case "2"            '届出
                wDataFormat = g_DataDisplayFormatData("D0_5_2")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05, wDataFormat)

            Case "3"            '職権
                wDataFormat = g_DataDisplayFormatData("D0_5_3")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05, wDataFormat)

            Case "4"            '年度当初設定分
                wDataFormat = g_DataDisplayFormatData("D0_5_4")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05, wDataFormat)

            Case "5"            '自庁処理
                wDataFormat = g_DataDisplayFormatData("D0_5_5")
                DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05, wDataFormat)

            Case Else

        End Select

        'D-05-1．４－１～３の年度
        wDataFormat = g_DataDisplayFormatData("D0_5_YY")
        ' The year and month-day parts are drawn whatever the D05 code is. A row with no
        ' recognised D05 code still has its D05_YY and D05_MM passed for drawing.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05_YY, wDataFormat)

        'D-05-2．４－１～３の月日
        wDataFormat = g_DataDisplayFormatData("D0_5_MM")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D05_MM, wDataFormat)

        'D-06．世帯主の氏名カナ
        wDataFormat = g_DataDisplayFormatData("D0_6")
        ' Name and birth date are passed as text in the three-argument form, like the code marks.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D06, wDataFormat)

        'D-07．生年月日（西暦）
        wDataFormat = g_DataDisplayFormatData("D0_7")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D07, wDataFormat)

        'D-08．世帯数
        wDataFormat = g_DataDisplayFormatData("D0_8")
        ' From D08 on, the row-0 amounts pass True like the other numeric fields. These six
        ' columns are the ones summed into the totals further down.
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D08, wDataFormat, True)

        'D-12．総所得額合計
        wDataFormat = g_DataDisplayFormatData("D0_12")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D12, wDataFormat, True)

        'D-13．調定額合計
        wDataFormat = g_DataDisplayFormatData("D0_13")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D13, wDataFormat, True)

        'D-15．退職被保険者数	総所得額合計
        wDataFormat = g_DataDisplayFormatData("D0_15")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D15, wDataFormat, True)

        'D-16．退職被保険者数	調定額合計
        wDataFormat = g_DataDisplayFormatData("D0_16")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D16, wDataFormat, True)

        'D-17．退職被保険者数	収納済額合計
        wDataFormat = g_DataDisplayFormatData("D0_17")
        DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(0).D17, wDataFormat, True)

        '以降　世帯ループ
        For SETAI_Count As Integer = 1 To wPRint_Data_Cyosahyo_1(g_CountPage).setai.Length - 1

            'D-02．順位

            Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D02

                ' Rows from index 1 accept only D02 codes "1" to "3". Code "4", which row 0 draws
                ' at D0_2_4, draws nothing for these rows.
                Case "1"            '連番
                    ' Keys are built from the row index. For example, SETAI_Count 3 with code "1"
                    ' gives "D3_2_1", which follows the same form as the literal "D0_" keys used
                    ' for row 0. The loop runs to setai.Length - 1, so a one-row array draws no
                    ' loop rows.
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_2_1")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D02, wDataFormat)

                Case "2"            '新規
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_2_2")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D02, wDataFormat)

                Case "3"             'H30.3.29 合併異動者追加
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_2_3")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D02, wDataFormat)

                Case Else

            End Select

            'D-03．基礎識別番号
            Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D03

                ' Later rows branch on D03 codes "1" to "4", with keys such as "D2_3_4", unlike
                ' row 0, which only tests for "0".
                Case "1"            '内部管理番号
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_3_1")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D03, wDataFormat)

                Case "2"            '被保険者証上
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_3_2")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D03, wDataFormat)

                Case "3"            '被保険者証上一部
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_3_3")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D03, wDataFormat)

                Case "4"            '空白
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_3_4")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D03, wDataFormat)

                Case Else

            End Select

            'D-04．住民票コード
            Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D04

                Case "1"            '住所地コード
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_4_1")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D04, wDataFormat)

                Case "2"            '仮住所地
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_4_2")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D04, wDataFormat)

                Case Else

            End Select

            'D-05．０４－１～３の根拠カナ
            Select Case wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D05

                ' Later rows draw D05 only for codes "3", "4" and "5". Codes "1" and "2", which
                ' row 0 draws, leave the mark empty here.
                Case "3"            '職権
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_5_3")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D05, wDataFormat)

                Case "4"            '年度当初設定分
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_5_4")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D05, wDataFormat)

                Case "5"            '自庁処理追加
                    wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_5_5")
                    DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D05, wDataFormat)

                Case Else

            End Select

            'D-05-1．４－１～３の年度
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_5_YY")
            ' As for row 0, year and month-day are drawn for every row whatever its D05 code.
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D05_YY, wDataFormat)

            'D-05-2．４－１～３の月日
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_5_MM")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D05_MM, wDataFormat)

            'D-06．世帯主の氏名カナ
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_6")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D06, wDataFormat)

            'D-07．生年月日（西暦）
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_7")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D07, wDataFormat)

            'D-08．世帯数
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_8")
            ' Each row's six amount columns are drawn here and then summed again in the next loop.
            ' A row's value therefore appears on its own line and also inside the totals.
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D08, wDataFormat, True)

            'D-12．総所得額合計
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_12")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D12, wDataFormat, True)

            'D-13．調定額合計
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_13")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D13, wDataFormat, True)

            'D-15．退職被保険者数	総所得額合計
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_15")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D15, wDataFormat, True)

            'D-16．退職被保険者数	調定額合計
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_16")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D16, wDataFormat, True)

            'D-17．退職被保険者数	収納済額合計
            wDataFormat = g_DataDisplayFormatData("D" + SETAI_Count.ToString + "_17")
            DrawOutputData(e, wPRint_Data_Cyosahyo_1(g_CountPage).setai(SETAI_Count).D17, wDataFormat, True)

        Next

        '合計値算出
        For intCount As Integer = 0 To CInt(wPRint_Data_Cyosahyo_1(g_CountPage).setai.Length - 1)
            ' The sums start at index 0, so row 0 is included along with the loop rows. A field
            ' that is blank after Trim is skipped: for example, D08 values "3", "" and "2" give
            ' t_GOUKEI_D08 = 5.
            If wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D08.Trim <> "" Then
                ' Long.Parse receives the untrimmed text, which it accepts with surrounding
                ' spaces. Any other non-numeric text throws, no total is drawn, and the function
                ' returns False through the error label.
                t_GOUKEI_D08 += Long.Parse(wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D08)
            End If
            If wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D12.Trim <> "" Then
                t_GOUKEI_D12 += Long.Parse(wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D12)
            End If
            If wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D13.Trim <> "" Then
                t_GOUKEI_D13 += Long.Parse(wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D13)
            End If
            If wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D15.Trim <> "" Then
                t_GOUKEI_D15 += Long.Parse(wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D15)
            End If
            If wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D16.Trim <> "" Then
                t_GOUKEI_D16 += Long.Parse(wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D16)
            End If
            If wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D17.Trim <> "" Then
                t_GOUKEI_D17 += Long.Parse(wPRint_Data_Cyosahyo_1(g_CountPage).setai(intCount).D17)
            End If
        Next

        '合計値出力
        wDataFormat = g_DataDisplayFormatData("GOUKEI_D08")
        ' The totals are passed as Long values rather than strings, each with the True argument
        ' and its own GOUKEI_ key, and only after every row has been summed.
        DrawOutputData(e, t_GOUKEI_D08, wDataFormat, True)

        wDataFormat = g_DataDisplayFormatData("GOUKEI_D12")
        DrawOutputData(e, t_GOUKEI_D12, wDataFormat, True)

        wDataFormat = g_DataDisplayFormatData("GOUKEI_D13")
        DrawOutputData(e, t_GOUKEI_D13, wDataFormat, True)

        wDataFormat = g_DataDisplayFormatData("GOUKEI_D15")
        DrawOutputData(e, t_GOUKEI_D15, wDataFormat, True)

        wDataFormat = g_DataDisplayFormatData("GOUKEI_D16")
        DrawOutputData(e, t_GOUKEI_D16, wDataFormat, True)

        wDataFormat = g_DataDisplayFormatData("GOUKEI_D17")
        DrawOutputData(e, t_GOUKEI_D17, wDataFormat, True)

        ' This is the second increment. With g_CountPage 0 the counter goes 1 then 2, so
        ' HasMorePages is True when g_TotalPage is 2 or more and False when it is 1. In general it
        ' is True exactly when g_CountPage + 2 ≤ g_TotalPage.
        wPageCount = wPageCount + 1

        If wPageCount <= wPrintEndPage Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        '後処理
        g_TemporaryError = 0

        ' Success leaves g_TemporaryError at 0, which separates this path from the 2 or 7 left on
        ' the failure path.
        g_TemporaryError = 0

        wNENDO = Nothing
        wYear = Nothing
        wNengoYY = Nothing
        wGengou = Nothing
        wNengoNen = Nothing
        wTitle = Nothing

        ' Clearing this local variable drops only its own reference. g_GetData_Cyosahyo_Se is a
        ' separate variable and is not assigned here.
        wPRint_Data_Cyosahyo_1 = Nothing
        wDataFormat = Nothing   'フォーマット項目設定用

        '年月日編集用、日付型データの宣言
        CultInfo = Nothing
        c_Date = Nothing

        '処理終了
        Return True

        'エラートラップ終了
ErrEND_kj_PrintCyosahyo_SE_Create:

        ' Control reaches this point only through the On Error jump or the explicit GoTo, because
        ' the success path returns before the label. Anything drawn before the failure is not
        ' undone, and HasMorePages is not set on this path, so it keeps its incoming value.
        wNENDO = Nothing
        wYear = Nothing
        wNengoYY = Nothing
        wGengou = Nothing
        wNengoNen = Nothing
        wTitle = Nothing

        wPRint_Data_Cyosahyo_1 = Nothing
        wDataFormat = Nothing   'フォーマット項目設定用

        '年月日編集用、日付型データの宣言
        CultInfo = Nothing
        c_Date = Nothing

        '処理終了
        Return False

    End Function

#End Region

End Module
