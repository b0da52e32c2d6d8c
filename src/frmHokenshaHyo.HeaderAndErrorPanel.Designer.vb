Partial Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナ生成コード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim TipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        'ssHokensha_1, 一行ずつ設定
        Me.ssHokensha_1_Sheet1.Rows.Get(7).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(8).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(9).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(10).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(11).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(12).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(13).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(14).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(15).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(16).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(16).Label = "（再掲）組合員数"
        Me.ssHokensha_1_Sheet1.Rows.Get(17).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(17).Label = "（再掲）その他"
        Me.ssHokensha_1_Sheet1.Rows.Get(18).Height = 30
        Me.ssHokensha_1_Sheet1.Rows.Get(19).Height = 21
        Me.ssHokensha_1_Sheet1.Rows.Get(19).Label = "（再掲）７５歳未満"
        Me.ssHokensha_1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssHeader
        '
        Me.ssHeader.AccessibleDescription = ""
        Me.ssHeader.AllowUserZoom = False
        Me.ssHeader.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHeader.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssHeader.Location = New System.Drawing.Point(69, 12)
        Me.ssHeader.Name = "ssHeader"
        Me.ssHeader.PaintSelectionHeader = False
        Me.ssHeader.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHeader.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssHeader_Sheet1})
        Me.ssHeader.Size = New System.Drawing.Size(600, 28)
        Me.ssHeader.TabIndex = 65
        Me.ssHeader.TabStop = False
        Me.ssHeader.TabStripRatio = 0.6R
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssHeader.TextTipAppearance = TipAppearance11
        Me.ssHeader.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssHeader_Sheet1
        '
        Me.ssHeader_Sheet1.Reset()
        Me.ssHeader_Sheet1.SheetName = "Sheet1"
        Me.ssHeader_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssHeader_Sheet1.ColumnCount = 1
        Me.ssHeader_Sheet1.RowCount = 0
        Me.ssHeader_Sheet1.ActiveColumnIndex = -1
        Me.ssHeader_Sheet1.ActiveRowIndex = -1
        Me.ssHeader_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHeader_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHeader_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        Me.ssHeader_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHeader_Sheet1.Columns.Get(0).Width = 623.0!
        Me.ssHeader_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType9.MaxLength = 60
        Me.ssHeader_Sheet1.DefaultStyle.CellType = TextCellType9
        Me.ssHeader_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssHeader_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssHeader_Sheet1.DefaultStyle.Renderer = TextCellType9
        Me.ssHeader_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ssHeader_Sheet1.RowHeader.Visible = False
        Me.ssHeader_Sheet1.Rows.Default.Height = 14.0!
        Me.ssHeader_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        '_Frame2_4
        '
        Me._Frame2_4.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_4.Controls.Add(Me._Label3_3)
        Me._Frame2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_4, CType(4, Short))
        Me._Frame2_4.Location = New System.Drawing.Point(69, 500)
        Me._Frame2_4.Name = "_Frame2_4"
        Me._Frame2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_4.Size = New System.Drawing.Size(254, 13)
        Me._Frame2_4.TabIndex = 62
        '
        '_Label3_3
        '
        Me._Label3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_3, CType(3, Short))
        Me._Label3_3.Location = New System.Drawing.Point(0, 0)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(260, 12)
        Me._Label3_3.TabIndex = 63
        Me._Label3_3.Text = "所得（旧ただし書き方式による課税標準額）の状況"
        '
        'fraErr
        '
        Me.fraErr.BackColor = System.Drawing.SystemColors.Control
        Me.fraErr.Controls.Add(Me.Label5)
        Me.fraErr.Controls.Add(Me.ssErrLst)
        Me.fraErr.Controls.Add(Me.picErr)
        Me.fraErr.Controls.Add(Me.cmdErrALL)
        Me.fraErr.Controls.Add(Me.Label1)
        Me.fraErr.Controls.Add(Me.lblErrCnt_1)
        Me.fraErr.Controls.Add(Me.lblErrTitle)
        Me.fraErr.Controls.Add(Me.lblErrMsg1)
        Me.fraErr.Controls.Add(Me.lblErrCnt_0)
        Me.fraErr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraErr.Location = New System.Drawing.Point(744, 28)
        Me.fraErr.Name = "fraErr"
        Me.fraErr.Padding = New System.Windows.Forms.Padding(0)
        Me.fraErr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraErr.Size = New System.Drawing.Size(275, 655)
        Me.fraErr.TabIndex = 13
        Me.fraErr.TabStop = False
        Me.fraErr.Text = "エラーリスト"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(10, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(37, 12)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "ｴﾗｰ ："
        '
        'picErr
        '
        Me.picErr.BackColor = System.Drawing.SystemColors.Control
        Me.picErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picErr.Controls.Add(Me.vsbErrMsg)
        Me.picErr.Controls.Add(Me.lblErrMsg2)
        Me.picErr.Cursor = System.Windows.Forms.Cursors.Default
        Me.picErr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picErr.Location = New System.Drawing.Point(6, 433)
        Me.picErr.Name = "picErr"
        Me.picErr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picErr.Size = New System.Drawing.Size(263, 214)
        Me.picErr.TabIndex = 15
        '
        'vsbErrMsg
        '
        Me.vsbErrMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.vsbErrMsg.LargeChange = 500
        Me.vsbErrMsg.Location = New System.Drawing.Point(244, 0)
        Me.vsbErrMsg.Maximum = 2299
        Me.vsbErrMsg.Name = "vsbErrMsg"
        Me.vsbErrMsg.Size = New System.Drawing.Size(16, 209)
        Me.vsbErrMsg.SmallChange = 250
        Me.vsbErrMsg.TabIndex = 17
        '
        'lblErrMsg2
        '
        Me.lblErrMsg2.BackColor = System.Drawing.Color.Transparent
        Me.lblErrMsg2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrMsg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblErrMsg2.Location = New System.Drawing.Point(0, 0)
        Me.lblErrMsg2.Name = "lblErrMsg2"
        Me.lblErrMsg2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrMsg2.Size = New System.Drawing.Size(245, 334)
        Me.lblErrMsg2.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(96, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 12)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "ｴﾗｰ項目 ："
        '
        'lblErrCnt_1
        '
        Me.lblErrCnt_1.BackColor = System.Drawing.Color.White
        Me.lblErrCnt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrCnt_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrCnt_1.ForeColor = System.Drawing.Color.Black
        Me.lblErrCnt.SetIndex(Me.lblErrCnt_1, CType(1, Short))
        Me.lblErrCnt_1.Location = New System.Drawing.Point(156, 12)
        Me.lblErrCnt_1.Name = "lblErrCnt_1"
        Me.lblErrCnt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrCnt_1.Size = New System.Drawing.Size(44, 20)
        Me.lblErrCnt_1.TabIndex = 23
        Me.lblErrCnt_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblErrTitle
        '
        Me.lblErrTitle.AutoSize = True
        Me.lblErrTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblErrTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblErrTitle.Location = New System.Drawing.Point(6, 387)
        Me.lblErrTitle.Name = "lblErrTitle"
        Me.lblErrTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrTitle.Size = New System.Drawing.Size(62, 12)
        Me.lblErrTitle.TabIndex = 20
        Me.lblErrTitle.Text = "エラー内容"
        '
        'lblErrMsg1
        '
        Me.lblErrMsg1.BackColor = System.Drawing.SystemColors.Control
        Me.lblErrMsg1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrMsg1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrMsg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblErrMsg1.Location = New System.Drawing.Point(6, 400)
        Me.lblErrMsg1.Name = "lblErrMsg1"
        Me.lblErrMsg1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrMsg1.Size = New System.Drawing.Size(263, 32)
        Me.lblErrMsg1.TabIndex = 19
        '
        'lblErrCnt_0
        '
        Me.lblErrCnt_0.BackColor = System.Drawing.Color.White
        Me.lblErrCnt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrCnt_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrCnt_0.ForeColor = System.Drawing.Color.White
        Me.lblErrCnt.SetIndex(Me.lblErrCnt_0, CType(0, Short))
        Me.lblErrCnt_0.Location = New System.Drawing.Point(46, 12)
        Me.lblErrCnt_0.Name = "lblErrCnt_0"
        Me.lblErrCnt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrCnt_0.Size = New System.Drawing.Size(44, 20)
        Me.lblErrCnt_0.TabIndex = 14
        Me.lblErrCnt_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fraErrCntKumi
        '
        Me.fraErrCntKumi.BackColor = System.Drawing.SystemColors.Control
        Me.fraErrCntKumi.Controls.Add(Me.ssErrCntHokensha_2)
        Me.fraErrCntKumi.Controls.Add(Me.ssErrCntHokensha_1)
        Me.fraErrCntKumi.Controls.Add(Me.ssErrCntHokensha_0)
        Me.fraErrCntKumi.ForeColor = System.Drawing.Color.Blue
        Me.fraErrCntKumi.Location = New System.Drawing.Point(44, 124)
        Me.fraErrCntKumi.Name = "fraErrCntKumi"
        Me.fraErrCntKumi.Padding = New System.Windows.Forms.Padding(0)
        Me.fraErrCntKumi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraErrCntKumi.Size = New System.Drawing.Size(201, 417)
        Me.fraErrCntKumi.TabIndex = 31
        Me.fraErrCntKumi.TabStop = False
        Me.fraErrCntKumi.Text = "保険者票　重複エラー"
        '
        'ssErrCntHokensha_2
        '
        Me.ssErrCntHokensha_2.AccessibleDescription = ""
        Me.ssErrCntHokensha_2.AllowUserZoom = False
        Me.ssErrCntHokensha_2.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrCntHokensha_2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssErrCntHokensha_2.Location = New System.Drawing.Point(8, 360)
        Me.ssErrCntHokensha_2.Name = "ssErrCntHokensha_2"
        Me.ssErrCntHokensha_2.PaintSelectionHeader = False
        Me.ssErrCntHokensha_2.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrCntHokensha_2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssErrCntHokensha_2_Sheet1})
        Me.ssErrCntHokensha_2.Size = New System.Drawing.Size(176, 33)
        Me.ssErrCntHokensha_2.TabIndex = 49
        Me.ssErrCntHokensha_2.TabStop = False
        Me.ssErrCntHokensha_2.TabStripRatio = 0.6R
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssErrCntHokensha_2.TextTipAppearance = TipAppearance12
        Me.ssErrCntHokensha_2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssErrCntHokensha_2_Sheet1
        '
        Me.ssErrCntHokensha_2_Sheet1.Reset()
        Me.ssErrCntHokensha_2_Sheet1.SheetName = "Sheet1"
        Me.ssErrCntHokensha_2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssErrCntHokensha_2_Sheet1.ColumnCount = 4
        Me.ssErrCntHokensha_2_Sheet1.RowCount = 1
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.DecimalSeparator = "."
        NumberCellType10.MaximumValue = 9999999.0R
        NumberCellType10.MinimumValue = 0R
        NumberCellType10.Separator = ","
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 0).CellType = NumberCellType10
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 0).Value = 0R
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 1).CellType = NumberCellType10
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 1).Value = 0R
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 2).CellType = NumberCellType10
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 2).Value = 0R
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 3).CellType = NumberCellType10
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 3).Value = 0R
        Me.ssErrCntHokensha_2_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_2_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_2_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_2_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        Me.ssErrCntHokensha_2_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_2_Sheet1.Columns.Get(0).Width = 45.0!
        Me.ssErrCntHokensha_2_Sheet1.Columns.Get(1).Width = 45.0!
        Me.ssErrCntHokensha_2_Sheet1.Columns.Get(2).Width = 44.0!
        Me.ssErrCntHokensha_2_Sheet1.Columns.Get(3).Width = 39.0!
        Me.ssErrCntHokensha_2_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType8.MaxLength = 60
        Me.ssErrCntHokensha_2_Sheet1.DefaultStyle.CellType = TextCellType8
        Me.ssErrCntHokensha_2_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssErrCntHokensha_2_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssErrCntHokensha_2_Sheet1.DefaultStyle.Renderer = TextCellType8
        Me.ssErrCntHokensha_2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ssErrCntHokensha_2_Sheet1.RowHeader.Visible = False
        Me.ssErrCntHokensha_2_Sheet1.Rows.Get(0).Height = 16.0!
        Me.ssErrCntHokensha_2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssErrCntHokensha_1
        '
        Me.ssErrCntHokensha_1.AccessibleDescription = ""
        Me.ssErrCntHokensha_1.AllowUserZoom = False
        Me.ssErrCntHokensha_1.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrCntHokensha_1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssErrCntHokensha_1.Location = New System.Drawing.Point(8, 44)
        Me.ssErrCntHokensha_1.Name = "ssErrCntHokensha_1"
        Me.ssErrCntHokensha_1.PaintSelectionHeader = False
        Me.ssErrCntHokensha_1.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrCntHokensha_1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssErrCntHokensha_1_Sheet1})
        Me.ssErrCntHokensha_1.Size = New System.Drawing.Size(140, 316)
        Me.ssErrCntHokensha_1.TabIndex = 48
        Me.ssErrCntHokensha_1.TabStop = False
        Me.ssErrCntHokensha_1.TabStripRatio = 0.6R
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssErrCntHokensha_1.TextTipAppearance = TipAppearance13
        Me.ssErrCntHokensha_1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssErrCntHokensha_1_Sheet1
        '
        Me.ssErrCntHokensha_1_Sheet1.Reset()
        Me.ssErrCntHokensha_1_Sheet1.SheetName = "Sheet1"
        Me.ssErrCntHokensha_1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssErrCntHokensha_1_Sheet1.ColumnCount = 3
        Me.ssErrCntHokensha_1_Sheet1.RowCount = 20
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.DecimalSeparator = "."
        NumberCellType11.Separator = ","
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(10, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(11, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(12, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(13, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(14, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(15, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(17, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 0).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 1).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 2).CellType = NumberCellType11
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(18, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.DecimalSeparator = "."
        NumberCellType12.MaximumValue = 9999999.0R
        NumberCellType12.MinimumValue = -9999999.0R
        NumberCellType12.Separator = ","
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 0).CellType = NumberCellType12
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 0).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 1).CellType = NumberCellType12
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 1).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 2).CellType = NumberCellType12
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 2).Value = 0R
        Me.ssErrCntHokensha_1_Sheet1.Cells.Get(19, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_1_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_1_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_1_Sheet1.ColumnHeader.Rows.Get(0).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_1_Sheet1.Columns.Get(0).Width = 46.0!
        Me.ssErrCntHokensha_1_Sheet1.Columns.Get(1).Width = 46.0!
        Me.ssErrCntHokensha_1_Sheet1.Columns.Get(2).Width = 46.0!
        Me.ssErrCntHokensha_1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType5.MaxLength = 60
        Me.ssErrCntHokensha_1_Sheet1.DefaultStyle.CellType = TextCellType5
        Me.ssErrCntHokensha_1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssErrCntHokensha_1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssErrCntHokensha_1_Sheet1.DefaultStyle.Renderer = TextCellType5
        Me.ssErrCntHokensha_1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ssErrCntHokensha_1_Sheet1.RowHeader.Visible = False
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(0).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(1).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(2).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(3).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(4).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(5).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(6).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(7).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(8).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(9).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(10).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(11).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(12).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(13).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(14).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(15).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(16).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(17).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(18).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.Rows.Get(19).Height = 15.0!
        Me.ssErrCntHokensha_1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssErrCntHokensha_0
        '
        Me.ssErrCntHokensha_0.AccessibleDescription = ""
        Me.ssErrCntHokensha_0.AllowUserZoom = False
        Me.ssErrCntHokensha_0.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrCntHokensha_0.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssErrCntHokensha_0.Location = New System.Drawing.Point(8, 12)
        Me.ssErrCntHokensha_0.Name = "ssErrCntHokensha_0"
        Me.ssErrCntHokensha_0.PaintSelectionHeader = False
        Me.ssErrCntHokensha_0.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrCntHokensha_0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssErrCntHokensha_0_Sheet1})
        Me.ssErrCntHokensha_0.Size = New System.Drawing.Size(138, 33)
        Me.ssErrCntHokensha_0.TabIndex = 47
        Me.ssErrCntHokensha_0.TabStop = False
        Me.ssErrCntHokensha_0.TabStripRatio = 0.6R
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssErrCntHokensha_0.TextTipAppearance = TipAppearance14
        Me.ssErrCntHokensha_0.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssErrCntHokensha_0_Sheet1
        '
        Me.ssErrCntHokensha_0_Sheet1.Reset()
        Me.ssErrCntHokensha_0_Sheet1.SheetName = "Sheet1"
        Me.ssErrCntHokensha_0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssErrCntHokensha_0_Sheet1.ColumnCount = 3
        Me.ssErrCntHokensha_0_Sheet1.RowCount = 1
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.DecimalSeparator = "."
        NumberCellType13.MaximumValue = 9999999.0R
        NumberCellType13.MinimumValue = 0R
        NumberCellType13.Separator = ","
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 0).CellType = NumberCellType13
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 0).Value = 0R
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 1).CellType = NumberCellType13
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 1).Value = 0R
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 2).CellType = NumberCellType13
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    End Sub
#End Region
End Class
