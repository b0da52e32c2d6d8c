<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOutCsvCiSe
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents picCsv As System.Windows.Forms.PictureBox
	Public WithEvents cmdCsv As System.Windows.Forms.Button
    Public WithEvents cmdFileSelect As System.Windows.Forms.Button
    Public WithEvents lblFileName As System.Windows.Forms.Label
    Public WithEvents _fraFileSave_1 As System.Windows.Forms.GroupBox
    Public WithEvents _optList_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optList_1 As System.Windows.Forms.RadioButton
	Public WithEvents cmdSearch As System.Windows.Forms.Button
	Public WithEvents cmbErrKbn As System.Windows.Forms.ComboBox
	Public WithEvents cmbList As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblCnt As System.Windows.Forms.Label
	Public WithEvents lblWarning As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _lblSubTitle_0 As System.Windows.Forms.Label
	Public WithEvents _fraSearch_0 As System.Windows.Forms.GroupBox
	Public WithEvents _lblYajirusi_0 As System.Windows.Forms.Label
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents fraList As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents fraFileSave As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents fraSearch As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents lblSubTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblYajirusi As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents optList As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutCsvCiSe))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim InputMap1 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap2 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap3 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap4 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap5 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap6 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap7 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picCsv = New System.Windows.Forms.PictureBox
        Me.cmdCsv = New System.Windows.Forms.Button
        Me.cmdFileSelect = New System.Windows.Forms.Button
        Me._optList_0 = New System.Windows.Forms.RadioButton
        Me._optList_1 = New System.Windows.Forms.RadioButton
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmbErrKbn = New System.Windows.Forms.ComboBox
        Me.cmbList = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraList = New System.Windows.Forms.GroupBox
        Me._fraFileSave_1 = New System.Windows.Forms.GroupBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me._fraSearch_0 = New System.Windows.Forms.GroupBox
        Me.ssList = New FarPoint.Win.Spread.FpSpread
        Me.ssList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCnt = New System.Windows.Forms.Label
        Me.lblWarning = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._lblSubTitle_0 = New System.Windows.Forms.Label
        Me._lblYajirusi_0 = New System.Windows.Forms.Label
        Me.lblItem = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.fraFileSave = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.fraSearch = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lblSubTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblYajirusi = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optList = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        CType(Me.picCsv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraList.SuspendLayout()
        Me._fraFileSave_1.SuspendLayout()
        Me._fraSearch_0.SuspendLayout()
        CType(Me.ssList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraFileSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYajirusi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picCsv
        '
        Me.picCsv.BackColor = System.Drawing.SystemColors.Window
        Me.picCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCsv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picCsv.Image = CType(resources.GetObject("picCsv.Image"), System.Drawing.Image)
        Me.picCsv.Location = New System.Drawing.Point(12, 651)
        Me.picCsv.Name = "picCsv"
        Me.picCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCsv.Size = New System.Drawing.Size(16, 16)
        Me.picCsv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCsv.TabIndex = 14
        Me.picCsv.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCsv, "CSVファイルを作成します")
        '
        'cmdCsv
        '
        Me.cmdCsv.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCsv.Location = New System.Drawing.Point(3, 647)
        Me.cmdCsv.Name = "cmdCsv"
        Me.cmdCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCsv.Size = New System.Drawing.Size(146, 25)
        Me.cmdCsv.TabIndex = 4
        Me.cmdCsv.Text = "ＣＳＶファイル作成"
        Me.ToolTip1.SetToolTip(Me.cmdCsv, "CSVファイルを作成します")
        Me.cmdCsv.UseVisualStyleBackColor = False
        '
        'cmdFileSelect
        '
        Me.cmdFileSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileSelect.Location = New System.Drawing.Point(666, 17)
        Me.cmdFileSelect.Name = "cmdFileSelect"
        Me.cmdFileSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileSelect.Size = New System.Drawing.Size(26, 20)
        Me.cmdFileSelect.TabIndex = 3
        Me.cmdFileSelect.Text = "…"
        Me.ToolTip1.SetToolTip(Me.cmdFileSelect, "ﾌｧｲﾙの保存場所を選択します")
        Me.cmdFileSelect.UseVisualStyleBackColor = False
        '
        '_optList_0
        '
        Me._optList_0.Appearance = System.Windows.Forms.Appearance.Button
        Me._optList_0.BackColor = System.Drawing.SystemColors.Control
        Me._optList_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optList_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optList.SetIndex(Me._optList_0, CType(0, Short))
        Me._optList_0.Location = New System.Drawing.Point(12, 17)
        Me._optList_0.Name = "_optList_0"
        Me._optList_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optList_0.Size = New System.Drawing.Size(100, 25)
        Me._optList_0.TabIndex = 1
        Me._optList_0.TabStop = True
        Me._optList_0.Text = "保険者票"
        Me._optList_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me._optList_0, "市町村票を選択します")
        Me._optList_0.UseVisualStyleBackColor = False
        '
        '_optList_1
        '
        Me._optList_1.Appearance = System.Windows.Forms.Appearance.Button
        Me._optList_1.BackColor = System.Drawing.SystemColors.Control
        Me._optList_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optList_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optList.SetIndex(Me._optList_1, CType(1, Short))
        Me._optList_1.Location = New System.Drawing.Point(116, 16)
        Me._optList_1.Name = "_optList_1"
        Me._optList_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optList_1.Size = New System.Drawing.Size(100, 25)
        Me._optList_1.TabIndex = 2
        Me._optList_1.TabStop = True
        Me._optList_1.Text = "世帯票"
        Me._optList_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me._optList_1, "世帯票を選択します")
        Me._optList_1.UseVisualStyleBackColor = False
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearch.Location = New System.Drawing.Point(626, 15)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSearch.Size = New System.Drawing.Size(62, 25)
        Me.cmdSearch.TabIndex = 7
        Me.cmdSearch.TabStop = False
        Me.cmdSearch.Text = "検索"
        Me.ToolTip1.SetToolTip(Me.cmdSearch, "左記条件にて検索します")
        Me.cmdSearch.UseVisualStyleBackColor = False
        Me.cmdSearch.Visible = False
        '
        'cmbErrKbn
        '
        Me.cmbErrKbn.BackColor = System.Drawing.SystemColors.Window
        Me.cmbErrKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbErrKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErrKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbErrKbn.Items.AddRange(New Object() {"指定なし", "0 正常", "1 警告", "2 エラー"})
        Me.cmbErrKbn.Location = New System.Drawing.Point(550, 17)
        Me.cmbErrKbn.Name = "cmbErrKbn"
        Me.cmbErrKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbErrKbn.Size = New System.Drawing.Size(77, 20)
        Me.cmbErrKbn.TabIndex = 6
        Me.cmbErrKbn.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbErrKbn, "エラー区分を選択します")
        Me.cmbErrKbn.Visible = False
        '
        'cmbList
        '
        Me.cmbList.BackColor = System.Drawing.SystemColors.Window
        Me.cmbList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbList.Items.AddRange(New Object() {"指定なし", "1 入院", "2 入院外", "3 歯科", "4 調剤"})
        Me.cmbList.Location = New System.Drawing.Point(406, 17)
        Me.cmbList.Name = "cmbList"
        Me.cmbList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbList.Size = New System.Drawing.Size(85, 20)
        Me.cmbList.TabIndex = 5
        Me.cmbList.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbList, "調査票を選択します")
        Me.cmbList.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(573, 647)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "保険者一覧画面へ戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'fraList
        '
        Me.fraList.BackColor = System.Drawing.SystemColors.Control
        Me.fraList.Controls.Add(Me._fraFileSave_1)
        Me.fraList.Controls.Add(Me._fraSearch_0)
        Me.fraList.Controls.Add(Me._lblYajirusi_0)
        Me.fraList.Controls.Add(Me.lblItem)
        Me.fraList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraList.Location = New System.Drawing.Point(0, 20)
        Me.fraList.Name = "fraList"
        Me.fraList.Padding = New System.Windows.Forms.Padding(0)
        Me.fraList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraList.Size = New System.Drawing.Size(718, 624)
        Me.fraList.TabIndex = 9
        Me.fraList.TabStop = False
        '
        '_fraFileSave_1
        '
        Me._fraFileSave_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraFileSave_1.Controls.Add(Me.cmdFileSelect)
        Me._fraFileSave_1.Controls.Add(Me.lblFileName)
        Me._fraFileSave_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._fraFileSave_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFileSave.SetIndex(Me._fraFileSave_1, CType(1, Short))
        Me._fraFileSave_1.Location = New System.Drawing.Point(8, 563)
        Me._fraFileSave_1.Name = "_fraFileSave_1"
        Me._fraFileSave_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFileSave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFileSave_1.Size = New System.Drawing.Size(701, 53)
        Me._fraFileSave_1.TabIndex = 15
        Me._fraFileSave_1.TabStop = False
        Me._fraFileSave_1.Text = "CSVファイルの保存場所"
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileName.Location = New System.Drawing.Point(8, 17)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileName.Size = New System.Drawing.Size(659, 28)
        Me.lblFileName.TabIndex = 16
        '
        '_fraSearch_0
        '
        Me._fraSearch_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraSearch_0.Controls.Add(Me.ssList)
        Me._fraSearch_0.Controls.Add(Me._optList_0)
        Me._fraSearch_0.Controls.Add(Me._optList_1)
        Me._fraSearch_0.Controls.Add(Me.cmdSearch)
        Me._fraSearch_0.Controls.Add(Me.cmbErrKbn)
        Me._fraSearch_0.Controls.Add(Me.cmbList)
        Me._fraSearch_0.Controls.Add(Me.Label2)
        Me._fraSearch_0.Controls.Add(Me.lblCnt)
        Me._fraSearch_0.Controls.Add(Me.lblWarning)
        Me._fraSearch_0.Controls.Add(Me.Label3)
        Me._fraSearch_0.Controls.Add(Me._lblSubTitle_0)
        Me._fraSearch_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._fraSearch_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraSearch.SetIndex(Me._fraSearch_0, CType(0, Short))
        Me._fraSearch_0.Location = New System.Drawing.Point(8, 13)
        Me._fraSearch_0.Name = "_fraSearch_0"
        Me._fraSearch_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraSearch_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraSearch_0.Size = New System.Drawing.Size(701, 538)
        Me._fraSearch_0.TabIndex = 10
        Me._fraSearch_0.TabStop = False
        Me._fraSearch_0.Text = "出力調査票一覧"
        '
        'ssList
        '
        Me.ssList.AccessibleDescription = "ssList, Sheet1, Row 0, Column 0"
        Me.ssList.AllowUserZoom = False
        Me.ssList.AutoClipboard = False
        Me.ssList.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.ssList.Location = New System.Drawing.Point(12, 47)
        Me.ssList.Name = "ssList"
        Me.ssList.PaintSelectionHeader = False
        Me.ssList.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssList.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Vertical
        Me.ssList.ScrollTipPolicy = FarPoint.Win.Spread.ScrollTipPolicy.Vertical
        Me.ssList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_Sheet1})
        Me.ssList.Size = New System.Drawing.Size(675, 470)
        Me.ssList.TabIndex = 21
        Me.ssList.TabStop = False
        Me.ssList.TabStripRatio = 0.6
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssList.TextTipAppearance = TipAppearance1
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap1)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap2)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap3)
        InputMap4.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap4)
        InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap5)
        InputMap6.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap6)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectPreviousPageOfItems)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectNextPageOfItems)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectFirstItem)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectLastItem)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousRow)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextRow)
        Me.ssList.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap7)
        Me.ssList.SetViewportLeftColumn(0, 0, 6)
        Me.ssList.SetActiveViewport(0, 0, -1)
        '
        'ssList_Sheet1
        '
        Me.ssList_Sheet1.Reset()
        Me.ssList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.ssList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssList_Sheet1.ColumnCount = 9
        Me.ssList_Sheet1.RowCount = SSLIST_ROW_CNT
        TextCellType1.MaxLength = 60
        Me.ssList_Sheet1.Cells.Get(2, 2).CellType = TextCellType1
        Me.ssList_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssList_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.ssList_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "保険者番号"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "保険者名"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "ナンバリング番号"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "抽出番号"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "エラー区分"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "更新日時"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "SEQ"
        Me.ssList_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.ssList_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
        Me.ssList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ssList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.ssList_Sheet1.ColumnHeader.Rows.Get(0).Height = 15.0!
        Me.ssList_Sheet1.Columns.Default.CanFocus = False
        Me.ssList_Sheet1.Columns.Default.Resizable = False
        Me.ssList_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.[None]
        Me.ssList_Sheet1.Columns.Default.TabStop = False
        TextCellType2.MaxLength = 3
        Me.ssList_Sheet1.Columns.Get(0).CellType = TextCellType2
        Me.ssList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_Sheet1.Columns.Get(0).Label = "保険者番号"
        Me.ssList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssList_Sheet1.Columns.Get(0).Width = 67.0!
        Me.ssList_Sheet1.Columns.Get(1).Label = "保険者名"
        Me.ssList_Sheet1.Columns.Get(1).Width = 193.0!
        Me.ssList_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.ssList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_Sheet1.Columns.Get(2).Label = "ナンバリング番号"
        Me.ssList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssList_Sheet1.Columns.Get(2).Width = 103.0!
        Me.ssList_Sheet1.Columns.Get(3).CellType = TextCellType1
        Me.ssList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ssList_Sheet1.Columns.Get(3).Label = "抽出番号"
        Me.ssList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssList_Sheet1.Columns.Get(3).Width = 73.0!
        TextCellType3.MaxLength = 60
        Me.ssList_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.ssList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssList_Sheet1.Columns.Get(4).Label = "エラー区分"
        Me.ssList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssList_Sheet1.Columns.Get(4).Width = 73.0!
        Me.ssList_Sheet1.Columns.Get(5).Label = "更新日時"
        Me.ssList_Sheet1.Columns.Get(5).Width = 114.0!
        Me.ssList_Sheet1.Columns.Get(6).Label = "SEQ"
        Me.ssList_Sheet1.Columns.Get(6).Width = 72.0!
        Me.ssList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ssList_Sheet1.DefaultStyle.CanFocus = False
        TextCellType4.MaxLength = 60
        Me.ssList_Sheet1.DefaultStyle.CellType = TextCellType4
        Me.ssList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssList_Sheet1.DefaultStyle.Renderer = TextCellType4
        Me.ssList_Sheet1.DefaultStyle.TabStop = False
        Me.ssList_Sheet1.FrozenColumnCount = 6
        Me.ssList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.ssList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ssList_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.ssList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ssList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.ssList_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.ssList_Sheet1.Rows.Default.CanFocus = False
        Me.ssList_Sheet1.Rows.Default.Height = 14.0!
        Me.ssList_Sheet1.Rows.Default.Resizable = False
        Me.ssList_Sheet1.Rows.Default.TabStop = False
        Me.ssList_Sheet1.Rows.Get(0).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(1).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(2).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(3).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(4).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(5).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(6).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(7).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(8).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(9).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(10).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(11).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(12).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(13).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(14).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(15).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(16).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(17).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(18).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(19).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(20).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(21).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(22).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(23).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(24).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(25).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(26).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(27).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(28).Height = 15.0!
        Me.ssList_Sheet1.Rows.Get(29).Height = 15.0!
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(50, 521)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "件"
        '
        'lblCnt
        '
        Me.lblCnt.BackColor = System.Drawing.Color.White
        Me.lblCnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCnt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCnt.Location = New System.Drawing.Point(9, 520)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCnt.Size = New System.Drawing.Size(37, 13)
        Me.lblCnt.TabIndex = 19
        Me.lblCnt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWarning
        '
        Me.lblWarning.AutoSize = True
        Me.lblWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWarning.ForeColor = System.Drawing.Color.Blue
        Me.lblWarning.Location = New System.Drawing.Point(207, 520)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarning.Size = New System.Drawing.Size(363, 12)
        Me.lblWarning.TabIndex = 18
        Me.lblWarning.Text = "※青文字 = 都道府県、又は、保険者番号が基本情報と不一致してます"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(368, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "調査票"
        Me.Label3.Visible = False
        '
        '_lblSubTitle_0
        '
        Me._lblSubTitle_0.AutoSize = True
        Me._lblSubTitle_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSubTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSubTitle_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubTitle.SetIndex(Me._lblSubTitle_0, CType(0, Short))
        Me._lblSubTitle_0.Location = New System.Drawing.Point(493, 21)
        Me._lblSubTitle_0.Name = "_lblSubTitle_0"
        Me._lblSubTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSubTitle_0.Size = New System.Drawing.Size(62, 12)
        Me._lblSubTitle_0.TabIndex = 11
        Me._lblSubTitle_0.Text = "エラー区分"
        Me._lblSubTitle_0.Visible = False
        '
        '_lblYajirusi_0
        '
        Me._lblYajirusi_0.AutoSize = True
        Me._lblYajirusi_0.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblYajirusi_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblYajirusi.SetIndex(Me._lblYajirusi_0, CType(0, Short))
        Me._lblYajirusi_0.Location = New System.Drawing.Point(360, 551)
        Me._lblYajirusi_0.Name = "_lblYajirusi_0"
        Me._lblYajirusi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_0.Size = New System.Drawing.Size(22, 15)
        Me._lblYajirusi_0.TabIndex = 21
        Me._lblYajirusi_0.Text = "▼"
        '
        'lblItem
        '
        Me.lblItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(354, 2)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 13
        Me.lblItem.Text = "平成20年度　北海道"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblTitle.Size = New System.Drawing.Size(719, 20)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "出力調査票一覧"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmOutCsvCiSe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(720, 674)
        Me.Controls.Add(Me.picCsv)
        Me.Controls.Add(Me.cmdCsv)
        Me.Controls.Add(Me.fraList)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(63, 115)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutCsvCiSe"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picCsv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraList.ResumeLayout(False)
        Me.fraList.PerformLayout()
        Me._fraFileSave_1.ResumeLayout(False)
        Me._fraSearch_0.ResumeLayout(False)
        Me._fraSearch_0.PerformLayout()
        CType(Me.ssList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraFileSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYajirusi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents ssList As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssList_Sheet1 As FarPoint.Win.Spread.SheetView
#End Region
End Class
