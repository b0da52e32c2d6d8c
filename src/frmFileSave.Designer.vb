<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileSave
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents picFileSave As System.Windows.Forms.PictureBox
    Public WithEvents cmdFileSave As System.Windows.Forms.Button

    Public WithEvents cmdAllDel As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents lstFile As System.Windows.Forms.ListBox
    Public WithEvents lblCnt As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _fraFileSave_2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdFileSelect As System.Windows.Forms.Button
    Public WithEvents lblFileName As System.Windows.Forms.Label
    Public WithEvents _fraFileSave_1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents cmbFileKnd As System.Windows.Forms.ComboBox
    Public WithEvents lstSelect As System.Windows.Forms.ListBox
    Public WithEvents lblFileKnd As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _fraFileSave_0 As System.Windows.Forms.GroupBox
    Public WithEvents _lblYajirusi_1 As System.Windows.Forms.Label
    Public WithEvents _lblYajirusi_0 As System.Windows.Forms.Label
    Public WithEvents lblItem As System.Windows.Forms.Label
    Public WithEvents fraFile As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents fraFileSave As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents lblYajirusi As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileSave))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picFileSave = New System.Windows.Forms.PictureBox()
        Me.cmdFileSave = New System.Windows.Forms.Button()
        Me.cmdAllDel = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdFileSelect = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmbFileKnd = New System.Windows.Forms.ComboBox()
        Me.lstSelect = New System.Windows.Forms.ListBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraFile = New System.Windows.Forms.GroupBox()
        Me._fraFileSave_2 = New System.Windows.Forms.GroupBox()
        Me.lstFile = New System.Windows.Forms.ListBox()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._fraFileSave_1 = New System.Windows.Forms.GroupBox()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me._fraFileSave_0 = New System.Windows.Forms.GroupBox()
        Me.lblFileKnd = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._lblYajirusi_1 = New System.Windows.Forms.Label()
        Me._lblYajirusi_0 = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.fraFileSave = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lblYajirusi = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.picFileSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFile.SuspendLayout()
        Me._fraFileSave_2.SuspendLayout()
        Me._fraFileSave_1.SuspendLayout()
        Me._fraFileSave_0.SuspendLayout()
        CType(Me.fraFileSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYajirusi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFileSave
        '
        Me.picFileSave.BackColor = System.Drawing.SystemColors.Window
        Me.picFileSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.picFileSave.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picFileSave.Image = CType(resources.GetObject("picFileSave.Image"), System.Drawing.Image)
        Me.picFileSave.Location = New System.Drawing.Point(11, 581)
        Me.picFileSave.Name = "picFileSave"
        Me.picFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picFileSave.Size = New System.Drawing.Size(16, 15)
        Me.picFileSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFileSave.TabIndex = 18
        Me.picFileSave.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picFileSave, "ファイル保存を開始します")
        '
        'cmdFileSave
        '
        Me.cmdFileSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileSave.Location = New System.Drawing.Point(7, 577)
        Me.cmdFileSave.Name = "cmdFileSave"
        Me.cmdFileSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileSave.Size = New System.Drawing.Size(170, 25)
        Me.cmdFileSave.TabIndex = 7
        Me.cmdFileSave.Text = "  提出用調査票ファイル保存"
        Me.ToolTip1.SetToolTip(Me.cmdFileSave, "ファイル保存を開始します")
        Me.cmdFileSave.UseVisualStyleBackColor = False
        '
        'cmdAllDel
        '
        Me.cmdAllDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAllDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAllDel.Location = New System.Drawing.Point(23, 144)
        Me.cmdAllDel.Name = "cmdAllDel"
        Me.cmdAllDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAllDel.Size = New System.Drawing.Size(62, 20)
        Me.cmdAllDel.TabIndex = 4
        Me.cmdAllDel.Text = "全部削除"
        Me.ToolTip1.SetToolTip(Me.cmdAllDel, "保存ﾌｧｲﾙ名を全部削除します")
        Me.cmdAllDel.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Location = New System.Drawing.Point(23, 168)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(62, 20)
        Me.cmdDel.TabIndex = 5
        Me.cmdDel.Text = "1行削除"
        Me.ToolTip1.SetToolTip(Me.cmdDel, "選択した保存ﾌｧｲﾙ名を削除します")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdFileSelect
        '
        Me.cmdFileSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileSelect.Location = New System.Drawing.Point(406, 17)
        Me.cmdFileSelect.Name = "cmdFileSelect"
        Me.cmdFileSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileSelect.Size = New System.Drawing.Size(26, 20)
        Me.cmdFileSelect.TabIndex = 6
        Me.cmdFileSelect.Text = "…"
        Me.ToolTip1.SetToolTip(Me.cmdFileSelect, "ﾌｧｲﾙの保存場所を選択します")
        Me.cmdFileSelect.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(23, 204)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(62, 20)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "全部追加"
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "右記の全ファイルを下記に追加します")
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmbFileKnd
        '
        Me.cmbFileKnd.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFileKnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFileKnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFileKnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFileKnd.Location = New System.Drawing.Point(88, 16)
        Me.cmbFileKnd.Name = "cmbFileKnd"
        Me.cmbFileKnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFileKnd.Size = New System.Drawing.Size(343, 20)
        Me.cmbFileKnd.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbFileKnd, "調査票種別を選択します")
        '
        'lstSelect
        '
        Me.lstSelect.BackColor = System.Drawing.SystemColors.Window
        Me.lstSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSelect.ItemHeight = 12
        Me.lstSelect.Location = New System.Drawing.Point(88, 40)
        Me.lstSelect.Name = "lstSelect"
        Me.lstSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSelect.Size = New System.Drawing.Size(343, 184)
        Me.lstSelect.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lstSelect, "ファイルを選択します")
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(299, 577)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "処理メニュー画面へ戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'fraFile
        '
        Me.fraFile.BackColor = System.Drawing.SystemColors.Control
        Me.fraFile.Controls.Add(Me._fraFileSave_2)
        Me.fraFile.Controls.Add(Me._fraFileSave_1)
        Me.fraFile.Controls.Add(Me._fraFileSave_0)
        Me.fraFile.Controls.Add(Me._lblYajirusi_1)
        Me.fraFile.Controls.Add(Me._lblYajirusi_0)
        Me.fraFile.Controls.Add(Me.lblItem)
        Me.fraFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFile.Location = New System.Drawing.Point(0, 20)
        Me.fraFile.Name = "fraFile"
        Me.fraFile.Padding = New System.Windows.Forms.Padding(0)
        Me.fraFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFile.Size = New System.Drawing.Size(447, 554)
        Me.fraFile.TabIndex = 0
        Me.fraFile.TabStop = False
        '
        '_fraFileSave_2
        '
        Me._fraFileSave_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraFileSave_2.Controls.Add(Me.cmdAllDel)
        Me._fraFileSave_2.Controls.Add(Me.cmdDel)
        Me._fraFileSave_2.Controls.Add(Me.lstFile)
        Me._fraFileSave_2.Controls.Add(Me.lblCnt)
        Me._fraFileSave_2.Controls.Add(Me.Label3)
        Me._fraFileSave_2.Controls.Add(Me.Label6)
        Me._fraFileSave_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFileSave.SetIndex(Me._fraFileSave_2, CType(2, Short))
        Me._fraFileSave_2.Location = New System.Drawing.Point(4, 262)
        Me._fraFileSave_2.Name = "_fraFileSave_2"
        Me._fraFileSave_2.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFileSave_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFileSave_2.Size = New System.Drawing.Size(437, 223)
        Me._fraFileSave_2.TabIndex = 19
        Me._fraFileSave_2.TabStop = False
        Me._fraFileSave_2.Text = "保存対象ファイル"
        '
        'lstFile
        '
        Me.lstFile.BackColor = System.Drawing.SystemColors.Window
        Me.lstFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFile.ItemHeight = 12
        Me.lstFile.Location = New System.Drawing.Point(88, 16)
        Me.lstFile.Name = "lstFile"
        Me.lstFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFile.Size = New System.Drawing.Size(343, 196)
        Me.lstFile.TabIndex = 3
        '
        'lblCnt
        '
        Me.lblCnt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblCnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCnt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCnt.Location = New System.Drawing.Point(25, 199)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCnt.Size = New System.Drawing.Size(45, 13)
        Me.lblCnt.TabIndex = 22
        Me.lblCnt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(72, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "件"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(83, 12)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "保存ﾌｧｲﾙ名 ： "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraFileSave_1
        '
        Me._fraFileSave_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraFileSave_1.Controls.Add(Me.cmdFileSelect)
        Me._fraFileSave_1.Controls.Add(Me.lblFileName)
        Me._fraFileSave_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFileSave.SetIndex(Me._fraFileSave_1, CType(1, Short))
        Me._fraFileSave_1.Location = New System.Drawing.Point(4, 496)
        Me._fraFileSave_1.Name = "_fraFileSave_1"
        Me._fraFileSave_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFileSave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFileSave_1.Size = New System.Drawing.Size(437, 48)
        Me._fraFileSave_1.TabIndex = 14
        Me._fraFileSave_1.TabStop = False
        Me._fraFileSave_1.Text = "ファイルの保存場所"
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
        Me.lblFileName.Size = New System.Drawing.Size(399, 20)
        Me.lblFileName.TabIndex = 15
        '
        '_fraFileSave_0
        '
        Me._fraFileSave_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraFileSave_0.Controls.Add(Me.cmdAdd)
        Me._fraFileSave_0.Controls.Add(Me.cmbFileKnd)
        Me._fraFileSave_0.Controls.Add(Me.lstSelect)
        Me._fraFileSave_0.Controls.Add(Me.lblFileKnd)
        Me._fraFileSave_0.Controls.Add(Me.Label1)
        Me._fraFileSave_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFileSave.SetIndex(Me._fraFileSave_0, CType(0, Short))
        Me._fraFileSave_0.Location = New System.Drawing.Point(4, 14)
        Me._fraFileSave_0.Name = "_fraFileSave_0"
        Me._fraFileSave_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFileSave_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFileSave_0.Size = New System.Drawing.Size(437, 235)
        Me._fraFileSave_0.TabIndex = 12
        Me._fraFileSave_0.TabStop = False
        Me._fraFileSave_0.Text = "保存対象のファイル選択"
        '
        'lblFileKnd
        '
        Me.lblFileKnd.AutoSize = True
        Me.lblFileKnd.BackColor = System.Drawing.Color.Transparent
        Me.lblFileKnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileKnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileKnd.Location = New System.Drawing.Point(16, 20)
        Me.lblFileKnd.Name = "lblFileKnd"
        Me.lblFileKnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileKnd.Size = New System.Drawing.Size(79, 12)
        Me.lblFileKnd.TabIndex = 17
        Me.lblFileKnd.Text = "調査票種類 ： "
        Me.lblFileKnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "選択ﾌｧｲﾙ名 ： "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblYajirusi_1
        '
        Me._lblYajirusi_1.AutoSize = True
        Me._lblYajirusi_1.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblYajirusi_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblYajirusi.SetIndex(Me._lblYajirusi_1, CType(1, Short))
        Me._lblYajirusi_1.Location = New System.Drawing.Point(215, 249)
        Me._lblYajirusi_1.Name = "_lblYajirusi_1"
        Me._lblYajirusi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_1.Size = New System.Drawing.Size(22, 15)
        Me._lblYajirusi_1.TabIndex = 23
        Me._lblYajirusi_1.Text = "▼"
        '
        '_lblYajirusi_0
        '
        Me._lblYajirusi_0.AutoSize = True
        Me._lblYajirusi_0.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblYajirusi_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblYajirusi.SetIndex(Me._lblYajirusi_0, CType(0, Short))
        Me._lblYajirusi_0.Location = New System.Drawing.Point(215, 483)
        Me._lblYajirusi_0.Name = "_lblYajirusi_0"
        Me._lblYajirusi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_0.Size = New System.Drawing.Size(22, 15)
        Me._lblYajirusi_0.TabIndex = 16
        Me._lblYajirusi_0.Text = "▼"
        '
        'lblItem
        '
        Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(88, 2)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 11
        Me.lblItem.Text = "hokensya"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblTitle.Size = New System.Drawing.Size(448, 20)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Text = "提出用調査票ファイル保存"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fraFileSave
        '
        '
        'lblYajirusi
        '
        '
        'frmFileSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(448, 605)
        Me.Controls.Add(Me.picFileSave)
        Me.Controls.Add(Me.cmdFileSave)
        Me.Controls.Add(Me.fraFile)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(177, 285)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFileSave"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picFileSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFile.ResumeLayout(False)
        Me.fraFile.PerformLayout()
        Me._fraFileSave_2.ResumeLayout(False)
        Me._fraFileSave_2.PerformLayout()
        Me._fraFileSave_1.ResumeLayout(False)
        Me._fraFileSave_0.ResumeLayout(False)
        Me._fraFileSave_0.PerformLayout()
        CType(Me.fraFileSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYajirusi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
