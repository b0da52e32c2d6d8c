Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each FpSpread control here is paired with the SheetView that holds its cells; WithEvents
    ''' lets this form's handlers bind to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents ssErrCntKumi_1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrCntKumi_0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssErrCntKumi_0_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The six ssSeqKumi spreads, numbered 5 down to 0, each own a separate sheet, so code must
    ''' address the matching _SheetN field rather than sharing one sheet.
    ''' </summary>
    Friend WithEvents ssSeqKumi_5 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssSeqKumi_5_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssSeqKumi_4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssSeqKumi_4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssSeqKumi_3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssSeqKumi_3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssSeqKumi_2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssSeqKumi_2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssSeqKumi_1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssSeqKumi_1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssSeqKumi_0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssSeqKumi_0_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The status strip carries three separate label panels, each of which code can update on its
    ''' own.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch the spreads and
    ''' status panels directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    '=========================================================================
    '   クラス変数
    '=========================================================================
    Dim blnIniOK As Boolean         '初期処理済フラグ
    Dim blnPrint As Boolean         'プリンタ設定成功フラグ
    Dim blnChkForcus As Boolean     'フォーカス制御フラグ
    ''' <summary>
    ''' Starts at 0 as an Integer field until code assigns a count.
    ''' </summary>
    Dim lngErrCntDll As Integer     '個数表の正しい個数（単体チェック結果の個数＋フォーカス移動）
    Dim blnErrAll As Boolean        'ALL一覧表表示中フラグ
    Dim blnCancel As Boolean        '取消フラグ
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until a code is assigned.
    ''' </summary>
    Dim strCyousa_Cd As String      '調査結果コード

    '置き換えモード
    Dim blnNoFurikae As Boolean     '置き換えモード（True：無しモード　False：有りモード）

    'エラーリストに一覧表示する最大行数(1ページ分)
    Private Const ERR_LIST_ROW_CNT As Integer = 22

    ''' <summary>
    ''' Like the other Dim fields, it is private to the form and starts as False.
    ''' </summary>
    Dim bEnterKey As Boolean

End Class
