' Declares a form's designer-created controls (a FarPoint spread with its sheet view, a status
' strip with three label panels and a timer) plus private flag, counter and string fields that
' hold form-wide state; Option Strict Off permits late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSetai
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	'Windows フォーム デザイナーで必要です。
	''' <summary>
	''' This is declared Public, but the class is Friend, so it is still reachable only inside this
	''' assembly.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
	''' </summary>
	Friend WithEvents ssSetai_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSetai_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Friend WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
#End Region

	''' <summary>
	''' Class-level Dim makes these fields Private; until assigned, the Booleans start False, the
	''' Integers 0 and strCyousa_Cd Nothing.
	''' </summary>
	Dim blnIniOK As Boolean
	Dim blnPrint As Boolean

	Dim lngChkForcus As Integer

	Dim lngErrCntDll As Integer

	Dim blnErrAll As Boolean
	Dim blnCancel As Boolean

	Dim strCyousa_Cd As String

	Dim blnNoFurikae As Boolean

	Dim blnErrList_flg As Boolean

	Dim bEnterKey As Boolean

End Class
