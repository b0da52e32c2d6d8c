<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMakeHokensyaList
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームは特殊な形状がサポートされていますが、
	'    が、Windows フォーム デザイナの要件から
	'    Dispose メソッドは修正可能な状態のままになっている必要があります。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'フォームの状態を管理する Windows フォーム デザイナにより必要とされます。
	Private components As System.ComponentModel.IContainer
	Public WithEvents picOutCsv As System.Windows.Forms.PictureBox
	Public WithEvents cmdOutCsv As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdFileSelect As System.Windows.Forms.Button
	Public WithEvents lblFileName As System.Windows.Forms.Label
	Public WithEvents _fraFileRead_1 As System.Windows.Forms.GroupBox
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents _lblWaku_6 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_3 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_2 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_1 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_5 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_8 As System.Windows.Forms.Label
	Public WithEvents _lblKumiaiFlg_6 As System.Windows.Forms.Label
	Public WithEvents lblMasterFlg As System.Windows.Forms.Label
	Public WithEvents _lblKumiaiFlg_4 As System.Windows.Forms.Label
	Public WithEvents _lblKumiaiFlg_3 As System.Windows.Forms.Label
	Public WithEvents _lblKumiaiFlg_2 As System.Windows.Forms.Label
	Public WithEvents lblSeikanFlg As System.Windows.Forms.Label
	Public WithEvents _lblKumiaiFlg_0 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_0 As System.Windows.Forms.Label
	Public WithEvents _lblWaku_4 As System.Windows.Forms.Label
	Public WithEvents _lblKumiaiFlg_1 As System.Windows.Forms.Label
	Public WithEvents Line8 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents fraMenu As System.Windows.Forms.GroupBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents fraFileRead As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lblKumiaiFlg As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblWaku As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'変更するには、Windows フォーム デザイナを使用してください。
	'コード エディタを使って変更しないでください。
	Public ToolTip1 As System.Windows.Forms.ToolTip
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMakeHokensyaList))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.picOutCsv = New System.Windows.Forms.PictureBox
		Me.cmdOutCsv = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdFileSelect = New System.Windows.Forms.Button
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me.Line8 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.fraMenu = New System.Windows.Forms.GroupBox
		Me._fraFileRead_1 = New System.Windows.Forms.GroupBox
		Me.lblFileName = New System.Windows.Forms.Label
		Me.lblItem = New System.Windows.Forms.Label
		Me._lblWaku_6 = New System.Windows.Forms.Label
		Me._lblWaku_3 = New System.Windows.Forms.Label
		Me._lblWaku_2 = New System.Windows.Forms.Label
		Me._lblWaku_1 = New System.Windows.Forms.Label
		Me._lblWaku_5 = New System.Windows.Forms.Label
		Me._lblWaku_8 = New System.Windows.Forms.Label
		Me._lblKumiaiFlg_6 = New System.Windows.Forms.Label
		Me.lblMasterFlg = New System.Windows.Forms.Label
		Me._lblKumiaiFlg_4 = New System.Windows.Forms.Label
		Me._lblKumiaiFlg_3 = New System.Windows.Forms.Label
		Me._lblKumiaiFlg_2 = New System.Windows.Forms.Label
		Me.lblSeikanFlg = New System.Windows.Forms.Label
		Me._lblKumiaiFlg_0 = New System.Windows.Forms.Label
		Me._lblWaku_0 = New System.Windows.Forms.Label
		Me._lblWaku_4 = New System.Windows.Forms.Label
		Me._lblKumiaiFlg_1 = New System.Windows.Forms.Label
		Me.lblTitle = New System.Windows.Forms.Label
		Me.fraFileRead = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lblKumiaiFlg = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblWaku = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.picOutCsv, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraMenu.SuspendLayout()
		Me._fraFileRead_1.SuspendLayout()
		CType(Me.fraFileRead, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblKumiaiFlg, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWaku, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'picOutCsv
		'
		Me.picOutCsv.BackColor = System.Drawing.SystemColors.Window
		Me.picOutCsv.Cursor = System.Windows.Forms.Cursors.Default
		Me.picOutCsv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picOutCsv.Image = CType(resources.GetObject("picOutCsv.Image"), System.Drawing.Image)
		Me.picOutCsv.Location = New System.Drawing.Point(12, 100)
		Me.picOutCsv.Name = "picOutCsv"
		Me.picOutCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picOutCsv.Size = New System.Drawing.Size(16, 15)
		Me.picOutCsv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picOutCsv.TabIndex = 24
		Me.picOutCsv.TabStop = False
		Me.ToolTip1.SetToolTip(Me.picOutCsv, "保険者一覧ﾌｧｲﾙを作成します")
		'
		'cmdOutCsv
		'
		Me.cmdOutCsv.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOutCsv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOutCsv.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdOutCsv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOutCsv.Location = New System.Drawing.Point(3, 96)
		Me.cmdOutCsv.Name = "cmdOutCsv"
		Me.cmdOutCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOutCsv.Size = New System.Drawing.Size(158, 25)
		Me.cmdOutCsv.TabIndex = 1
		Me.cmdOutCsv.Text = "　　保険者一覧ﾌｧｲﾙ作成"
		Me.ToolTip1.SetToolTip(Me.cmdOutCsv, "保険者一覧ﾌｧｲﾙを作成します")
		Me.cmdOutCsv.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(323, 96)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "戻る"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "保険者一覧画面へ戻ります")
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdFileSelect
		'
		Me.cmdFileSelect.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFileSelect.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFileSelect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFileSelect.Location = New System.Drawing.Point(430, 17)
		Me.cmdFileSelect.Name = "cmdFileSelect"
		Me.cmdFileSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFileSelect.Size = New System.Drawing.Size(26, 20)
		Me.cmdFileSelect.TabIndex = 0
		Me.cmdFileSelect.Text = "…"
		Me.ToolTip1.SetToolTip(Me.cmdFileSelect, "保険者一覧ﾌｧｲﾙの保存場所を選択します")
		Me.cmdFileSelect.UseVisualStyleBackColor = False
		'
		'ShapeContainer1
		'
		Me.ShapeContainer1.Location = New System.Drawing.Point(0, 12)
		Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer1.Name = "ShapeContainer1"
		Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line8})
		Me.ShapeContainer1.Size = New System.Drawing.Size(471, 61)
		Me.ShapeContainer1.TabIndex = 23
		Me.ShapeContainer1.TabStop = False
		'
		'Line8
		'
		Me.Line8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Line8.BorderWidth = 2
		Me.Line8.Name = "Line8"
		Me.Line8.X1 = - 108
		Me.Line8.X2 = - 108
		Me.Line8.Y1 = 691
		Me.Line8.Y2 = 699
		'
		'fraMenu
		'
		Me.fraMenu.BackColor = System.Drawing.SystemColors.Control
		Me.fraMenu.Controls.Add(Me._fraFileRead_1)
		Me.fraMenu.Controls.Add(Me.lblItem)
		Me.fraMenu.Controls.Add(Me._lblWaku_6)
		Me.fraMenu.Controls.Add(Me._lblWaku_3)
		Me.fraMenu.Controls.Add(Me._lblWaku_2)
		Me.fraMenu.Controls.Add(Me._lblWaku_1)
		Me.fraMenu.Controls.Add(Me._lblWaku_5)
		Me.fraMenu.Controls.Add(Me._lblWaku_8)
		Me.fraMenu.Controls.Add(Me._lblKumiaiFlg_6)
		Me.fraMenu.Controls.Add(Me.lblMasterFlg)
		Me.fraMenu.Controls.Add(Me._lblKumiaiFlg_4)
		Me.fraMenu.Controls.Add(Me._lblKumiaiFlg_3)
		Me.fraMenu.Controls.Add(Me._lblKumiaiFlg_2)
		Me.fraMenu.Controls.Add(Me.lblSeikanFlg)
		Me.fraMenu.Controls.Add(Me._lblKumiaiFlg_0)
		Me.fraMenu.Controls.Add(Me._lblWaku_0)
		Me.fraMenu.Controls.Add(Me._lblWaku_4)
		Me.fraMenu.Controls.Add(Me._lblKumiaiFlg_1)
		Me.fraMenu.Controls.Add(Me.ShapeContainer1)
		Me.fraMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.fraMenu.Location = New System.Drawing.Point(0, 20)
		Me.fraMenu.Name = "fraMenu"
		Me.fraMenu.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMenu.Size = New System.Drawing.Size(471, 73)
		Me.fraMenu.TabIndex = 0
		Me.fraMenu.TabStop = False
		'
		'_fraFileRead_1
		'
		Me._fraFileRead_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraFileRead_1.Controls.Add(Me.cmdFileSelect)
		Me._fraFileRead_1.Controls.Add(Me.lblFileName)
		Me._fraFileRead_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._fraFileRead_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.fraFileRead.SetIndex(Me._fraFileRead_1, CType(1, Short))
		Me._fraFileRead_1.Location = New System.Drawing.Point(4, 14)
		Me._fraFileRead_1.Name = "_fraFileRead_1"
		Me._fraFileRead_1.Padding = New System.Windows.Forms.Padding(0)
		Me._fraFileRead_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraFileRead_1.Size = New System.Drawing.Size(461, 48)
		Me._fraFileRead_1.TabIndex = 22
		Me._fraFileRead_1.TabStop = False
		Me._fraFileRead_1.Text = "保険者一覧ファイルの保存場所"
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
		Me.lblFileName.Size = New System.Drawing.Size(423, 20)
		Me.lblFileName.TabIndex = 23
		'
		'lblItem
		'
		Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.lblItem.BackColor = System.Drawing.Color.Transparent
		Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblItem.Location = New System.Drawing.Point(116, 2)
		Me.lblItem.Name = "lblItem"
		Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblItem.Size = New System.Drawing.Size(350, 12)
		Me.lblItem.TabIndex = 21
		Me.lblItem.Text = "hokensya"
		Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblWaku_6
		'
		Me._lblWaku_6.AutoSize = True
		Me._lblWaku_6.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_6.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_6, CType(6, Short))
		Me._lblWaku_6.Location = New System.Drawing.Point(536, 502)
		Me._lblWaku_6.Name = "_lblWaku_6"
		Me._lblWaku_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_6.Size = New System.Drawing.Size(59, 12)
		Me._lblWaku_6.TabIndex = 19
		Me._lblWaku_6.Text = "[           ］"
		'
		'_lblWaku_3
		'
		Me._lblWaku_3.AutoSize = True
		Me._lblWaku_3.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_3.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_3, CType(3, Short))
		Me._lblWaku_3.Location = New System.Drawing.Point(396, 494)
		Me._lblWaku_3.Name = "_lblWaku_3"
		Me._lblWaku_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_3.Size = New System.Drawing.Size(59, 12)
		Me._lblWaku_3.TabIndex = 18
		Me._lblWaku_3.Text = "[           ］"
		'
		'_lblWaku_2
		'
		Me._lblWaku_2.AutoSize = True
		Me._lblWaku_2.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_2.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_2, CType(2, Short))
		Me._lblWaku_2.Location = New System.Drawing.Point(396, 462)
		Me._lblWaku_2.Name = "_lblWaku_2"
		Me._lblWaku_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_2.Size = New System.Drawing.Size(59, 12)
		Me._lblWaku_2.TabIndex = 17
		Me._lblWaku_2.Text = "[           ］"
		'
		'_lblWaku_1
		'
		Me._lblWaku_1.AutoSize = True
		Me._lblWaku_1.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_1.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_1, CType(1, Short))
		Me._lblWaku_1.Location = New System.Drawing.Point(396, 430)
		Me._lblWaku_1.Name = "_lblWaku_1"
		Me._lblWaku_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_1.Size = New System.Drawing.Size(59, 12)
		Me._lblWaku_1.TabIndex = 16
		Me._lblWaku_1.Text = "[           ］"
		'
		'_lblWaku_5
		'
		Me._lblWaku_5.AutoSize = True
		Me._lblWaku_5.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_5.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_5, CType(5, Short))
		Me._lblWaku_5.Location = New System.Drawing.Point(536, 396)
		Me._lblWaku_5.Name = "_lblWaku_5"
		Me._lblWaku_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_5.Size = New System.Drawing.Size(59, 12)
		Me._lblWaku_5.TabIndex = 15
		Me._lblWaku_5.Text = "[           ］"
		'
		'_lblWaku_8
		'
		Me._lblWaku_8.AutoSize = True
		Me._lblWaku_8.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_8.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_8, CType(8, Short))
		Me._lblWaku_8.Location = New System.Drawing.Point(536, 442)
		Me._lblWaku_8.Name = "_lblWaku_8"
		Me._lblWaku_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_8.Size = New System.Drawing.Size(101, 12)
		Me._lblWaku_8.TabIndex = 14
		Me._lblWaku_8.Text = "[未処理:            ］"
		'
		'_lblKumiaiFlg_6
		'
		Me._lblKumiaiFlg_6.AutoSize = True
		Me._lblKumiaiFlg_6.BackColor = System.Drawing.Color.Transparent
		Me._lblKumiaiFlg_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblKumiaiFlg_6.ForeColor = System.Drawing.Color.Black
		Me.lblKumiaiFlg.SetIndex(Me._lblKumiaiFlg_6, CType(6, Short))
		Me._lblKumiaiFlg_6.Location = New System.Drawing.Point(586, 442)
		Me._lblKumiaiFlg_6.Name = "_lblKumiaiFlg_6"
		Me._lblKumiaiFlg_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblKumiaiFlg_6.Size = New System.Drawing.Size(41, 12)
		Me._lblKumiaiFlg_6.TabIndex = 13
		Me._lblKumiaiFlg_6.Text = "登録済"
		Me._lblKumiaiFlg_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblMasterFlg
		'
		Me.lblMasterFlg.AutoSize = True
		Me.lblMasterFlg.BackColor = System.Drawing.Color.Transparent
		Me.lblMasterFlg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMasterFlg.ForeColor = System.Drawing.Color.Black
		Me.lblMasterFlg.Location = New System.Drawing.Point(544, 502)
		Me.lblMasterFlg.Name = "lblMasterFlg"
		Me.lblMasterFlg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMasterFlg.Size = New System.Drawing.Size(41, 12)
		Me.lblMasterFlg.TabIndex = 12
		Me.lblMasterFlg.Text = "登録済"
		Me.lblMasterFlg.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblKumiaiFlg_4
		'
		Me._lblKumiaiFlg_4.AutoSize = True
		Me._lblKumiaiFlg_4.BackColor = System.Drawing.Color.Transparent
		Me._lblKumiaiFlg_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblKumiaiFlg_4.ForeColor = System.Drawing.Color.Black
		Me.lblKumiaiFlg.SetIndex(Me._lblKumiaiFlg_4, CType(4, Short))
		Me._lblKumiaiFlg_4.Location = New System.Drawing.Point(544, 396)
		Me._lblKumiaiFlg_4.Name = "_lblKumiaiFlg_4"
		Me._lblKumiaiFlg_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblKumiaiFlg_4.Size = New System.Drawing.Size(41, 12)
		Me._lblKumiaiFlg_4.TabIndex = 11
		Me._lblKumiaiFlg_4.Text = "登録済"
		Me._lblKumiaiFlg_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblKumiaiFlg_3
		'
		Me._lblKumiaiFlg_3.AutoSize = True
		Me._lblKumiaiFlg_3.BackColor = System.Drawing.Color.Transparent
		Me._lblKumiaiFlg_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblKumiaiFlg_3.ForeColor = System.Drawing.Color.Black
		Me.lblKumiaiFlg.SetIndex(Me._lblKumiaiFlg_3, CType(3, Short))
		Me._lblKumiaiFlg_3.Location = New System.Drawing.Point(586, 430)
		Me._lblKumiaiFlg_3.Name = "_lblKumiaiFlg_3"
		Me._lblKumiaiFlg_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblKumiaiFlg_3.Size = New System.Drawing.Size(41, 12)
		Me._lblKumiaiFlg_3.TabIndex = 10
		Me._lblKumiaiFlg_3.Text = "登録済"
		Me._lblKumiaiFlg_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblKumiaiFlg_2
		'
		Me._lblKumiaiFlg_2.AutoSize = True
		Me._lblKumiaiFlg_2.BackColor = System.Drawing.Color.Transparent
		Me._lblKumiaiFlg_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblKumiaiFlg_2.ForeColor = System.Drawing.Color.Black
		Me.lblKumiaiFlg.SetIndex(Me._lblKumiaiFlg_2, CType(2, Short))
		Me._lblKumiaiFlg_2.Location = New System.Drawing.Point(404, 494)
		Me._lblKumiaiFlg_2.Name = "_lblKumiaiFlg_2"
		Me._lblKumiaiFlg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblKumiaiFlg_2.Size = New System.Drawing.Size(41, 12)
		Me._lblKumiaiFlg_2.TabIndex = 9
		Me._lblKumiaiFlg_2.Text = "登録済"
		Me._lblKumiaiFlg_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSeikanFlg
		'
		Me.lblSeikanFlg.AutoSize = True
		Me.lblSeikanFlg.BackColor = System.Drawing.Color.Transparent
		Me.lblSeikanFlg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSeikanFlg.ForeColor = System.Drawing.Color.Black
		Me.lblSeikanFlg.Location = New System.Drawing.Point(25, 434)
		Me.lblSeikanFlg.Name = "lblSeikanFlg"
		Me.lblSeikanFlg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSeikanFlg.Size = New System.Drawing.Size(41, 12)
		Me.lblSeikanFlg.TabIndex = 8
		Me.lblSeikanFlg.Text = "登録済"
		Me.lblSeikanFlg.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblKumiaiFlg_0
		'
		Me._lblKumiaiFlg_0.AutoSize = True
		Me._lblKumiaiFlg_0.BackColor = System.Drawing.Color.Transparent
		Me._lblKumiaiFlg_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblKumiaiFlg_0.ForeColor = System.Drawing.Color.Black
		Me.lblKumiaiFlg.SetIndex(Me._lblKumiaiFlg_0, CType(0, Short))
		Me._lblKumiaiFlg_0.Location = New System.Drawing.Point(404, 430)
		Me._lblKumiaiFlg_0.Name = "_lblKumiaiFlg_0"
		Me._lblKumiaiFlg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblKumiaiFlg_0.Size = New System.Drawing.Size(41, 12)
		Me._lblKumiaiFlg_0.TabIndex = 7
		Me._lblKumiaiFlg_0.Text = "登録済"
		Me._lblKumiaiFlg_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblWaku_0
		'
		Me._lblWaku_0.AutoSize = True
		Me._lblWaku_0.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_0.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_0, CType(0, Short))
		Me._lblWaku_0.Location = New System.Drawing.Point(16, 434)
		Me._lblWaku_0.Name = "_lblWaku_0"
		Me._lblWaku_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_0.Size = New System.Drawing.Size(59, 12)
		Me._lblWaku_0.TabIndex = 6
		Me._lblWaku_0.Text = "[           ］"
		'
		'_lblWaku_4
		'
		Me._lblWaku_4.AutoSize = True
		Me._lblWaku_4.BackColor = System.Drawing.Color.Transparent
		Me._lblWaku_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWaku_4.ForeColor = System.Drawing.Color.Black
		Me.lblWaku.SetIndex(Me._lblWaku_4, CType(4, Short))
		Me._lblWaku_4.Location = New System.Drawing.Point(536, 430)
		Me._lblWaku_4.Name = "_lblWaku_4"
		Me._lblWaku_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWaku_4.Size = New System.Drawing.Size(101, 12)
		Me._lblWaku_4.TabIndex = 5
		Me._lblWaku_4.Text = "[保   留:            ］"
		'
		'_lblKumiaiFlg_1
		'
		Me._lblKumiaiFlg_1.AutoSize = True
		Me._lblKumiaiFlg_1.BackColor = System.Drawing.Color.Transparent
		Me._lblKumiaiFlg_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblKumiaiFlg_1.ForeColor = System.Drawing.Color.Black
		Me.lblKumiaiFlg.SetIndex(Me._lblKumiaiFlg_1, CType(1, Short))
		Me._lblKumiaiFlg_1.Location = New System.Drawing.Point(404, 462)
		Me._lblKumiaiFlg_1.Name = "_lblKumiaiFlg_1"
		Me._lblKumiaiFlg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblKumiaiFlg_1.Size = New System.Drawing.Size(41, 12)
		Me._lblKumiaiFlg_1.TabIndex = 4
		Me._lblKumiaiFlg_1.Text = "登録済"
		Me._lblKumiaiFlg_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.Black
		Me.lblTitle.Location = New System.Drawing.Point(0, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(471, 20)
		Me.lblTitle.TabIndex = 20
		Me.lblTitle.Text = "保険者一覧ファイル作成"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmMakeHokensyaList
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(472, 124)
		Me.Controls.Add(Me.picOutCsv)
		Me.Controls.Add(Me.cmdOutCsv)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.fraMenu)
		Me.Controls.Add(Me.lblTitle)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMakeHokensyaList"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		CType(Me.picOutCsv, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraMenu.ResumeLayout(False)
		Me.fraMenu.PerformLayout()
		Me._fraFileRead_1.ResumeLayout(False)
		CType(Me.fraFileRead, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblKumiaiFlg, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWaku, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
