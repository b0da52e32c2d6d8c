Partial Class frmAppendKmIdSe
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    'ssList_0 prefecture; ssList_1 insurers as of 9/30 (total, municipal, union; typed in);
    'ssList_2 insurers with survey forms (from the data); ssList_3 household and ssList_4 member survey:
    'rows A-E groups + total, columns forms' insurers, current count (typed in), surveyed count.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppendKmIdSe))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CurrencyCellType1 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picPrint = New System.Windows.Forms.PictureBox()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraTenpu = New System.Windows.Forms.GroupBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ssList_0 = New FarPoint.Win.Spread.FpSpread()
        Me.ssList_0_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ssList_1 = New FarPoint.Win.Spread.FpSpread()
        Me.ssList_1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ssList_2 = New FarPoint.Win.Spread.FpSpread()
        Me.ssList_2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.ssList_3 = New FarPoint.Win.Spread.FpSpread()
        Me.ssList_3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.ssList_4 = New FarPoint.Win.Spread.FpSpread()
        Me.ssList_4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTenpu.SuspendLayout()
        CType(Me.ssList_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_4_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPrint
        '
        Me.picPrint.Image = CType(resources.GetObject("picPrint.Image"), System.Drawing.Image)
        Me.picPrint.Location = New System.Drawing.Point(12, 519)
        Me.picPrint.Name = "picPrint"
        Me.picPrint.Size = New System.Drawing.Size(16, 15)
        Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPrint.TabIndex = 5
        Me.picPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPrint, "添付書を印刷します")
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(3, 514)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(146, 25)
        Me.cmdPrint.TabIndex = 1
        Me.cmdPrint.Text = "添付書印刷"
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "添付書を印刷します")
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(351, 514)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "保険者一覧画面へ戻ります")
        '
        'fraTenpu
        '
        Me.fraTenpu.Controls.Add(Me.lblItem)
        Me.fraTenpu.Controls.Add(Me.Label1)
        Me.fraTenpu.Controls.Add(Me.ssList_0)
        Me.fraTenpu.Controls.Add(Me.ssList_1)
        Me.fraTenpu.Controls.Add(Me.ssList_2)
        Me.fraTenpu.Controls.Add(Me.Text1)
        Me.fraTenpu.Controls.Add(Me.ssList_3)
        Me.fraTenpu.Controls.Add(Me.Text2)
        Me.fraTenpu.Controls.Add(Me.ssList_4)
        Me.fraTenpu.Location = New System.Drawing.Point(0, 20)
        Me.fraTenpu.Name = "fraTenpu"
        Me.fraTenpu.Size = New System.Drawing.Size(500, 490)
        Me.fraTenpu.TabIndex = 0
        Me.fraTenpu.TabStop = False
        '
        'lblItem
        '
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(142, 6)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 9
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(490, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "国民健康保険実態調査添付書（都道府県用）"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ssList_0
        '
        Me.ssList_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssList_0.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssList_0.Location = New System.Drawing.Point(308, 46)
        Me.ssList_0.Name = "ssList_0"
        Me.ssList_0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_0_Sheet1})
        Me.ssList_0.Size = New System.Drawing.Size(184, 24)
        Me.ssList_0.TabIndex = 7
        Me.ssList_0.TabStop = False
        Me.ssList_0.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssList_0_Sheet1
        '
        Me.ssList_0_Sheet1.Reset()
        Me.ssList_0_Sheet1.SheetName = "Sheet1"
        Me.ssList_0_Sheet1.ColumnCount = 1
        Me.ssList_0_Sheet1.RowCount = 1
        Me.ssList_0_Sheet1.ColumnHeader.Visible = False
        TextCellType1.Static = True
        Me.ssList_0_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.ssList_0_Sheet1.Columns.Get(0).Width = 113.0!
        Me.ssList_0_Sheet1.DefaultStyle.Locked = True
        Me.ssList_0_Sheet1.RowHeader.Cells.Get(0, 0).Value = "都道府県"
        Me.ssList_0_Sheet1.RowHeader.Columns.Get(0).Width = 67.0!
        Me.ssList_0_Sheet1.Rows.Get(0).Label = "都道府県"
        Me.ssList_0_Sheet1.Rows.Default.Height = 20.0!
        '
        'ssList_1
        '
        Me.ssList_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssList_1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssList_1.Location = New System.Drawing.Point(8, 78)
        Me.ssList_1.Name = "ssList_1"
        Me.ssList_1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_1_Sheet1})
        Me.ssList_1.Size = New System.Drawing.Size(484, 42)
        Me.ssList_1.TabIndex = 0
        Me.ssList_1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssList_1_Sheet1
        '
        Me.ssList_1_Sheet1.Reset()
        Me.ssList_1_Sheet1.SheetName = "Sheet1"
        Me.ssList_1_Sheet1.ColumnCount = 3
        Me.ssList_1_Sheet1.RowCount = 1
        Me.ssList_1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "総数"
        Me.ssList_1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "市町村"
        Me.ssList_1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "国保組合"
        Me.ssList_1_Sheet1.ColumnHeader.Rows.Get(0).Height = 18.0!
        CurrencyCellType1.DecimalPlaces = 0
        CurrencyCellType1.MaximumValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        CurrencyCellType1.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        CurrencyCellType1.Separator = ","
        CurrencyCellType1.ShowCurrencySymbol = False
        CurrencyCellType1.ShowSeparator = True
        Me.ssList_1_Sheet1.DefaultStyle.CellType = CurrencyCellType1
        Me.ssList_1_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_1_Sheet1.Columns.Get(0).Width = 100.0!
        Me.ssList_1_Sheet1.Columns.Get(1).Width = 100.0!
        Me.ssList_1_Sheet1.Columns.Get(2).Width = 100.0!
        Me.ssList_1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "年9月30日現在保険者数"
        Me.ssList_1_Sheet1.RowHeader.Columns.Get(0).Width = 180.0!
        Me.ssList_1_Sheet1.Rows.Get(0).Label = "年9月30日現在保険者数"
        Me.ssList_1_Sheet1.Rows.Default.Height = 20.0!
        '
        'ssList_2
        '
        Me.ssList_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssList_2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssList_2.Location = New System.Drawing.Point(8, 120)
        Me.ssList_2.Name = "ssList_2"
        Me.ssList_2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_2_Sheet1})
        Me.ssList_2.Size = New System.Drawing.Size(484, 24)
        Me.ssList_2.TabIndex = 6
        Me.ssList_2.TabStop = False
        Me.ssList_2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssList_2_Sheet1
        '
        Me.ssList_2_Sheet1.Reset()
        Me.ssList_2_Sheet1.SheetName = "Sheet1"
        Me.ssList_2_Sheet1.ColumnCount = 3
        Me.ssList_2_Sheet1.RowCount = 1
        Me.ssList_2_Sheet1.ColumnHeader.Visible = False
        Me.ssList_2_Sheet1.DefaultStyle.CellType = TextCellType1
        Me.ssList_2_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_2_Sheet1.DefaultStyle.Locked = True
        Me.ssList_2_Sheet1.Columns.Get(0).Width = 100.0!
        Me.ssList_2_Sheet1.Columns.Get(1).Width = 100.0!
        Me.ssList_2_Sheet1.Columns.Get(2).Width = 100.0!
        Me.ssList_2_Sheet1.RowHeader.Cells.Get(0, 0).Value = "調査票提出保険者数"
        Me.ssList_2_Sheet1.RowHeader.Columns.Get(0).Width = 180.0!
        Me.ssList_2_Sheet1.Rows.Get(0).Label = "調査票提出保険者数"
        Me.ssList_2_Sheet1.Rows.Default.Height = 20.0!
        '
        'Text1
        '
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text1.Location = New System.Drawing.Point(8, 154)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(484, 12)
        Me.Text1.TabIndex = 10
        Me.Text1.TabStop = False
        Me.Text1.Text = "【世帯調査】"
        '
        'ssList_3
        '
        Me.ssList_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssList_3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssList_3.Location = New System.Drawing.Point(8, 170)
        Me.ssList_3.Name = "ssList_3"
        Me.ssList_3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_3_Sheet1})
        Me.ssList_3.Size = New System.Drawing.Size(484, 146)
        Me.ssList_3.TabIndex = 3
        Me.ssList_3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssList_3_Sheet1
        '
        Me.ssList_3_Sheet1.Reset()
        Me.ssList_3_Sheet1.SheetName = "Sheet1"
        Me.ssList_3_Sheet1.ColumnCount = 3
        Me.ssList_3_Sheet1.RowCount = 6
        Me.ssList_3_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "調査票作成保険者数"
        Me.ssList_3_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "年9月30日" & ControlChars.NewLine & "現在世帯数"
        Me.ssList_3_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "被調査世帯数"
        Me.ssList_3_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.ssList_3_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_3_Sheet1.DefaultStyle.Locked = True
        Me.ssList_3_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.ssList_3_Sheet1.Columns.Get(0).Width = 140.0!
        Me.ssList_3_Sheet1.Columns.Get(1).CellType = CurrencyCellType1
        Me.ssList_3_Sheet1.Columns.Get(1).Label = "年9月30日" & ControlChars.NewLine & "現在世帯数"
        Me.ssList_3_Sheet1.Columns.Get(1).Width = 140.0!
        Me.ssList_3_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.ssList_3_Sheet1.Columns.Get(2).Width = 140.0!
        Me.ssList_3_Sheet1.RowHeader.Cells.Get(0, 0).Value = "A群"
        Me.ssList_3_Sheet1.RowHeader.Cells.Get(1, 0).Value = "B群"
        Me.ssList_3_Sheet1.RowHeader.Cells.Get(2, 0).Value = "C群"
        Me.ssList_3_Sheet1.RowHeader.Cells.Get(3, 0).Value = "D群"
        Me.ssList_3_Sheet1.RowHeader.Cells.Get(4, 0).Value = "E群"
        Me.ssList_3_Sheet1.RowHeader.Cells.Get(5, 0).Value = "計"
        Me.ssList_3_Sheet1.RowHeader.Columns.Get(0).Width = 60.0!
        Me.ssList_3_Sheet1.Rows.Default.Height = 18.0!
        '
        'Text2
        '
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text2.Location = New System.Drawing.Point(8, 324)
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(484, 12)
        Me.Text2.TabIndex = 11
        Me.Text2.TabStop = False
        Me.Text2.Text = "【組合員調査】"
        '
        'ssList_4
        '
        Me.ssList_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssList_4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssList_4.Location = New System.Drawing.Point(8, 340)
        Me.ssList_4.Name = "ssList_4"
        Me.ssList_4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_4_Sheet1})
        Me.ssList_4.Size = New System.Drawing.Size(484, 146)
        Me.ssList_4.TabIndex = 4
        Me.ssList_4.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssList_4_Sheet1
        '
        Me.ssList_4_Sheet1.Reset()
        Me.ssList_4_Sheet1.SheetName = "Sheet1"
        Me.ssList_4_Sheet1.ColumnCount = 3
        Me.ssList_4_Sheet1.RowCount = 6
        Me.ssList_4_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "調査票作成保険者数"
        Me.ssList_4_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "年9月30日" & ControlChars.NewLine & "現在組合員数"
        Me.ssList_4_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "被調査組合員数"
        Me.ssList_4_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.ssList_4_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_4_Sheet1.DefaultStyle.Locked = True
        Me.ssList_4_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.ssList_4_Sheet1.Columns.Get(0).Width = 140.0!
        Me.ssList_4_Sheet1.Columns.Get(1).CellType = CurrencyCellType1
        Me.ssList_4_Sheet1.Columns.Get(1).Label = "年9月30日" & ControlChars.NewLine & "現在組合員数"
        Me.ssList_4_Sheet1.Columns.Get(1).Width = 140.0!
        Me.ssList_4_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.ssList_4_Sheet1.Columns.Get(2).Width = 140.0!
        Me.ssList_4_Sheet1.RowHeader.Cells.Get(0, 0).Value = "A群"
        Me.ssList_4_Sheet1.RowHeader.Cells.Get(1, 0).Value = "B群"
        Me.ssList_4_Sheet1.RowHeader.Cells.Get(2, 0).Value = "C群"
        Me.ssList_4_Sheet1.RowHeader.Cells.Get(3, 0).Value = "D群"
        Me.ssList_4_Sheet1.RowHeader.Cells.Get(4, 0).Value = "E群"
        Me.ssList_4_Sheet1.RowHeader.Cells.Get(5, 0).Value = "計"
        Me.ssList_4_Sheet1.RowHeader.Columns.Get(0).Width = 60.0!
        Me.ssList_4_Sheet1.Rows.Default.Height = 18.0!
        '
        'lblTitle
        '
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(500, 20)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "添付書作成"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmAppendKmIdSe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(500, 542)
        Me.Controls.Add(Me.picPrint)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraTenpu)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppendKmIdSe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTenpu.ResumeLayout(False)
        Me.fraTenpu.PerformLayout()
        CType(Me.ssList_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region
End Class
