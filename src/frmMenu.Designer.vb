<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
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
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents _cmdMenu_3 As System.Windows.Forms.Button
    Public WithEvents _cmdMenu_0 As System.Windows.Forms.Button
    Public WithEvents _cmdMenu_4 As System.Windows.Forms.Button
    Public WithEvents _cmdMenu_1 As System.Windows.Forms.Button
    Public WithEvents _cmdMenu_2 As System.Windows.Forms.Button
    Public WithEvents _lblYajirusi_6 As System.Windows.Forms.Label
    Public WithEvents _lblSubTitle_1 As System.Windows.Forms.Label
    Public WithEvents _lblSubTitle_0 As System.Windows.Forms.Label
    Public WithEvents _lblCnt_4 As System.Windows.Forms.Label
    Public WithEvents _lblCnt_0 As System.Windows.Forms.Label
    Public WithEvents _lblCnt_2 As System.Windows.Forms.Label
    Public WithEvents _lblCnt_1 As System.Windows.Forms.Label
    Public WithEvents _lblCnt_3 As System.Windows.Forms.Label
    Public WithEvents _lblCnt_5 As System.Windows.Forms.Label
    Public WithEvents _lblMakeDate_0 As System.Windows.Forms.Label
    Public WithEvents _lblYajirusi_0 As System.Windows.Forms.Label
    Public WithEvents _lblSubTitle_2 As System.Windows.Forms.Label
    Public WithEvents _lblMakeDate_1 As System.Windows.Forms.Label
    Public WithEvents _lblMakeDate_2 As System.Windows.Forms.Label
    Public WithEvents _lblWaku_2 As System.Windows.Forms.Label
    Public WithEvents _lblWaku_1 As System.Windows.Forms.Label
    Public WithEvents _lblWaku_0 As System.Windows.Forms.Label
    Public WithEvents _lblWaku_5 As System.Windows.Forms.Label
    Public WithEvents _lblWaku_4 As System.Windows.Forms.Label
    Public WithEvents _lblWaku_6 As System.Windows.Forms.Label
    Public WithEvents fraSyori As System.Windows.Forms.GroupBox
    Public WithEvents _optList_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optList_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optList_2 As System.Windows.Forms.RadioButton
    Public WithEvents fraList As System.Windows.Forms.GroupBox
    Public WithEvents _lblYajirusi_1 As System.Windows.Forms.Label
    Public WithEvents lblItem As System.Windows.Forms.Label
    Public WithEvents fraMenu As System.Windows.Forms.GroupBox
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents cmdMenu As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents lblCnt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblMakeDate As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblSubTitle As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblWaku As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblYajirusi As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents optList As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._cmdMenu_3 = New System.Windows.Forms.Button()
        Me._cmdMenu_0 = New System.Windows.Forms.Button()
        Me._cmdMenu_4 = New System.Windows.Forms.Button()
        Me._cmdMenu_1 = New System.Windows.Forms.Button()
        Me._cmdMenu_2 = New System.Windows.Forms.Button()
        Me._optList_1 = New System.Windows.Forms.RadioButton()
        Me._optList_0 = New System.Windows.Forms.RadioButton()
        Me._optList_2 = New System.Windows.Forms.RadioButton()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.fraMenu = New System.Windows.Forms.GroupBox()
        Me.fraSyori = New System.Windows.Forms.GroupBox()
        Me._lblYajirusi_6 = New System.Windows.Forms.Label()
        Me._lblSubTitle_1 = New System.Windows.Forms.Label()
        Me._lblSubTitle_0 = New System.Windows.Forms.Label()
        Me._lblCnt_4 = New System.Windows.Forms.Label()
        Me._lblCnt_0 = New System.Windows.Forms.Label()
        Me._lblCnt_2 = New System.Windows.Forms.Label()
        Me._lblCnt_1 = New System.Windows.Forms.Label()
        Me._lblCnt_3 = New System.Windows.Forms.Label()
        Me._lblCnt_5 = New System.Windows.Forms.Label()
        Me._lblMakeDate_0 = New System.Windows.Forms.Label()
        Me._lblYajirusi_0 = New System.Windows.Forms.Label()
        Me._lblSubTitle_2 = New System.Windows.Forms.Label()
        Me._lblMakeDate_1 = New System.Windows.Forms.Label()
        Me._lblMakeDate_2 = New System.Windows.Forms.Label()
        Me._lblWaku_2 = New System.Windows.Forms.Label()
        Me._lblWaku_1 = New System.Windows.Forms.Label()
        Me._lblWaku_0 = New System.Windows.Forms.Label()
        Me._lblWaku_5 = New System.Windows.Forms.Label()
        Me._lblWaku_4 = New System.Windows.Forms.Label()
        Me._lblWaku_6 = New System.Windows.Forms.Label()
        Me.fraList = New System.Windows.Forms.GroupBox()
        Me._lblYajirusi_1 = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdMenu = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblCnt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblMakeDate = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblSubTitle = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblWaku = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblYajirusi = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optList = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.fraMenu.SuspendLayout()
        Me.fraSyori.SuspendLayout()
        Me.fraList.SuspendLayout()
        CType(Me.cmdMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMakeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYajirusi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(1, 356)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(178, 25)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "基本情報設定画面へ戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        '_cmdMenu_3
        '
        Me._cmdMenu_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_3, CType(3, Short))
        Me._cmdMenu_3.Location = New System.Drawing.Point(182, 16)
        Me._cmdMenu_3.Name = "_cmdMenu_3"
        Me._cmdMenu_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_3.Size = New System.Drawing.Size(154, 25)
        Me._cmdMenu_3.TabIndex = 10
        Me._cmdMenu_3.Text = "データ受付"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_3, "データ受付画面を表示します")
        Me._cmdMenu_3.UseVisualStyleBackColor = False
        '
        '_cmdMenu_0
        '
        Me._cmdMenu_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_0, CType(0, Short))
        Me._cmdMenu_0.Location = New System.Drawing.Point(19, 16)
        Me._cmdMenu_0.Name = "_cmdMenu_0"
        Me._cmdMenu_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_0.Size = New System.Drawing.Size(154, 25)
        Me._cmdMenu_0.TabIndex = 9
        Me._cmdMenu_0.Text = "調査票登録"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_0, "作業区分画面を表示します")
        Me._cmdMenu_0.UseVisualStyleBackColor = False
        '
        '_cmdMenu_4
        '
        Me._cmdMenu_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_4, CType(4, Short))
        Me._cmdMenu_4.Location = New System.Drawing.Point(182, 44)
        Me._cmdMenu_4.Name = "_cmdMenu_4"
        Me._cmdMenu_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_4.Size = New System.Drawing.Size(154, 25)
        Me._cmdMenu_4.TabIndex = 11
        Me._cmdMenu_4.Text = "調査票登録一覧"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_4, "調査票登録一覧画面を表示します")
        Me._cmdMenu_4.UseVisualStyleBackColor = False
        '
        '_cmdMenu_1
        '
        Me._cmdMenu_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_1, CType(1, Short))
        Me._cmdMenu_1.Location = New System.Drawing.Point(19, 139)
        Me._cmdMenu_1.Name = "_cmdMenu_1"
        Me._cmdMenu_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_1.Size = New System.Drawing.Size(154, 25)
        Me._cmdMenu_1.TabIndex = 12
        Me._cmdMenu_1.Text = "提出用調査票ﾌｧｲﾙ作成"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_1, "提出用調査票ﾌｧｲﾙ作成画面を表示します")
        Me._cmdMenu_1.UseVisualStyleBackColor = False
        '
        '_cmdMenu_2
        '
        Me._cmdMenu_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_2, CType(2, Short))
        Me._cmdMenu_2.Location = New System.Drawing.Point(19, 191)
        Me._cmdMenu_2.Name = "_cmdMenu_2"
        Me._cmdMenu_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_2.Size = New System.Drawing.Size(154, 25)
        Me._cmdMenu_2.TabIndex = 13
        Me._cmdMenu_2.Text = "添付書作成"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_2, "添付書作成画面を表示します")
        Me._cmdMenu_2.UseVisualStyleBackColor = False
        '
        '_optList_1
        '
        Me._optList_1.Appearance = System.Windows.Forms.Appearance.Button
        Me._optList_1.BackColor = System.Drawing.SystemColors.Control
        Me._optList_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optList_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optList.SetIndex(Me._optList_1, CType(1, Short))
        Me._optList_1.Location = New System.Drawing.Point(128, 16)
        Me._optList_1.Name = "_optList_1"
        Me._optList_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optList_1.Size = New System.Drawing.Size(100, 25)
        Me._optList_1.TabIndex = 7
        Me._optList_1.TabStop = True
        Me._optList_1.Text = "世帯票"
        Me._optList_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me._optList_1, "世帯票を選択します")
        Me._optList_1.UseVisualStyleBackColor = False
        '
        '_optList_0
        '
        Me._optList_0.Appearance = System.Windows.Forms.Appearance.Button
        Me._optList_0.BackColor = System.Drawing.SystemColors.Control
        Me._optList_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optList_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optList.SetIndex(Me._optList_0, CType(0, Short))
        Me._optList_0.Location = New System.Drawing.Point(20, 16)
        Me._optList_0.Name = "_optList_0"
        Me._optList_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optList_0.Size = New System.Drawing.Size(100, 25)
        Me._optList_0.TabIndex = 6
        Me._optList_0.TabStop = True
        Me._optList_0.Text = "保険者票"
        Me._optList_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me._optList_0, "市町村票を選択します")
        Me._optList_0.UseVisualStyleBackColor = False
        '
        '_optList_2
        '
        Me._optList_2.Appearance = System.Windows.Forms.Appearance.Button
        Me._optList_2.BackColor = System.Drawing.SystemColors.Control
        Me._optList_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optList_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optList.SetIndex(Me._optList_2, CType(2, Short))
        Me._optList_2.Location = New System.Drawing.Point(236, 16)
        Me._optList_2.Name = "_optList_2"
        Me._optList_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optList_2.Size = New System.Drawing.Size(100, 25)
        Me._optList_2.TabIndex = 8
        Me._optList_2.TabStop = True
        Me._optList_2.Text = "組合員票"
        Me._optList_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me._optList_2, "組合票を選択します")
        Me._optList_2.UseVisualStyleBackColor = False
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(183, 356)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(178, 25)
        Me.cmdEnd.TabIndex = 1
        Me.cmdEnd.Text = "終了"
        Me.ToolTip1.SetToolTip(Me.cmdEnd, "システムを終了します")
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 12)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(353, 213)
        Me.ShapeContainer1.TabIndex = 35
        Me.ShapeContainer1.TabStop = False
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line1.BorderWidth = 2
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 96
        Me.Line1.X2 = 96
        Me.Line1.Y1 = 19
        Me.Line1.Y2 = 191
        '
        'fraMenu
        '
        Me.fraMenu.BackColor = System.Drawing.SystemColors.Control
        Me.fraMenu.Controls.Add(Me.fraSyori)
        Me.fraMenu.Controls.Add(Me.fraList)
        Me.fraMenu.Controls.Add(Me._lblYajirusi_1)
        Me.fraMenu.Controls.Add(Me.lblItem)
        Me.fraMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraMenu.Location = New System.Drawing.Point(0, 20)
        Me.fraMenu.Name = "fraMenu"
        Me.fraMenu.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMenu.Size = New System.Drawing.Size(361, 333)
        Me.fraMenu.TabIndex = 2
        Me.fraMenu.TabStop = False
        '
        'fraSyori
        '
        Me.fraSyori.BackColor = System.Drawing.SystemColors.Control
        Me.fraSyori.Controls.Add(Me._cmdMenu_3)
        Me.fraSyori.Controls.Add(Me._cmdMenu_0)
        Me.fraSyori.Controls.Add(Me._cmdMenu_4)
        Me.fraSyori.Controls.Add(Me._cmdMenu_1)
        Me.fraSyori.Controls.Add(Me._cmdMenu_2)
        Me.fraSyori.Controls.Add(Me._lblYajirusi_6)
        Me.fraSyori.Controls.Add(Me._lblSubTitle_1)
        Me.fraSyori.Controls.Add(Me._lblSubTitle_0)
        Me.fraSyori.Controls.Add(Me._lblCnt_4)
        Me.fraSyori.Controls.Add(Me._lblCnt_0)
        Me.fraSyori.Controls.Add(Me._lblCnt_2)
        Me.fraSyori.Controls.Add(Me._lblCnt_1)
        Me.fraSyori.Controls.Add(Me._lblCnt_3)
        Me.fraSyori.Controls.Add(Me._lblCnt_5)
        Me.fraSyori.Controls.Add(Me._lblMakeDate_0)
        Me.fraSyori.Controls.Add(Me._lblYajirusi_0)
        Me.fraSyori.Controls.Add(Me._lblSubTitle_2)
        Me.fraSyori.Controls.Add(Me._lblMakeDate_1)
        Me.fraSyori.Controls.Add(Me._lblMakeDate_2)
        Me.fraSyori.Controls.Add(Me._lblWaku_2)
        Me.fraSyori.Controls.Add(Me._lblWaku_1)
        Me.fraSyori.Controls.Add(Me._lblWaku_0)
        Me.fraSyori.Controls.Add(Me._lblWaku_5)
        Me.fraSyori.Controls.Add(Me._lblWaku_4)
        Me.fraSyori.Controls.Add(Me._lblWaku_6)
        Me.fraSyori.Controls.Add(Me.ShapeContainer1)
        Me.fraSyori.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fraSyori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraSyori.Location = New System.Drawing.Point(4, 104)
        Me.fraSyori.Name = "fraSyori"
        Me.fraSyori.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSyori.Size = New System.Drawing.Size(353, 225)
        Me.fraSyori.TabIndex = 14
        Me.fraSyori.TabStop = False
        Me.fraSyori.Text = "調査票登録作業"
        '
        '_lblYajirusi_6
        '
        Me._lblYajirusi_6.AutoSize = True
        Me._lblYajirusi_6.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblYajirusi.SetIndex(Me._lblYajirusi_6, CType(6, Short))
        Me._lblYajirusi_6.Location = New System.Drawing.Point(90, 40)
        Me._lblYajirusi_6.Name = "_lblYajirusi_6"
        Me._lblYajirusi_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_6.Size = New System.Drawing.Size(17, 12)
        Me._lblYajirusi_6.TabIndex = 29
        Me._lblYajirusi_6.Text = "▼"
        '
        '_lblSubTitle_1
        '
        Me._lblSubTitle_1.AutoSize = True
        Me._lblSubTitle_1.BackColor = System.Drawing.Color.Transparent
        Me._lblSubTitle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSubTitle_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblSubTitle_1.ForeColor = System.Drawing.Color.Black
        Me.lblSubTitle.SetIndex(Me._lblSubTitle_1, CType(1, Short))
        Me._lblSubTitle_1.Location = New System.Drawing.Point(287, 72)
        Me._lblSubTitle_1.Name = "_lblSubTitle_1"
        Me._lblSubTitle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSubTitle_1.Size = New System.Drawing.Size(11, 11)
        Me._lblSubTitle_1.TabIndex = 28
        Me._lblSubTitle_1.Text = "/"
        '
        '_lblSubTitle_0
        '
        Me._lblSubTitle_0.AutoSize = True
        Me._lblSubTitle_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSubTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSubTitle_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblSubTitle_0.ForeColor = System.Drawing.Color.Red
        Me.lblSubTitle.SetIndex(Me._lblSubTitle_0, CType(0, Short))
        Me._lblSubTitle_0.Location = New System.Drawing.Point(240, 72)
        Me._lblSubTitle_0.Name = "_lblSubTitle_0"
        Me._lblSubTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSubTitle_0.Size = New System.Drawing.Size(52, 11)
        Me._lblSubTitle_0.TabIndex = 27
        Me._lblSubTitle_0.Text = "ｴﾗｰ･警告"
        Me._lblSubTitle_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCnt_4
        '
        Me._lblCnt_4.BackColor = System.Drawing.Color.Transparent
        Me._lblCnt_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCnt_4.ForeColor = System.Drawing.Color.Red
        Me.lblCnt.SetIndex(Me._lblCnt_4, CType(4, Short))
        Me._lblCnt_4.Location = New System.Drawing.Point(242, 110)
        Me._lblCnt_4.Name = "_lblCnt_4"
        Me._lblCnt_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCnt_4.Size = New System.Drawing.Size(43, 15)
        Me._lblCnt_4.TabIndex = 26
        Me._lblCnt_4.Text = "999"
        Me._lblCnt_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCnt_0
        '
        Me._lblCnt_0.BackColor = System.Drawing.Color.Transparent
        Me._lblCnt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCnt_0.ForeColor = System.Drawing.Color.Red
        Me.lblCnt.SetIndex(Me._lblCnt_0, CType(0, Short))
        Me._lblCnt_0.Location = New System.Drawing.Point(242, 83)
        Me._lblCnt_0.Name = "_lblCnt_0"
        Me._lblCnt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCnt_0.Size = New System.Drawing.Size(43, 15)
        Me._lblCnt_0.TabIndex = 25
        Me._lblCnt_0.Text = "999"
        Me._lblCnt_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCnt_2
        '
        Me._lblCnt_2.BackColor = System.Drawing.Color.Transparent
        Me._lblCnt_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCnt_2.ForeColor = System.Drawing.Color.Red
        Me.lblCnt.SetIndex(Me._lblCnt_2, CType(2, Short))
        Me._lblCnt_2.Location = New System.Drawing.Point(242, 96)
        Me._lblCnt_2.Name = "_lblCnt_2"
        Me._lblCnt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCnt_2.Size = New System.Drawing.Size(43, 15)
        Me._lblCnt_2.TabIndex = 24
        Me._lblCnt_2.Text = "999"
        Me._lblCnt_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCnt_1
        '
        Me._lblCnt_1.BackColor = System.Drawing.Color.Transparent
        Me._lblCnt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCnt_1.ForeColor = System.Drawing.Color.Black
        Me.lblCnt.SetIndex(Me._lblCnt_1, CType(1, Short))
        Me._lblCnt_1.Location = New System.Drawing.Point(292, 83)
        Me._lblCnt_1.Name = "_lblCnt_1"
        Me._lblCnt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCnt_1.Size = New System.Drawing.Size(43, 15)
        Me._lblCnt_1.TabIndex = 23
        Me._lblCnt_1.Text = "999"
        Me._lblCnt_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCnt_3
        '
        Me._lblCnt_3.BackColor = System.Drawing.Color.Transparent
        Me._lblCnt_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCnt_3.ForeColor = System.Drawing.Color.Black
        Me.lblCnt.SetIndex(Me._lblCnt_3, CType(3, Short))
        Me._lblCnt_3.Location = New System.Drawing.Point(292, 96)
        Me._lblCnt_3.Name = "_lblCnt_3"
        Me._lblCnt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCnt_3.Size = New System.Drawing.Size(43, 15)
        Me._lblCnt_3.TabIndex = 22
        Me._lblCnt_3.Text = "999"
        Me._lblCnt_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblCnt_5
        '
        Me._lblCnt_5.BackColor = System.Drawing.Color.Transparent
        Me._lblCnt_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCnt_5.ForeColor = System.Drawing.Color.Black
        Me.lblCnt.SetIndex(Me._lblCnt_5, CType(5, Short))
        Me._lblCnt_5.Location = New System.Drawing.Point(292, 110)
        Me._lblCnt_5.Name = "_lblCnt_5"
        Me._lblCnt_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCnt_5.Size = New System.Drawing.Size(43, 15)
        Me._lblCnt_5.TabIndex = 21
        Me._lblCnt_5.Text = "999"
        Me._lblCnt_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblMakeDate_0
        '
        Me._lblMakeDate_0.AutoSize = True
        Me._lblMakeDate_0.BackColor = System.Drawing.Color.Transparent
        Me._lblMakeDate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMakeDate_0.ForeColor = System.Drawing.Color.Black
        Me.lblMakeDate.SetIndex(Me._lblMakeDate_0, CType(0, Short))
        Me._lblMakeDate_0.Location = New System.Drawing.Point(250, 141)
        Me._lblMakeDate_0.Name = "_lblMakeDate_0"
        Me._lblMakeDate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMakeDate_0.Size = New System.Drawing.Size(65, 15)
        Me._lblMakeDate_0.TabIndex = 20
        Me._lblMakeDate_0.Text = "-"
        Me._lblMakeDate_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblYajirusi_0
        '
        Me._lblYajirusi_0.AutoSize = True
        Me._lblYajirusi_0.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblYajirusi.SetIndex(Me._lblYajirusi_0, CType(0, Short))
        Me._lblYajirusi_0.Location = New System.Drawing.Point(90, 163)
        Me._lblYajirusi_0.Name = "_lblYajirusi_0"
        Me._lblYajirusi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_0.Size = New System.Drawing.Size(17, 12)
        Me._lblYajirusi_0.TabIndex = 19
        Me._lblYajirusi_0.Text = "▼"
        '
        '_lblSubTitle_2
        '
        Me._lblSubTitle_2.AutoSize = True
        Me._lblSubTitle_2.BackColor = System.Drawing.Color.Transparent
        Me._lblSubTitle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSubTitle_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblSubTitle_2.ForeColor = System.Drawing.Color.Black
        Me.lblSubTitle.SetIndex(Me._lblSubTitle_2, CType(2, Short))
        Me._lblSubTitle_2.Location = New System.Drawing.Point(304, 72)
        Me._lblSubTitle_2.Name = "_lblSubTitle_2"
        Me._lblSubTitle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSubTitle_2.Size = New System.Drawing.Size(27, 11)
        Me._lblSubTitle_2.TabIndex = 18
        Me._lblSubTitle_2.Text = "正常"
        Me._lblSubTitle_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblMakeDate_1
        '
        Me._lblMakeDate_1.AutoSize = True
        Me._lblMakeDate_1.BackColor = System.Drawing.Color.Transparent
        Me._lblMakeDate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMakeDate_1.ForeColor = System.Drawing.Color.Black
        Me.lblMakeDate.SetIndex(Me._lblMakeDate_1, CType(1, Short))
        Me._lblMakeDate_1.Location = New System.Drawing.Point(250, 154)
        Me._lblMakeDate_1.Name = "_lblMakeDate_1"
        Me._lblMakeDate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMakeDate_1.Size = New System.Drawing.Size(65, 15)
        Me._lblMakeDate_1.TabIndex = 17
        Me._lblMakeDate_1.Text = "-"
        Me._lblMakeDate_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblMakeDate_2
        '
        Me._lblMakeDate_2.AutoSize = True
        Me._lblMakeDate_2.BackColor = System.Drawing.Color.Transparent
        Me._lblMakeDate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMakeDate_2.ForeColor = System.Drawing.Color.Black
        Me.lblMakeDate.SetIndex(Me._lblMakeDate_2, CType(2, Short))
        Me._lblMakeDate_2.Location = New System.Drawing.Point(250, 168)
        Me._lblMakeDate_2.Name = "_lblMakeDate_2"
        Me._lblMakeDate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMakeDate_2.Size = New System.Drawing.Size(65, 15)
        Me._lblMakeDate_2.TabIndex = 16
        Me._lblMakeDate_2.Text = "-"
        Me._lblMakeDate_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblWaku_2
        '
        Me._lblWaku_2.AutoSize = True
        Me._lblWaku_2.BackColor = System.Drawing.Color.Transparent
        Me._lblWaku_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWaku_2.ForeColor = System.Drawing.Color.Black
        Me.lblWaku.SetIndex(Me._lblWaku_2, CType(2, Short))
        Me._lblWaku_2.Location = New System.Drawing.Point(184, 110)
        Me._lblWaku_2.Name = "_lblWaku_2"
        Me._lblWaku_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWaku_2.Size = New System.Drawing.Size(163, 12)
        Me._lblWaku_2.TabIndex = 33
        Me._lblWaku_2.Text = "[組合員票 :           /           ］"
        '
        '_lblWaku_1
        '
        Me._lblWaku_1.AutoSize = True
        Me._lblWaku_1.BackColor = System.Drawing.Color.Transparent
        Me._lblWaku_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWaku_1.ForeColor = System.Drawing.Color.Black
        Me.lblWaku.SetIndex(Me._lblWaku_1, CType(1, Short))
        Me._lblWaku_1.Location = New System.Drawing.Point(184, 96)
        Me._lblWaku_1.Name = "_lblWaku_1"
        Me._lblWaku_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWaku_1.Size = New System.Drawing.Size(163, 12)
        Me._lblWaku_1.TabIndex = 32
        Me._lblWaku_1.Text = "[世帯票　  :           /           ］"
        '
        '_lblWaku_0
        '
        Me._lblWaku_0.AutoSize = True
        Me._lblWaku_0.BackColor = System.Drawing.Color.Transparent
        Me._lblWaku_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWaku_0.ForeColor = System.Drawing.Color.Black
        Me.lblWaku.SetIndex(Me._lblWaku_0, CType(0, Short))
        Me._lblWaku_0.Location = New System.Drawing.Point(184, 83)
        Me._lblWaku_0.Name = "_lblWaku_0"
        Me._lblWaku_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWaku_0.Size = New System.Drawing.Size(163, 12)
        Me._lblWaku_0.TabIndex = 30
        Me._lblWaku_0.Text = "[保険者票 :           /           ］"
        '
        '_lblWaku_5
        '
        Me._lblWaku_5.AutoSize = True
        Me._lblWaku_5.BackColor = System.Drawing.Color.Transparent
        Me._lblWaku_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWaku_5.ForeColor = System.Drawing.Color.Black
        Me.lblWaku.SetIndex(Me._lblWaku_5, CType(5, Short))
        Me._lblWaku_5.Location = New System.Drawing.Point(184, 154)
        Me._lblWaku_5.Name = "_lblWaku_5"
        Me._lblWaku_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWaku_5.Size = New System.Drawing.Size(145, 12)
        Me._lblWaku_5.TabIndex = 34
        Me._lblWaku_5.Text = "[世帯票    :                   ］"
        '
        '_lblWaku_4
        '
        Me._lblWaku_4.AutoSize = True
        Me._lblWaku_4.BackColor = System.Drawing.Color.Transparent
        Me._lblWaku_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWaku_4.ForeColor = System.Drawing.Color.Black
        Me.lblWaku.SetIndex(Me._lblWaku_4, CType(4, Short))
        Me._lblWaku_4.Location = New System.Drawing.Point(184, 141)
        Me._lblWaku_4.Name = "_lblWaku_4"
        Me._lblWaku_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWaku_4.Size = New System.Drawing.Size(145, 12)
        Me._lblWaku_4.TabIndex = 31
        Me._lblWaku_4.Text = "[保険者票 :                   ］"
        '
        '_lblWaku_6
        '
        Me._lblWaku_6.AutoSize = True
        Me._lblWaku_6.BackColor = System.Drawing.Color.Transparent
        Me._lblWaku_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblWaku_6.ForeColor = System.Drawing.Color.Black
        Me.lblWaku.SetIndex(Me._lblWaku_6, CType(6, Short))
        Me._lblWaku_6.Location = New System.Drawing.Point(184, 168)
        Me._lblWaku_6.Name = "_lblWaku_6"
        Me._lblWaku_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblWaku_6.Size = New System.Drawing.Size(145, 12)
        Me._lblWaku_6.TabIndex = 15
        Me._lblWaku_6.Text = "[組合員票 :                   ］"
        '
        'fraList
        '
        Me.fraList.BackColor = System.Drawing.SystemColors.Control
        Me.fraList.Controls.Add(Me._optList_1)
        Me.fraList.Controls.Add(Me._optList_0)
        Me.fraList.Controls.Add(Me._optList_2)
        Me.fraList.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fraList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraList.Location = New System.Drawing.Point(4, 44)
        Me.fraList.Name = "fraList"
        Me.fraList.Padding = New System.Windows.Forms.Padding(0)
        Me.fraList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraList.Size = New System.Drawing.Size(353, 51)
        Me.fraList.TabIndex = 5
        Me.fraList.TabStop = False
        Me.fraList.Text = "調査票選択"
        '
        '_lblYajirusi_1
        '
        Me._lblYajirusi_1.AutoSize = True
        Me._lblYajirusi_1.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblYajirusi_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblYajirusi.SetIndex(Me._lblYajirusi_1, CType(1, Short))
        Me._lblYajirusi_1.Location = New System.Drawing.Point(174, 91)
        Me._lblYajirusi_1.Name = "_lblYajirusi_1"
        Me._lblYajirusi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_1.Size = New System.Drawing.Size(22, 15)
        Me._lblYajirusi_1.TabIndex = 35
        Me._lblYajirusi_1.Text = "▼"
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.Red
        Me.lblItem.Location = New System.Drawing.Point(-7, 16)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(377, 31)
        Me.lblItem.TabIndex = 4
        Me.lblItem.Text = "平成20年度　北海道　札幌市"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblTitle.Size = New System.Drawing.Size(361, 20)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "処理メニュー"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(361, 384)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraMenu)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(142, 179)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenu"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraMenu.ResumeLayout(False)
        Me.fraMenu.PerformLayout()
        Me.fraSyori.ResumeLayout(False)
        Me.fraSyori.PerformLayout()
        Me.fraList.ResumeLayout(False)
        CType(Me.cmdMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMakeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYajirusi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
#End Region

End Class
