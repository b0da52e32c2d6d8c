<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenuTodofuken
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
	Public WithEvents _cmdMenu_1 As System.Windows.Forms.Button
	Public WithEvents _cmdMenu_0 As System.Windows.Forms.Button
	Public WithEvents _cmdMenu_2 As System.Windows.Forms.Button
	Public WithEvents fraSyori As System.Windows.Forms.GroupBox
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents fraMenu As System.Windows.Forms.GroupBox
	Public WithEvents cmdEnd As System.Windows.Forms.Button
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents cmdMenu As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuTodofuken))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._cmdMenu_1 = New System.Windows.Forms.Button()
        Me._cmdMenu_0 = New System.Windows.Forms.Button()
        Me._cmdMenu_2 = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.fraMenu = New System.Windows.Forms.GroupBox()
        Me.fraSyori = New System.Windows.Forms.GroupBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdMenu = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fraMenu.SuspendLayout()
        Me.fraSyori.SuspendLayout()
        CType(Me.cmdMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(1, 196)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(118, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "基本情報設定画面へ戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        '_cmdMenu_1
        '
        Me._cmdMenu_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_1, CType(1, Short))
        Me._cmdMenu_1.Location = New System.Drawing.Point(23, 52)
        Me._cmdMenu_1.Name = "_cmdMenu_1"
        Me._cmdMenu_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_1.Size = New System.Drawing.Size(190, 25)
        Me._cmdMenu_1.TabIndex = 1
        Me._cmdMenu_1.Text = "保険者一覧"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_1, "保険者一覧画面を表示します")
        Me._cmdMenu_1.UseVisualStyleBackColor = False
        '
        '_cmdMenu_0
        '
        Me._cmdMenu_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_0, CType(0, Short))
        Me._cmdMenu_0.Location = New System.Drawing.Point(23, 20)
        Me._cmdMenu_0.Name = "_cmdMenu_0"
        Me._cmdMenu_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_0.Size = New System.Drawing.Size(190, 25)
        Me._cmdMenu_0.TabIndex = 0
        Me._cmdMenu_0.Text = "保険者提出ファイル読込"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_0, "ファイル読込画面を表示します")
        Me._cmdMenu_0.UseVisualStyleBackColor = False
        '
        '_cmdMenu_2
        '
        Me._cmdMenu_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMenu_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMenu_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdMenu_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMenu.SetIndex(Me._cmdMenu_2, CType(2, Short))
        Me._cmdMenu_2.Location = New System.Drawing.Point(23, 84)
        Me._cmdMenu_2.Name = "_cmdMenu_2"
        Me._cmdMenu_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMenu_2.Size = New System.Drawing.Size(190, 25)
        Me._cmdMenu_2.TabIndex = 2
        Me._cmdMenu_2.Text = "提出用調査票ファイル保存"
        Me.ToolTip1.SetToolTip(Me._cmdMenu_2, "ファイル保存画面を表示します")
        Me._cmdMenu_2.UseVisualStyleBackColor = False
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(123, 196)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(118, 25)
        Me.cmdEnd.TabIndex = 4
        Me.cmdEnd.Text = "終了"
        Me.ToolTip1.SetToolTip(Me.cmdEnd, "システムを終了します")
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'fraMenu
        '
        Me.fraMenu.BackColor = System.Drawing.SystemColors.Control
        Me.fraMenu.Controls.Add(Me.fraSyori)
        Me.fraMenu.Controls.Add(Me.lblItem)
        Me.fraMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraMenu.Location = New System.Drawing.Point(0, 20)
        Me.fraMenu.Name = "fraMenu"
        Me.fraMenu.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMenu.Size = New System.Drawing.Size(241, 173)
        Me.fraMenu.TabIndex = 0
        Me.fraMenu.TabStop = False
        '
        'fraSyori
        '
        Me.fraSyori.BackColor = System.Drawing.SystemColors.Control
        Me.fraSyori.Controls.Add(Me._cmdMenu_1)
        Me.fraSyori.Controls.Add(Me._cmdMenu_0)
        Me.fraSyori.Controls.Add(Me._cmdMenu_2)
        Me.fraSyori.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fraSyori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraSyori.Location = New System.Drawing.Point(4, 44)
        Me.fraSyori.Name = "fraSyori"
        Me.fraSyori.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSyori.Size = New System.Drawing.Size(233, 125)
        Me.fraSyori.TabIndex = 8
        Me.fraSyori.TabStop = False
        Me.fraSyori.Text = "調査票取り纏め作業"
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.Color.Transparent
        Me.lblItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItem.ForeColor = System.Drawing.Color.Red
        Me.lblItem.Location = New System.Drawing.Point(0, 20)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItem.Size = New System.Drawing.Size(241, 27)
        Me.lblItem.TabIndex = 7
        Me.lblItem.Text = "平成20年度　北海道"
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
        Me.lblTitle.Size = New System.Drawing.Size(241, 20)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "処理メニュー"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmMenuTodofuken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(241, 223)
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
        Me.Name = "frmMenuTodofuken"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraMenu.ResumeLayout(False)
        Me.fraSyori.ResumeLayout(False)
        CType(Me.cmdMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
