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
#End Region

	Dim blnIniOK As Boolean

End Class
