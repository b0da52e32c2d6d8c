<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelect
#Region "Windows フォーム デザイナ生成コード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents picPrint As System.Windows.Forms.PictureBox
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdSearch As System.Windows.Forms.Button
	Public WithEvents cmbErrKbn As System.Windows.Forms.ComboBox
	Public WithEvents cmbList As System.Windows.Forms.ComboBox
	Public WithEvents lblListName As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _lblSubTitle_0 As System.Windows.Forms.Label
	Public WithEvents _fraSearch_0 As System.Windows.Forms.GroupBox
	Public WithEvents lblWarning As System.Windows.Forms.Label
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents lblCnt As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents fraList As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblSagyouKbn As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents fraSearch As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lblSubTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelect))
		Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
		Dim InputMap1 As FarPoint.Win.Spread.InputMap
		Dim InputMap1_Parent As FarPoint.Win.Spread.InputMap
		Dim InputMap2 As FarPoint.Win.Spread.InputMap
		Dim InputMap2_Parent As FarPoint.Win.Spread.InputMap
		Dim InputMap3 As FarPoint.Win.Spread.InputMap
		Dim InputMap3_Parent As FarPoint.Win.Spread.InputMap
		Dim InputMap4 As FarPoint.Win.Spread.InputMap
		Dim InputMap4_Parent As FarPoint.Win.Spread.InputMap
		Dim InputMap5 As FarPoint.Win.Spread.InputMap
		Dim InputMap5_Parent As FarPoint.Win.Spread.InputMap
		Dim InputMap6 As FarPoint.Win.Spread.InputMap
		Dim InputMap6_Parent As FarPoint.Win.Spread.InputMap
		Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdDel = New System.Windows.Forms.Button()
		Me.picPrint = New System.Windows.Forms.PictureBox()
		Me.cmdPrint = New System.Windows.Forms.Button()
		Me.cmdSearch = New System.Windows.Forms.Button()
		Me.cmbErrKbn = New System.Windows.Forms.ComboBox()
		Me.cmbList = New System.Windows.Forms.ComboBox()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.fraList = New System.Windows.Forms.GroupBox()
		Me.ssList = New FarPoint.Win.Spread.FpSpread()
		Me.ssList_Sheet1 = New FarPoint.Win.Spread.SheetView()
		Me._fraSearch_0 = New System.Windows.Forms.GroupBox()
		Me.lblListName = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me._lblSubTitle_0 = New System.Windows.Forms.Label()
		Me.lblWarning = New System.Windows.Forms.Label()
		Me.lblItem = New System.Windows.Forms.Label()
		Me.lblCnt = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblSagyouKbn = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.fraSearch = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lblSubTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		InputMap1 = New FarPoint.Win.Spread.InputMap()
		InputMap1_Parent = New FarPoint.Win.Spread.InputMap()
		InputMap2 = New FarPoint.Win.Spread.InputMap()
		InputMap2_Parent = New FarPoint.Win.Spread.InputMap()
		InputMap3 = New FarPoint.Win.Spread.InputMap()
		InputMap3_Parent = New FarPoint.Win.Spread.InputMap()
		InputMap4 = New FarPoint.Win.Spread.InputMap()
		InputMap4_Parent = New FarPoint.Win.Spread.InputMap()
		InputMap5 = New FarPoint.Win.Spread.InputMap()
		InputMap5_Parent = New FarPoint.Win.Spread.InputMap()
		InputMap6 = New FarPoint.Win.Spread.InputMap()
		InputMap6_Parent = New FarPoint.Win.Spread.InputMap()
		CType(Me.picPrint, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraList.SuspendLayout()
		CType(Me.ssList, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ssList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._fraSearch_0.SuspendLayout()
		CType(Me.fraSearch, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdDel
		'
		Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDel.Location = New System.Drawing.Point(210, 580)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDel.Size = New System.Drawing.Size(146, 25)
		Me.cmdDel.TabIndex = 4
		Me.cmdDel.Text = "不一致分一括削除"
		Me.ToolTip1.SetToolTip(Me.cmdDel, "不一致分を一括削除します")
		Me.cmdDel.UseVisualStyleBackColor = False
		'
		'picPrint
		'
		Me.picPrint.BackColor = System.Drawing.SystemColors.Window
		Me.picPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.picPrint.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picPrint.Image = CType(resources.GetObject("picPrint.Image"), System.Drawing.Image)
		Me.picPrint.Location = New System.Drawing.Point(12, 585)
		Me.picPrint.Name = "picPrint"
		Me.picPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picPrint.Size = New System.Drawing.Size(16, 15)
		Me.picPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPrint.TabIndex = 16
		Me.picPrint.TabStop = False
		Me.ToolTip1.SetToolTip(Me.picPrint, "上記の調査票を印刷します")
		'
		'cmdPrint
		'
		Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrint.Location = New System.Drawing.Point(3, 580)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrint.Size = New System.Drawing.Size(146, 25)
		Me.cmdPrint.TabIndex = 3
		Me.cmdPrint.Text = "調査票印刷"
		Me.ToolTip1.SetToolTip(Me.cmdPrint, "上記の調査票を印刷します")
		Me.cmdPrint.UseVisualStyleBackColor = False
		'
		'cmdSearch
		'
		Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSearch.Location = New System.Drawing.Point(427, 15)
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSearch.Size = New System.Drawing.Size(49, 25)
		Me.cmdSearch.TabIndex = 2
		Me.cmdSearch.TabStop = False
		Me.cmdSearch.Text = "最新"
		Me.ToolTip1.SetToolTip(Me.cmdSearch, "最新状態を表示します")
		Me.cmdSearch.UseVisualStyleBackColor = False
		'
		'cmbErrKbn
		'
		Me.cmbErrKbn.BackColor = System.Drawing.SystemColors.Window
		Me.cmbErrKbn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbErrKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbErrKbn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbErrKbn.Items.AddRange(New Object() {"指定なし", "0 正常", "1 警告", "2 エラー"})
		Me.cmbErrKbn.Location = New System.Drawing.Point(278, 17)
		Me.cmbErrKbn.Name = "cmbErrKbn"
		Me.cmbErrKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbErrKbn.Size = New System.Drawing.Size(94, 20)
		Me.cmbErrKbn.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmbErrKbn, "エラー区分を選択します")
		'
		'cmbList
		'
		Me.cmbList.BackColor = System.Drawing.SystemColors.Window
		Me.cmbList.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbList.Items.AddRange(New Object() {"指定なし", "1 入院", "2 入院外", "3 歯科", "4 調剤"})
		Me.cmbList.Location = New System.Drawing.Point(80, 17)
		Me.cmbList.Name = "cmbList"
		Me.cmbList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbList.Size = New System.Drawing.Size(94, 20)
		Me.cmbList.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.cmbList, "調査票を選択します")
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(358, 580)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
		Me.cmdCancel.TabIndex = 5
		Me.cmdCancel.Text = "戻る"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "作業区分画面へ戻ります")
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'fraList
		'
		Me.fraList.BackColor = System.Drawing.SystemColors.Control
		Me.fraList.Controls.Add(Me.ssList)
		Me.fraList.Controls.Add(Me._fraSearch_0)
		Me.fraList.Controls.Add(Me.lblWarning)
		Me.fraList.Controls.Add(Me.lblItem)
		Me.fraList.Controls.Add(Me.lblCnt)
		Me.fraList.Controls.Add(Me.Label2)
		Me.fraList.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fraList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraList.Location = New System.Drawing.Point(0, 20)
		Me.fraList.Name = "fraList"
		Me.fraList.Padding = New System.Windows.Forms.Padding(0)
		Me.fraList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraList.Size = New System.Drawing.Size(506, 557)
		Me.fraList.TabIndex = 7
		Me.fraList.TabStop = False
		'
		'ssList
		'
		Me.ssList.AccessibleDescription = ""
		Me.ssList.AllowUserZoom = False
		Me.ssList.AutoClipboard = False
		Me.ssList.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
		Me.ssList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
		Me.ssList.Location = New System.Drawing.Point(8, 64)
		Me.ssList.Name = "ssList"
		Me.ssList.PaintSelectionHeader = False
		Me.ssList.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
		Me.ssList.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Vertical
		Me.ssList.ScrollTipPolicy = FarPoint.Win.Spread.ScrollTipPolicy.Vertical
		Me.ssList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_Sheet1})
		Me.ssList.Size = New System.Drawing.Size(489, 470)
		Me.ssList.TabIndex = 18
		Me.ssList.TabStop = False
		Me.ssList.TabStripRatio = 0.6R
		TipAppearance1.BackColor = System.Drawing.SystemColors.Info
		TipAppearance1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
		TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
		Me.ssList.TextTipAppearance = TipAppearance1
		Me.ssList.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.V, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.X, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.SelectRow)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
		InputMap1_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
		InputMap1.Parent = InputMap1_Parent
		Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap1)
		InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap2_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
		InputMap2_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
		InputMap2_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
		InputMap2_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
		InputMap2.Parent = InputMap2_Parent
		Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap2)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
		InputMap3_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
		InputMap3.Parent = InputMap3_Parent
		Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap3)
		InputMap4.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfRows)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfRows)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfColumns)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfColumns)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToFirstColumn)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToLastColumn)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToFirstCell)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ExtendToLastCell)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.SelectColumn)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.SelectSheet)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.CSEStopEditing)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
		InputMap4_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
		InputMap4.Parent = InputMap4_Parent
		Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap4)
		InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
		InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousRow)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextRow)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousPageOfRows)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextPageOfRows)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousPageOfColumns)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToNextPageOfColumns)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToFirstColumn)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToLastColumn)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToFirstCell)
		InputMap5_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToLastCell)
		InputMap5.Parent = InputMap5_Parent
		Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap5)
		InputMap6.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.CSEStopEditing)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
		InputMap6_Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
		InputMap6.Parent = InputMap6_Parent
		Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap6)
		Me.ssList.SetViewportLeftColumn(0, 0, 5)
		Me.ssList.SetActiveViewport(0, 0, -1)
		'
		'ssList_Sheet1
		'
		Me.ssList_Sheet1.Reset()
		Me.ssList_Sheet1.SheetName = "Sheet1"
		'Formulas and custom names must be loaded with R1C1 reference style
		Me.ssList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.ssList_Sheet1.ColumnCount = 5
		Me.ssList_Sheet1.RowCount = Me.SSLIST_ROW_CNT
		Me.ssList_Sheet1.ColumnFooter.Columns.Default.Resizable = False
		Me.ssList_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
		Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "ナンバリング番号"
		Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "抽出番号"
		Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "エラー区分"
		Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "更新日時"
		Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "SEQ"
		Me.ssList_Sheet1.ColumnHeader.Columns.Default.Resizable = False
		Me.ssList_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
		Me.ssList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.ssList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.ssList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
		Me.ssList_Sheet1.ColumnHeader.Rows.Get(0).Height = 15.0!
		Me.ssList_Sheet1.Columns.Default.Resizable = False
		Me.ssList_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
		TextCellType1.MaxLength = 60
		Me.ssList_Sheet1.Columns.Get(0).CellType = TextCellType1
		Me.ssList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.ssList_Sheet1.Columns.Get(0).Label = "ナンバリング番号"
		Me.ssList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
		Me.ssList_Sheet1.Columns.Get(0).Width = 129.0!
		Me.ssList_Sheet1.Columns.Get(1).CellType = TextCellType1
		Me.ssList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.ssList_Sheet1.Columns.Get(1).Label = "抽出番号"
		Me.ssList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
		Me.ssList_Sheet1.Columns.Get(1).Width = 79.0!
		TextCellType2.MaxLength = 60
		Me.ssList_Sheet1.Columns.Get(2).CellType = TextCellType2
		Me.ssList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.ssList_Sheet1.Columns.Get(2).Label = "エラー区分"
		Me.ssList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
		Me.ssList_Sheet1.Columns.Get(2).Width = 94.0!
		Me.ssList_Sheet1.Columns.Get(3).Label = "更新日時"
		Me.ssList_Sheet1.Columns.Get(3).Width = 135.0!
		Me.ssList_Sheet1.Columns.Get(4).Label = "SEQ"
		Me.ssList_Sheet1.Columns.Get(4).Width = 72.0!
		Me.ssList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
		TextCellType3.MaxLength = 60
		Me.ssList_Sheet1.DefaultStyle.CellType = TextCellType3
		Me.ssList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.ssList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
		Me.ssList_Sheet1.DefaultStyle.Renderer = TextCellType3
		Me.ssList_Sheet1.FrozenColumnCount = 5
		Me.ssList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
		Me.ssList_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.ssList_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
		Me.ssList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.ssList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.ssList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
		Me.ssList_Sheet1.RowHeader.Rows.Default.Resizable = False
		Me.ssList_Sheet1.Rows.Default.Height = 15.0!
		Me.ssList_Sheet1.Rows.Default.Resizable = False
		Me.ssList_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.ssList_Sheet1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ssList_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
		Me.ssList_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.None
		Me.ssList_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
		Me.ssList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.ssList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.ssList_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
		Me.ssList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'_fraSearch_0
		'
		Me._fraSearch_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraSearch_0.Controls.Add(Me.cmdSearch)
		Me._fraSearch_0.Controls.Add(Me.cmbErrKbn)
		Me._fraSearch_0.Controls.Add(Me.cmbList)
		Me._fraSearch_0.Controls.Add(Me.lblListName)
		Me._fraSearch_0.Controls.Add(Me.Label3)
		Me._fraSearch_0.Controls.Add(Me._lblSubTitle_0)
		Me._fraSearch_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._fraSearch_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.fraSearch.SetIndex(Me._fraSearch_0, CType(0, Short))
		Me._fraSearch_0.Location = New System.Drawing.Point(8, 14)
		Me._fraSearch_0.Name = "_fraSearch_0"
		Me._fraSearch_0.Padding = New System.Windows.Forms.Padding(0)
		Me._fraSearch_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraSearch_0.Size = New System.Drawing.Size(490, 47)
		Me._fraSearch_0.TabIndex = 9
		Me._fraSearch_0.TabStop = False
		Me._fraSearch_0.Text = "検索条件"
		'
		'lblListName
		'
		Me.lblListName.BackColor = System.Drawing.Color.Transparent
		Me.lblListName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblListName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblListName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblListName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.lblListName.Location = New System.Drawing.Point(80, 17)
		Me.lblListName.Name = "lblListName"
		Me.lblListName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblListName.Size = New System.Drawing.Size(93, 20)
		Me.lblListName.TabIndex = 18
		Me.lblListName.Text = "市町村票"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(32, 21)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(41, 12)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "調査票"
		'
		'_lblSubTitle_0
		'
		Me._lblSubTitle_0.AutoSize = True
		Me._lblSubTitle_0.BackColor = System.Drawing.Color.Transparent
		Me._lblSubTitle_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSubTitle_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSubTitle.SetIndex(Me._lblSubTitle_0, CType(0, Short))
		Me._lblSubTitle_0.Location = New System.Drawing.Point(209, 21)
		Me._lblSubTitle_0.Name = "_lblSubTitle_0"
		Me._lblSubTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSubTitle_0.Size = New System.Drawing.Size(62, 12)
		Me._lblSubTitle_0.TabIndex = 10
		Me._lblSubTitle_0.Text = "エラー区分"
		'
		'lblWarning
		'
		Me.lblWarning.AutoSize = True
		Me.lblWarning.BackColor = System.Drawing.Color.Transparent
		Me.lblWarning.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWarning.ForeColor = System.Drawing.Color.Blue
		Me.lblWarning.Location = New System.Drawing.Point(115, 536)
		Me.lblWarning.Name = "lblWarning"
		Me.lblWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWarning.Size = New System.Drawing.Size(382, 12)
		Me.lblWarning.TabIndex = 17
		Me.lblWarning.Text = "※青文字 = 都道府県、又は、保険者番号が基本情報と不一致してます"
		Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblItem
		'
		Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.lblItem.BackColor = System.Drawing.Color.Transparent
		Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblItem.Location = New System.Drawing.Point(141, 2)
		Me.lblItem.Name = "lblItem"
		Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblItem.Size = New System.Drawing.Size(350, 12)
		Me.lblItem.TabIndex = 14
		Me.lblItem.Text = "hokensya"
		Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCnt
		'
		Me.lblCnt.BackColor = System.Drawing.Color.White
		Me.lblCnt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCnt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCnt.Location = New System.Drawing.Point(5, 536)
		Me.lblCnt.Name = "lblCnt"
		Me.lblCnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCnt.Size = New System.Drawing.Size(37, 13)
		Me.lblCnt.TabIndex = 13
		Me.lblCnt.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(44, 536)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(17, 12)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = "件"
		'
		'lblSagyouKbn
		'
		Me.lblSagyouKbn.BackColor = System.Drawing.SystemColors.Control
		Me.lblSagyouKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSagyouKbn.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSagyouKbn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblSagyouKbn.ForeColor = System.Drawing.Color.Black
		Me.lblSagyouKbn.Location = New System.Drawing.Point(416, 0)
		Me.lblSagyouKbn.Name = "lblSagyouKbn"
		Me.lblSagyouKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSagyouKbn.Size = New System.Drawing.Size(91, 20)
		Me.lblSagyouKbn.TabIndex = 15
		Me.lblSagyouKbn.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
		Me.lblTitle.Size = New System.Drawing.Size(507, 20)
		Me.lblTitle.TabIndex = 6
		Me.lblTitle.Text = "調査票登録　データ検索"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmSelect
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(507, 607)
		Me.Controls.Add(Me.picPrint)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.fraList)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.lblSagyouKbn)
		Me.Controls.Add(Me.lblTitle)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(63, 115)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSelect"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.picPrint, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraList.ResumeLayout(False)
		Me.fraList.PerformLayout()
		CType(Me.ssList, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ssList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me._fraSearch_0.ResumeLayout(False)
		Me._fraSearch_0.PerformLayout()
		CType(Me.fraSearch, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
	Friend WithEvents ssList As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssList_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
