' Defines a Windows Forms dialog holding three FarPoint Spread grids with their sheets, plus
' buttons, labels, panels, a picture box and a tooltip. The constructor creates the controls, and
' Dispose releases them before the base form. Four private fields hold form state.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAppendSe
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	''' <summary>
	''' InitializeComponent must run here, because every WithEvents control field stays Nothing
	''' until it does.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'フォーム Web フォーム デザイナーで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only when Disposing is True.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in both cases, after the components.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents picPrint As System.Windows.Forms.PictureBox
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.Panel
	Public WithEvents lblTenpu As System.Windows.Forms.Label
	Public WithEvents fraTenpu As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblListName As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents ssList_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssList_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssList_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssList_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssList_0 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssList_0_Sheet1 As FarPoint.Win.Spread.SheetView
#End Region
	
	''' <summary>
	''' These fields have no initializer, so the Booleans start False and strTitle starts as
	''' Nothing.
	''' </summary>
	Private blnIniOK As Boolean
	Private blnPrint As Boolean
	Private blnForcus As Boolean
	Private strTitle As String
	
End Class
