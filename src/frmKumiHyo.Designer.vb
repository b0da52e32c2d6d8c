Partial Class frmKumiHyo
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
    Public WithEvents _cmdPage_0 As System.Windows.Forms.Button
    Public WithEvents _cmdPage_1 As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents fraKUMI As System.Windows.Forms.Panel
    Public WithEvents vsbErrMsg As System.Windows.Forms.VScrollBar
    Public WithEvents lblErrMsg2 As System.Windows.Forms.Label
    Public WithEvents picErr As System.Windows.Forms.Panel
    Public WithEvents cmdErrALL As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _lblErrCnt_1 As System.Windows.Forms.Label
    Public WithEvents lblErrTitle As System.Windows.Forms.Label
    Public WithEvents lblErrMsg1 As System.Windows.Forms.Label
    Public WithEvents _lblErrCnt_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents fraErr As System.Windows.Forms.GroupBox
    Public WithEvents cmdList As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents _cmdHistory_1 As System.Windows.Forms.Button
    Public WithEvents _cmdHistory_0 As System.Windows.Forms.Button
    Public WithEvents cmdChk As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents fraErrCntKumi As System.Windows.Forms.GroupBox
    Public WithEvents fraSeqKumi As System.Windows.Forms.GroupBox
    Public WithEvents lblPage As System.Windows.Forms.Label
    Public WithEvents lblPageWaku As System.Windows.Forms.Label
    Public WithEvents lblNext As System.Windows.Forms.Label
    Public WithEvents lblBefore As System.Windows.Forms.Label
    Public WithEvents lblList As System.Windows.Forms.Label
    Public WithEvents lblPrefecture As System.Windows.Forms.Label
    Public WithEvents lblAssoc As System.Windows.Forms.Label
    Public WithEvents lblErrKbn As System.Windows.Forms.Label
    Public WithEvents lblUpdateTitle As System.Windows.Forms.Label
    Public WithEvents lblBango As System.Windows.Forms.Label
    Public WithEvents lblBangoTitle As System.Windows.Forms.Label
    Public WithEvents lblUpdate As System.Windows.Forms.Label
    Public WithEvents lblSagyouKbn As System.Windows.Forms.Label
    Public WithEvents lblItem As System.Windows.Forms.Label
    Public WithEvents lblHistory As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents cmdHistory As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents cmdPage As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents lblErrCnt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    '（元のレイアウトが無いため、コードが読み書きする行・列・セル型で組み直したもの）
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim i As Integer
        Dim fntB As New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Dim fntM As New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdHistory = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.cmdPage = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblErrCnt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fraKUMI = New System.Windows.Forms.Panel
        Me.picErr = New System.Windows.Forms.Panel
        Me.fraErr = New System.Windows.Forms.GroupBox
        Me.fraSeqKumi = New System.Windows.Forms.GroupBox
        Me.fraErrCntKumi = New System.Windows.Forms.GroupBox
        Me.vsbErrMsg = New System.Windows.Forms.VScrollBar
        Me._cmdPage_0 = New System.Windows.Forms.Button
        Me._cmdPage_1 = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdErrALL = New System.Windows.Forms.Button
        Me.cmdList = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me._cmdHistory_1 = New System.Windows.Forms.Button
        Me._cmdHistory_0 = New System.Windows.Forms.Button
        Me.cmdChk = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblErrMsg2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblErrCnt_1 = New System.Windows.Forms.Label
        Me.lblErrTitle = New System.Windows.Forms.Label
        Me.lblErrMsg1 = New System.Windows.Forms.Label
        Me._lblErrCnt_0 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.lblPageWaku = New System.Windows.Forms.Label
        Me.lblNext = New System.Windows.Forms.Label
        Me.lblBefore = New System.Windows.Forms.Label
        Me.lblList = New System.Windows.Forms.Label
        Me.lblPrefecture = New System.Windows.Forms.Label
        Me.lblAssoc = New System.Windows.Forms.Label
        Me.lblErrKbn = New System.Windows.Forms.Label
        Me.lblUpdateTitle = New System.Windows.Forms.Label
        Me.lblBango = New System.Windows.Forms.Label
        Me.lblBangoTitle = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblSagyouKbn = New System.Windows.Forms.Label
        Me.lblItem = New System.Windows.Forms.Label
        Me.lblHistory = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ssErrLst = New FarPoint.Win.Spread.FpSpread
        Me.ssErrLst_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssKumi_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssKumi_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssTitle_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssTitle_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssKumi_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssKumi_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssTitle_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssTitle_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssKumi_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssKumi_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssTitle_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssTitle_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssKumi_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssKumi_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssTitle_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssTitle_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssKumi_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssKumi_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssKumi_5 = New FarPoint.Win.Spread.FpSpread
        Me.ssKumi_5_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqKumi_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqKumi_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqKumi_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqKumi_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqKumi_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqKumi_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqKumi_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqKumi_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqKumi_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqKumi_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqKumi_5 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqKumi_5_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntKumi_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntKumi_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntKumi_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntKumi_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntKumi_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntKumi_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntKumi_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntKumi_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntKumi_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntKumi_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntKumi_5 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntKumi_5_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        CType(Me.cmdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblErrCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraKUMI.SuspendLayout()
        Me.fraErr.SuspendLayout()
        Me.picErr.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ボタン（下段）
        '
        SetCtl(Me.cmdPrint, "cmdPrint", 3, 688, 40, 25, "印刷")
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "調査票印刷")
        SetCtl(Me._cmdHistory_0, "_cmdHistory_0", 45, 688, 26, 25, "←")
        Me.cmdHistory.SetIndex(Me._cmdHistory_0, CType(0, Short))
        Me.ToolTip1.SetToolTip(Me._cmdHistory_0, "元に戻す")
        SetCtl(Me._cmdHistory_1, "_cmdHistory_1", 71, 688, 26, 25, "→")
        Me.cmdHistory.SetIndex(Me._cmdHistory_1, CType(1, Short))
        Me.ToolTip1.SetToolTip(Me._cmdHistory_1, "やり直し")
        SetCtl(Me.cmdList, "cmdList", 99, 688, 40, 25, "一覧")
        Me.ToolTip1.SetToolTip(Me.cmdList, "調査票登録一覧画面を表示します")
        SetCtl(Me.lblHistory, "lblHistory", 141, 688, 40, 25, "履歴")
        Me.lblHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistory.Visible = False
        SetCtl(Me._cmdPage_0, "_cmdPage_0", 214, 688, 26, 25, "◀")
        Me.cmdPage.SetIndex(Me._cmdPage_0, CType(0, Short))
        Me.ToolTip1.SetToolTip(Me._cmdPage_0, "前の調査票を表示します")
        SetCtl(Me.lblBefore, "lblBefore", 242, 692, 32, 17, "前へ")
        SetCtl(Me.lblPage, "lblPage", 278, 692, 48, 17)
        Me.lblPage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        SetCtl(Me.lblPageWaku, "lblPageWaku", 276, 688, 52, 25)
        Me.lblPageWaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        SetCtl(Me.lblNext, "lblNext", 330, 692, 32, 17, "次へ")
        SetCtl(Me._cmdPage_1, "_cmdPage_1", 362, 688, 26, 25, "▶")
        Me.cmdPage.SetIndex(Me._cmdPage_1, CType(1, Short))
        Me.ToolTip1.SetToolTip(Me._cmdPage_1, "次の調査票を表示します")
        SetCtl(Me.cmdChk, "cmdChk", 392, 688, 108, 25, "エラーチェック")
        Me.ToolTip1.SetToolTip(Me.cmdChk, "エラーチェックを行います")
        SetCtl(Me.cmdSave, "cmdSave", 502, 688, 108, 25, "登　録")
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.ToolTip1.SetToolTip(Me.cmdSave, "データを登録します")
        SetCtl(Me.cmdDel, "cmdDel", 612, 688, 108, 25, "削　除")
        Me.cmdDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdDel.Font = Me.cmdSave.Font
        Me.cmdDel.UseVisualStyleBackColor = False
        Me.ToolTip1.SetToolTip(Me.cmdDel, "データを削除します")
        SetCtl(Me.cmdCancel, "cmdCancel", 885, 688, 129, 25, "戻る")
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "前画面に戻ります")
        '
        '見出し（上段）
        '
        SetCtl(Me.lblItem, "lblItem", 6, 3, 193, 15)
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = fntM
        Me.lblItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        SetCtl(Me.lblSagyouKbn, "lblSagyouKbn", 898, 0, 119, 24)
        Me.lblSagyouKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSagyouKbn.Font = fntM
        Me.lblSagyouKbn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        SetCtl(Me.lblTitle, "lblTitle", 0, 0, 1017, 24, "調査票登録（組合員票）")
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = fntM
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        SetCtl(Me.lblPrefecture, "lblPrefecture", 8, 26, 80, 26)
        SetCtl(Me.lblAssoc, "lblAssoc", 88, 26, 180, 26)
        SetCtl(Me.lblList, "lblList", 268, 26, 114, 26, "組合員票")
        Me.lblList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        SetCtl(Me.lblErrKbn, "lblErrKbn", 572, 26, 158, 26)
        For Each lbl As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me.lblPrefecture, Me.lblAssoc, Me.lblList, Me.lblErrKbn}
            lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            lbl.Font = fntB
        Next
        Me.lblList.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblErrKbn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        SetCtl(Me.lblUpdateTitle, "lblUpdateTitle", 560, 54, 102, 17, "更新日：")
        Me.lblUpdateTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        SetCtl(Me.lblUpdate, "lblUpdate", 662, 54, 82, 17)
        SetCtl(Me.lblBangoTitle, "lblBangoTitle", 560, 71, 102, 17, "ナンバリング番号：")
        Me.lblBangoTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        SetCtl(Me.lblBango, "lblBango", 662, 71, 82, 17)
        '
        'ssKumi_0（1行 x 4列：K_01 都道府県番号,K_02 保険者番号,K_03 群別,K_04）
        '
        SetSpread(Me.ssKumi_0, Me.ssKumi_0_Sheet1, "ssKumi_0", 8, 54, 264, 44, 1, 4)
        SetInputKeys(Me.ssKumi_0)
        SetCols(Me.ssKumi_0_Sheet1, "都道府県番号,88;保険者番号,78;群別,36;K04,56")
        Dim txtK04 As New FarPoint.Win.Spread.CellType.TextCellType
        txtK04.MaxLength = 5
        Me.ssKumi_0_Sheet1.Columns.Get(3).CellType = txtK04
        '
        'fraKUMI（ssTitle_1～4 は見出しだけ、ssKumi_1～4 は 1行 x 3列：K_n1,K_n2,K_n3）
        '
        SetCtl(Me.fraKUMI, "fraKUMI", 4, 100, 736, 584)
        Dim ssTitle() As FarPoint.Win.Spread.FpSpread = {Me.ssTitle_1, Me.ssTitle_2, Me.ssTitle_3, Me.ssTitle_4}
        Dim sheetTitle() As FarPoint.Win.Spread.SheetView = {Me.ssTitle_1_Sheet1, Me.ssTitle_2_Sheet1, Me.ssTitle_3_Sheet1, Me.ssTitle_4_Sheet1}
        Dim ssKumi() As FarPoint.Win.Spread.FpSpread = {Me.ssKumi_1, Me.ssKumi_2, Me.ssKumi_3, Me.ssKumi_4}
        Dim sheetKumi() As FarPoint.Win.Spread.SheetView = {Me.ssKumi_1_Sheet1, Me.ssKumi_2_Sheet1, Me.ssKumi_3_Sheet1, Me.ssKumi_4_Sheet1}
        For i = 0 To 3
            SetSpread(ssTitle(i), sheetTitle(i), "ssTitle_" & (i + 1), 0, i * 72, 604, 26, 0, 1)
            ssTitle(i).TabStop = False
            SetCols(sheetTitle(i), "保険料賦課状況,600")
            SetSpread(ssKumi(i), sheetKumi(i), "ssKumi_" & (i + 1), 0, i * 72 + 26, 604, 44, 1, 3)
            SetInputKeys(ssKumi(i))
            SetCols(sheetKumi(i), "K" & (i + 1) & "1,200;K" & (i + 1) & "2,200;K" & (i + 1) & "3,200")
            SetCurrency(sheetKumi(i), 0, 2, 0, 999999999999)
            Me.fraKUMI.Controls.Add(ssTitle(i))
            Me.fraKUMI.Controls.Add(ssKumi(i))
        Next
        SetCtl(Me.Label2, "Label2", 2, 290, 400, 17, "組合員及び家族の状況（1行目は組合員本人）")
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.fraKUMI.Controls.Add(Me.Label2)
        '
        'ssKumi_5（13行 x 9列：行0 = kj_ki_private_rec、行1～12 = kj_ki_private_rec2(0～11)。
        '　列 0 行削除ボタン（行1～12）,1 項番,2 K_51,3 K_52,4～6 K_53(元号・年・月),7 年齢,8 K_54（行0のみ））
        '
        SetSpread(Me.ssKumi_5, Me.ssKumi_5_Sheet1, "ssKumi_5", 0, 308, 460, 236, 13, 9)
        SetInputKeys(Me.ssKumi_5)
        SetCols(Me.ssKumi_5_Sheet1, "削除,30;番号,34;続柄,70;性別,50;元号,70;年,36;月,36;年齢,40;国保被保険者,90")
        Dim btnDel As New FarPoint.Win.Spread.CellType.ButtonCellType
        Me.ssKumi_5_Sheet1.Columns.Get(0).CellType = btnDel
        Dim txtStatic As New FarPoint.Win.Spread.CellType.TextCellType
        txtStatic.Static = True
        Me.ssKumi_5_Sheet1.Columns.Get(1).CellType = txtStatic
        Me.ssKumi_5_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssKumi_5_Sheet1.Columns.Get(7).CellType = txtStatic
        Me.ssKumi_5_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        SetCurrency(Me.ssKumi_5_Sheet1, 5, 5, 1, 64)
        SetCurrency(Me.ssKumi_5_Sheet1, 6, 6, 1, 12)
        Me.ssKumi_5_Sheet1.Cells.Get(0, 0).CellType = txtStatic
        Me.ssKumi_5_Sheet1.Cells.Get(0, 0).Value = "本人"
        For i = 1 To 12
            Me.ssKumi_5_Sheet1.Cells.Get(i, 1).Value = CStr(i)
        Next
        Me.fraKUMI.Controls.Add(Me.ssKumi_5)
        '
        'fraErr（エラーリスト）
        '
        SetCtl(Me.fraErr, "fraErr", 744, 28, 275, 655, "エラーリスト")
        SetCtl(Me.Label5, "Label5", 4, 19, 36, 17, "ｴﾗｰ：")
        SetCtl(Me._lblErrCnt_0, "_lblErrCnt_0", 40, 14, 40, 22)
        Me.lblErrCnt.SetIndex(Me._lblErrCnt_0, CType(0, Short))
        SetCtl(Me.Label1, "Label1", 82, 19, 62, 17, "ｴﾗｰ項目：")
        SetCtl(Me._lblErrCnt_1, "_lblErrCnt_1", 144, 14, 40, 22)
        Me.lblErrCnt.SetIndex(Me._lblErrCnt_1, CType(1, Short))
        For Each lbl As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me._lblErrCnt_0, Me._lblErrCnt_1}
            lbl.BackColor = System.Drawing.Color.White
            lbl.Font = fntB
            lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        Next
        SetCtl(Me.cmdErrALL, "cmdErrALL", 188, 10, 82, 25, "全部選択")
        Me.ToolTip1.SetToolTip(Me.cmdErrALL, "エラーリストを全部選択します")
        SetSpread(Me.ssErrLst, Me.ssErrLst_Sheet1, "ssErrLst", 6, 40, 262, 342, ERR_LIST_ROW_CNT, 5)
        Me.ssErrLst.TabStop = False
        Me.ssErrLst.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.ssErrLst.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        SetCols(Me.ssErrLst_Sheet1, " ,14;ｴﾗｰ番号,53;審査・処理の内容,176;エラー種別,0;構造体INDEX,0")
        Me.ssErrLst_Sheet1.ColumnHeader.Rows.Get(0).Height = 18.0!
        Me.ssErrLst_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssErrLst_Sheet1.Columns.Get(3).Visible = False
        Me.ssErrLst_Sheet1.Columns.Get(4).Visible = False
        Me.ssErrLst_Sheet1.Rows.Default.Height = 15.0!
        Me.ssErrLst_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.ssErrLst_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.ssErrLst_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        SetCtl(Me.lblErrTitle, "lblErrTitle", 6, 385, 100, 17, "エラー内容")
        SetCtl(Me.lblErrMsg1, "lblErrMsg1", 6, 403, 263, 34)
        Me.lblErrMsg1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        SetCtl(Me.picErr, "picErr", 6, 439, 263, 208)
        Me.picErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        SetCtl(Me.vsbErrMsg, "vsbErrMsg", 243, 0, 16, 204)
        Me.vsbErrMsg.LargeChange = 500
        Me.vsbErrMsg.SmallChange = 250
        Me.vsbErrMsg.Maximum = 2299
        SetCtl(Me.lblErrMsg2, "lblErrMsg2", 0, 0, 245, 334)
        Me.picErr.Controls.Add(Me.vsbErrMsg)
        Me.picErr.Controls.Add(Me.lblErrMsg2)
        Me.fraErr.Controls.Add(Me.Label5)
        Me.fraErr.Controls.Add(Me._lblErrCnt_0)
        Me.fraErr.Controls.Add(Me.Label1)
        Me.fraErr.Controls.Add(Me._lblErrCnt_1)
        Me.fraErr.Controls.Add(Me.cmdErrALL)
        Me.fraErr.Controls.Add(Me.ssErrLst)
        Me.fraErr.Controls.Add(Me.lblErrTitle)
        Me.fraErr.Controls.Add(Me.lblErrMsg1)
        Me.fraErr.Controls.Add(Me.picErr)
        '
        'ssSeqKumi_0～5（関連番号：各 ssKumi と同じ行・列に項目番号。K_51～K_54 は "-行"）・ssErrCntKumi_0～5（重複件数）
        '
        Dim ssSeq() As FarPoint.Win.Spread.FpSpread = {Me.ssSeqKumi_0, Me.ssSeqKumi_1, Me.ssSeqKumi_2, Me.ssSeqKumi_3, Me.ssSeqKumi_4, Me.ssSeqKumi_5}
        Dim sheetSeq() As FarPoint.Win.Spread.SheetView = {Me.ssSeqKumi_0_Sheet1, Me.ssSeqKumi_1_Sheet1, Me.ssSeqKumi_2_Sheet1, Me.ssSeqKumi_3_Sheet1, Me.ssSeqKumi_4_Sheet1, Me.ssSeqKumi_5_Sheet1}
        Dim ssCnt() As FarPoint.Win.Spread.FpSpread = {Me.ssErrCntKumi_0, Me.ssErrCntKumi_1, Me.ssErrCntKumi_2, Me.ssErrCntKumi_3, Me.ssErrCntKumi_4, Me.ssErrCntKumi_5}
        Dim sheetCnt() As FarPoint.Win.Spread.SheetView = {Me.ssErrCntKumi_0_Sheet1, Me.ssErrCntKumi_1_Sheet1, Me.ssErrCntKumi_2_Sheet1, Me.ssErrCntKumi_3_Sheet1, Me.ssErrCntKumi_4_Sheet1, Me.ssErrCntKumi_5_Sheet1}
        Dim intRows() As Integer = {1, 1, 1, 1, 1, 13}
        Dim intCols() As Integer = {4, 3, 3, 3, 3, 9}
        For i = 0 To 5
            SetSpread(ssSeq(i), sheetSeq(i), "ssSeqKumi_" & i, 0, 0, 10, 10, intRows(i), intCols(i))
            SetSpread(ssCnt(i), sheetCnt(i), "ssErrCntKumi_" & i, 0, 0, 10, 10, intRows(i), intCols(i))
            ssSeq(i).TabStop = False
            ssCnt(i).TabStop = False
            Me.fraSeqKumi.Controls.Add(ssSeq(i))
            Me.fraErrCntKumi.Controls.Add(ssCnt(i))
            If i > 0 And i < 5 Then SetSeq(sheetSeq(i), 0, "K" & i & "1,K" & i & "2,K" & i & "3", "")
        Next
        SetSeq(Me.ssSeqKumi_0_Sheet1, 0, "K01,K02,K03,K04", "")
        For i = 0 To 12
            SetSeq(Me.ssSeqKumi_5_Sheet1, i, ",,K51,K52,K53,K53,K53", "-" & i)
        Next
        Me.ssSeqKumi_5_Sheet1.Cells.Get(0, 8).Value = "K54-0"
        SetCtl(Me.fraSeqKumi, "fraSeqKumi", 0, 0, 10, 10, "組合員票　項目番号")
        Me.fraSeqKumi.Visible = False
        SetCtl(Me.fraErrCntKumi, "fraErrCntKumi", 0, 0, 10, 10, "組合員票　重複エラー")
        Me.fraErrCntKumi.Visible = False
        '
        'StatusBar1
        '
        SetCtl(Me.StatusBar1, "StatusBar1", 0, 715, 1018, 22)
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
        Me.StatusBar1.SizingGrip = False
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(880, 22)
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(80, 22)
        Me._StatusBar1_Panel3.Size = New System.Drawing.Size(50, 22)
        For Each pnl As System.Windows.Forms.ToolStripStatusLabel In Me.StatusBar1.Items
            pnl.AutoSize = False
            pnl.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
            pnl.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
            pnl.Margin = New System.Windows.Forms.Padding(0)
        Next
        Me.Timer1.Interval = 1000
        '
        'frmKumiHyo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.None ' 戻る closes the form itself (Mono closes a modal form as soon as a DialogResult button is pressed)
        Me.ClientSize = New System.Drawing.Size(1018, 737)
        Me.Controls.Add(Me.ssKumi_0)
        Me.Controls.Add(Me.fraKUMI)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me._cmdHistory_0)
        Me.Controls.Add(Me._cmdHistory_1)
        Me.Controls.Add(Me.cmdList)
        Me.Controls.Add(Me.lblHistory)
        Me.Controls.Add(Me._cmdPage_0)
        Me.Controls.Add(Me.lblBefore)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.lblPageWaku)
        Me.Controls.Add(Me.lblNext)
        Me.Controls.Add(Me._cmdPage_1)
        Me.Controls.Add(Me.cmdChk)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraErr)
        Me.Controls.Add(Me.lblPrefecture)
        Me.Controls.Add(Me.lblAssoc)
        Me.Controls.Add(Me.lblList)
        Me.Controls.Add(Me.lblErrKbn)
        Me.Controls.Add(Me.lblUpdateTitle)
        Me.Controls.Add(Me.lblUpdate)
        Me.Controls.Add(Me.lblBangoTitle)
        Me.Controls.Add(Me.lblBango)
        Me.Controls.Add(Me.lblSagyouKbn)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.fraSeqKumi)
        Me.Controls.Add(Me.fraErrCntKumi)
        Me.Controls.Add(Me.StatusBar1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKumiHyo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.cmdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblErrCnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picErr.ResumeLayout(False)
        Me.fraErr.ResumeLayout(False)
        Me.fraKUMI.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
