Imports Microsoft.VisualBasic.Compatibility
Partial Class frmSetai
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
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
    Public WithEvents cmdCal As System.Windows.Forms.Button
    Public WithEvents cmdList As System.Windows.Forms.Button
    Public WithEvents cmdErrList As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents _cmdHistory_1 As System.Windows.Forms.Button
    Public WithEvents _cmdHistory_0 As System.Windows.Forms.Button
    Public WithEvents cmdChk As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents _cmdPage_0 As System.Windows.Forms.Button
    Public WithEvents _cmdPage_1 As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents hsbCyosa As System.Windows.Forms.HScrollBar
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblSubTitle As System.Windows.Forms.Label
    Public WithEvents fraSetai As System.Windows.Forms.Panel
    Public WithEvents fraSeqSetai As System.Windows.Forms.GroupBox
    Public WithEvents fraErrCntSetai As System.Windows.Forms.GroupBox
    Public WithEvents picInput As System.Windows.Forms.Panel
    Public WithEvents lblSagyouKbn As System.Windows.Forms.Label
    Public WithEvents lblBefore As System.Windows.Forms.Label
    Public WithEvents lblNext As System.Windows.Forms.Label
    Public WithEvents lblPage As System.Windows.Forms.Label
    Public WithEvents lblList As System.Windows.Forms.Label
    Public WithEvents lblPrefecture As System.Windows.Forms.Label
    Public WithEvents lblAssoc As System.Windows.Forms.Label
    Public WithEvents lblErrKbn As System.Windows.Forms.Label
    Public WithEvents lblUpdateTitle As System.Windows.Forms.Label
    Public WithEvents lblBango As System.Windows.Forms.Label
    Public WithEvents lblBangoTitle As System.Windows.Forms.Label
    Public WithEvents lblUpdate As System.Windows.Forms.Label
    Public WithEvents lblPageWaku As System.Windows.Forms.Label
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
        Me.picInput = New System.Windows.Forms.Panel
        Me.fraSetai = New System.Windows.Forms.Panel
        Me.picErr = New System.Windows.Forms.Panel
        Me.fraErr = New System.Windows.Forms.GroupBox
        Me.fraSeqSetai = New System.Windows.Forms.GroupBox
        Me.fraErrCntSetai = New System.Windows.Forms.GroupBox
        Me.vsbErrMsg = New System.Windows.Forms.VScrollBar
        Me.hsbCyosa = New System.Windows.Forms.HScrollBar
        Me.cmdErrALL = New System.Windows.Forms.Button
        Me.cmdCal = New System.Windows.Forms.Button
        Me.cmdList = New System.Windows.Forms.Button
        Me.cmdErrList = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me._cmdHistory_1 = New System.Windows.Forms.Button
        Me._cmdHistory_0 = New System.Windows.Forms.Button
        Me.cmdChk = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me._cmdPage_0 = New System.Windows.Forms.Button
        Me._cmdPage_1 = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblErrMsg2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblErrCnt_1 = New System.Windows.Forms.Label
        Me.lblErrTitle = New System.Windows.Forms.Label
        Me.lblErrMsg1 = New System.Windows.Forms.Label
        Me._lblErrCnt_0 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblSubTitle = New System.Windows.Forms.Label
        Me.lblSagyouKbn = New System.Windows.Forms.Label
        Me.lblBefore = New System.Windows.Forms.Label
        Me.lblNext = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.lblList = New System.Windows.Forms.Label
        Me.lblPrefecture = New System.Windows.Forms.Label
        Me.lblAssoc = New System.Windows.Forms.Label
        Me.lblErrKbn = New System.Windows.Forms.Label
        Me.lblUpdateTitle = New System.Windows.Forms.Label
        Me.lblBango = New System.Windows.Forms.Label
        Me.lblBangoTitle = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblPageWaku = New System.Windows.Forms.Label
        Me.lblItem = New System.Windows.Forms.Label
        Me.lblHistory = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ssErrLst = New FarPoint.Win.Spread.FpSpread
        Me.ssErrLst_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSetai_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssSetai_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSetai_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssSetai_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSetai_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssSetai_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSetai_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssSetai_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSetai_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssSetai_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSetai_5 = New FarPoint.Win.Spread.FpSpread
        Me.ssSetai_5_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqSetai_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqSetai_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqSetai_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqSetai_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqSetai_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqSetai_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqSetai_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqSetai_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqSetai_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqSetai_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssSeqSetai_5 = New FarPoint.Win.Spread.FpSpread
        Me.ssSeqSetai_5_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntSetai_0 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntSetai_0_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntSetai_1 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntSetai_1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntSetai_2 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntSetai_2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntSetai_3 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntSetai_3_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntSetai_4 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntSetai_4_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.ssErrCntSetai_5 = New FarPoint.Win.Spread.FpSpread
        Me.ssErrCntSetai_5_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        CType(Me.cmdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblErrCnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picInput.SuspendLayout()
        Me.fraSetai.SuspendLayout()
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
        SetCtl(Me.cmdCal, "cmdCal", 141, 688, 70, 25, "再計算")
        Me.ToolTip1.SetToolTip(Me.cmdCal, "合計を計算します")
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
        SetCtl(Me.cmdErrList, "cmdErrList", 722, 688, 140, 25, "エラーリスト非表示")
        Me.ToolTip1.SetToolTip(Me.cmdErrList, "エラーリストの表示・非表示を切り替えます")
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
        SetCtl(Me.lblTitle, "lblTitle", 0, 0, 1017, 24, "調査票登録（世帯票）")
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = fntM
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        SetCtl(Me.lblPrefecture, "lblPrefecture", 8, 26, 80, 26)
        SetCtl(Me.lblAssoc, "lblAssoc", 88, 26, 180, 26)
        SetCtl(Me.lblList, "lblList", 268, 26, 114, 26, "世帯票")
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
        'ssSetai_0（都道府県番号 A_01・保険者番号 A_02、表示のみ）
        '
        SetSpread(Me.ssSetai_0, Me.ssSetai_0_Sheet1, "ssSetai_0", 388, 26, 170, 44, 1, 2)
        Me.ssSetai_0.TabStop = False
        SetCols(Me.ssSetai_0_Sheet1, "都道府県番号,88;保険者番号,78")
        Me.ssSetai_0_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSetai_0_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        '
        'picInput・fraSetai（入力欄。エラーリスト表示中は hsbCyosa で左右に送る）
        '
        SetCtl(Me.picInput, "picInput", 4, 90, 1010, 578)
        Me.picInput.Controls.Add(Me.fraSetai)
        SetCtl(Me.fraSetai, "fraSetai", 0, 0, 1010, 578)
        Me.fraSetai.BackColor = System.Drawing.SystemColors.Control
        SetCtl(Me.Label2, "Label2", 2, 0, 110, 17, "世帯の状況")
        SetCtl(Me.lblSubTitle, "lblSubTitle", 120, 0, 300, 17, "（所得は")
        '
        'ssSetai_1（1行 x 18列：A_03,A_04,A_05,A_06,A_07,A_08,A_22,A_23,A_09,A_11,A_13,A_14,A_18,A_19,A_15,A_16,A_20,A_21）
        '
        SetSpread(Me.ssSetai_1, Me.ssSetai_1_Sheet1, "ssSetai_1", 0, 18, 1004, 58, 1, 18)
        Me.ssSetai_1_Sheet1.ColumnHeader.Rows.Get(0).Height = 38.0!
        SetInputKeys(Me.ssSetai_1)
        SetCols(Me.ssSetai_1_Sheet1, "A03,30;群別,34;抽出番号,50;擬制世帯,48;住民税,48;軽減世帯,48;A22,30;A23,100;世帯主職業,56;所得者職業,56;年 A13,64;A14,56;年 A18,64;A19,56;年 A15,64;A16,56;短期証等,52;賦課特例,52")
        Dim txtA03 As New FarPoint.Win.Spread.CellType.TextCellType
        txtA03.MaxLength = 2
        Me.ssSetai_1_Sheet1.Columns.Get(0).CellType = txtA03
        Dim txtA05 As New FarPoint.Win.Spread.CellType.TextCellType
        txtA05.MaxLength = 6
        Me.ssSetai_1_Sheet1.Columns.Get(2).CellType = txtA05
        SetCurrency(Me.ssSetai_1_Sheet1, 6, 6, 0, 99)
        SetCurrency(Me.ssSetai_1_Sheet1, 7, 7, 0, 99999999999)
        SetCurrency(Me.ssSetai_1_Sheet1, 10, 15, 0, 999999)
        SetCtl(Me.Label3, "Label3", 2, 78, 300, 17, "保険料（税）の賦課状況")
        SetCtl(Me.Label4, "Label4", 880, 78, 120, 17, "（単位：円）")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ssSetai_2～4（3行 x 10/9/9列：B/E/C_01～、_21～、_41～。3行目は1・2行目の計、5列目は1～4列目の計）
        '
        SetSpread(Me.ssSetai_2, Me.ssSetai_2_Sheet1, "ssSetai_2", 0, 96, 1004, 74, 3, 10)
        SetCols(Me.ssSetai_2_Sheet1, "年度 (1),90;(2),90;(3),90;(4),90;計,90;(5),90;(6),90;(7),90;(8),90;(9)(,90")
        SetCurrency(Me.ssSetai_2_Sheet1, 9, 9, 0, 999999999999)
        SetSpread(Me.ssSetai_3, Me.ssSetai_3_Sheet1, "ssSetai_3", 0, 172, 1004, 74, 3, 9)
        SetSpread(Me.ssSetai_4, Me.ssSetai_4_Sheet1, "ssSetai_4", 0, 248, 1004, 74, 3, 9)
        For Each sheet As FarPoint.Win.Spread.SheetView In New FarPoint.Win.Spread.SheetView() {Me.ssSetai_2_Sheet1, Me.ssSetai_3_Sheet1, Me.ssSetai_4_Sheet1}
            If sheet.ColumnCount = 9 Then SetCols(sheet, "年度 (1),100;(2),100;(3),100;(4),100;計,100;(5),100;(6),100;(7),100;(8),100")
            sheet.RowHeader.Visible = True
            sheet.RowHeader.Columns.Get(0).Width = 96.0!
            sheet.RowHeader.Cells.Get(0, 0).Value = "(1)"
            sheet.RowHeader.Cells.Get(1, 0).Value = "(2)"
            sheet.RowHeader.Cells.Get(2, 0).Value = "計"
            SetCurrency(sheet, 0, 1, -99999999999, 99999999999)
            SetCurrency(sheet, 2, 3, -999999999, 999999999)
            SetCurrency(sheet, 4, 4, 0, 999999999999)
            SetCurrency(sheet, 5, 5, -99999999, 99999999)
            SetCurrency(sheet, 6, 7, 0, 999999999999)
            SetCurrency(sheet, 8, 8, -999999999, 999999999)
            For i = 0 To sheet.ColumnCount - 1
                sheet.Cells.Get(2, i).Locked = True
            Next
            sheet.Cells.Get(0, 4).Locked = True
            sheet.Cells.Get(1, 4).Locked = True
        Next
        SetInputKeys(Me.ssSetai_2)
        SetInputKeys(Me.ssSetai_3)
        SetInputKeys(Me.ssSetai_4)
        SetCtl(Me.Label6, "Label6", 2, 324, 300, 17, "世帯員の状況（1行目は世帯主）")
        SetCtl(Me.Label10, "Label10", 880, 324, 120, 17, "（単位：円）")
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ssSetai_5（14行 x 17列：行0～12 = kj_se_private_rec(0～12)、行13 = 合計。
        '　列 0 行削除ボタン（行1～12）,1 SETAI_REC_NO,2 D_02,3 D_03,4 D_04,5～7 D_05(元号・年・月),8 年齢,9 D_06,10 D_07,11 D_08,12 D_12,13 D_13,14 D_15,15 D_16,16 D_17）
        '
        SetSpread(Me.ssSetai_5, Me.ssSetai_5_Sheet1, "ssSetai_5", 0, 342, 1004, 236, 14, 17)
        SetInputKeys(Me.ssSetai_5)
        SetCols(Me.ssSetai_5_Sheet1, "削除,32;番号,32;被保区分,56;続柄,52;性別,40;元号,52;年,28;月,28;年齢,34;所得有無,56;所得種類,60;所得 D08,78;所得 D12,64;所得 D13,78;基礎控除,60;控除後所得,78;D17,78")
        Me.ssSetai_5_Sheet1.Rows.Default.Height = 15.0!
        Dim btnDel As New FarPoint.Win.Spread.CellType.ButtonCellType
        Me.ssSetai_5_Sheet1.Columns.Get(0).CellType = btnDel
        Dim txtStatic As New FarPoint.Win.Spread.CellType.TextCellType
        txtStatic.Static = True
        Me.ssSetai_5_Sheet1.Columns.Get(1).CellType = txtStatic
        Me.ssSetai_5_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.ssSetai_5_Sheet1.Columns.Get(8).CellType = txtStatic
        Me.ssSetai_5_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        SetCurrency(Me.ssSetai_5_Sheet1, 6, 7, 0, 99)
        SetCurrency(Me.ssSetai_5_Sheet1, 11, 11, -999999999, 9999999999)
        SetCurrency(Me.ssSetai_5_Sheet1, 12, 12, -99999999, 99999999)
        SetCurrency(Me.ssSetai_5_Sheet1, 13, 13, 0, 9999999999)
        SetCurrency(Me.ssSetai_5_Sheet1, 14, 14, -999999, 999999)
        SetCurrency(Me.ssSetai_5_Sheet1, 15, 16, 0, 9999999999)
        For i = 0 To 12
            Me.ssSetai_5_Sheet1.Cells.Get(i, 1).Value = i.ToString("00")
        Next
        Me.ssSetai_5_Sheet1.Cells.Get(0, 0).CellType = txtStatic
        Me.ssSetai_5_Sheet1.Cells.Get(13, 0).CellType = txtStatic
        Me.ssSetai_5_Sheet1.Cells.Get(13, 1).Value = "計"
        For i = 0 To 16
            Me.ssSetai_5_Sheet1.Cells.Get(13, i).Locked = True
        Next
        Me.fraSetai.Controls.Add(Me.Label2)
        Me.fraSetai.Controls.Add(Me.lblSubTitle)
        Me.fraSetai.Controls.Add(Me.ssSetai_1)
        Me.fraSetai.Controls.Add(Me.Label3)
        Me.fraSetai.Controls.Add(Me.Label4)
        Me.fraSetai.Controls.Add(Me.ssSetai_2)
        Me.fraSetai.Controls.Add(Me.ssSetai_3)
        Me.fraSetai.Controls.Add(Me.ssSetai_4)
        Me.fraSetai.Controls.Add(Me.Label6)
        Me.fraSetai.Controls.Add(Me.Label10)
        Me.fraSetai.Controls.Add(Me.ssSetai_5)
        SetCtl(Me.hsbCyosa, "hsbCyosa", 4, 669, 736, 17)
        Me.hsbCyosa.Maximum = 5049
        Me.hsbCyosa.LargeChange = 1000
        Me.hsbCyosa.SmallChange = 100
        Me.hsbCyosa.TabStop = False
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
        'ssSeqSetai_0～5（関連番号：各 ssSetai と同じ行・列に項目番号。D 項目は "-行"）・ssErrCntSetai_0～5（重複件数）
        '
        Dim ssSeq() As FarPoint.Win.Spread.FpSpread = {Me.ssSeqSetai_0, Me.ssSeqSetai_1, Me.ssSeqSetai_2, Me.ssSeqSetai_3, Me.ssSeqSetai_4, Me.ssSeqSetai_5}
        Dim sheetSeq() As FarPoint.Win.Spread.SheetView = {Me.ssSeqSetai_0_Sheet1, Me.ssSeqSetai_1_Sheet1, Me.ssSeqSetai_2_Sheet1, Me.ssSeqSetai_3_Sheet1, Me.ssSeqSetai_4_Sheet1, Me.ssSeqSetai_5_Sheet1}
        Dim ssCnt() As FarPoint.Win.Spread.FpSpread = {Me.ssErrCntSetai_0, Me.ssErrCntSetai_1, Me.ssErrCntSetai_2, Me.ssErrCntSetai_3, Me.ssErrCntSetai_4, Me.ssErrCntSetai_5}
        Dim sheetCnt() As FarPoint.Win.Spread.SheetView = {Me.ssErrCntSetai_0_Sheet1, Me.ssErrCntSetai_1_Sheet1, Me.ssErrCntSetai_2_Sheet1, Me.ssErrCntSetai_3_Sheet1, Me.ssErrCntSetai_4_Sheet1, Me.ssErrCntSetai_5_Sheet1}
        Dim intRows() As Integer = {1, 1, 3, 3, 3, 14}
        Dim intCols() As Integer = {2, 18, 10, 9, 9, 17}
        For i = 0 To 5
            SetSpread(ssSeq(i), sheetSeq(i), "ssSeqSetai_" & i, 0, 0, 10, 10, intRows(i), intCols(i))
            SetSpread(ssCnt(i), sheetCnt(i), "ssErrCntSetai_" & i, 0, 0, 10, 10, intRows(i), intCols(i))
            ssSeq(i).TabStop = False
            ssCnt(i).TabStop = False
            Me.fraSeqSetai.Controls.Add(ssSeq(i))
            Me.fraErrCntSetai.Controls.Add(ssCnt(i))
        Next
        SetSeq(Me.ssSeqSetai_0_Sheet1, 0, "A01,A02", "")
        SetSeq(Me.ssSeqSetai_1_Sheet1, 0, "A03,A04,A05,A06,A07,A08,A22,A23,A09,A11,A13,A14,A18,A19,A15,A16,A20,A21", "")
        For i = 0 To 29
            Me.ssSeqSetai_2_Sheet1.Cells.Get(i \ 10, i Mod 10).Value = "B" & ((i \ 10) * 20 + i Mod 10 + 1).ToString("00")
        Next
        For i = 0 To 26
            Me.ssSeqSetai_3_Sheet1.Cells.Get(i \ 9, i Mod 9).Value = "E" & ((i \ 9) * 20 + i Mod 9 + 1).ToString("00")
            Me.ssSeqSetai_4_Sheet1.Cells.Get(i \ 9, i Mod 9).Value = "C" & ((i \ 9) * 20 + i Mod 9 + 1).ToString("00")
        Next
        For i = 0 To 12
            SetSeq(Me.ssSeqSetai_5_Sheet1, i, ",D01,D02,D03,D04,D05,D05,D05,,D06,D07,D08,D12,D13,D15,D16,D17", "-" & i)
        Next
        SetCtl(Me.fraSeqSetai, "fraSeqSetai", 0, 0, 10, 10, "世帯票　項目番号")
        Me.fraSeqSetai.Visible = False
        SetCtl(Me.fraErrCntSetai, "fraErrCntSetai", 0, 0, 10, 10, "世帯票　重複エラー")
        Me.fraErrCntSetai.Visible = False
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
        'frmSetai
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.None ' 戻る closes the form itself (Mono closes a modal form as soon as a DialogResult button is pressed)
        Me.ClientSize = New System.Drawing.Size(1018, 737)
        Me.Controls.Add(Me.picInput)
        Me.Controls.Add(Me.hsbCyosa)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me._cmdHistory_0)
        Me.Controls.Add(Me._cmdHistory_1)
        Me.Controls.Add(Me.cmdList)
        Me.Controls.Add(Me.lblHistory)
        Me.Controls.Add(Me.cmdCal)
        Me.Controls.Add(Me._cmdPage_0)
        Me.Controls.Add(Me.lblBefore)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.lblPageWaku)
        Me.Controls.Add(Me.lblNext)
        Me.Controls.Add(Me._cmdPage_1)
        Me.Controls.Add(Me.cmdChk)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdErrList)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraErr)
        Me.Controls.Add(Me.ssSetai_0)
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
        Me.Controls.Add(Me.fraSeqSetai)
        Me.Controls.Add(Me.fraErrCntSetai)
        Me.Controls.Add(Me.StatusBar1)
        Me.fraErr.BringToFront()
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetai"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.cmdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblErrCnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picErr.ResumeLayout(False)
        Me.fraErr.ResumeLayout(False)
        Me.fraSetai.ResumeLayout(False)
        Me.picInput.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
