<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents cmdMenu As System.Windows.Forms.Button
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents cmbGun As System.Windows.Forms.ComboBox
    Public WithEvents cmbHokensyaKbn As System.Windows.Forms.ComboBox
    Public WithEvents cmbUser As System.Windows.Forms.ComboBox
    Public WithEvents txtNendo As System.Windows.Forms.TextBox
    Public WithEvents cmbNengo As System.Windows.Forms.ComboBox
    Public WithEvents cmdHokensya As System.Windows.Forms.Button
    Public WithEvents txtHokensyaName As System.Windows.Forms.TextBox
    Public WithEvents txtHokensyaNo As System.Windows.Forms.TextBox
    Public WithEvents cmbTodoufuken As System.Windows.Forms.ComboBox
    Public WithEvents lblKI As System.Windows.Forms.Label
    Public WithEvents lblSE As System.Windows.Forms.Label
    Public WithEvents lblHS As System.Windows.Forms.Label
    Public WithEvents lblKm As System.Windows.Forms.Label
    Public WithEvents lblId As System.Windows.Forms.Label
    Public WithEvents lblCi As System.Windows.Forms.Label
    Public WithEvents _lblItem_8 As System.Windows.Forms.Label
    Public WithEvents _lblItem_7 As System.Windows.Forms.Label
    Public WithEvents _lblItem_1 As System.Windows.Forms.Label
    Public WithEvents _lblItem_3 As System.Windows.Forms.Label
    Public WithEvents _lblItem_6 As System.Windows.Forms.Label
    Public WithEvents _lblItem_5 As System.Windows.Forms.Label
    Public WithEvents _lblItem_2 As System.Windows.Forms.Label
    Public WithEvents _lblItem_4 As System.Windows.Forms.Label
    Public WithEvents _lblItem_0 As System.Windows.Forms.Label
    Public WithEvents fraConfig As System.Windows.Forms.GroupBox
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblItem As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdMenu = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmbGun = New System.Windows.Forms.ComboBox()
        Me.cmbHokensyaKbn = New System.Windows.Forms.ComboBox()
        Me.cmbUser = New System.Windows.Forms.ComboBox()
        Me.txtNendo = New System.Windows.Forms.TextBox()
        Me.cmbNengo = New System.Windows.Forms.ComboBox()
        Me.cmdHokensya = New System.Windows.Forms.Button()
        Me.txtHokensyaName = New System.Windows.Forms.TextBox()
        Me.txtHokensyaNo = New System.Windows.Forms.TextBox()
        Me.cmbTodoufuken = New System.Windows.Forms.ComboBox()
        Me.fraConfig = New System.Windows.Forms.GroupBox()
        Me.lblKI = New System.Windows.Forms.Label()
        Me.lblSE = New System.Windows.Forms.Label()
        Me.lblHS = New System.Windows.Forms.Label()
        Me.lblKm = New System.Windows.Forms.Label()
        Me.lblId = New System.Windows.Forms.Label()
        Me.lblCi = New System.Windows.Forms.Label()
        Me._lblItem_8 = New System.Windows.Forms.Label()
        Me._lblItem_7 = New System.Windows.Forms.Label()
        Me._lblItem_1 = New System.Windows.Forms.Label()
        Me._lblItem_3 = New System.Windows.Forms.Label()
        Me._lblItem_6 = New System.Windows.Forms.Label()
        Me._lblItem_5 = New System.Windows.Forms.Label()
        Me._lblItem_2 = New System.Windows.Forms.Label()
        Me._lblItem_4 = New System.Windows.Forms.Label()
        Me._lblItem_0 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblItem = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fraConfig.SuspendLayout()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Location = New System.Drawing.Point(1, 272)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(112, 25)
        Me.cmdUpdate.TabIndex = 9
        Me.cmdUpdate.Text = "基本情報登録"
        Me.ToolTip1.SetToolTip(Me.cmdUpdate, "上記の内容を登録します")
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'cmdMenu
        '
        Me.cmdMenu.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMenu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMenu.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.Location = New System.Drawing.Point(114, 272)
        Me.cmdMenu.Name = "cmdMenu"
        Me.cmdMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMenu.Size = New System.Drawing.Size(112, 25)
        Me.cmdMenu.TabIndex = 10
        Me.cmdMenu.Text = "処理メニュー"
        Me.ToolTip1.SetToolTip(Me.cmdMenu, "処理メニュー画面を表示します")
        Me.cmdMenu.UseVisualStyleBackColor = False
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(226, 272)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(112, 25)
        Me.cmdEnd.TabIndex = 11
        Me.cmdEnd.Text = "終了"
        Me.ToolTip1.SetToolTip(Me.cmdEnd, "システムを終了します")
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'cmbGun
        '
        Me.cmbGun.BackColor = System.Drawing.SystemColors.Window
        Me.cmbGun.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGun.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGun.Items.AddRange(New Object() {"01 北海道", "47 沖縄"})
        Me.cmbGun.Location = New System.Drawing.Point(112, 216)
        Me.cmbGun.Name = "cmbGun"
        Me.cmbGun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbGun.Size = New System.Drawing.Size(47, 20)
        Me.cmbGun.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmbGun, "群別を選択します")
        '
        'cmbHokensyaKbn
        '
        Me.cmbHokensyaKbn.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHokensyaKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbHokensyaKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHokensyaKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbHokensyaKbn.Items.AddRange(New Object() {"01 北海道", "47 沖縄"})
        Me.cmbHokensyaKbn.Location = New System.Drawing.Point(112, 188)
        Me.cmbHokensyaKbn.Name = "cmbHokensyaKbn"
        Me.cmbHokensyaKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbHokensyaKbn.Size = New System.Drawing.Size(215, 20)
        Me.cmbHokensyaKbn.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbHokensyaKbn, "保険者区分を選択します")
        '
        'cmbUser
        '
        Me.cmbUser.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbUser.Items.AddRange(New Object() {"1 保険者", "2 都道府県"})
        Me.cmbUser.Location = New System.Drawing.Point(112, 48)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbUser.Size = New System.Drawing.Size(89, 20)
        Me.cmbUser.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbUser, "ユーザーを選択します")
        '
        'txtNendo
        '
        Me.txtNendo.AcceptsReturn = True
        Me.txtNendo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNendo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNendo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNendo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNendo.Location = New System.Drawing.Point(178, 76)
        Me.txtNendo.MaxLength = 2
        Me.txtNendo.Name = "txtNendo"
        Me.txtNendo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNendo.Size = New System.Drawing.Size(25, 19)
        Me.txtNendo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNendo, "年度を入力します")
        '
        'cmbNengo
        '
        Me.cmbNengo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNengo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNengo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNengo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNengo.Items.AddRange(New Object() {"1 明治", "2 大正", "3 昭和", "4 平成"})
        Me.cmbNengo.Location = New System.Drawing.Point(112, 76)
        Me.cmbNengo.Name = "cmbNengo"
        Me.cmbNengo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNengo.Size = New System.Drawing.Size(65, 20)
        Me.cmbNengo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbNengo, "年号を選択します")
        '
        'cmdHokensya
        '
        Me.cmdHokensya.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHokensya.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHokensya.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdHokensya.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHokensya.Location = New System.Drawing.Point(196, 104)
        Me.cmdHokensya.Name = "cmdHokensya"
        Me.cmdHokensya.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHokensya.Size = New System.Drawing.Size(82, 21)
        Me.cmdHokensya.TabIndex = 4
        Me.cmdHokensya.Text = "保険者選択"
        Me.ToolTip1.SetToolTip(Me.cmdHokensya, "保険者選択画面を表示します")
        Me.cmdHokensya.UseVisualStyleBackColor = False
        '
        'txtHokensyaName
        '
        Me.txtHokensyaName.AcceptsReturn = True
        Me.txtHokensyaName.BackColor = System.Drawing.SystemColors.Window
        Me.txtHokensyaName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHokensyaName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHokensyaName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHokensyaName.Location = New System.Drawing.Point(112, 160)
        Me.txtHokensyaName.MaxLength = 20
        Me.txtHokensyaName.Name = "txtHokensyaName"
        Me.txtHokensyaName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHokensyaName.Size = New System.Drawing.Size(193, 19)
        Me.txtHokensyaName.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtHokensyaName, "保険者名を入力します")
        '
        'txtHokensyaNo
        '
        Me.txtHokensyaNo.AcceptsReturn = True
        Me.txtHokensyaNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtHokensyaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHokensyaNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHokensyaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHokensyaNo.Location = New System.Drawing.Point(113, 131)
        Me.txtHokensyaNo.MaxLength = 3
        Me.txtHokensyaNo.Name = "txtHokensyaNo"
        Me.txtHokensyaNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHokensyaNo.Size = New System.Drawing.Size(30, 19)
        Me.txtHokensyaNo.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtHokensyaNo, "保険者番号を入力します")
        '
        'cmbTodoufuken
        '
        Me.cmbTodoufuken.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTodoufuken.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTodoufuken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTodoufuken.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTodoufuken.IntegralHeight = False
        Me.cmbTodoufuken.Items.AddRange(New Object() {"01 北海道", "47 沖縄"})
        Me.cmbTodoufuken.Location = New System.Drawing.Point(112, 104)
        Me.cmbTodoufuken.Name = "cmbTodoufuken"
        Me.cmbTodoufuken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTodoufuken.Size = New System.Drawing.Size(83, 20)
        Me.cmbTodoufuken.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbTodoufuken, "都道府県を選択します")
        '
        'fraConfig
        '
        Me.fraConfig.BackColor = System.Drawing.SystemColors.Control
        Me.fraConfig.Controls.Add(Me.cmbGun)
        Me.fraConfig.Controls.Add(Me.cmbHokensyaKbn)
        Me.fraConfig.Controls.Add(Me.cmbUser)
        Me.fraConfig.Controls.Add(Me.txtNendo)
        Me.fraConfig.Controls.Add(Me.cmbNengo)
        Me.fraConfig.Controls.Add(Me.cmdHokensya)
        Me.fraConfig.Controls.Add(Me.txtHokensyaName)
        Me.fraConfig.Controls.Add(Me.txtHokensyaNo)
        Me.fraConfig.Controls.Add(Me.cmbTodoufuken)
        Me.fraConfig.Controls.Add(Me.lblKI)
        Me.fraConfig.Controls.Add(Me.lblSE)
        Me.fraConfig.Controls.Add(Me.lblHS)
        Me.fraConfig.Controls.Add(Me.lblKm)
        Me.fraConfig.Controls.Add(Me.lblId)
        Me.fraConfig.Controls.Add(Me.lblCi)
        Me.fraConfig.Controls.Add(Me._lblItem_8)
        Me.fraConfig.Controls.Add(Me._lblItem_7)
        Me.fraConfig.Controls.Add(Me._lblItem_1)
        Me.fraConfig.Controls.Add(Me._lblItem_3)
        Me.fraConfig.Controls.Add(Me._lblItem_6)
        Me.fraConfig.Controls.Add(Me._lblItem_5)
        Me.fraConfig.Controls.Add(Me._lblItem_2)
        Me.fraConfig.Controls.Add(Me._lblItem_4)
        Me.fraConfig.Controls.Add(Me._lblItem_0)
        Me.fraConfig.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraConfig.Location = New System.Drawing.Point(0, 20)
        Me.fraConfig.Name = "fraConfig"
        Me.fraConfig.Padding = New System.Windows.Forms.Padding(0)
        Me.fraConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraConfig.Size = New System.Drawing.Size(337, 249)
        Me.fraConfig.TabIndex = 0
        Me.fraConfig.TabStop = False
        '
        'lblKI
        '
        Me.lblKI.BackColor = System.Drawing.Color.Transparent
        Me.lblKI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKI.Location = New System.Drawing.Point(248, 216)
        Me.lblKI.Name = "lblKI"
        Me.lblKI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKI.Size = New System.Drawing.Size(13, 21)
        Me.lblKI.TabIndex = 28
        Me.lblKI.Visible = False
        '
        'lblSE
        '
        Me.lblSE.BackColor = System.Drawing.Color.Transparent
        Me.lblSE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSE.Location = New System.Drawing.Point(260, 216)
        Me.lblSE.Name = "lblSE"
        Me.lblSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSE.Size = New System.Drawing.Size(13, 21)
        Me.lblSE.TabIndex = 27
        Me.lblSE.Visible = False
        '
        'lblHS
        '
        Me.lblHS.BackColor = System.Drawing.Color.Transparent
        Me.lblHS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHS.Location = New System.Drawing.Point(272, 216)
        Me.lblHS.Name = "lblHS"
        Me.lblHS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHS.Size = New System.Drawing.Size(13, 21)
        Me.lblHS.TabIndex = 26
        Me.lblHS.Visible = False
        '
        'lblKm
        '
        Me.lblKm.BackColor = System.Drawing.Color.Transparent
        Me.lblKm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKm.Location = New System.Drawing.Point(296, 216)
        Me.lblKm.Name = "lblKm"
        Me.lblKm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKm.Size = New System.Drawing.Size(13, 21)
        Me.lblKm.TabIndex = 25
        Me.lblKm.Visible = False
        '
        'lblId
        '
        Me.lblId.BackColor = System.Drawing.Color.Transparent
        Me.lblId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblId.Location = New System.Drawing.Point(308, 216)
        Me.lblId.Name = "lblId"
        Me.lblId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblId.Size = New System.Drawing.Size(13, 21)
        Me.lblId.TabIndex = 24
        Me.lblId.Visible = False
        '
        'lblCi
        '
        Me.lblCi.BackColor = System.Drawing.Color.Transparent
        Me.lblCi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCi.Location = New System.Drawing.Point(284, 216)
        Me.lblCi.Name = "lblCi"
        Me.lblCi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCi.Size = New System.Drawing.Size(13, 21)
        Me.lblCi.TabIndex = 23
        Me.lblCi.Visible = False
        '
        '_lblItem_8
        '
        Me._lblItem_8.AutoSize = True
        Me._lblItem_8.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_8.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_8, CType(8, Short))
        Me._lblItem_8.Location = New System.Drawing.Point(80, 220)
        Me._lblItem_8.Name = "_lblItem_8"
        Me._lblItem_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_8.Size = New System.Drawing.Size(29, 12)
        Me._lblItem_8.TabIndex = 22
        Me._lblItem_8.Text = "群別"
        Me._lblItem_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_7
        '
        Me._lblItem_7.AutoSize = True
        Me._lblItem_7.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_7.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_7, CType(7, Short))
        Me._lblItem_7.Location = New System.Drawing.Point(44, 192)
        Me._lblItem_7.Name = "_lblItem_7"
        Me._lblItem_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_7.Size = New System.Drawing.Size(65, 12)
        Me._lblItem_7.TabIndex = 21
        Me._lblItem_7.Text = "保険者区分"
        Me._lblItem_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_1
        '
        Me._lblItem_1.AutoSize = True
        Me._lblItem_1.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_1.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_1, CType(1, Short))
        Me._lblItem_1.Location = New System.Drawing.Point(56, 52)
        Me._lblItem_1.Name = "_lblItem_1"
        Me._lblItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_1.Size = New System.Drawing.Size(53, 12)
        Me._lblItem_1.TabIndex = 20
        Me._lblItem_1.Text = "ユーザー"
        Me._lblItem_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_3
        '
        Me._lblItem_3.AutoSize = True
        Me._lblItem_3.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_3.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_3, CType(3, Short))
        Me._lblItem_3.Location = New System.Drawing.Point(202, 80)
        Me._lblItem_3.Name = "_lblItem_3"
        Me._lblItem_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_3.Size = New System.Drawing.Size(29, 12)
        Me._lblItem_3.TabIndex = 19
        Me._lblItem_3.Text = "年度"
        '
        '_lblItem_6
        '
        Me._lblItem_6.AutoSize = True
        Me._lblItem_6.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_6.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_6, CType(6, Short))
        Me._lblItem_6.Location = New System.Drawing.Point(56, 164)
        Me._lblItem_6.Name = "_lblItem_6"
        Me._lblItem_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_6.Size = New System.Drawing.Size(53, 12)
        Me._lblItem_6.TabIndex = 18
        Me._lblItem_6.Text = "保険者名"
        Me._lblItem_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_5
        '
        Me._lblItem_5.AutoSize = True
        Me._lblItem_5.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_5.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_5, CType(5, Short))
        Me._lblItem_5.Location = New System.Drawing.Point(44, 136)
        Me._lblItem_5.Name = "_lblItem_5"
        Me._lblItem_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_5.Size = New System.Drawing.Size(65, 12)
        Me._lblItem_5.TabIndex = 17
        Me._lblItem_5.Text = "保険者番号"
        Me._lblItem_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_2
        '
        Me._lblItem_2.AutoSize = True
        Me._lblItem_2.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_2.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_2, CType(2, Short))
        Me._lblItem_2.Location = New System.Drawing.Point(56, 80)
        Me._lblItem_2.Name = "_lblItem_2"
        Me._lblItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_2.Size = New System.Drawing.Size(53, 12)
        Me._lblItem_2.TabIndex = 16
        Me._lblItem_2.Text = "調査年度"
        Me._lblItem_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_4
        '
        Me._lblItem_4.AutoSize = True
        Me._lblItem_4.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_4.ForeColor = System.Drawing.Color.Black
        Me.lblItem.SetIndex(Me._lblItem_4, CType(4, Short))
        Me._lblItem_4.Location = New System.Drawing.Point(56, 108)
        Me._lblItem_4.Name = "_lblItem_4"
        Me._lblItem_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_4.Size = New System.Drawing.Size(53, 12)
        Me._lblItem_4.TabIndex = 15
        Me._lblItem_4.Text = "都道府県"
        Me._lblItem_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblItem_0
        '
        Me._lblItem_0.AutoSize = True
        Me._lblItem_0.BackColor = System.Drawing.Color.Transparent
        Me._lblItem_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblItem_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblItem_0.ForeColor = System.Drawing.Color.Red
        Me.lblItem.SetIndex(Me._lblItem_0, CType(0, Short))
        Me._lblItem_0.Location = New System.Drawing.Point(85, 20)
        Me._lblItem_0.Name = "_lblItem_0"
        Me._lblItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblItem_0.Size = New System.Drawing.Size(167, 15)
        Me._lblItem_0.TabIndex = 13
        Me._lblItem_0.Text = "国民健康保険実態調査"
        Me._lblItem_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblTitle.Size = New System.Drawing.Size(337, 20)
        Me.lblTitle.TabIndex = 14
        Me.lblTitle.Text = "基本情報設定"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(338, 299)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdMenu)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.fraConfig)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraConfig.ResumeLayout(False)
        Me.fraConfig.PerformLayout()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
