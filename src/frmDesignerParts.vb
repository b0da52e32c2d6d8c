''' <summary>
''' Parts the designers of frmSetai and frmKumiHyo share to build their controls and grids.
''' </summary>
Module frmDesignerParts
	'コントロールの名前・位置・大きさ・表示文字
	Friend Sub SetCtl(ByVal ctl As System.Windows.Forms.Control, ByVal strName As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, Optional ByVal strText As String = "")
		' Text is always assigned, so a call without strText clears any existing text. SetSpread
		' relies on this for the spread control.
		ctl.Name = strName
		ctl.Location = New System.Drawing.Point(x, y)
		ctl.Size = New System.Drawing.Size(w, h)
		ctl.Text = strText
	End Sub

	'スプレッドと１枚のシートの共通設定（行数・列数、既定のセル型はテキスト、行見出しなし）
	Friend Sub SetSpread(ByVal ss As FarPoint.Win.Spread.FpSpread, ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal strName As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal intRow As Integer, ByVal intCol As Integer)
		Dim txt As New FarPoint.Win.Spread.CellType.TextCellType
		' BeginInit on the spread and the sheet is paired with EndInit at the end, in reverse
		' order, so every setting in between is applied as one batch.
		CType(ss, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(sheet, System.ComponentModel.ISupportInitialize).BeginInit()
		SetCtl(ss, strName, x, y, w, h)
		ss.AccessibleDescription = ""
		ss.AllowUserZoom = False
		ss.AutoClipboard = False
		ss.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
		ss.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
		ss.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
		ss.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
		ss.PaintSelectionHeader = False
		ss.TabStripRatio = 0.6R
		ss.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {sheet})
		' Reset runs after the sheet is added and before any sheet setting, so anything set on the
		' sheet before this call is discarded.
		sheet.Reset()
		sheet.SheetName = "Sheet1"
		' R1C1 style holds only while the settings below run. The sheet is switched back to A1
		' before EndInit.
		sheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		sheet.ColumnCount = intCol
		sheet.RowCount = intRow
		sheet.ColumnHeader.Rows.Get(0).Height = 24.0!
		sheet.Columns.Default.Resizable = False
		sheet.Rows.Default.Height = 16.0!
		sheet.RowHeader.Visible = False
		' Every cell without its own type becomes a text cell limited to 60 characters.
		' SetCurrency can later give whole columns another type.
		txt.MaxLength = 60
		sheet.DefaultStyle.CellType = txt
		sheet.DefaultStyle.Parent = "DataAreaDefault"
		sheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		CType(sheet, System.ComponentModel.ISupportInitialize).EndInit()
		CType(ss, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub

	'入力用スプレッド：Enter・Tab で次のセル（行末は次の行）、Shift+Tab で前のセル
	Friend Sub SetInputKeys(ByVal ss As FarPoint.Win.Spread.FpSpread)
		Dim im As New FarPoint.Win.Spread.InputMap
		' Return and Tab both move to the next column and wrap to the next row at the end of a
		' row.
		im.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		im.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		im.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
		ss.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, im)
		' The same map is used when the spread has focus and when one of its children has it, so
		' the keys act the same while a cell is being edited.
		ss.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, im)
		ss.EditModePermanent = True
		ss.EditModeReplace = True
	End Sub

	'列見出しと列幅（"見出し,幅;見出し,幅;…"）
	Friend Sub SetCols(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal strCols As String)
		Dim i As Integer
		' Example: "Name,80;Code,40" gives column 0 the label "Name" with width 80, and column 1
		' "Code" with width 40. Each entry needs a comma and a numeric width, so an empty string
		' or a trailing ";" raises an error.
		Dim strCol() As String = strCols.Split(";"c)
		For i = 0 To strCol.Length - 1
			sheet.ColumnHeader.Cells.Get(0, i).Value = strCol(i).Split(","c)(0)
			sheet.Columns.Get(i).Label = strCol(i).Split(","c)(0)
			sheet.Columns.Get(i).Width = CSng(strCol(i).Split(","c)(1))
		Next
	End Sub

	'金額セル（右寄せ・桁区切り・小数なし）を列 intCol1～intCol2 に設定（CreateSpread の新規時と同じ範囲）
	Friend Sub SetCurrency(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal intCol1 As Integer, ByVal intCol2 As Integer, ByVal dblMin As Double, ByVal dblMax As Double)
		Dim i As Integer
		Dim cct As New FarPoint.Win.Spread.CellType.CurrencyCellType
		cct.MinimumValue = dblMin
		cct.MaximumValue = dblMax
		cct.ShowSeparator = True
		cct.ShowCurrencySymbol = False
		cct.DecimalPlaces = 0
		cct.Separator = ","
		cct.EnableSubEditor = False
		' The range is inclusive and all the columns share one cell type instance. If intCol1 >
		' intCol2, nothing changes.
		For i = intCol1 To intCol2
			sheet.Columns.Get(i).CellType = cct
			sheet.Columns.Get(i).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
		Next
	End Sub

	'関連番号スプレッドの１行（"番号,番号,…"、空欄は番号なし）に接尾辞を付けて設定
	Friend Sub SetSeq(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal intRow As Integer, ByVal strCodes As String, ByVal strSuffix As String)
		Dim i As Integer
		' Example: "1,,3" with suffix "a" puts "1a" in column 0 and "3a" in column 2. Column 1
		' keeps whatever it held.
		Dim strCode() As String = strCodes.Split(","c)
		For i = 0 To strCode.Length - 1
			If strCode(i) <> "" Then sheet.Cells.Get(intRow, i).Value = strCode(i) & strSuffix
		Next
	End Sub
End Module
