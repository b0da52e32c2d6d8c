<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileSelect
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents filSelect As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents cmbFileKnd As System.Windows.Forms.ComboBox
	Public WithEvents dirSelect As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents drvSelect As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents lblFileNm As System.Windows.Forms.Label
	Public WithEvents lblFileDir As System.Windows.Forms.Label
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents lblTitleFil As System.Windows.Forms.Label
	Public WithEvents lblTitleDir As System.Windows.Forms.Label
	Public WithEvents lblFileKnd As System.Windows.Forms.Label
	Public WithEvents fraFile As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblListName As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileSelect))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.filSelect = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.cmbFileKnd = New System.Windows.Forms.ComboBox()
        Me.dirSelect = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.drvSelect = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.lblFileNm = New System.Windows.Forms.Label()
        Me.lblFileDir = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraFile = New System.Windows.Forms.GroupBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblTitleFil = New System.Windows.Forms.Label()
        Me.lblTitleDir = New System.Windows.Forms.Label()
        Me.lblFileKnd = New System.Windows.Forms.Label()
        Me.lblListName = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.fraFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(111, 261)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(146, 25)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Text = "決定"
        Me.ToolTip1.SetToolTip(Me.cmdOk, "選択内容を決定します")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'filSelect
        '
        Me.filSelect.BackColor = System.Drawing.SystemColors.Window
        Me.filSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.filSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.filSelect.FormattingEnabled = True
        Me.filSelect.Location = New System.Drawing.Point(189, 17)
        Me.filSelect.Name = "filSelect"
        Me.filSelect.Pattern = "*.*"
        Me.filSelect.Size = New System.Drawing.Size(208, 136)
        Me.filSelect.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.filSelect, "ファイルを選択します")
        '
        'cmbFileKnd
        '
        Me.cmbFileKnd.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFileKnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFileKnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFileKnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFileKnd.Items.AddRange(New Object() {"ﾃｷｽﾄ形式 (*.txt)", "ﾃﾞｰﾀ形式 (*.dat)", "すべてのﾌｧｲﾙ (*.*)"})
        Me.cmbFileKnd.Location = New System.Drawing.Point(86, 161)
        Me.cmbFileKnd.Name = "cmbFileKnd"
        Me.cmbFileKnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFileKnd.Size = New System.Drawing.Size(311, 20)
        Me.cmbFileKnd.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbFileKnd, "ファイル種別を選択します")
        '
        'dirSelect
        '
        Me.dirSelect.BackColor = System.Drawing.SystemColors.Window
        Me.dirSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.dirSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dirSelect.FormattingEnabled = True
        Me.dirSelect.IntegralHeight = False
        Me.dirSelect.Location = New System.Drawing.Point(8, 37)
        Me.dirSelect.Name = "dirSelect"
        Me.dirSelect.Size = New System.Drawing.Size(181, 118)
        Me.dirSelect.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.dirSelect, "フォルダを選択します")
        '
        'drvSelect
        '
        Me.drvSelect.BackColor = System.Drawing.SystemColors.Window
        Me.drvSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.drvSelect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.drvSelect.FormattingEnabled = True
        Me.drvSelect.Location = New System.Drawing.Point(8, 17)
        Me.drvSelect.Name = "drvSelect"
        Me.drvSelect.Size = New System.Drawing.Size(181, 20)
        Me.drvSelect.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.drvSelect, "ドライブを選択します")
        '
        'lblFileNm
        '
        Me.lblFileNm.BackColor = System.Drawing.Color.Transparent
        Me.lblFileNm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileNm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileNm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileNm.Location = New System.Drawing.Point(86, 208)
        Me.lblFileNm.Name = "lblFileNm"
        Me.lblFileNm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileNm.Size = New System.Drawing.Size(311, 20)
        Me.lblFileNm.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.lblFileNm, "ファイルの場所を表示します")
        '
        'lblFileDir
        '
        Me.lblFileDir.BackColor = System.Drawing.Color.Transparent
        Me.lblFileDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileDir.Location = New System.Drawing.Point(86, 184)
        Me.lblFileDir.Name = "lblFileDir"
        Me.lblFileDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileDir.Size = New System.Drawing.Size(311, 20)
        Me.lblFileDir.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.lblFileDir, "ファイルの場所を表示します")
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(259, 261)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "前画面へ戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'fraFile
        '
        Me.fraFile.BackColor = System.Drawing.SystemColors.Control
        Me.fraFile.Controls.Add(Me.filSelect)
        Me.fraFile.Controls.Add(Me.cmbFileKnd)
        Me.fraFile.Controls.Add(Me.dirSelect)
        Me.fraFile.Controls.Add(Me.drvSelect)
        Me.fraFile.Controls.Add(Me.lblFileNm)
        Me.fraFile.Controls.Add(Me.lblFileDir)
        Me.fraFile.Controls.Add(Me.lblItem)
        Me.fraFile.Controls.Add(Me.lblTitleFil)
        Me.fraFile.Controls.Add(Me.lblTitleDir)
        Me.fraFile.Controls.Add(Me.lblFileKnd)
        Me.fraFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraFile.Location = New System.Drawing.Point(0, 20)
        Me.fraFile.Name = "fraFile"
        Me.fraFile.Padding = New System.Windows.Forms.Padding(0)
        Me.fraFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFile.Size = New System.Drawing.Size(404, 237)
        Me.fraFile.TabIndex = 0
        Me.fraFile.TabStop = False
        '
        'lblItem
        '
        Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(45, 2)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 11
        Me.lblItem.Text = "hokensya"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitleFil
        '
        Me.lblTitleFil.AutoSize = True
        Me.lblTitleFil.BackColor = System.Drawing.Color.Transparent
        Me.lblTitleFil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitleFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitleFil.Location = New System.Drawing.Point(35, 211)
        Me.lblTitleFil.Name = "lblTitleFil"
        Me.lblTitleFil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitleFil.Size = New System.Drawing.Size(59, 12)
        Me.lblTitleFil.TabIndex = 10
        Me.lblTitleFil.Text = "ﾌｧｲﾙ名 ： "
        Me.lblTitleFil.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitleDir
        '
        Me.lblTitleDir.AutoSize = True
        Me.lblTitleDir.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitleDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitleDir.Location = New System.Drawing.Point(11, 188)
        Me.lblTitleDir.Name = "lblTitleDir"
        Me.lblTitleDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitleDir.Size = New System.Drawing.Size(83, 12)
        Me.lblTitleDir.TabIndex = 9
        Me.lblTitleDir.Text = "ﾌｧｲﾙの場所 ： "
        Me.lblTitleDir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFileKnd
        '
        Me.lblFileKnd.AutoSize = True
        Me.lblFileKnd.BackColor = System.Drawing.Color.Transparent
        Me.lblFileKnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileKnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFileKnd.Location = New System.Drawing.Point(11, 165)
        Me.lblFileKnd.Name = "lblFileKnd"
        Me.lblFileKnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileKnd.Size = New System.Drawing.Size(83, 12)
        Me.lblFileKnd.TabIndex = 8
        Me.lblFileKnd.Text = "ﾌｧｲﾙの種類 ： "
        Me.lblFileKnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblListName
        '
        Me.lblListName.BackColor = System.Drawing.Color.Transparent
        Me.lblListName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblListName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblListName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblListName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblListName.Location = New System.Drawing.Point(331, 0)
        Me.lblListName.Name = "lblListName"
        Me.lblListName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListName.Size = New System.Drawing.Size(73, 20)
        Me.lblListName.TabIndex = 12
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
        Me.lblTitle.Size = New System.Drawing.Size(404, 20)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "ファイル名参照"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmFileSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(405, 288)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.fraFile)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblListName)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(177, 285)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFileSelect"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraFile.ResumeLayout(False)
        Me.fraFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
