<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSagyoKbn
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
	Public WithEvents _cmdSagyo_3 As System.Windows.Forms.Button
	Public WithEvents _cmdSagyo_2 As System.Windows.Forms.Button
	Public WithEvents _cmdSagyo_1 As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _cmdSagyo_0 As System.Windows.Forms.Button
	Public WithEvents cmdSagyo As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdSagyo_3 = New System.Windows.Forms.Button()
        Me._cmdSagyo_2 = New System.Windows.Forms.Button()
        Me._cmdSagyo_1 = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._cmdSagyo_0 = New System.Windows.Forms.Button()
        Me.cmdSagyo = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        CType(Me.cmdSagyo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdSagyo_3
        '
        Me._cmdSagyo_3.BackColor = System.Drawing.Color.White
        Me._cmdSagyo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSagyo_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdSagyo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSagyo.SetIndex(Me._cmdSagyo_3, CType(3, Short))
        Me._cmdSagyo_3.Location = New System.Drawing.Point(3, 84)
        Me._cmdSagyo_3.Name = "_cmdSagyo_3"
        Me._cmdSagyo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSagyo_3.Size = New System.Drawing.Size(131, 25)
        Me._cmdSagyo_3.TabIndex = 3
        Me._cmdSagyo_3.Text = "印　刷"
        Me.ToolTip1.SetToolTip(Me._cmdSagyo_3, "調査票を印刷します")
        Me._cmdSagyo_3.UseVisualStyleBackColor = False
        '
        '_cmdSagyo_2
        '
        Me._cmdSagyo_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdSagyo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSagyo_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdSagyo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSagyo.SetIndex(Me._cmdSagyo_2, CType(2, Short))
        Me._cmdSagyo_2.Location = New System.Drawing.Point(3, 56)
        Me._cmdSagyo_2.Name = "_cmdSagyo_2"
        Me._cmdSagyo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSagyo_2.Size = New System.Drawing.Size(131, 25)
        Me._cmdSagyo_2.TabIndex = 2
        Me._cmdSagyo_2.Text = "削　除"
        Me.ToolTip1.SetToolTip(Me._cmdSagyo_2, "調査票を削除します")
        Me._cmdSagyo_2.UseVisualStyleBackColor = False
        '
        '_cmdSagyo_1
        '
        Me._cmdSagyo_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdSagyo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSagyo_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdSagyo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSagyo.SetIndex(Me._cmdSagyo_1, CType(1, Short))
        Me._cmdSagyo_1.Location = New System.Drawing.Point(3, 29)
        Me._cmdSagyo_1.Name = "_cmdSagyo_1"
        Me._cmdSagyo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSagyo_1.Size = New System.Drawing.Size(131, 25)
        Me._cmdSagyo_1.TabIndex = 1
        Me._cmdSagyo_1.Text = "修　正"
        Me.ToolTip1.SetToolTip(Me._cmdSagyo_1, "調査票を修正します")
        Me._cmdSagyo_1.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(3, 111)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(131, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "戻　る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "処理メニュー画面に戻ります")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        '_cmdSagyo_0
        '
        Me._cmdSagyo_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmdSagyo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSagyo_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmdSagyo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSagyo.SetIndex(Me._cmdSagyo_0, CType(0, Short))
        Me._cmdSagyo_0.Location = New System.Drawing.Point(3, 4)
        Me._cmdSagyo_0.Name = "_cmdSagyo_0"
        Me._cmdSagyo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSagyo_0.Size = New System.Drawing.Size(131, 25)
        Me._cmdSagyo_0.TabIndex = 0
        Me._cmdSagyo_0.Text = "新　規"
        Me.ToolTip1.SetToolTip(Me._cmdSagyo_0, "調査票を新規登録します")
        Me._cmdSagyo_0.UseVisualStyleBackColor = False
        '
        'frmSagyoKbn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        ' Not scaled, as on Windows: Mono scales by the wider IPA font 7/6 and rounds the buttons 1 px past the right edge
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ControlBox = False
        Me.Controls.Add(Me._cmdSagyo_3)
        Me.Controls.Add(Me._cmdSagyo_2)
        Me.Controls.Add(Me._cmdSagyo_1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._cmdSagyo_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSagyoKbn"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "作業区分"
        ' After Text: Mono keeps the size, not the client size, when the caption of a form without a control box appears
        Me.ClientSize = New System.Drawing.Size(134, 138)
        CType(Me.cmdSagyo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
