Partial Class frmHokenshaHyo
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHokenshaHyo))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 1).Font = Nothing
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 1).Value = "001"
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType1.MaxLength = 60
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).CellType = TextCellType1
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).Font = Nothing
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).Value = "1 市"
        Me.ssHokensha_0_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_0_Sheet1.ColumnFooter.Columns.Default.Resizable = False
        Me.ssHokensha_0_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHokensha_0_Sheet1.ColumnFooter.Columns.Default.Width = 63.0!
        Me.ssHokensha_0_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "都道府県番号"
        Me.ssHokensha_0_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "保険者番号"
        Me.ssHokensha_0_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "保険者区分"
        Me.ssHokensha_0_Sheet1.ColumnHeader.Columns.Default.Resizable = False
        Me.ssHokensha_0_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHokensha_0_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        Me.ssHokensha_0_Sheet1.Columns.Default.Resizable = False
        Me.ssHokensha_0_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.ssHokensha_0_Sheet1.Columns.Default.Width = 63.0!
        Me.ssHokensha_0_Sheet1.Columns.Get(0).Label = "都道府県番号"
        Me.ssHokensha_0_Sheet1.Columns.Get(0).Width = 80.0!
        Me.ssHokensha_0_Sheet1.Columns.Get(1).Label = "保険者番号"
        Me.ssHokensha_0_Sheet1.Columns.Get(1).Width = 74.0!
        Me.ssHokensha_0_Sheet1.Columns.Get(2).Label = "保険者区分"
        Me.ssHokensha_0_Sheet1.Columns.Get(2).Width = 220.0!
        Me.ssHokensha_0_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        TextCellType2.MaxLength = 60
        Me.ssHokensha_0_Sheet1.DefaultStyle.CellType = TextCellType2
        Me.ssHokensha_0_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ssHokensha_0_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ssHokensha_0_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.ssHokensha_0_Sheet1.DefaultStyle.Renderer = TextCellType2
        Me.ssHokensha_0_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.ssHokensha_0_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ssHokensha_0_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.ssHokensha_0_Sheet1.RowHeader.Visible = False
        Me.ssHokensha_0_Sheet1.Rows.Default.Height = 14.0!
        Me.ssHokensha_0_Sheet1.Rows.Default.Resizable = False
        TextCellType3.MaxLength = 60
        Me.ssHokensha_0_Sheet1.Rows.Get(0).CellType = TextCellType3
        Me.ssHokensha_0_Sheet1.Rows.Get(0).Height = 17.0!
        Me.ssHokensha_0_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssHokensha_0_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ssHokensha_0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.StatusBar1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 715)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(1018, 22)
        Me.StatusBar1.SizingGrip = False
        Me.StatusBar1.TabIndex = 46
        Me.StatusBar1.Text = "StatusStrip1"
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(890, 22)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar1_Panel2
        '
        Me._StatusBar1_Panel2.AutoSize = False
        Me._StatusBar1_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(80, 22)
        Me._StatusBar1_Panel2.Text = "2019/06/25"
        '
        '_StatusBar1_Panel3
        '
        Me._StatusBar1_Panel3.AutoSize = False
        Me._StatusBar1_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
        Me._StatusBar1_Panel3.Size = New System.Drawing.Size(50, 22)
        Me._StatusBar1_Panel3.Text = "21:55"
        '
        'frmHokenshaHyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.None ' 戻る closes the form itself (Mono closes a modal form as soon as a DialogResult button is pressed)
        Me.ClientSize = New System.Drawing.Size(1018, 737)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.fraHokensha)
        Me.Controls.Add(Me.fraErr)
        Me.Controls.Add(Me.ssHokensha_0)
        Me.Controls.Add(Me.cmdCal)
        Me.Controls.Add(Me.cmdList)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me._cmdHistory_1)
        Me.Controls.Add(Me._cmdHistory_0)
        Me.Controls.Add(Me.cmdChk)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraErrCntKumi)
        Me.Controls.Add(Me.fraSeqKumi)
        Me.Controls.Add(Me.lblPrefecture)
        Me.Controls.Add(Me.lblList)
        Me.Controls.Add(Me.lblAssoc)
        Me.Controls.Add(Me.lblErrKbn)
        Me.Controls.Add(Me.lblUpdateTitle)
        Me.Controls.Add(Me.lblBango)
        Me.Controls.Add(Me.lblBangoTitle)
        Me.Controls.Add(Me.lblUpdate)
        Me.Controls.Add(Me.lblSagyouKbn)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.lblHistory)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHokenshaHyo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ssErrLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssErrLst_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHokensha.ResumeLayout(False)
        Me.fraHokensha.PerformLayout()
        Me._Frame2_7.ResumeLayout(False)
        Me._Frame2_7.PerformLayout()
        Me._Frame2_6.ResumeLayout(False)
        Me._Frame2_6.PerformLayout()
        Me._Frame2_5.ResumeLayout(False)
        Me._Frame2_5.PerformLayout()
        Me._Frame2_3.ResumeLayout(False)
        Me._Frame2_3.PerformLayout()
        Me._Frame2_2.ResumeLayout(False)
        Me._Frame2_1.ResumeLayout(False)
        Me._Frame2_0.ResumeLayout(False)
        CType(Me.ssHokensha_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHokensha_2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssTitle_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHokensha_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHokensha_1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHeader_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame2_4.ResumeLayout(False)
        Me.fraErr.ResumeLayout(False)
        Me.fraErr.PerformLayout()
        Me.picErr.ResumeLayout(False)
        Me.fraErrCntKumi.ResumeLayout(False)
        CType(Me.ssErrCntHokensha_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssErrCntHokensha_2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssErrCntHokensha_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssErrCntHokensha_1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssErrCntHokensha_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssErrCntHokensha_0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSeqKumi.ResumeLayout(False)
        CType(Me.ssSeqHokensha_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssSeqHokensha_2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssSeqHokensha_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssSeqHokensha_1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssSeqHokensha_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssSeqHokensha_0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblErrCnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHokensha_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssHokensha_0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
