<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDataAccept
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents cmdDataAccept As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents txtIn As System.Windows.Forms.TextBox
    Public WithEvents cmdFileSelect As System.Windows.Forms.Button
    Public WithEvents lblItem As System.Windows.Forms.Label
    Public WithEvents lblFile As System.Windows.Forms.Label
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
    Public WithEvents lblListName As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblKumiaiFlg As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblWaku As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。 
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataAccept))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDataAccept = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtIn = New System.Windows.Forms.TextBox()
        Me.cmdFileSelect = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.fraMenu = New System.Windows.Forms.GroupBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me._lblWaku_6 = New System.Windows.Forms.Label()
        Me._lblWaku_3 = New System.Windows.Forms.Label()
        Me._lblWaku_2 = New System.Windows.Forms.Label()
        Me._lblWaku_1 = New System.Windows.Forms.Label()
        Me._lblWaku_5 = New System.Windows.Forms.Label()
        Me._lblWaku_8 = New System.Windows.Forms.Label()
        Me._lblKumiaiFlg_6 = New System.Windows.Forms.Label()
        Me.lblMasterFlg = New System.Windows.Forms.Label()
        Me._lblKumiaiFlg_4 = New System.Windows.Forms.Label()
        Me._lblKumiaiFlg_3 = New System.Windows.Forms.Label()
        Me._lblKumiaiFlg_2 = New System.Windows.Forms.Label()
        Me.lblSeikanFlg = New System.Windows.Forms.Label()
        Me._lblKumiaiFlg_0 = New System.Windows.Forms.Label()
        Me._lblWaku_0 = New System.Windows.Forms.Label()
        Me._lblWaku_4 = New System.Windows.Forms.Label()
        Me._lblKumiaiFlg_1 = New System.Windows.Forms.Label()
        Me.lblListName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblKumiaiFlg = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblWaku = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fraMenu.SuspendLayout()
        CType(Me.lblKumiaiFlg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWaku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDataAccept
        '
        Me.cmdDataAccept.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDataAccept.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDataAccept.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDataAccept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDataAccept.Location = New System.Drawing.Point(103, 76)
        Me.cmdDataAccept.Name = "cmdDataAccept"
        Me.cmdDataAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDataAccept.Size = New System.Drawing.Size(146, 25)
        Me.cmdDataAccept.TabIndex = 2
        Me.cmdDataAccept.Text = "ﾃﾞｰﾀ受付・ﾁｪｯｸ開始"
        Me.ToolTip1.SetToolTip(Me.cmdDataAccept, "ﾃﾞｰﾀ受付・ﾁｪｯｸ処理を開始します")
        Me.cmdDataAccept.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(251, 76)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "処理メニュー画面へ戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'txtIn
        '
        Me.txtIn.AcceptsReturn = True
        Me.txtIn.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn.Location = New System.Drawing.Point(94, 20)
        Me.txtIn.MaxLength = 0
        Me.txtIn.Name = "txtIn"
        Me.txtIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn.Size = New System.Drawing.Size(267, 19)
        Me.txtIn.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtIn, "入力ﾌｧｲﾙ名を入力します")
        '
        'cmdFileSelect
        '
        Me.cmdFileSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileSelect.Location = New System.Drawing.Point(360, 20)
        Me.cmdFileSelect.Name = "cmdFileSelect"
        Me.cmdFileSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileSelect.Size = New System.Drawing.Size(26, 20)
        Me.cmdFileSelect.TabIndex = 1
        Me.cmdFileSelect.Text = "…"
        Me.ToolTip1.SetToolTip(Me.cmdFileSelect, "入力ﾌｧｲﾙ名を参照します")
        Me.cmdFileSelect.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 12)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line8})
        Me.ShapeContainer1.Size = New System.Drawing.Size(397, 41)
        Me.ShapeContainer1.TabIndex = 24
        Me.ShapeContainer1.TabStop = False
        '
        'Line8
        '
        Me.Line8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line8.BorderWidth = 2
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = -108
        Me.Line8.X2 = -108
        Me.Line8.Y1 = 691
        Me.Line8.Y2 = 699
        '
        'fraMenu
        '
        Me.fraMenu.BackColor = System.Drawing.SystemColors.Control
        Me.fraMenu.Controls.Add(Me.txtIn)
        Me.fraMenu.Controls.Add(Me.cmdFileSelect)
        Me.fraMenu.Controls.Add(Me.lblItem)
        Me.fraMenu.Controls.Add(Me.lblFile)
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
        Me.fraMenu.Size = New System.Drawing.Size(397, 53)
        Me.fraMenu.TabIndex = 0
        Me.fraMenu.TabStop = False
        '
        'lblItem
        '
        Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(44, 2)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 23
        Me.lblItem.Text = "平成20年度　○○県　○○市"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.BackColor = System.Drawing.Color.Transparent
        Me.lblFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFile.Location = New System.Drawing.Point(16, 24)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFile.Size = New System.Drawing.Size(79, 12)
        Me.lblFile.TabIndex = 22
        Me.lblFile.Text = "入力ﾌｧｲﾙ名 ："
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me._lblWaku_6.TabIndex = 20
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
        Me._lblWaku_3.TabIndex = 19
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
        Me._lblWaku_2.TabIndex = 18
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
        Me._lblWaku_1.TabIndex = 17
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
        Me._lblWaku_5.TabIndex = 16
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
        Me._lblWaku_8.TabIndex = 15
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
        Me._lblKumiaiFlg_6.TabIndex = 14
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
        Me.lblMasterFlg.TabIndex = 13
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
        Me._lblKumiaiFlg_4.TabIndex = 12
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
        Me._lblKumiaiFlg_3.TabIndex = 11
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
        Me._lblKumiaiFlg_2.TabIndex = 10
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
        Me.lblSeikanFlg.TabIndex = 9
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
        Me._lblKumiaiFlg_0.TabIndex = 8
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
        Me._lblWaku_0.TabIndex = 7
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
        Me._lblWaku_4.TabIndex = 6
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
        Me._lblKumiaiFlg_1.TabIndex = 5
        Me._lblKumiaiFlg_1.Text = "登録済"
        Me._lblKumiaiFlg_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblListName
        '
        Me.lblListName.BackColor = System.Drawing.Color.Transparent
        Me.lblListName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblListName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblListName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblListName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblListName.Location = New System.Drawing.Point(306, 0)
        Me.lblListName.Name = "lblListName"
        Me.lblListName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListName.Size = New System.Drawing.Size(91, 20)
        Me.lblListName.TabIndex = 24
        Me.lblListName.Text = "世帯票"
        Me.lblListName.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblTitle.Size = New System.Drawing.Size(397, 20)
        Me.lblTitle.TabIndex = 21
        Me.lblTitle.Text = "データ受付"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmDataAccept
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 104)
        Me.Controls.Add(Me.cmdDataAccept)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraMenu)
        Me.Controls.Add(Me.lblListName)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataAccept"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraMenu.ResumeLayout(False)
        Me.fraMenu.PerformLayout()
        CType(Me.lblKumiaiFlg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWaku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
