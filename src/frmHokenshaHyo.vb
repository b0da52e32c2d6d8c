' Declares a Windows Forms form's controls, mostly FarPoint Spread grids and sheet views plus a
' status strip with three panels and a timer, together with private flags and counters that hold
' the form's state. The constructor builds the controls through InitializeComponent, and Dispose
' releases the components container before handing off to the base form.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmHokenshaHyo
	Inherits System.Windows.Forms.Form

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _Label3_3 As System.Windows.Forms.Label
	Public WithEvents _Frame2_4 As System.Windows.Forms.Panel
	Public WithEvents _Label3_7 As System.Windows.Forms.Label
	Public WithEvents _Frame2_7 As System.Windows.Forms.Panel
	Public WithEvents _Label3_6 As System.Windows.Forms.Label
	''' <summary>
	''' Because these fields are declared WithEvents, any method with a Handles clause on them is
	''' attached when a control is assigned to the field and detached when the field is reassigned.
	''' </summary>
	Friend WithEvents ssHokensha_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssTitle_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssHokensha_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssHeader_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrLst_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssHokensha_0_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntHokensha_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntHokensha_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntHokensha_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntHokensha_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntHokensha_0 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntHokensha_0_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqHokensha_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqHokensha_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqHokensha_0_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Friend WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Timer1 As System.Windows.Forms.Timer

	Private blnIniOK As Boolean 		'★★★項目の初期化等が完了したか
	Private blnPrint As Boolean 		'★★★印刷ボタン押下
	Private lngErrCntDll As Integer 'エラー件数
	Private blnErrAll As Boolean    '全件表示チェック
	Private blnCancel As Boolean    '***********エラー一覧画面から戻ってきた場合
	Private strCyousa_Cd As String

	'== 20060627 START ADD 全角削除関係
	Private Const ERR_LIST_ROW_CNT As Integer = 22 'エラーリスト行数

#Region "Windows フォーム デザイナによって生成されたコード "
	''' <summary>
	''' MyBase.New runs first so the base form exists before InitializeComponent creates and assigns
	''' the controls.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The components container is released only on an explicit dispose, since during
		' finalization the managed objects it holds may already be gone.
		If Disposing Then
			' The field has no initializer and stays Nothing unless assigned, so it is checked
			' before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed on both paths, whatever the value of Disposing.
		MyBase.Dispose(Disposing)
	End Sub
#End Region
End Class
