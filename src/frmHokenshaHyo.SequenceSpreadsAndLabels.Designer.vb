Partial Friend Class frmHokenshaHyo
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナー生成のコード "

	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart4()

        Dim CellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim InputMap9 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap10 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap11 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap12 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap13 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap14 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 2).Value = 0.0R
        Me.ssErrCntHokensha_0_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        CType(Me.ssErrCntHokensha_0_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssErrCntHokensha_0_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_0_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        CType(Me.ssErrCntHokensha_0_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrCntHokensha_0_Sheet1.Columns.Get(0).Width = 45.0!
        Me.ssErrCntHokensha_0_Sheet1.Columns.Get(1).Width = 45.0!
        Me.ssErrCntHokensha_0_Sheet1.Columns.Get(2).Width = 45.0!
        Me.ssErrCntHokensha_0_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        CellType41.MaxLength = 60
        Me.ssErrCntHokensha_0_Sheet1.DefaultStyle.CellType = CellType41
        Me.ssErrCntHokensha_0_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssErrCntHokensha_0_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssErrCntHokensha_0_Sheet1.DefaultStyle.Renderer = CellType41
        CType(Me.ssErrCntHokensha_0_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.ssErrCntHokensha_0_Sheet1.RowHeader.Visible = False
        Me.ssErrCntHokensha_0_Sheet1.Rows.Get(0).Height = 16.0!
        Me.ssErrCntHokensha_0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fraSeqKumi
        '
        Me.fraSeqKumi.BackColor = System.Drawing.SystemColors.Control
        Me.fraSeqKumi.Controls.Add(Me.ssSeqHokensha_2)
        Me.fraSeqKumi.Controls.Add(Me.ssSeqHokensha_1)
        Me.fraSeqKumi.Controls.Add(Me.ssSeqHokensha_0)
        Me.fraSeqKumi.ForeColor = System.Drawing.Color.Red
        Me.fraSeqKumi.Location = New System.Drawing.Point(252, 124)
        Me.fraSeqKumi.Name = "fraSeqKumi"
        Me.fraSeqKumi.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSeqKumi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSeqKumi.Size = New System.Drawing.Size(189, 433)
        Me.fraSeqKumi.TabIndex = 28
        Me.fraSeqKumi.TabStop = False
        Me.fraSeqKumi.Text = "保険者票　項目番号"
        '
        'ssSeqHokensha_2
        '
        Me.ssSeqHokensha_2.AccessibleDescription = ""
        Me.ssSeqHokensha_2.AllowUserZoom = False
        Me.ssSeqHokensha_2.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssSeqHokensha_2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssSeqHokensha_2.Location = New System.Drawing.Point(4, 360)
        Me.ssSeqHokensha_2.Name = "ssSeqHokensha_2"
        Me.ssSeqHokensha_2.PaintSelectionHeader = False
        Me.ssSeqHokensha_2.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssSeqHokensha_2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssSeqHokensha_2_Sheet1})
        Me.ssSeqHokensha_2.Size = New System.Drawing.Size(176, 33)
        Me.ssSeqHokensha_2.TabIndex = 50
        Me.ssSeqHokensha_2.TabStop = False
        Me.ssSeqHokensha_2.TabStripRatio = 0.6R
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssSeqHokensha_2.TextTipAppearance = TipAppearance7
        Me.ssSeqHokensha_2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssSeqHokensha_2_Sheet1
        '
        Me.ssSeqHokensha_2_Sheet1.Reset()
        Me.ssSeqHokensha_2_Sheet1.SheetName = "Sheet1"
        Me.ssSeqHokensha_2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssSeqHokensha_2_Sheet1.ColumnCount = 4
        Me.ssSeqHokensha_2_Sheet1.RowCount = 1
        CellType42.MaxLength = 60
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 0).CellType = CellType42
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 0).Value = "H04"
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 1).CellType = CellType42
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 1).Value = "H05"
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 2).CellType = CellType42
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 2).Value = "H06"
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 3).CellType = CellType42
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 3).Value = "H07"
        Me.ssSeqHokensha_2_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CType(Me.ssSeqHokensha_2_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssSeqHokensha_2_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssSeqHokensha_2_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        CType(Me.ssSeqHokensha_2_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssSeqHokensha_2_Sheet1.Columns.Get(0).Width = 45.0!
        Me.ssSeqHokensha_2_Sheet1.Columns.Get(1).Width = 45.0!
        Me.ssSeqHokensha_2_Sheet1.Columns.Get(2).Width = 44.0!
        Me.ssSeqHokensha_2_Sheet1.Columns.Get(3).Width = 39.0!
        Me.ssSeqHokensha_2_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        CellType43.MaxLength = 60
        Me.ssSeqHokensha_2_Sheet1.DefaultStyle.CellType = CellType43
        Me.ssSeqHokensha_2_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssSeqHokensha_2_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssSeqHokensha_2_Sheet1.DefaultStyle.Renderer = CellType43
        CType(Me.ssSeqHokensha_2_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.ssSeqHokensha_2_Sheet1.RowHeader.Visible = False
        Me.ssSeqHokensha_2_Sheet1.Rows.Get(0).Height = 16.0!
        Me.ssSeqHokensha_2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssSeqHokensha_1
        '
        Me.ssSeqHokensha_1.AccessibleDescription = ""
        Me.ssSeqHokensha_1.AllowUserZoom = False
        Me.ssSeqHokensha_1.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssSeqHokensha_1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssSeqHokensha_1.Location = New System.Drawing.Point(4, 44)
        Me.ssSeqHokensha_1.Name = "ssSeqHokensha_1"
        Me.ssSeqHokensha_1.PaintSelectionHeader = False
        Me.ssSeqHokensha_1.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssSeqHokensha_1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssSeqHokensha_1_Sheet1})
        Me.ssSeqHokensha_1.Size = New System.Drawing.Size(150, 316)
        Me.ssSeqHokensha_1.TabIndex = 49
        Me.ssSeqHokensha_1.TabStop = False
        Me.ssSeqHokensha_1.TabStripRatio = 0.6R
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssSeqHokensha_1.TextTipAppearance = TipAppearance8
        Me.ssSeqHokensha_1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssSeqHokensha_1_Sheet1
        '
        Me.ssSeqHokensha_1_Sheet1.Reset()
        Me.ssSeqHokensha_1_Sheet1.SheetName = "Sheet1"
        Me.ssSeqHokensha_1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssSeqHokensha_1_Sheet1.ColumnCount = 3
        Me.ssSeqHokensha_1_Sheet1.RowCount = 20
        CellType44.MaxLength = 60
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(0, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(0, 0).Value = "K01"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(0, 1).Value = "I01"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(0, 2).Value = "T01"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(1, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(1, 0).Value = "K02"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(1, 1).Value = "I02"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(1, 2).Value = "T02"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(2, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(2, 0).Value = "K03"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(2, 1).Value = "I03"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(2, 2).Value = "T03"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(3, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(3, 0).Value = "K04"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(3, 1).Value = "I04"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(3, 2).Value = "T04"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(4, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(4, 0).Value = "K05"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(4, 1).Value = "I05"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(4, 2).Value = "T05"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(5, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(5, 0).Value = "K06"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(5, 1).Value = "I06"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(5, 2).Value = "T06"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(6, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(6, 0).Value = "K07"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(6, 1).Value = "I07"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(6, 2).Value = "T07"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(7, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(7, 0).Value = "K08"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(7, 1).Value = "I08"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(7, 2).Value = "T08"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(8, 0).CellType = CellType44
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(8, 0).Value = "K09"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(8, 1).Value = "I09"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(8, 2).Value = "T09"
        CellType45.MaxLength = 60
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(9, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(9, 0).Value = "K10"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(9, 1).Value = "I10"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(9, 2).Value = "T10"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(10, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(10, 0).Value = "K11"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(10, 1).Value = "I11"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(10, 2).Value = "T11"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(11, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(11, 0).Value = "K12"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(11, 1).Value = "I12"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(11, 2).Value = "T12"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(12, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(12, 0).Value = "K13"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(12, 1).Value = "I13"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(12, 2).Value = "T13"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(13, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(13, 0).Value = "K14"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(13, 1).Value = "I14"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(13, 2).Value = "T14"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(14, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(14, 0).Value = "K15"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(14, 1).Value = "I15"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(15, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(15, 0).Value = "K16"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(15, 1).Value = "I16"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(15, 2).Value = "T16"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(16, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(16, 0).Value = "K17"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(17, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(17, 0).Value = "K18"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(18, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(18, 0).Value = "K19"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(19, 0).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(19, 0).Value = "K20"
        Me.ssSeqHokensha_1_Sheet1.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CType(Me.ssSeqHokensha_1_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssSeqHokensha_1_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssSeqHokensha_1_Sheet1.ColumnHeader.Rows.Get(0).Height = 15.0!
        CType(Me.ssSeqHokensha_1_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(0).Width = 51.0!
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(1).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(1).Width = 47.0!
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(2).CellType = CellType45
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssSeqHokensha_1_Sheet1.Columns.Get(2).Width = 48.0!
        Me.ssSeqHokensha_1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        CellType46.MaxLength = 60
        Me.ssSeqHokensha_1_Sheet1.DefaultStyle.CellType = CellType46
        Me.ssSeqHokensha_1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssSeqHokensha_1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssSeqHokensha_1_Sheet1.DefaultStyle.Renderer = CellType46
        CType(Me.ssSeqHokensha_1_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.ssSeqHokensha_1_Sheet1.RowHeader.Visible = False
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(0).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(1).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(2).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(3).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(4).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(5).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(6).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(7).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(8).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(9).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(10).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(11).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(12).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(13).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(14).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(15).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(16).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(17).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(18).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.Rows.Get(19).Height = 15.0!
        Me.ssSeqHokensha_1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssSeqHokensha_0
        '
        Me.ssSeqHokensha_0.AccessibleDescription = "ssSeqHokensha_0, Sheet1, Row 0, Column 0"
        Me.ssSeqHokensha_0.AllowUserZoom = False
        Me.ssSeqHokensha_0.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssSeqHokensha_0.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssSeqHokensha_0.Location = New System.Drawing.Point(4, 12)
        Me.ssSeqHokensha_0.Name = "ssSeqHokensha_0"
        Me.ssSeqHokensha_0.PaintSelectionHeader = False
        Me.ssSeqHokensha_0.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssSeqHokensha_0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssSeqHokensha_0_Sheet1})
        Me.ssSeqHokensha_0.Size = New System.Drawing.Size(138, 33)
        Me.ssSeqHokensha_0.TabIndex = 48
        Me.ssSeqHokensha_0.TabStop = False
        Me.ssSeqHokensha_0.TabStripRatio = 0.6R
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssSeqHokensha_0.TextTipAppearance = TipAppearance9
        Me.ssSeqHokensha_0.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssSeqHokensha_0_Sheet1
        '
        Me.ssSeqHokensha_0_Sheet1.Reset()
        Me.ssSeqHokensha_0_Sheet1.SheetName = "Sheet1"
        Me.ssSeqHokensha_0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssSeqHokensha_0_Sheet1.ColumnCount = 3
        Me.ssSeqHokensha_0_Sheet1.RowCount = 1
        CellType47.MaxLength = 60
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 0).CellType = CellType47
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 0).Value = "H01"
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 1).CellType = CellType47
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 1).Value = "H02"
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 2).CellType = CellType47
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 2).Value = "H03"
        Me.ssSeqHokensha_0_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        CType(Me.ssSeqHokensha_0_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssSeqHokensha_0_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssSeqHokensha_0_Sheet1.ColumnHeader.Rows.Get(0).Height = 16.0!
        CType(Me.ssSeqHokensha_0_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssSeqHokensha_0_Sheet1.Columns.Get(0).Width = 45.0!
        Me.ssSeqHokensha_0_Sheet1.Columns.Get(1).Width = 45.0!
        Me.ssSeqHokensha_0_Sheet1.Columns.Get(2).Width = 45.0!
        Me.ssSeqHokensha_0_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        CellType48.MaxLength = 60
        Me.ssSeqHokensha_0_Sheet1.DefaultStyle.CellType = CellType48
        Me.ssSeqHokensha_0_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssSeqHokensha_0_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssSeqHokensha_0_Sheet1.DefaultStyle.Renderer = CellType48
        CType(Me.ssSeqHokensha_0_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.ssSeqHokensha_0_Sheet1.RowHeader.Visible = False
        Me.ssSeqHokensha_0_Sheet1.Rows.Get(0).Height = 16.0!
        Me.ssSeqHokensha_0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblPrefecture
        '
        Me.lblPrefecture.BackColor = System.Drawing.Color.Transparent
        Me.lblPrefecture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrefecture.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrefecture.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrefecture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrefecture.Location = New System.Drawing.Point(8, 23)
        Me.lblPrefecture.Name = "lblPrefecture"
        Me.lblPrefecture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrefecture.Size = New System.Drawing.Size(80, 20)
        Me.lblPrefecture.TabIndex = 42
        Me.lblPrefecture.Text = "北海道"
        '
        'lblList
        '
        Me.lblList.BackColor = System.Drawing.Color.Transparent
        Me.lblList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblList.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblList.Location = New System.Drawing.Point(268, 23)
        Me.lblList.Name = "lblList"
        Me.lblList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblList.Size = New System.Drawing.Size(114, 20)
        Me.lblList.TabIndex = 43
        Me.lblList.Text = "調査票"
        Me.lblList.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAssoc
        '
        Me.lblAssoc.BackColor = System.Drawing.Color.Transparent
        Me.lblAssoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAssoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAssoc.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAssoc.Location = New System.Drawing.Point(88, 23)
        Me.lblAssoc.Name = "lblAssoc"
        Me.lblAssoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAssoc.Size = New System.Drawing.Size(180, 20)
        Me.lblAssoc.TabIndex = 41
        Me.lblAssoc.Text = "札幌市"
        '
        'lblErrKbn
        '
        Me.lblErrKbn.BackColor = System.Drawing.SystemColors.Control
        Me.lblErrKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblErrKbn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrKbn.ForeColor = System.Drawing.Color.Black
        Me.lblErrKbn.Location = New System.Drawing.Point(572, 23)
        Me.lblErrKbn.Name = "lblErrKbn"
        Me.lblErrKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrKbn.Size = New System.Drawing.Size(158, 20)
        Me.lblErrKbn.TabIndex = 40
        Me.lblErrKbn.Text = "正　常"
        Me.lblErrKbn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUpdateTitle
        '
        Me.lblUpdateTitle.AutoSize = True
        Me.lblUpdateTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUpdateTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUpdateTitle.Location = New System.Drawing.Point(624, 53)
        Me.lblUpdateTitle.Name = "lblUpdateTitle"
        Me.lblUpdateTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUpdateTitle.Size = New System.Drawing.Size(47, 12)
        Me.lblUpdateTitle.TabIndex = 39
        Me.lblUpdateTitle.Text = "更新日："
        Me.lblUpdateTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBango
        '
        Me.lblBango.AutoSize = True
        Me.lblBango.BackColor = System.Drawing.Color.Transparent
        Me.lblBango.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBango.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBango.Location = New System.Drawing.Point(670, 69)
        Me.lblBango.Name = "lblBango"
        Me.lblBango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBango.Size = New System.Drawing.Size(65, 12)
        Me.lblBango.TabIndex = 38
        Me.lblBango.Text = "1234567890"
        '
        'lblBangoTitle
        '
        Me.lblBangoTitle.AutoSize = True
        Me.lblBangoTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblBangoTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBangoTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBangoTitle.Location = New System.Drawing.Point(573, 69)
        Me.lblBangoTitle.Name = "lblBangoTitle"
        Me.lblBangoTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBangoTitle.Size = New System.Drawing.Size(98, 12)
        Me.lblBangoTitle.TabIndex = 37
        Me.lblBangoTitle.Text = "ナンバリング番号："
        Me.lblBangoTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUpdate
        '
        Me.lblUpdate.AutoSize = True
        Me.lblUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUpdate.Location = New System.Drawing.Point(670, 53)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUpdate.Size = New System.Drawing.Size(65, 12)
        Me.lblUpdate.TabIndex = 36
        Me.lblUpdate.Text = "2001/01/01"
        '
        'lblSagyouKbn
        '
        Me.lblSagyouKbn.BackColor = System.Drawing.SystemColors.Control
        Me.lblSagyouKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSagyouKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSagyouKbn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSagyouKbn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSagyouKbn.Location = New System.Drawing.Point(898, 0)
        Me.lblSagyouKbn.Name = "lblSagyouKbn"
        Me.lblSagyouKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSagyouKbn.Size = New System.Drawing.Size(119, 19)
        Me.lblSagyouKbn.TabIndex = 26
        Me.lblSagyouKbn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(6, 3)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(193, 15)
        Me.lblItem.TabIndex = 22
        Me.lblItem.Text = "平成20年度　北海道　札幌市"
        '
        'lblHistory
        '
        Me.lblHistory.BackColor = System.Drawing.SystemColors.Control
        Me.lblHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistory.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHistory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHistory.Location = New System.Drawing.Point(105, 690)
        Me.lblHistory.Name = "lblHistory"
        Me.lblHistory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHistory.Size = New System.Drawing.Size(29, 21)
        Me.lblHistory.TabIndex = 18
        Me.lblHistory.Text = "履歴"
        Me.lblHistory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHistory.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(1017, 20)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "調査票登録"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ssHokensha_0
        '
        Me.ssHokensha_0.AccessibleDescription = "ssHokensha_0, Sheet1, Row 0, Column 0"
        Me.ssHokensha_0.AllowUserZoom = False
        Me.ssHokensha_0.AutoClipboard = False
        Me.ssHokensha_0.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHokensha_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ssHokensha_0.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssHokensha_0.Location = New System.Drawing.Point(8, 46)
        Me.ssHokensha_0.Name = "ssHokensha_0"
        Me.ssHokensha_0.PaintSelectionHeader = False
        Me.ssHokensha_0.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHokensha_0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssHokensha_0_Sheet1})
        Me.ssHokensha_0.Size = New System.Drawing.Size(378, 40)
        Me.ssHokensha_0.TabIndex = 45
        Me.ssHokensha_0.TabStop = False
        Me.ssHokensha_0.TabStripRatio = 0.6R
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssHokensha_0.TextTipAppearance = TipAppearance10
        Me.ssHokensha_0.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssHokensha_0.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap9)
        InputMap10.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap10.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssHokensha_0.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap10)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssHokensha_0.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap11)
        InputMap12.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        Me.ssHokensha_0.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap12)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssHokensha_0.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap13)
        InputMap14.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        Me.ssHokensha_0.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap14)
        '
        'ssHokensha_0_Sheet1
        '
        Me.ssHokensha_0_Sheet1.Reset()
        Me.ssHokensha_0_Sheet1.SheetName = "Sheet1"
        Me.ssHokensha_0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssHokensha_0_Sheet1.ColumnCount = 3
        Me.ssHokensha_0_Sheet1.RowCount = 1
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CellType49.MaxLength = 60
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).CellType = CellType49
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).Font = Nothing
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).Value = "01"
    End Sub

#End Region
End Class
