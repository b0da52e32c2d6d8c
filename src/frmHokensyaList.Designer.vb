Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmHokensyaList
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
	Public WithEvents cmdCsv As System.Windows.Forms.Button
	Public WithEvents cmdAppend As System.Windows.Forms.Button
	Public WithEvents lblMiteisyutu As System.Windows.Forms.Label
	Public WithEvents lblWarning As System.Windows.Forms.Label
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents fraList As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOutCsv As System.Windows.Forms.Button
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents ssKei As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssKei_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssList As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssList_Sheet1 As FarPoint.Win.Spread.SheetView
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHokensyaList))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CurrencyCellType1 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAppend = New System.Windows.Forms.Button()
        Me.cmdCsv = New System.Windows.Forms.Button()
        Me.cmdOutCsv = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraList = New System.Windows.Forms.GroupBox()
        Me.ssList = New FarPoint.Win.Spread.FpSpread()
        Me.ssList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ssKei = New FarPoint.Win.Spread.FpSpread()
        Me.ssKei_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblMiteisyutu = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.fraList.SuspendLayout()
        CType(Me.ssList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssKei_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAppend
        '
        Me.cmdAppend.Location = New System.Drawing.Point(3, 654)
        Me.cmdAppend.Name = "cmdAppend"
        Me.cmdAppend.Size = New System.Drawing.Size(146, 25)
        Me.cmdAppend.TabIndex = 1
        Me.cmdAppend.Text = "添付書作成"
        Me.ToolTip1.SetToolTip(Me.cmdAppend, "添付書を作成します")
        '
        'cmdCsv
        '
        Me.cmdCsv.Location = New System.Drawing.Point(153, 654)
        Me.cmdCsv.Name = "cmdCsv"
        Me.cmdCsv.Size = New System.Drawing.Size(146, 25)
        Me.cmdCsv.TabIndex = 2
        Me.cmdCsv.Text = "調査票ＣＳＶ出力"
        Me.ToolTip1.SetToolTip(Me.cmdCsv, "調査票のＣＳＶファイルを作成します")
        '
        'cmdOutCsv
        '
        Me.cmdOutCsv.Location = New System.Drawing.Point(303, 654)
        Me.cmdOutCsv.Name = "cmdOutCsv"
        Me.cmdOutCsv.Size = New System.Drawing.Size(146, 25)
        Me.cmdOutCsv.TabIndex = 3
        Me.cmdOutCsv.Text = "保険者一覧ﾌｧｲﾙ作成"
        Me.ToolTip1.SetToolTip(Me.cmdOutCsv, "保険者一覧ファイルを作成します")
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(751, 654)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "戻る"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "処理メニュー画面へ戻ります")
        '
        'fraList
        '
        Me.fraList.Controls.Add(Me.ssList)
        Me.fraList.Controls.Add(Me.ssKei)
        Me.fraList.Controls.Add(Me.lblMiteisyutu)
        Me.fraList.Controls.Add(Me.lblWarning)
        Me.fraList.Controls.Add(Me.lblItem)
        Me.fraList.Location = New System.Drawing.Point(0, 20)
        Me.fraList.Name = "fraList"
        Me.fraList.Size = New System.Drawing.Size(900, 630)
        Me.fraList.TabIndex = 0
        Me.fraList.TabStop = False
        '
        'ssList
        '
        Me.ssList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssList.Location = New System.Drawing.Point(8, 22)
        Me.ssList.Name = "ssList"
        Me.ssList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssList_Sheet1})
        Me.ssList.Size = New System.Drawing.Size(884, 563)
        Me.ssList.TabIndex = 0
        Me.ssList.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.ssList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ssList_Sheet1: 0 status, 1 insurer no., 2 name, 3 type, 4 scale, 5-6 insurer forms (count, errors),
        '7-9 household forms (count, errors, scale), 10-12 member forms (count, errors, scale), 13 table offset (hidden)
        '
        Me.ssList_Sheet1.Reset()
        Me.ssList_Sheet1.SheetName = "Sheet1"
        Me.ssList_Sheet1.ColumnCount = 14
        Me.ssList_Sheet1.RowCount = 38
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "保険者番号"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "保険者名"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "保険者種別"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "群別"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "保険者票"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "ｴﾗｰ"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "世帯票"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "ｴﾗｰ"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "世帯群別"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "組合員票"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "ｴﾗｰ"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "組合員群別"
        Me.ssList_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "SEQ"
        Me.ssList_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        TextCellType1.MaxLength = 60
        Me.ssList_Sheet1.DefaultStyle.CellType = TextCellType1
        Me.ssList_Sheet1.DefaultStyle.Locked = True
        Me.ssList_Sheet1.Columns.Get(0).Width = 18.0!
        Me.ssList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssList_Sheet1.Columns.Get(1).Width = 70.0!
        Me.ssList_Sheet1.Columns.Get(2).Width = 200.0!
        Me.ssList_Sheet1.Columns.Get(3).Width = 70.0!
        Me.ssList_Sheet1.Columns.Get(4).Width = 60.0!
        CurrencyCellType1.DecimalPlaces = 0
        CurrencyCellType1.MaximumValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        CurrencyCellType1.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        CurrencyCellType1.Separator = ","
        CurrencyCellType1.ShowCurrencySymbol = False
        CurrencyCellType1.ShowSeparator = True
        Me.ssList_Sheet1.Columns.Get(5).CellType = CurrencyCellType1
        Me.ssList_Sheet1.Columns.Get(5).Width = 55.0!
        Me.ssList_Sheet1.Columns.Get(6).CellType = CurrencyCellType1
        Me.ssList_Sheet1.Columns.Get(6).Width = 45.0!
        Me.ssList_Sheet1.Columns.Get(7).CellType = CurrencyCellType1
        Me.ssList_Sheet1.Columns.Get(7).Width = 55.0!
        Me.ssList_Sheet1.Columns.Get(8).CellType = CurrencyCellType1
        Me.ssList_Sheet1.Columns.Get(8).Width = 45.0!
        TextCellType2.Static = True
        Me.ssList_Sheet1.Columns.Get(9).CellType = TextCellType2
        Me.ssList_Sheet1.Columns.Get(9).Width = 60.0!
        Me.ssList_Sheet1.Columns.Get(10).CellType = CurrencyCellType1
        Me.ssList_Sheet1.Columns.Get(10).Width = 55.0!
        Me.ssList_Sheet1.Columns.Get(11).CellType = CurrencyCellType1
        Me.ssList_Sheet1.Columns.Get(11).Width = 45.0!
        Me.ssList_Sheet1.Columns.Get(12).CellType = TextCellType2
        Me.ssList_Sheet1.Columns.Get(12).Width = 60.0!
        NumberCellType1.DecimalPlaces = 0
        Me.ssList_Sheet1.Columns.Get(13).CellType = NumberCellType1
        Me.ssList_Sheet1.Columns.Get(13).Visible = False
        Me.ssList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.ssList_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.ssList_Sheet1.Rows.Default.Height = 15.0!
        '
        'ssKei
        '
        Me.ssKei.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ssKei.Location = New System.Drawing.Point(8, 585)
        Me.ssKei.Name = "ssKei"
        Me.ssKei.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ssKei_Sheet1})
        Me.ssKei.Size = New System.Drawing.Size(884, 21)
        Me.ssKei.TabIndex = 1
        Me.ssKei.TabStop = False
        Me.ssKei.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ssKei_Sheet1: totals under the list's columns; (0,0) spans columns 0-4
        '
        Me.ssKei_Sheet1.Reset()
        Me.ssKei_Sheet1.SheetName = "Sheet1"
        Me.ssKei_Sheet1.ColumnCount = 14
        Me.ssKei_Sheet1.RowCount = 1
        Me.ssKei_Sheet1.Cells.Get(0, 0).ColumnSpan = 5
        Me.ssKei_Sheet1.ColumnHeader.Visible = False
        Me.ssKei_Sheet1.DefaultStyle.CellType = TextCellType1
        Me.ssKei_Sheet1.DefaultStyle.Locked = True
        Me.ssKei_Sheet1.Columns.Get(0).Width = 18.0!
        Me.ssKei_Sheet1.Columns.Get(1).Width = 70.0!
        Me.ssKei_Sheet1.Columns.Get(2).Width = 200.0!
        Me.ssKei_Sheet1.Columns.Get(3).Width = 70.0!
        Me.ssKei_Sheet1.Columns.Get(4).Width = 60.0!
        Me.ssKei_Sheet1.Columns.Get(5).CellType = CurrencyCellType1
        Me.ssKei_Sheet1.Columns.Get(5).Width = 55.0!
        Me.ssKei_Sheet1.Columns.Get(6).CellType = CurrencyCellType1
        Me.ssKei_Sheet1.Columns.Get(6).Width = 45.0!
        Me.ssKei_Sheet1.Columns.Get(7).CellType = CurrencyCellType1
        Me.ssKei_Sheet1.Columns.Get(7).Width = 55.0!
        Me.ssKei_Sheet1.Columns.Get(8).CellType = CurrencyCellType1
        Me.ssKei_Sheet1.Columns.Get(8).Width = 45.0!
        Me.ssKei_Sheet1.Columns.Get(9).Width = 60.0!
        Me.ssKei_Sheet1.Columns.Get(10).CellType = CurrencyCellType1
        Me.ssKei_Sheet1.Columns.Get(10).Width = 55.0!
        Me.ssKei_Sheet1.Columns.Get(11).CellType = CurrencyCellType1
        Me.ssKei_Sheet1.Columns.Get(11).Width = 45.0!
        Me.ssKei_Sheet1.Columns.Get(12).Width = 60.0!
        Me.ssKei_Sheet1.Columns.Get(13).Visible = False
        Me.ssKei_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.ssKei_Sheet1.RowHeader.Cells.Get(0, 0).Value = "計"
        Me.ssKei_Sheet1.RowHeader.Columns.Get(0).Width = 30.0!
        Me.ssKei_Sheet1.Rows.Get(0).Label = "計"
        Me.ssKei_Sheet1.Rows.Default.Height = 17.0!
        '
        'lblMiteisyutu
        '
        Me.lblMiteisyutu.ForeColor = System.Drawing.Color.Red
        Me.lblMiteisyutu.Location = New System.Drawing.Point(8, 611)
        Me.lblMiteisyutu.Name = "lblMiteisyutu"
        Me.lblMiteisyutu.Size = New System.Drawing.Size(280, 12)
        Me.lblMiteisyutu.TabIndex = 2
        Me.lblMiteisyutu.Text = "※赤 = 調査票が未提出の保険者です"
        '
        'lblWarning
        '
        Me.lblWarning.ForeColor = System.Drawing.Color.Blue
        Me.lblWarning.Location = New System.Drawing.Point(292, 611)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(600, 12)
        Me.lblWarning.TabIndex = 3
        Me.lblWarning.Text = "※青文字 = 都道府県、保険者番号、又は、群別が基本情報と不一致してます"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblWarning.Visible = False
        '
        'lblItem
        '
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblItem.Location = New System.Drawing.Point(542, 6)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(350, 12)
        Me.lblItem.TabIndex = 4
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitle
        '
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(900, 20)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Text = "保険者一覧"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmHokensyaList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(900, 682)
        Me.Controls.Add(Me.cmdAppend)
        Me.Controls.Add(Me.cmdCsv)
        Me.Controls.Add(Me.cmdOutCsv)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraList)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHokensyaList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraList.ResumeLayout(False)
        CType(Me.ssList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssKei_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

	Dim blnIniOK As Boolean

End Class
