' Reads a printed form's layout from an XML file and keeps it, along with the data and print
' objects for the current job, in module-level fields. GetXmlTagList loads the file and yields its
' single Report element. GetPageInfo, GetTitleData, GetBodyData and GetDataDisplayFormat each take
' such a node list and turn one section into a Hashtable or a list of layout records. Each of them
' reports success as a Boolean and hands its result back through a ByRef argument. On failure that
' argument may get Nothing or an emptied collection, and a parse error in the XML text is thrown
' to the caller rather than returned as False. InitializeValue resets every shared field, while
' CleanupValue empties and drops only the parsed collections and closes the page-number form.
Imports System.Xml
Imports System.Drawing.Printing
Imports gl_Common32
Imports kj_PRVariable_v08
Imports gl_SLCommon32.SLVariable_v03
Imports FarPoint.Win.SpreadJ

Partial Module kj_PRCommon

    'Xmlファイルのタグリスト
    Private g_XmlList As XmlNodeList
    'ページ情報
    Private g_PageInfo As Hashtable
    'タイトル情報
    Private g_TitleData As List(Of clsTitleData)
    'ボディ情報
    Private g_BodyData As List(Of clsBodyData)
    'データの表示形式
    Private g_DataDisplayFormatData As Hashtable
    '選択されているフォーム名：""にすると全てを印刷、""以外の場合はフォーム名を入れる
    Private g_SelectForm As String

    '現在のページ数
    Private g_CountPage As Integer
    'トータルのページ数
    Private g_TotalPage As Integer

    '調査票審査印から取得したデータ
    Private g_GetData_Cyosahyo_Se As List(Of kj_PRVariable_v08.print_format_cyosahyo_se)
    Private g_GetData_Cyosahyo_Hs As List(Of kj_PRVariable_v08.print_format_cyosahyo_hs)
    Private g_GetData_Cyosahyo_Ki As List(Of kj_PRVariable_v08.print_format_cyosahyo_ki)

    '添付帳票（県）
    Private g_GetData_Tenpu_Ken As kj_PRVariable_v08.print_format_tenpu_ken
    '添付帳票（施設）
    Private g_GetData_Tenpu_Se As kj_PRVariable_v08.print_format_tenpu_se
    '添付帳票（基金）
    Private g_GetData_Tenpu_Ki As kj_PRVariable_v08.print_format_tenpu_ki

    '症状年月別基礎調査票（施設）
    Private g_GetData_Entry_Se As List(Of kj_PRVariable_v08.print_format_entry_se)
    '症状年月別基礎調査票（基金）
    Private g_GetData_Entry_Ki As List(Of kj_PRVariable_v08.print_format_entry_ki)

    ''' <summary>
    ''' Kept at module level so the document and dialog outlive a single method call;
    ''' InitializeValue drops both references and nothing else here disposes them.
    ''' </summary>
    Private g_PrtDocument As PrintDocument
    Private g_PrtDialog As PrintDialog
    ''' <summary>エラーが発生した場所を記録用
    ''' </summary>
    ''' <remarks>0:印刷処理開始、1:ページ属性、2:1ページ目、3:2ページ目、4:3ページ目、5:4ページ目</remarks>
    Private g_TemporaryError As Integer

    ''' <summary>
    ''' Page-number window parts; CleanupValue closes the form if one is set, whereas
    ''' InitializeValue only drops the references without closing anything.
    ''' </summary>
    Private g_PrintPageNumForm As Form
    Private g_PrintPageNumButton As Button
    Private g_PrintPageNumLabel As Label


    ''' <summary>
    ''' Resets every shared field to Nothing or zero so that nothing from an earlier job leaks into
    ''' the next one; unlike CleanupValue it neither clears the collections first nor closes the
    ''' page-number form.
    ''' </summary>
    Private Sub InitializeValue()
        g_XmlList = Nothing
        g_PageInfo = Nothing
        g_TitleData = Nothing
        g_BodyData = Nothing

        g_DataDisplayFormatData = Nothing

        g_SelectForm = Nothing

        g_CountPage = 0
        g_TotalPage = 0

        g_GetData_Cyosahyo_Se = Nothing
        g_GetData_Cyosahyo_Hs = Nothing
        g_GetData_Cyosahyo_Ki = Nothing

        g_GetData_Tenpu_Ken = Nothing
        g_GetData_Tenpu_Se = Nothing
        g_GetData_Tenpu_Ki = Nothing

        g_GetData_Entry_Se = Nothing
        g_GetData_Entry_Ki = Nothing

        g_PrtDocument = Nothing
        g_PrtDialog = Nothing

        ' -1 lies outside the 0 to 5 codes listed on the field, so it marks that no processing
        ' step has been recorded yet.
        g_TemporaryError = -1

        g_PrintPageNumForm = Nothing
        g_PrintPageNumButton = Nothing
        g_PrintPageNumLabel = Nothing
    End Sub

    ''' <summary>
    ''' Only the four parsed layout collections and the page-number form are released here;
    ''' g_XmlList, the page counters, the fetched data lists and the print objects keep their values
    ''' until InitializeValue runs.
    ''' </summary>
    Private Sub CleanupValue()
        If g_PageInfo IsNot Nothing Then
            g_PageInfo.Clear()
            g_PageInfo = Nothing
        End If
        If g_TitleData IsNot Nothing Then
            g_TitleData.Clear()
            g_TitleData = Nothing
        End If
        If g_BodyData IsNot Nothing Then
            g_BodyData.Clear()
            g_BodyData = Nothing
        End If
        If g_DataDisplayFormatData IsNot Nothing Then
            g_DataDisplayFormatData.Clear()
            g_DataDisplayFormatData = Nothing
        End If

        ' Close is called before the reference is dropped so the window does not stay open with
        ' nothing left pointing to it.
        If g_PrintPageNumForm IsNot Nothing Then
            g_PrintPageNumForm.Close()
            g_PrintPageNumForm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' 指定されたXmlファイルのタグリストを返す
    ''' </summary>
    ''' <returns>False:TRUE以外</returns>
    Private Function GetXmlTagList(filePath As String, ByRef getData As XmlNodeList) As Boolean

        ' True is returned only when the file exists, loads as XML and holds exactly one Report
        ' element anywhere in it; getData is then that one-element list, which the other readers
        ' below index with tagList(0).
        Dim reportDoc As New XmlDocument()
        ' With no resolver, Load does not fetch external resources such as DTDs or external
        ' entities named in the file.
        reportDoc.XmlResolver = Nothing
        Dim filePathSp() As String = filePath.Split("\"c)

        ' Only the first backslash-separated segment is checked as a directory, for example "C:"
        ' in "C:\forms\a.xml", before the file itself is checked. A bare file name or a path whose
        ' first segment is empty skips this directory check.
        If filePathSp.Length > 1 AndAlso filePathSp(0) <> "" AndAlso System.IO.Directory.Exists(filePathSp(0)) = False Then
            Return False
        End If

        ' File.Exists also gives False for a directory path or a path the process cannot check, so
        ' those end here as a plain False.
        If System.IO.File.Exists(filePath) = False Then
            Return False
        End If

        Try
            ' Malformed XML makes Load throw; the Catch below turns that into False and leaves the
            ' caller's getData unchanged.
            reportDoc.Load(filePath)
            getData = reportDoc.GetElementsByTagName("Report")
            ' getData is assigned before the count check, so with zero or two Report elements the
            ' caller still receives that node list together with False.
            If getData.Count <> 1 Then Return False

        Catch ex As Exception
            Return False
        End Try
        reportDoc = Nothing

        Return True
    End Function

    ''' <summary>
    ''' ページ情報を返す
    ''' </summary>
    ''' <returns>False:TRUE以外</returns>
    Private Function GetPageInfo(tagList As XmlNodeList, ByRef getData As Hashtable) As Boolean
        ' On success the table holds the keys MarginLeft, MarginRight, MarginTop, MarginButtom and
        ' PageDirection; MarginButtom is stored with exactly that spelling, so lookups must use
        ' it.
        Dim tempGetData As New Hashtable
        Dim OutputNodeList As XmlNodeList
        Dim InputNodeList As XmlNodeList

        '余白取得
        For Each vReport As XmlElement In tagList
            ' GetElementsByTagName searches all descendants, so a Margin nested at any depth under
            ' Report is counted, not only a direct child.
            OutputNodeList = vReport.GetElementsByTagName("Margin")

            ' A missing Margin hands the caller Nothing, while a duplicated Margin jumps with the
            ' table as it stands, so the two failures look different to the caller.
            If OutputNodeList.Count = 0 Then
                tempGetData = Nothing

                GoTo Title_Err0
            ElseIf OutputNodeList.Count > 1 Then
                GoTo Title_Err0
            Else
                For Each vMargin As XmlElement In OutputNodeList
                    ' And evaluates all four counts, and each margin tag must appear exactly once
                    ' inside Margin; one missing or repeated tag fails the whole section.
                    If vMargin.GetElementsByTagName("MarginLeft").Count = 1 And _
                            vMargin.GetElementsByTagName("MarginRight").Count = 1 And _
                            vMargin.GetElementsByTagName("MarginTop").Count = 1 And _
                            vMargin.GetElementsByTagName("MarginBottom").Count = 1 Then

                        InputNodeList = vMargin.GetElementsByTagName("MarginLeft")
                        ' Single.Parse uses the current culture and throws on text that is not a
                        ' number; nothing here catches that, so it reaches the caller instead of
                        ' becoming False. Hashtable.Add also throws on a key that is already
                        ' present, so the margins can be filled from one Report node only.
                        tempGetData.Add("MarginLeft", Single.Parse(InputNodeList.Item(0).InnerText))

                        InputNodeList = vMargin.GetElementsByTagName("MarginRight")
                        tempGetData.Add("MarginRight", Single.Parse(InputNodeList.Item(0).InnerText))

                        InputNodeList = vMargin.GetElementsByTagName("MarginTop")
                        tempGetData.Add("MarginTop", Single.Parse(InputNodeList.Item(0).InnerText))

                        InputNodeList = vMargin.GetElementsByTagName("MarginBottom")
                        tempGetData.Add("MarginButtom", Single.Parse(InputNodeList.Item(0).InnerText))
                    Else
                        ' The table is cleared rather than set to Nothing, so this failure gives
                        ' the caller an empty table.
                        tempGetData.Clear()

                        GoTo Title_Err0
                    End If
                Next
            End If
        Next

        'ページの方向
        For Each vReport As XmlElement In tagList
            ' Like Margin, PageSetting is searched among all descendants of Report and must occur
            ' exactly once.
            OutputNodeList = vReport.GetElementsByTagName("PageSetting")

            If OutputNodeList.Count <> 1 Then
                ' Clearing here also discards the margins already read, so a page-setting failure
                ' never returns partial margins.
                tempGetData.Clear()

                GoTo Title_Err0
            Else
                For Each vPageSetting As XmlElement In OutputNodeList
                    InputNodeList = vPageSetting.GetElementsByTagName("PageDirection")
                    If InputNodeList.Count <> 1 Then
                        tempGetData.Clear()

                        GoTo Title_Err0
                    End If

                    ' Boolean.Parse accepts True or False in any letter case, with surrounding
                    ' blanks allowed; any other text throws out of this function.
                    tempGetData.Add("PageDirection", Boolean.Parse(InputNodeList.Item(0).InnerText))
                Next
            End If
        Next

        ' The caller receives this same Hashtable instance; setting the local variables to Nothing
        ' afterwards only drops the local references.
        getData = tempGetData

        tempGetData = Nothing
        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return True

' Shared failure exit: getData gets whatever tempGetData points to at the jump, which is Nothing
' for a missing Margin and an empty table otherwise.
Title_Err0:
        getData = tempGetData

        tempGetData = Nothing
        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return False
    End Function

    ''' <summary>
    ''' タイトル情報を返す
    ''' </summary>
    ''' <returns>False:TRUE以外</returns>
    Private Function GetTitleData(tagList As XmlNodeList, ByRef getData As List(Of clsTitleData)) As Boolean
        ' Success returns one clsTitleData per Item under Title, in document order.
        Dim getTitleList As New List(Of clsTitleData)
        Dim getTitle As New clsTitleData
        Dim OutputNodeList As XmlNodeList
        Dim InputNodeList As XmlNodeList

        '**********変更点*******************************
        'タイトルがない時は、ボディまで終了とする仕様から、
        'ボディ処理を開始可能とする
        '**********アルゴリズム、XML仕様書なし*********

        Dim spMemRep As XmlElement
        ' Only the first node of tagList is read, so further Report nodes are ignored here, unlike
        ' GetPageInfo which loops over all of them; an empty tagList yields Nothing here and the
        ' next call throws.
        spMemRep = tagList(0)
        ' Title must appear exactly once anywhere under Report; otherwise getData receives Nothing
        ' with False.
        OutputNodeList = spMemRep.GetElementsByTagName("Title")
        If OutputNodeList.Count = 1 Then
            spMemRep = OutputNodeList(0)
        Else
            getTitleList = Nothing

            GoTo Title_Err0
        End If

        ' An empty Title gives the caller an empty list with False rather than Nothing.
        OutputNodeList = spMemRep.GetElementsByTagName("Item")
        If OutputNodeList.Count = 0 Then
            getTitleList.Clear()

            GoTo Title_Err0
        End If
        '**********変更点*******************************

        For Each vReport As XmlElement In OutputNodeList
            ' A fresh object for each Item, so the records already added to the list are not
            ' overwritten.
            getTitle = New clsTitleData

            InputNodeList = vReport.GetElementsByTagName("Value")
            If InputNodeList.Count = 1 Then
                getTitle.Value = InputNodeList.Item(0).InnerText
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("CenterX")
            If InputNodeList.Count = 1 Then
                ' Number text goes through Single.Parse with the current culture, and a
                ' FormatException from it is not caught here.
                getTitle.CenterX = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("CenterY")
            If InputNodeList.Count = 1 Then
                getTitle.CenterY = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontName")
            If InputNodeList.Count = 1 Then
                getTitle.FontName = InputNodeList.Item(0).InnerText
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontSize")
            If InputNodeList.Count = 1 Then
                getTitle.FontSize = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontStyle")
            If InputNodeList.Count = 1 Then
                ' Enum.Parse accepts a FontStyle member name, comma-separated names combined
                ' together, or a number, and is case-sensitive; an unknown name throws out of the
                ' function.
                getTitle.FontStyle = [Enum].Parse(GetType(FontStyle), InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("VerticalWriting")
            If InputNodeList.Count = 1 Then
                ' Boolean.Parse accepts only True or False, ignoring letter case.
                getTitle.VerticalWriting = Boolean.Parse(InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("StartPoint_Ver")
            If InputNodeList.Count = 1 Then
                getTitle.StartPoint_Ver = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("StartPoint_Hor")
            If InputNodeList.Count = 1 Then
                getTitle.StartPoint_Hor = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getTitleList.Clear()

                GoTo Title_Err0
            End If

            ' The record is added only after every field has been read, so the list never holds a
            ' half-filled title item.
            getTitleList.Add(getTitle)
        Next

        getData = getTitleList

        getTitleList = Nothing
        getTitle = Nothing

        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return True

' Failure exit: getData gets Nothing when Title was missing or repeated, and an empty list for any
' failure inside the items.
Title_Err0:
        getData = getTitleList

        getTitleList = Nothing
        getTitle = Nothing

        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return False
    End Function

    ''' <summary>
    ''' ボディ情報を返す
    ''' </summary>
    ''' <returns>False:TRUE以外</returns>
    Private Function GetBodyData(tagList As XmlNodeList, ByRef getData As List(Of clsBodyData)) As Boolean
        ' Success returns one clsBodyData per Item under Body, in document order, with line and
        ' font settings taken from that Item's children.
        Dim getBodyList As New List(Of clsBodyData)
        Dim getBody As clsBodyData
        Dim OutputNodeList As XmlNodeList
        Dim InputNodeList As XmlNodeList

        '**********変更点*******************************
        'タイトルがない時は、ボディまで終了とする仕様から、
        'ボディの実体がある時のみ処理を開始するよう修正
        '**********アルゴリズム、XML仕様書なし*********
        Dim spMemRep As XmlElement
        ' As in GetTitleData, only the first Report node is used.
        spMemRep = tagList(0)
        ' Body must appear exactly once under Report; otherwise the caller gets Nothing with
        ' False.
        OutputNodeList = spMemRep.GetElementsByTagName("Body")
        If OutputNodeList.Count = 1 Then
            spMemRep = OutputNodeList(0)
        Else
            getBodyList = Nothing

            GoTo Total_Err0
        End If

        OutputNodeList = spMemRep.GetElementsByTagName("Item")
        ' An empty Body gives the caller an empty list with False rather than Nothing.
        If OutputNodeList.Count = 0 Then
            getBodyList.Clear()
            GoTo Total_Err0
        End If
        '**********変更点*******************************

        For Each vReport As XmlElement In OutputNodeList
            getBody = New clsBodyData

            InputNodeList = vReport.GetElementsByTagName("Value")
            If InputNodeList.Count = 1 Then
                getBody.Value = InputNodeList.Item(0).InnerText
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            ' The XML tag is spelled Hight, so a file written with Height fails this check.
            InputNodeList = vReport.GetElementsByTagName("Hight")
            If InputNodeList.Count = 1 Then
                getBody.Hight = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("Width")
            If InputNodeList.Count = 1 Then
                getBody.Width = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("CenterX")
            If InputNodeList.Count = 1 Then
                getBody.CenterX = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("CenterY")
            If InputNodeList.Count = 1 Then
                getBody.CenterY = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineThickness")
            If InputNodeList.Count = 1 Then
                Dim readData As String = InputNodeList.Item(0).InnerText
                ' The four comma-separated parts map by position to Left, Right, Top and Bottom,
                ' so "0.5,1,0.5,1" gives Left 0.5, Right 1, Top 0.5, Bottom 1. With fewer than
                ' four parts the index throws uncaught, and parts past the fourth are ignored.
                Dim spData() As String = readData.Split(","c)
                Dim getHash As New Hashtable

                ' Single.Parse allows blanks around each part, so "0.5, 1, 0.5, 1" reads the same
                ' as the version without spaces.
                getHash("Left") = Single.Parse(spData(0))
                getHash("Right") = Single.Parse(spData(1))
                getHash("Top") = Single.Parse(spData(2))
                getHash("Bottom") = Single.Parse(spData(3))

                ' Consumers read this Hashtable by the string keys Left, Right, Top and Bottom.
                getBody.LineThickness = getHash

                getHash = Nothing
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineStyle_Left")
            If InputNodeList.Count = 1 Then
                ' The text must be a DashStyle member name such as Solid or Dash, matched with
                ' case sensitivity; an unknown name throws.
                getBody.LineStyle_Left = [Enum].Parse(GetType(System.Drawing.Drawing2D.DashStyle), InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If


            InputNodeList = vReport.GetElementsByTagName("LineStyle_Right")
            If InputNodeList.Count = 1 Then
                getBody.LineStyle_Right = [Enum].Parse(GetType(System.Drawing.Drawing2D.DashStyle), InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineStyle_Top")
            If InputNodeList.Count = 1 Then
                getBody.LineStyle_Top = [Enum].Parse(GetType(System.Drawing.Drawing2D.DashStyle), InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineStyle_Bottom")
            If InputNodeList.Count = 1 Then
                getBody.LineStyle_Bottom = [Enum].Parse(GetType(System.Drawing.Drawing2D.DashStyle), InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineExpVal_Left")
            If InputNodeList.Count = 1 Then
                ' The parts map by position to XStart, XEnd, YStart and YEnd, so "0,10,5,5" gives
                ' XStart 0, XEnd 10, YStart 5 and YEnd 5; fewer than four parts throws.
                Dim lineExpVal() As String = InputNodeList.Item(0).InnerText.Split(","c)
                Dim tmpHash As New Hashtable

                tmpHash("XStart") = Single.Parse(lineExpVal(0))
                tmpHash("XEnd") = Single.Parse(lineExpVal(1))
                tmpHash("YStart") = Single.Parse(lineExpVal(2))
                tmpHash("YEnd") = Single.Parse(lineExpVal(3))

                getBody.LineExpVal_Left = tmpHash
            Else
                getBodyList.Clear()
                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineExpVal_Right")
            If InputNodeList.Count = 1 Then
                ' Same four-part layout as LineExpVal_Left, stored separately for the right edge.
                Dim lineExpVal() As String = InputNodeList.Item(0).InnerText.Split(","c)
                Dim tmpHash As New Hashtable

                tmpHash("XStart") = Single.Parse(lineExpVal(0))
                tmpHash("XEnd") = Single.Parse(lineExpVal(1))
                tmpHash("YStart") = Single.Parse(lineExpVal(2))
                tmpHash("YEnd") = Single.Parse(lineExpVal(3))

                getBody.LineExpVal_Right = tmpHash
            Else
                getBodyList.Clear()
                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineExpVal_Top")
            If InputNodeList.Count = 1 Then
                ' Same four-part layout as LineExpVal_Left, stored for the top edge.
                Dim lineExpVal() As String = InputNodeList.Item(0).InnerText.Split(","c)
                Dim tmpHash As New Hashtable

                tmpHash("XStart") = Single.Parse(lineExpVal(0))
                tmpHash("XEnd") = Single.Parse(lineExpVal(1))
                tmpHash("YStart") = Single.Parse(lineExpVal(2))
                tmpHash("YEnd") = Single.Parse(lineExpVal(3))

                getBody.LineExpVal_Top = tmpHash
            Else
                getBodyList.Clear()
                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("LineExpVal_Bottom")
            If InputNodeList.Count = 1 Then
                ' Same four-part layout as LineExpVal_Left, stored for the bottom edge.
                Dim lineExpVal() As String = InputNodeList.Item(0).InnerText.Split(","c)
                Dim tmpHash As New Hashtable

                tmpHash("XStart") = Single.Parse(lineExpVal(0))
                tmpHash("XEnd") = Single.Parse(lineExpVal(1))
                tmpHash("YStart") = Single.Parse(lineExpVal(2))
                tmpHash("YEnd") = Single.Parse(lineExpVal(3))

                getBody.LineExpVal_Bottom = tmpHash
            Else
                getBodyList.Clear()
                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontName")
            If InputNodeList.Count = 1 Then
                getBody.FontName = InputNodeList.Item(0).InnerText
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontSize")
            If InputNodeList.Count = 1 Then
                getBody.FontSize = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontStyle")
            If InputNodeList.Count = 1 Then
                ' The same Enum.Parse rules apply as for the title font style: member names,
                ' comma-separated combinations or a number, case-sensitive.
                getBody.FontStyle = [Enum].Parse(GetType(FontStyle), InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("VerticalWriting")
            If InputNodeList.Count = 1 Then
                getBody.VerticalWriting = Boolean.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("StartPoint_Ver")
            If InputNodeList.Count = 1 Then
                getBody.StartPoint_Ver = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("StartPoint_Hor")
            If InputNodeList.Count = 1 Then
                getBody.StartPoint_Hor = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                getBodyList.Clear()

                GoTo Total_Err0
            End If

            ' Added only after every field has parsed, so the list never holds a partly filled
            ' body item.
            getBodyList.Add(getBody)
        Next

        getData = getBodyList

        getBodyList = Nothing
        getBody = Nothing

        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return True

' Failure exit: getData gets Nothing when Body was missing or repeated, and an empty list for any
' failure inside the items.
Total_Err0:
        getData = getBodyList

        getBodyList = Nothing
        getBody = Nothing

        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return False
    End Function

    ''' <summary>
    ''' 表示形式情報を返す
    ''' </summary>
    ''' <returns>False:TRUE以外</returns>
    Private Function GetDataDisplayFormat(tagList As XmlNodeList, ByRef getData As Hashtable) As Boolean
        ' Success returns a Hashtable keyed by each Item's ID text, with its clsDataDisplayFormat
        ' as the value.
        Dim tempGetData As New Hashtable
        Dim getDataFormat As clsDataDisplayFormat
        Dim OutputNodeList As XmlNodeList
        Dim InputNodeList As XmlNodeList

        '**********変更点*******************************
        'タイトルがない時は、ボディまで終了とする仕様から、
        'ボディ処理を開始可能とする
        '**********アルゴリズム、XML仕様書なし*********
        Dim spMemRep As XmlElement
        ' As with the title and body readers, only the first Report node is used.
        spMemRep = tagList(0)
        ' DataDisplayFormat must appear exactly once under Report; otherwise the caller gets
        ' Nothing with False.
        OutputNodeList = spMemRep.GetElementsByTagName("DataDisplayFormat")
        If OutputNodeList.Count = 1 Then
            spMemRep = OutputNodeList(0)
        Else
            tempGetData = Nothing

            GoTo Total_Err0
        End If

        OutputNodeList = spMemRep.GetElementsByTagName("Item")
        ' An empty section gives the caller an empty table with False rather than Nothing.
        If OutputNodeList.Count = 0 Then
            tempGetData.Clear()

            GoTo Total_Err0
        End If
        '**********変更点*******************************

        For Each vReport As XmlElement In OutputNodeList
            getDataFormat = New clsDataDisplayFormat

            InputNodeList = vReport.GetElementsByTagName("ID")
            If InputNodeList.Count = 1 Then
                getDataFormat.ID = InputNodeList.Item(0).InnerText
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("DrawingFormat")
            If InputNodeList.Count = 1 Then
                ' The XML tag DrawingFormat is stored in the property spelled DrawwingFormat, so
                ' code reading the record must use that property name.
                getDataFormat.DrawwingFormat = InputNodeList.Item(0).InnerText
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("StartPoint_Ver")
            If InputNodeList.Count = 1 Then
                getDataFormat.StartPoint_Ver = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("StartPoint_Hor")
            If InputNodeList.Count = 1 Then
                getDataFormat.StartPoint_Hor = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("Hight")
            If InputNodeList.Count = 1 Then
                getDataFormat.Hight = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("Width")
            If InputNodeList.Count = 1 Then
                getDataFormat.Width = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontDisplayFormat")
            If InputNodeList.Count = 1 Then
                getDataFormat.FontDisplayFormat = InputNodeList.Item(0).InnerText
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("CenterX")
            If InputNodeList.Count = 1 Then
                getDataFormat.CenterX = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("CenterY")
            If InputNodeList.Count = 1 Then
                getDataFormat.CenterY = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontName")
            If InputNodeList.Count = 1 Then
                getDataFormat.FontName = InputNodeList.Item(0).InnerText
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontSize")
            If InputNodeList.Count = 1 Then
                getDataFormat.FontSize = Single.Parse(InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            InputNodeList = vReport.GetElementsByTagName("FontStyle")
            If InputNodeList.Count = 1 Then
                getDataFormat.FontStyle = [Enum].Parse(GetType(FontStyle), InputNodeList.Item(0).InnerText)
            Else
                tempGetData.Clear()

                GoTo Total_Err0
            End If

            ' Hashtable.Add throws on a repeated key, so two Items with the same ID text abort the
            ' whole read with an uncaught ArgumentException instead of returning False.
            tempGetData.Add(getDataFormat.ID, getDataFormat)
        Next

        getData = tempGetData

        tempGetData = Nothing
        getDataFormat = Nothing
        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return True

' Failure exit: getData gets Nothing when the section was missing or repeated, and an empty table
' for any failure inside the items.
Total_Err0:
        getData = tempGetData

        tempGetData = Nothing
        getDataFormat = Nothing
        OutputNodeList = Nothing
        InputNodeList = Nothing

        Return False
    End Function

End Module
