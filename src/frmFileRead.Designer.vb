<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileRead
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
	Public WithEvents cmdFileRead As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents filSelect As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents cmbFileKnd As System.Windows.Forms.ComboBox
	Public WithEvents dirSelect As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents drvSelect As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents lblFileKnd As System.Windows.Forms.Label
	Public WithEvents _fraFileRead_0 As System.Windows.Forms.GroupBox
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdAllDel As System.Windows.Forms.Button
	Public WithEvents lstFile As System.Windows.Forms.ListBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblCnt As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _fraFileRead_1 As System.Windows.Forms.GroupBox
	Public WithEvents _lblYajirusi_0 As System.Windows.Forms.Label
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents fraFile As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents fraFileRead As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileRead))
        Me.cmdFileRead = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.filSelect = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.cmbFileKnd = New System.Windows.Forms.ComboBox()
        Me.dirSelect = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.drvSelect = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdAllDel = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraFile = New System.Windows.Forms.GroupBox()
        Me._fraFileRead_0 = New System.Windows.Forms.GroupBox()
        Me.lblFileKnd = New System.Windows.Forms.Label()
        Me._fraFileRead_1 = New System.Windows.Forms.GroupBox()
        Me.lstFile = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._lblYajirusi_0 = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.fraFileRead = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.fraFile.SuspendLayout()
        Me._fraFileRead_0.SuspendLayout()
        Me._fraFileRead_1.SuspendLayout()
        CType(Me.fraFileRead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFileRead
        '
        Me.cmdFileRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileRead.Location = New System.Drawing.Point(4, 469)
        Me.cmdFileRead.Name = "cmdFileRead"
        Me.cmdFileRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileRead.Size = New System.Drawing.Size(150, 25)
        Me.cmdFileRead.TabIndex = 8
        Me.cmdFileRead.Text = "保険者提出ファイル読込"
        Me.cmdFileRead.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(381, 159)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(62, 20)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "全部追加"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'filSelect
        '
        Me.filSelect.BackColor = System.Drawing.SystemColors.Window
        Me.filSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.filSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.filSelect.FormattingEnabled = True
        Me.filSelect.Location = New System.Drawing.Point(225, 16)
        Me.filSelect.Name = "filSelect"
        Me.filSelect.Pattern = "*.*"
        Me.filSelect.Size = New System.Drawing.Size(217, 136)
        Me.filSelect.TabIndex = 2
        '
        'cmbFileKnd
        '
        Me.cmbFileKnd.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFileKnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFileKnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFileKnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFileKnd.Location = New System.Drawing.Point(88, 159)
        Me.cmbFileKnd.Name = "cmbFileKnd"
        Me.cmbFileKnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFileKnd.Size = New System.Drawing.Size(291, 20)
        Me.cmbFileKnd.TabIndex = 3
        '
        'dirSelect
        '
        Me.dirSelect.BackColor = System.Drawing.SystemColors.Window
        Me.dirSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.dirSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dirSelect.FormattingEnabled = True
        Me.dirSelect.IntegralHeight = False
        Me.dirSelect.Location = New System.Drawing.Point(8, 36)
        Me.dirSelect.Name = "dirSelect"
        Me.dirSelect.Size = New System.Drawing.Size(217, 118)
        Me.dirSelect.TabIndex = 1
        '
        'drvSelect
        '
        Me.drvSelect.BackColor = System.Drawing.SystemColors.Window
        Me.drvSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.drvSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.drvSelect.FormattingEnabled = True
        Me.drvSelect.Location = New System.Drawing.Point(8, 16)
        Me.drvSelect.Name = "drvSelect"
        Me.drvSelect.Size = New System.Drawing.Size(217, 20)
        Me.drvSelect.TabIndex = 0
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
        Me.cmdDel.TabIndex = 7
        Me.cmdDel.Text = "1行削除"
        Me.cmdDel.UseVisualStyleBackColor = False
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
        Me.cmdAllDel.TabIndex = 6
        Me.cmdAllDel.Text = "全部削除"
        Me.cmdAllDel.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(314, 469)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "戻る"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'fraFile
        '
        Me.fraFile.BackColor = System.Drawing.SystemColors.Control
        Me.fraFile.Controls.Add(Me._fraFileRead_0)
        Me.fraFile.Controls.Add(Me._fraFileRead_1)
        Me.fraFile.Controls.Add(Me._lblYajirusi_0)
        Me.fraFile.Controls.Add(Me.lblItem)
        Me.fraFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFile.Location = New System.Drawing.Point(3, 20)
        Me.fraFile.Name = "fraFile"
        Me.fraFile.Padding = New System.Windows.Forms.Padding(0)
        Me.fraFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFile.Size = New System.Drawing.Size(459, 447)
        Me.fraFile.TabIndex = 0
        Me.fraFile.TabStop = False
        '
        '_fraFileRead_0
        '
        Me._fraFileRead_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraFileRead_0.Controls.Add(Me.cmdAdd)
        Me._fraFileRead_0.Controls.Add(Me.filSelect)
        Me._fraFileRead_0.Controls.Add(Me.cmbFileKnd)
        Me._fraFileRead_0.Controls.Add(Me.dirSelect)
        Me._fraFileRead_0.Controls.Add(Me.drvSelect)
        Me._fraFileRead_0.Controls.Add(Me.lblFileKnd)
        Me._fraFileRead_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFileRead.SetIndex(Me._fraFileRead_0, CType(0, Short))
        Me._fraFileRead_0.Location = New System.Drawing.Point(4, 14)
        Me._fraFileRead_0.Name = "_fraFileRead_0"
        Me._fraFileRead_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFileRead_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFileRead_0.Size = New System.Drawing.Size(449, 189)
        Me._fraFileRead_0.TabIndex = 13
        Me._fraFileRead_0.TabStop = False
        Me._fraFileRead_0.Text = "保険者からのファイル選択"
        '
        'lblFileKnd
        '
        Me.lblFileKnd.AutoSize = True
        Me.lblFileKnd.BackColor = System.Drawing.Color.Transparent
        Me.lblFileKnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileKnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileKnd.Location = New System.Drawing.Point(15, 163)
        Me.lblFileKnd.Name = "lblFileKnd"
        Me.lblFileKnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileKnd.Size = New System.Drawing.Size(79, 12)
        Me.lblFileKnd.TabIndex = 15
        Me.lblFileKnd.Text = "調査票種類 ： "
        Me.lblFileKnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraFileRead_1
        '
        Me._fraFileRead_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraFileRead_1.Controls.Add(Me.cmdDel)
        Me._fraFileRead_1.Controls.Add(Me.cmdAllDel)
        Me._fraFileRead_1.Controls.Add(Me.lstFile)
        Me._fraFileRead_1.Controls.Add(Me.Label3)
        Me._fraFileRead_1.Controls.Add(Me.lblCnt)
        Me._fraFileRead_1.Controls.Add(Me.Label1)
        Me._fraFileRead_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFileRead.SetIndex(Me._fraFileRead_1, CType(1, Short))
        Me._fraFileRead_1.Location = New System.Drawing.Point(4, 215)
        Me._fraFileRead_1.Name = "_fraFileRead_1"
        Me._fraFileRead_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraFileRead_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFileRead_1.Size = New System.Drawing.Size(449, 223)
        Me._fraFileRead_1.TabIndex = 14
        Me._fraFileRead_1.TabStop = False
        Me._fraFileRead_1.Text = "読込対象ファイル"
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
        Me.lstFile.Size = New System.Drawing.Size(355, 196)
        Me.lstFile.TabIndex = 5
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
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "件"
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
        Me.lblCnt.TabIndex = 18
        Me.lblCnt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "読込ﾌｧｲﾙ名 ： "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblYajirusi_0
        '
        Me._lblYajirusi_0.AutoSize = True
        Me._lblYajirusi_0.BackColor = System.Drawing.Color.Transparent
        Me._lblYajirusi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblYajirusi_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._lblYajirusi_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblYajirusi_0.Location = New System.Drawing.Point(221, 202)
        Me._lblYajirusi_0.Name = "_lblYajirusi_0"
        Me._lblYajirusi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblYajirusi_0.Size = New System.Drawing.Size(22, 15)
        Me._lblYajirusi_0.TabIndex = 17
        Me._lblYajirusi_0.Text = "▼"
        '
        'lblItem
        '
        Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(103, 2)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 12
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
        Me.lblTitle.Size = New System.Drawing.Size(464, 20)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "保険者提出ファイル読込"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmFileRead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(465, 496)
        Me.Controls.Add(Me.cmdFileRead)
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
        Me.Name = "frmFileRead"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraFile.ResumeLayout(False)
        Me.fraFile.PerformLayout()
        Me._fraFileRead_0.ResumeLayout(False)
        Me._fraFileRead_0.PerformLayout()
        Me._fraFileRead_1.ResumeLayout(False)
        Me._fraFileRead_1.PerformLayout()
        CType(Me.fraFileRead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
