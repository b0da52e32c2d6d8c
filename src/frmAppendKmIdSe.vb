' Defines part of a Windows Forms dialog. The constructor runs the base Form constructor and then
' InitializeComponent. Dispose releases the designer's component container. The fields hold the
' form's controls: print, cancel and picture boxes, two text boxes, labels, a group box, and five
' FarPoint Spread grids with their sheets, plus three private flags.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports gl_Common32.gL_Common32
Imports gl_SLCommon32.gl_SLCommon32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAppendKmIdSe
    Inherits System.Windows.Forms.Form
#Region "Windows Form デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナーで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Components are released only when Dispose is called explicitly; on the finalizer path
		' only the base cleanup runs.
		If Disposing Then
			' The container can be Nothing when no component needed one, so it is checked before
			' use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Base disposal runs on every path so the form and its controls are also released.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents picPrint As System.Windows.Forms.PictureBox
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblItem As System.Windows.Forms.Label
	Public WithEvents fraTenpu As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblTitle As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Each grid is paired with its sheet view, and WithEvents lets handlers bind through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents ssList_1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssList_1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssList_0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssList_0_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssList_2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssList_2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssList_3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssList_3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssList_4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssList_4_Sheet1 As FarPoint.Win.Spread.SheetView

    Private blnIniOK As Boolean ' 初期表示OK？
    Private blnPrint As Boolean ' 印刷するか？
    ''' <summary>
    ''' Like the two flags above, this starts as False until it is set.
    ''' </summary>
    Private blnForcus As Boolean

End Class
