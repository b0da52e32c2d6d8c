Partial Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance49 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance50 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim BevelBorder3 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Empty)
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim BevelBorder4 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Empty)
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim InputMap17 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap18 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap19 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap20 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap21 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap22 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap23 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap24 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap25 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap26 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap27 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        Dim InputMap28 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap()
        '
        'ssHokensha_2_Sheet1
        '
        Me.ssHokensha_2_Sheet1.Reset()
        Me.ssHokensha_2_Sheet1.SheetName = "Sheet1"
        Me.ssHokensha_2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssHokensha_2_Sheet1.ColumnCount = 4
        Me.ssHokensha_2_Sheet1.RowCount = 1
        TextCellType9.MaxLength = 60
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 0).CellType = TextCellType9
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 1).CellType = TextCellType9
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 2).CellType = TextCellType9
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 3).CellType = TextCellType9
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 3).Value = "3333333"
        Me.ssHokensha_2_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CType(Me.ssHokensha_2_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_2_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssHokensha_2_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).Width = 64.0!
        Me.ssHokensha_2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "一般被保険者分"
        Me.ssHokensha_2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "退職被保険者等分　"
        Me.ssHokensha_2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "計"
        Me.ssHokensha_2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "（再掲）介護保険   第2号被保険者分"
        CType(Me.ssHokensha_2_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_2_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHokensha_2_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        CType(Me.ssHokensha_2_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_2_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssHokensha_2_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).Width = 64.0!
        Me.ssHokensha_2_Sheet1.Columns.Get(0).Label = "一般被保険者分"
        Me.ssHokensha_2_Sheet1.Columns.Get(0).Width = 149.0!
        Me.ssHokensha_2_Sheet1.Columns.Get(1).Label = "退職被保険者等分　"
        Me.ssHokensha_2_Sheet1.Columns.Get(1).Width = 149.0!
        Me.ssHokensha_2_Sheet1.Columns.Get(2).Label = "計"
        Me.ssHokensha_2_Sheet1.Columns.Get(2).Width = 149.0!
        Me.ssHokensha_2_Sheet1.Columns.Get(3).Label = "（再掲）介護保険   第2号被保険者分"
        Me.ssHokensha_2_Sheet1.Columns.Get(3).Width = 149.0!
        Me.ssHokensha_2_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType10.MaxLength = 60
        Me.ssHokensha_2_Sheet1.DefaultStyle.CellType = TextCellType10
        Me.ssHokensha_2_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssHokensha_2_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssHokensha_2_Sheet1.DefaultStyle.Renderer = TextCellType10
        Me.ssHokensha_2_Sheet1.RowHeader.AutoTextIndex = 0
        CType(Me.ssHokensha_2_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_2_Sheet1.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).Resizable = True
        Me.ssHokensha_2_Sheet1.RowHeader.Visible = False
        CType(Me.ssHokensha_2_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Resizable = True
        Me.ssHokensha_2_Sheet1.Rows.Get(0).Height = 19.0!
        Me.ssHokensha_2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssTitle
        '
        Me.ssTitle.AccessibleDescription = ""
        Me.ssTitle.AllowUserZoom = False
        Me.ssTitle.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssTitle.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssTitle.Location = New System.Drawing.Point(69, 514)
        Me.ssTitle.Name = "ssTitle"
        Me.ssTitle.PaintSelectionHeader = False
        Me.ssTitle.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssTitle.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssTitle_Sheet1})
        Me.ssTitle.Size = New System.Drawing.Size(600, 26)
        Me.ssTitle.TabIndex = 67
        Me.ssTitle.TabStop = False
        Me.ssTitle.TabStripRatio = 0.6R
        TipAppearance49.BackColor = System.Drawing.SystemColors.Info
        TipAppearance49.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance49.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssTitle.TextTipAppearance = TipAppearance49
        Me.ssTitle.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssTitle_Sheet1
        '
        Me.ssTitle_Sheet1.Reset()
        Me.ssTitle_Sheet1.SheetName = "Sheet1"
        Me.ssTitle_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssTitle_Sheet1.ColumnCount = 1
        Me.ssTitle_Sheet1.RowCount = 0
        Me.ssTitle_Sheet1.ActiveColumnIndex = -1
        Me.ssTitle_Sheet1.ActiveRowIndex = -1
        CType(Me.ssTitle_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssTitle_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssTitle_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        CType(Me.ssTitle_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssTitle_Sheet1.Columns.Get(0).Width = 642.0!
        Me.ssTitle_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType12.MaxLength = 60
        Me.ssTitle_Sheet1.DefaultStyle.CellType = TextCellType12
        Me.ssTitle_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssTitle_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssTitle_Sheet1.DefaultStyle.Renderer = TextCellType12
        CType(Me.ssTitle_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.ssTitle_Sheet1.RowHeader.Visible = False
        CType(Me.ssTitle_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 14.0!
        Me.ssTitle_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ssHokensha_1
        '
        Me.ssHokensha_1.AccessibleDescription = "ssHokensha_1, Sheet1, Row 0, Column 0"
        Me.ssHokensha_1.AllowUserZoom = False
        Me.ssHokensha_1.AutoClipboard = False
        Me.ssHokensha_1.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHokensha_1.EditModePermanent = True
        Me.ssHokensha_1.EditModeReplace = True
        Me.ssHokensha_1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssHokensha_1.Location = New System.Drawing.Point(69, 38)
        Me.ssHokensha_1.MoveActiveOnFocus = False
        Me.ssHokensha_1.Name = "ssHokensha_1"
        Me.ssHokensha_1.PaintSelectionHeader = False
        Me.ssHokensha_1.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHokensha_1.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
        Me.ssHokensha_1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssHokensha_1_Sheet1})
        Me.ssHokensha_1.Size = New System.Drawing.Size(600, 458)
        Me.ssHokensha_1.TabIndex = 0
        Me.ssHokensha_1.TabStripRatio = 0.6R
        TipAppearance50.BackColor = System.Drawing.SystemColors.Info
        TipAppearance50.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance50.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssHokensha_1.TextTipAppearance = TipAppearance50
        Me.ssHokensha_1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap17)
        InputMap18.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap18.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap18.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap18)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap19)
        InputMap20.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap20)
        InputMap21.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.MultiSelect, InputMap21)
        InputMap22.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ExtendedSelect, InputMap22)
        InputMap23.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap23.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap23.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        InputMap23.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap23.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap23)
        InputMap24.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap24.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap24.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap24)
        InputMap25.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap25)
        InputMap26.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap26)
        InputMap27.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.MultiSelect, InputMap27)
        InputMap28.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Me.ssHokensha_1.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ExtendedSelect, InputMap28)
        '
        'ssHokensha_1_Sheet1
        '
        Me.ssHokensha_1_Sheet1.Reset()
        Me.ssHokensha_1_Sheet1.SheetName = "Sheet1"
        Me.ssHokensha_1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssHokensha_1_Sheet1.ColumnCount = 3
        Me.ssHokensha_1_Sheet1.RowCount = 20
        Me.ssHokensha_1_Sheet1.RowHeader.ColumnCount = 2
        TextCellType15.MaxLength = 60
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 0).Value = "123131"
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType16.MaxLength = 60
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 0).CellType = TextCellType16
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(10, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(11, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 2).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(12, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType17.MaxLength = 60
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 1).CellType = TextCellType17
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 1).Font = Nothing
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType18.MaxLength = 60
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).CellType = TextCellType18
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).Font = Nothing
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).Locked = False
        Me.ssHokensha_1_Sheet1.Cells.Get(13, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 1).CellType = TextCellType17
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 1).Font = Nothing
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        TextCellType19.Static = True
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 2).CellType = TextCellType19
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 2).Font = Nothing
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssHokensha_1_Sheet1.Cells.Get(14, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 1).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType20.MaxLength = 60
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 2).CellType = TextCellType20
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(15, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType21.MaxLength = 60
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 1).CellType = TextCellType21
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 1).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 1).RowSpan = 4
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 2).Border = BevelBorder3
        TextCellType22.Static = True
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 2).CellType = TextCellType22
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssHokensha_1_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        TextCellType23.Static = True
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 1).CellType = TextCellType23
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 1).Font = Nothing
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 2).Border = BevelBorder4
        TextCellType24.Static = True
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 2).CellType = TextCellType24
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 2).Locked = False
        Me.ssHokensha_1_Sheet1.Cells.Get(17, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.DecimalSeparator = "."
        NumberCellType7.MaximumValue = 99999999.99R
        NumberCellType7.MinimumValue = -99999999.99R
        NumberCellType7.Separator = ","
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 1).CellType = NumberCellType7
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 1).Font = Nothing
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.DecimalSeparator = "."
        NumberCellType8.MaximumValue = 99999999.99R
        NumberCellType8.MinimumValue = -99999999.99R
        NumberCellType8.Separator = ","
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 2).CellType = NumberCellType8
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(18, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(19, 0).CellType = TextCellType15
        Me.ssHokensha_1_Sheet1.Cells.Get(19, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_1_Sheet1.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CType(Me.ssHokensha_1_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_1_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssHokensha_1_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).Width = 64.0!
        Me.ssHokensha_1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "計"
        Me.ssHokensha_1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "一般被保険者数"
        Me.ssHokensha_1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "退職被保険者等数"
        CType(Me.ssHokensha_1_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_1_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHokensha_1_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        CType(Me.ssHokensha_1_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.ssHokensha_1_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        CType(Me.ssHokensha_1_Sheet1.Columns.Default, FarPoint.Win.Spread.Column).Width = 64.0!
        Me.ssHokensha_1_Sheet1.Columns.Get(0).Label = "計"
        Me.ssHokensha_1_Sheet1.Columns.Get(0).Width = 139.0!
        Me.ssHokensha_1_Sheet1.Columns.Get(1).Label = "一般被保険者数"
        Me.ssHokensha_1_Sheet1.Columns.Get(1).Width = 139.0!
        Me.ssHokensha_1_Sheet1.Columns.Get(2).Label = "退職被保険者等数"
        Me.ssHokensha_1_Sheet1.Columns.Get(2).Width = 139.0!
        Me.ssHokensha_1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType25.MaxLength = 60
        Me.ssHokensha_1_Sheet1.DefaultStyle.CellType = TextCellType25
        Me.ssHokensha_1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssHokensha_1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssHokensha_1_Sheet1.DefaultStyle.Renderer = TextCellType25
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "　０歳 ～ 　４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(1, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(1, 0).Value = "　５歳 ～ 　９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(2, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(2, 0).Value = "１０歳 ～ １４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(3, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(3, 0).Value = "１５歳 ～ １９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(4, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(4, 0).Value = "２０歳 ～ ２４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(5, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(5, 0).Value = "２５歳 ～ ２９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(6, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(6, 0).Value = "３０歳 ～ ３４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(7, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(7, 0).Value = "３５歳 ～ ３９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(8, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(8, 0).Value = "４０歳 ～ ４４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(9, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(9, 0).Value = "４５歳 ～ ４９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(10, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(10, 0).Value = "５０歳 ～ ５４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(11, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(11, 0).Value = "５５歳 ～ ５９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(12, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(12, 0).Value = "６０歳 ～ ６４歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(13, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(13, 0).Value = "６５歳 ～ ６９歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(14, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(14, 0).Value = "７０歳 ～ ７５歳"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(15, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(15, 0).Value = "計"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(16, 0).RowSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(16, 1).Value = "（再掲）組合員数"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(17, 1).Value = "（再掲）その他"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(18, 0).ColumnSpan = 2
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(18, 0).Value = "（別掲）後期高齢被保険者で ある組合員数"
        Me.ssHokensha_1_Sheet1.RowHeader.Cells.Get(19, 1).Value = "（再掲）７５歳未満"
        CType(Me.ssHokensha_1_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.ssHokensha_1_Sheet1.RowHeader.Columns.Get(0).Width = 17.0!
        Me.ssHokensha_1_Sheet1.RowHeader.Columns.Get(1).Width = 161.0!
        CType(Me.ssHokensha_1_Sheet1.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
        CType(Me.ssHokensha_1_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Height = 14.0!
        CType(Me.ssHokensha_1_Sheet1.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
        Me.ssHokensha_1_Sheet1.Rows.Get(0).Height = 21.0!
        Me.ssHokensha_1_Sheet1.Rows.Get(1).Height = 21.0!
        Me.ssHokensha_1_Sheet1.Rows.Get(2).Height = 21.0!
        Me.ssHokensha_1_Sheet1.Rows.Get(3).Height = 21.0!
        Me.ssHokensha_1_Sheet1.Rows.Get(4).Height = 21.0!
        Me.ssHokensha_1_Sheet1.Rows.Get(5).Height = 21.0!
        Me.ssHokensha_1_Sheet1.Rows.Get(6).Height = 21.0!

    End Sub

End Class
