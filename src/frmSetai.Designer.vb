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
    Private Property Combo As New FarPoint.Win.FpCombo
#End Region
End Class
