Partial Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで必要です。"

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHokenshaHyo))
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCal = New System.Windows.Forms.Button
        Me.cmdErrALL = New System.Windows.Forms.Button
        Me.cmdList = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me._cmdHistory_1 = New System.Windows.Forms.Button
        Me._cmdHistory_0 = New System.Windows.Forms.Button
        Me.cmdChk = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.ssErrLst = New FarPoint.Win.Spread.FpSpread
        Me.ssErrLst_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fraHokensha = New System.Windows.Forms.Panel
        Me._Frame2_7 = New System.Windows.Forms.Panel
        Me._Label3_7 = New System.Windows.Forms.Label
        Me._Frame2_6 = New System.Windows.Forms.Panel
        Me._Label3_6 = New System.Windows.Forms.Label
        Me._Frame2_5 = New System.Windows.Forms.Panel
        Me._Label3_5 = New System.Windows.Forms.Label
        Me._Frame2_3 = New System.Windows.Forms.Panel
        Me._Label3_4 = New System.Windows.Forms.Label
        Me._Frame2_2 = New System.Windows.Forms.Panel
        Me._Label3_2 = New System.Windows.Forms.Label
        Me._Frame2_1 = New System.Windows.Forms.Panel
        Me._Label3_1 = New System.Windows.Forms.Label
        Me._Frame2_0 = New System.Windows.Forms.Panel
        Me._Label3_0 = New System.Windows.Forms.Label
        Me.fraKumiSub = New System.Windows.Forms.Panel
        Me.ssHokensha_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssHokensha_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssTitle = New FarPoint.Win.Spread.FpSpread
        Me.ssTitle_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssHokensha_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssHokensha_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssHeader = New FarPoint.Win.Spread.FpSpread
        Me.ssHeader_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me._Frame2_4 = New System.Windows.Forms.Panel
        Me._Label3_3 = New System.Windows.Forms.Label
        Me.fraErr = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.picErr = New System.Windows.Forms.Panel
        Me.vsbErrMsg = New System.Windows.Forms.VScrollBar
        Me.lblErrMsg2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblErrCnt_1 = New System.Windows.Forms.Label
        Me.lblErrTitle = New System.Windows.Forms.Label
        Me.lblErrMsg1 = New System.Windows.Forms.Label
        Me.lblErrCnt_0 = New System.Windows.Forms.Label
        Me.fraErrCntKumi = New System.Windows.Forms.GroupBox
        Me.ssErrCntHokensha_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntHokensha_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntHokensha_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntHokensha_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntHokensha_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntHokensha_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fraSeqKumi = New System.Windows.Forms.GroupBox
        Me.ssSeqHokensha_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqHokensha_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqHokensha_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqHokensha_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqHokensha_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqHokensha_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblPrefecture = New System.Windows.Forms.Label
        Me.lblList = New System.Windows.Forms.Label
        Me.lblAssoc = New System.Windows.Forms.Label
        Me.lblErrKbn = New System.Windows.Forms.Label
        Me.lblUpdateTitle = New System.Windows.Forms.Label
        Me.lblBango = New System.Windows.Forms.Label
        Me.lblBangoTitle = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblSagyouKbn = New System.Windows.Forms.Label
        Me.lblItem = New System.Windows.Forms.Label
        Me.lblHistory = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Frame2 = New Microsoft.VisualBasic.Compatibility.VB6.PanelArray(Me.components)
        Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmdHistory = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblErrCnt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ssHokensha_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssHokensha_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Dim InputMap13 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap14 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap15 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap16 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap17 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap18 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap19 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap20 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap21 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap22 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap23 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap24 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        Dim InputMap1 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap1.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap2 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap2.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap3 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap3.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap4 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap4.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap5 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap5.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap6 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap6.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap7 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap7.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap8 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap8.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap9 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap9.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap10 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap10.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap11 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap11.Parent = New FarPoint.Win.Spread.InputMap
        Dim InputMap12 As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        InputMap12.Parent = New FarPoint.Win.Spread.InputMap
        CType(Me.ssErrLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssErrLst_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHokensha.SuspendLayout()
        Me._Frame2_7.SuspendLayout()
        Me._Frame2_6.SuspendLayout()
        Me._Frame2_5.SuspendLayout()
        Me._Frame2_3.SuspendLayout()
        Me._Frame2_2.SuspendLayout()
        Me._Frame2_1.SuspendLayout()
        Me._Frame2_0.SuspendLayout()
        CType(Me.ssHokensha_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHokensha_2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssTitle_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHokensha_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHokensha_1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHeader_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame2_4.SuspendLayout()
        Me.fraErr.SuspendLayout()
        Me.picErr.SuspendLayout()
        Me.fraErrCntKumi.SuspendLayout()
        CType(Me.ssErrCntHokensha_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssErrCntHokensha_2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssErrCntHokensha_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssErrCntHokensha_1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssErrCntHokensha_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssErrCntHokensha_0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSeqKumi.SuspendLayout()
        CType(Me.ssSeqHokensha_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssSeqHokensha_2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssSeqHokensha_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssSeqHokensha_1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssSeqHokensha_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssSeqHokensha_0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblErrCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHokensha_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssHokensha_0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCal
        '
        Me.cmdCal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCal.Location = New System.Drawing.Point(103, 688)
        Me.cmdCal.Name = "cmdCal"
        Me.cmdCal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCal.Size = New System.Drawing.Size(119, 25)
        Me.cmdCal.TabIndex = 34
        Me.cmdCal.TabStop = False
        Me.cmdCal.Text = "再計算"
        Me.ToolTip1.SetToolTip(Me.cmdCal, "再計算をします")
        Me.cmdCal.UseVisualStyleBackColor = False
        '
        'cmdErrALL
        '
        Me.cmdErrALL.BackColor = System.Drawing.SystemColors.Control
        Me.cmdErrALL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdErrALL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdErrALL.Location = New System.Drawing.Point(204, 10)
        Me.cmdErrALL.Name = "cmdErrALL"
        Me.cmdErrALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdErrALL.Size = New System.Drawing.Size(66, 24)
        Me.cmdErrALL.TabIndex = 6
        Me.cmdErrALL.Text = "全部選択"
        Me.ToolTip1.SetToolTip(Me.cmdErrALL, "エラーリストを全部選択します")
        Me.cmdErrALL.UseVisualStyleBackColor = False
        '
        'cmdList
        '
        Me.cmdList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdList.Image = CType(resources.GetObject("cmdList.Image"), System.Drawing.Image)
        Me.cmdList.Location = New System.Drawing.Point(75, 688)
        Me.cmdList.Name = "cmdList"
        Me.cmdList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdList.Size = New System.Drawing.Size(26, 24)
        Me.cmdList.TabIndex = 25
        Me.cmdList.TabStop = False
        Me.cmdList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdList, "調査票登録一覧画面を表示します")
        Me.cmdList.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Location = New System.Drawing.Point(603, 688)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(129, 25)
        Me.cmdDel.TabIndex = 4
        Me.cmdDel.Text = "削　除"
        Me.ToolTip1.SetToolTip(Me.cmdDel, "データを削除します")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        '_cmdHistory_1
        '
        Me._cmdHistory_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdHistory_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdHistory_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdHistory_1.Image = CType(resources.GetObject("_cmdHistory_1.Image"), System.Drawing.Image)
        Me.cmdHistory.SetIndex(Me._cmdHistory_1, CType(1, Short))
        Me._cmdHistory_1.Location = New System.Drawing.Point(51, 688)
        Me._cmdHistory_1.Name = "_cmdHistory_1"
        Me._cmdHistory_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdHistory_1.Size = New System.Drawing.Size(26, 24)
        Me._cmdHistory_1.TabIndex = 10
        Me._cmdHistory_1.TabStop = False
        Me._cmdHistory_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdHistory_1, "やり直し")
        Me._cmdHistory_1.UseVisualStyleBackColor = False
        '
        '_cmdHistory_0
        '
        Me._cmdHistory_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdHistory_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdHistory_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdHistory_0.Image = CType(resources.GetObject("_cmdHistory_0.Image"), System.Drawing.Image)
        Me.cmdHistory.SetIndex(Me._cmdHistory_0, CType(0, Short))
        Me._cmdHistory_0.Location = New System.Drawing.Point(27, 688)
        Me._cmdHistory_0.Name = "_cmdHistory_0"
        Me._cmdHistory_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdHistory_0.Size = New System.Drawing.Size(26, 24)
        Me._cmdHistory_0.TabIndex = 9
        Me._cmdHistory_0.TabStop = False
        Me._cmdHistory_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdHistory_0, "元に戻す")
        Me._cmdHistory_0.UseVisualStyleBackColor = False
        '
        'cmdChk
        '
        Me.cmdChk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChk.Location = New System.Drawing.Point(343, 688)
        Me.cmdChk.Name = "cmdChk"
        Me.cmdChk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChk.Size = New System.Drawing.Size(129, 25)
        Me.cmdChk.TabIndex = 2
        Me.cmdChk.Text = "★エラーチェック★"
        Me.ToolTip1.SetToolTip(Me.cmdChk, "エラーチェックを行います")
        Me.cmdChk.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(3, 688)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(26, 24)
        Me.cmdPrint.TabIndex = 8
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "調査票印刷")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(473, 688)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(129, 25)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "登　録"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "データを登録します")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(885, 688)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(129, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "前画面に戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'ssErrLst
        '
        Me.ssErrLst.AccessibleDescription = "ssErrLst, Sheet1, Row 0, Column 0"
        Me.ssErrLst.AllowUserZoom = False
        Me.ssErrLst.AutoClipboard = False
        Me.ssErrLst.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrLst.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssErrLst.Location = New System.Drawing.Point(6, 36)
        Me.ssErrLst.Name = "ssErrLst"
        Me.ssErrLst.PaintSelectionHeader = False
        Me.ssErrLst.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssErrLst.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssErrLst_Sheet1})
        Me.ssErrLst.Size = New System.Drawing.Size(262, 346)
        Me.ssErrLst.TabIndex = 25
        Me.ssErrLst.TabStop = False
        Me.ssErrLst.TabStripRatio = 0.6R
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssErrLst.TextTipAppearance = TipAppearance13
        Me.ssErrLst.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.ssErrLst.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap13)
        InputMap14.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap14.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap14.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap14)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap15.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap15)
        InputMap16.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap16.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectRow)
        InputMap16.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap16)
        InputMap17.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.MultiSelect, InputMap17)
        InputMap18.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ExtendedSelect, InputMap18)
        InputMap19.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap19)
        InputMap20.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap20.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap20.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap20)
        InputMap21.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap21)
        InputMap22.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap22)
        InputMap23.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.MultiSelect, InputMap23)
        InputMap24.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        Me.ssErrLst.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ExtendedSelect, InputMap24)
        Me.ssErrLst.SetViewportLeftColumn(0, 0, 5)
        Me.ssErrLst.SetActiveViewport(0, 0, -1)
        '
        'ssErrLst_Sheet1
        '
        Me.ssErrLst_Sheet1.Reset()
        Me.ssErrLst_Sheet1.SheetName = "Sheet1"
        Me.ssErrLst_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ssErrLst_Sheet1.ColumnCount = 6
        Me.ssErrLst_Sheet1.RowCount = Me.ERR_LIST_ROW_CNT
        Me.ssErrLst_Sheet1.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ssErrLst_Sheet1.AlternatingRows.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(0, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(0, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(0, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(0, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(0, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(0, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(0, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(0, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(1, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(1, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(1, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(1, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(1, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(1, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(1, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(1, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(1, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(1, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(1, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(2, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(2, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(2, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(2, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(2, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(2, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(2, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(2, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(2, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(2, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(2, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(3, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(3, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(3, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(3, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(3, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(3, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(3, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(3, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(3, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(3, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(3, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(4, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(4, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(4, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(4, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(4, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(4, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(4, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(4, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(4, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(4, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(4, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(4, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(5, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(5, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(5, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(5, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(5, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(5, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(5, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(5, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(5, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(5, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(5, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(5, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(5, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(5, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(6, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(6, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(6, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(6, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(6, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(6, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(6, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(6, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(6, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(6, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(6, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(6, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(6, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(6, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(6, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(7, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(7, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(7, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(7, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(7, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(7, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(7, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(7, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(7, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(7, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(7, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(7, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(7, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(7, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(7, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(8, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(8, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(8, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(8, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(8, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(8, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(8, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(8, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(8, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(8, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(8, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(8, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(8, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(8, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(9, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(9, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(9, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(9, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(9, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(9, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(9, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(9, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(9, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(9, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(9, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(9, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(9, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(10, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(10, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(10, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(10, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(10, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(10, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(10, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(10, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(10, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(10, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(10, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(10, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(10, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(11, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(11, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(11, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(11, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(11, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(11, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(11, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(11, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(11, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(11, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(11, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(11, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(11, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(11, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(11, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(12, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(12, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(12, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(12, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(12, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(12, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(12, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(12, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(12, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(12, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(12, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(12, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(12, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(12, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(12, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(13, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(13, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(13, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(13, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(13, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(13, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(13, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(13, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(13, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(13, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(13, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(13, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(13, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(13, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(14, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(14, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(14, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(14, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(14, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(14, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(14, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(14, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(14, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(14, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(14, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(14, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(14, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(14, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(15, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(15, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(15, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(15, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(15, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(15, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(15, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(15, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(15, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(15, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(15, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(15, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(15, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(15, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(16, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(16, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(16, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(16, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(16, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(16, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(16, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(16, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(16, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(16, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(16, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(16, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(16, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(16, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(17, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(17, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(17, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(17, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(17, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(17, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(17, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(17, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(17, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(17, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(17, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(17, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(17, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(17, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(18, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(18, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(18, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(18, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(18, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(18, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(18, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(18, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(18, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(18, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(18, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(18, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(18, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(18, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(18, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(19, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(19, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(19, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(19, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(19, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(19, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(19, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(19, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(19, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(19, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(19, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(19, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(19, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(19, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(19, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(20, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(20, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(20, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(20, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(20, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(20, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(20, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(20, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(20, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(20, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(20, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(20, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(20, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(20, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(20, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(21, 0).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(21, 0).ForeColor = System.Drawing.Color.Black
        Me.ssErrLst_Sheet1.Cells.Get(21, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(21, 1).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(21, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(21, 2).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(21, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(21, 3).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(21, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(21, 4).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(21, 4).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(21, 4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.Cells.Get(21, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.Cells.Get(21, 5).Font = Nothing
        Me.ssErrLst_Sheet1.Cells.Get(21, 5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.ssErrLst_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "ｴﾗｰ番号"
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "審査・処理の内容"
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "エラー種別"
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "構造体INDEX"
        Me.ssErrLst_Sheet1.ColumnHeader.Cells.Get(0, 5).BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.ssErrLst_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssErrLst_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ssErrLst_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.ssErrLst_Sheet1.ColumnHeader.Rows.Get(0).Height = 15.0!
        Me.ssErrLst_Sheet1.Columns.Default.Resizable = False
        Me.ssErrLst_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType1.MaxLength = 60
        Me.ssErrLst_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.ssErrLst_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssErrLst_Sheet1.Columns.Get(0).Label = " "
        Me.ssErrLst_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssErrLst_Sheet1.Columns.Get(0).Width = 14.0!
        TextCellType2.MaxLength = 60
        Me.ssErrLst_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.ssErrLst_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssErrLst_Sheet1.Columns.Get(1).Label = "ｴﾗｰ番号"
        Me.ssErrLst_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssErrLst_Sheet1.Columns.Get(1).Width = 53.0!
        TextCellType3.MaxLength = 256
        Me.ssErrLst_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.ssErrLst_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssErrLst_Sheet1.Columns.Get(2).Label = "審査・処理の内容"
        Me.ssErrLst_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssErrLst_Sheet1.Columns.Get(2).Width = 176.0!
        Me.ssErrLst_Sheet1.Columns.Get(3).Label = "エラー種別"
        Me.ssErrLst_Sheet1.Columns.Get(3).Visible = False
        Me.ssErrLst_Sheet1.Columns.Get(4).Label = "構造体INDEX"
        Me.ssErrLst_Sheet1.Columns.Get(4).Visible = False
        Me.ssErrLst_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType4.MaxLength = 60
        Me.ssErrLst_Sheet1.DefaultStyle.CellType = TextCellType4
        Me.ssErrLst_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssErrLst_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssErrLst_Sheet1.DefaultStyle.Renderer = TextCellType4
        Me.ssErrLst_Sheet1.FrozenColumnCount = 3
        Me.ssErrLst_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.ssErrLst_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.ssErrLst_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ssErrLst_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ssErrLst_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.ssErrLst_Sheet1.RowHeader.Rows.Default.Resizable = True
        Me.ssErrLst_Sheet1.RowHeader.Visible = False
        Me.ssErrLst_Sheet1.Rows.Default.Height = 14.0!
        Me.ssErrLst_Sheet1.Rows.Default.Resizable = True
        Me.ssErrLst_Sheet1.Rows.Get(0).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(1).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(2).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(3).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(4).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(5).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(6).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(7).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(8).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(9).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(10).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(11).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(12).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(13).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(14).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(15).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(16).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(17).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(18).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(19).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(20).Height = 15.0!
        Me.ssErrLst_Sheet1.Rows.Get(21).Height = 15.0!
        Me.ssErrLst_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ssErrLst_Sheet1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ssErrLst_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.ssErrLst_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.None
        Me.ssErrLst_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.ssErrLst_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.ssErrLst_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssErrLst_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.ssErrLst_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.ssErrLst_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fraHokensha
        '
        Me.fraHokensha.BackColor = System.Drawing.SystemColors.Control
        Me.fraHokensha.Controls.Add(Me._Frame2_7)
        Me.fraHokensha.Controls.Add(Me._Frame2_6)
        Me.fraHokensha.Controls.Add(Me._Frame2_5)
        Me.fraHokensha.Controls.Add(Me._Frame2_3)
        Me.fraHokensha.Controls.Add(Me._Frame2_2)
        Me.fraHokensha.Controls.Add(Me._Frame2_1)
        Me.fraHokensha.Controls.Add(Me._Frame2_0)
        Me.fraHokensha.Controls.Add(Me.fraKumiSub)
        Me.fraHokensha.Controls.Add(Me.ssHokensha_2)
        Me.fraHokensha.Controls.Add(Me.ssTitle)
        Me.fraHokensha.Controls.Add(Me.ssHokensha_1)
        Me.fraHokensha.Controls.Add(Me.ssHeader)
        Me.fraHokensha.Controls.Add(Me._Frame2_4)
        Me.fraHokensha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHokensha.Location = New System.Drawing.Point(4, 88)
        Me.fraHokensha.Name = "fraHokensha"
        Me.fraHokensha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHokensha.Size = New System.Drawing.Size(733, 593)
        Me.fraHokensha.TabIndex = 0
        Me.fraHokensha.Text = "保険者票"
        '
        '_Frame2_7
        '
        Me._Frame2_7.AutoSize = True
        Me._Frame2_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_7.Controls.Add(Me._Label3_7)
        Me._Frame2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_7, CType(7, Short))
        Me._Frame2_7.Location = New System.Drawing.Point(641, 553)
        Me._Frame2_7.Name = "_Frame2_7"
        Me._Frame2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_7.Size = New System.Drawing.Size(24, 11)
        Me._Frame2_7.TabIndex = 60
        '
        '_Label3_7
        '
        Me._Label3_7.AutoSize = True
        Me._Label3_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_7, CType(7, Short))
        Me._Label3_7.Location = New System.Drawing.Point(0, 0)
        Me._Label3_7.Name = "_Label3_7"
        Me._Label3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_7.Size = New System.Drawing.Size(21, 8)
        Me._Label3_7.TabIndex = 61
        Me._Label3_7.Text = "千円"
        '
        '_Frame2_6
        '
        Me._Frame2_6.AutoSize = True
        Me._Frame2_6.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_6.Controls.Add(Me._Label3_6)
        Me._Frame2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_6, CType(6, Short))
        Me._Frame2_6.Location = New System.Drawing.Point(492, 552)
        Me._Frame2_6.Name = "_Frame2_6"
        Me._Frame2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_6.Size = New System.Drawing.Size(24, 11)
        Me._Frame2_6.TabIndex = 58
        '
        '_Label3_6
        '
        Me._Label3_6.AutoSize = True
        Me._Label3_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_6, CType(6, Short))
        Me._Label3_6.Location = New System.Drawing.Point(0, 0)
        Me._Label3_6.Name = "_Label3_6"
        Me._Label3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_6.Size = New System.Drawing.Size(21, 8)
        Me._Label3_6.TabIndex = 59
        Me._Label3_6.Text = "千円"
        '
        '_Frame2_5
        '
        Me._Frame2_5.AutoSize = True
        Me._Frame2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_5.Controls.Add(Me._Label3_5)
        Me._Frame2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_5, CType(5, Short))
        Me._Frame2_5.Location = New System.Drawing.Point(347, 554)
        Me._Frame2_5.Name = "_Frame2_5"
        Me._Frame2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_5.Size = New System.Drawing.Size(22, 11)
        Me._Frame2_5.TabIndex = 56
        '
        '_Label3_5
        '
        Me._Label3_5.AutoSize = True
        Me._Label3_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_5, CType(5, Short))
        Me._Label3_5.Location = New System.Drawing.Point(-2, 0)
        Me._Label3_5.Name = "_Label3_5"
        Me._Label3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_5.Size = New System.Drawing.Size(21, 8)
        Me._Label3_5.TabIndex = 57
        Me._Label3_5.Text = "千円"
        '
        '_Frame2_3
        '
        Me._Frame2_3.AutoSize = True
        Me._Frame2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_3.Controls.Add(Me._Label3_4)
        Me._Frame2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_3, CType(3, Short))
        Me._Frame2_3.Location = New System.Drawing.Point(196, 554)
        Me._Frame2_3.Name = "_Frame2_3"
        Me._Frame2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_3.Size = New System.Drawing.Size(23, 11)
        Me._Frame2_3.TabIndex = 54
        '
        '_Label3_4
        '
        Me._Label3_4.AutoSize = True
        Me._Label3_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_4, CType(4, Short))
        Me._Label3_4.Location = New System.Drawing.Point(-1, 0)
        Me._Label3_4.Name = "_Label3_4"
        Me._Label3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_4.Size = New System.Drawing.Size(21, 8)
        Me._Label3_4.TabIndex = 55
        Me._Label3_4.Text = "千円"
        '
        '_Frame2_2
        '
        Me._Frame2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_2.Controls.Add(Me._Label3_2)
        Me._Frame2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_2, CType(2, Short))
        Me._Frame2_2.Location = New System.Drawing.Point(654, 53)
        Me._Frame2_2.Name = "_Frame2_2"
        Me._Frame2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_2.Size = New System.Drawing.Size(9, 11)
        Me._Frame2_2.TabIndex = 52
        '
        '_Label3_2
        '
        Me._Label3_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_2, CType(2, Short))
        Me._Label3_2.Location = New System.Drawing.Point(-1, 0)
        Me._Label3_2.Name = "_Label3_2"
        Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_2.Size = New System.Drawing.Size(12, 12)
        Me._Label3_2.TabIndex = 0
        Me._Label3_2.Text = "人"
        '
        '_Frame2_1
        '
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(Me._Label3_1)
        Me._Frame2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_1, CType(1, Short))
        Me._Frame2_1.Location = New System.Drawing.Point(375, 53)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(9, 11)
        Me._Frame2_1.TabIndex = 48
        '
        '_Label3_1
        '
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_1, CType(1, Short))
        Me._Label3_1.Location = New System.Drawing.Point(0, 0)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_1.Size = New System.Drawing.Size(10, 10)
        Me._Label3_1.TabIndex = 0
        Me._Label3_1.Text = "人"
        '
        '_Frame2_0
        '
        Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_0.Controls.Add(Me._Label3_0)
        Me._Frame2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_0, CType(0, Short))
        Me._Frame2_0.Location = New System.Drawing.Point(514, 53)
        Me._Frame2_0.Name = "_Frame2_0"
        Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_0.Size = New System.Drawing.Size(9, 11)
        Me._Frame2_0.TabIndex = 50
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
        Me._Label3_0.Location = New System.Drawing.Point(0, 0)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(10, 10)
        Me._Label3_0.TabIndex = 0
        Me._Label3_0.Text = "人"
        '
        'fraKumiSub
        '
        Me.fraKumiSub.BackColor = System.Drawing.SystemColors.Control
        Me.fraKumiSub.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraKumiSub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraKumiSub.Location = New System.Drawing.Point(680, 504)
        Me.fraKumiSub.Name = "fraKumiSub"
        Me.fraKumiSub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraKumiSub.Size = New System.Drawing.Size(73, 57)
        Me.fraKumiSub.TabIndex = 45
        '
        'ssHokensha_2
        '
        Me.ssHokensha_2.AccessibleDescription = ""
        Me.ssHokensha_2.AllowUserZoom = False
        Me.ssHokensha_2.AutoClipboard = False
        Me.ssHokensha_2.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHokensha_2.EditModePermanent = True
        Me.ssHokensha_2.EditModeReplace = True
        Me.ssHokensha_2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssHokensha_2.Location = New System.Drawing.Point(69, 539)
        Me.ssHokensha_2.Name = "ssHokensha_2"
        Me.ssHokensha_2.PaintSelectionHeader = False
        Me.ssHokensha_2.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ssHokensha_2.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.ssHokensha_2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssHokensha_2_Sheet1})
        Me.ssHokensha_2.Size = New System.Drawing.Size(600, 48)
        Me.ssHokensha_2.TabIndex = 68
        Me.ssHokensha_2.TabStripRatio = 0.6R
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ssHokensha_2.TextTipAppearance = TipAppearance14
        Me.ssHokensha_2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumn)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.V, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.X, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.SelectRow)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap1)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumn)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap2)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap3)
        InputMap4.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap4)
        InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.MultiSelect, InputMap5)
        InputMap6.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ExtendedSelect, InputMap6)
        InputMap7.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfRows)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfRows)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfColumns)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfColumns)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToFirstColumn)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToLastColumn)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToFirstCell)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToLastCell)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.SelectColumn)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.SelectSheet)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.CSEStopEditing)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap7.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap7)
        InputMap8.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap8.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap8.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumn)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousRow)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextRow)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousPageOfRows)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextPageOfRows)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousPageOfColumns)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToNextPageOfColumns)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToFirstColumn)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToLastColumn)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToFirstCell)
        InputMap8.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToLastCell)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap8)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.CSEStopEditing)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap9.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap9)
        InputMap10.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectPreviousItem)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectNextItem)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectPreviousPageOfItems)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectNextPageOfItems)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectFirstItem)
        InputMap10.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectLastItem)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.SingleSelect, InputMap10)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousItem)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextItem)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfItems)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfItems)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstItem)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastItem)
        InputMap11.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ToggleItem)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.MultiSelect, InputMap11)
        InputMap12.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectPreviousItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectNextItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectPreviousPageOfItems)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectNextPageOfItems)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfItems)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfItems)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectFirstItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.SelectLastItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToFirstItem)
        InputMap12.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.[End], System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToLastItem)
        Me.ssHokensha_2.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ExtendedSelect, InputMap12)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
#End Region
End Class
