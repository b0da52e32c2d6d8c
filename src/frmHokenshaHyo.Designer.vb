Partial Class frmHokenshaHyo
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで必要です。"
    Public WithEvents _Frame2_6 As System.Windows.Forms.Panel
	Public WithEvents _Label3_5 As System.Windows.Forms.Label
	Public WithEvents _Frame2_5 As System.Windows.Forms.Panel
	Public WithEvents _Label3_4 As System.Windows.Forms.Label
	Public WithEvents _Frame2_3 As System.Windows.Forms.Panel
	Public WithEvents _Label3_2 As System.Windows.Forms.Label
	Public WithEvents _Frame2_2 As System.Windows.Forms.Panel
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents _Frame2_0 As System.Windows.Forms.Panel
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Frame2_1 As System.Windows.Forms.Panel
    Public WithEvents fraKumiSub As System.Windows.Forms.Panel
    Public WithEvents fraHokensha As System.Windows.Forms.Panel
    Public WithEvents cmdCal As System.Windows.Forms.Button
    Public WithEvents vsbErrMsg As System.Windows.Forms.VScrollBar
    Public WithEvents lblErrMsg2 As System.Windows.Forms.Label
    Public WithEvents picErr As System.Windows.Forms.Panel
    Public WithEvents cmdErrALL As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblErrCnt_1 As System.Windows.Forms.Label
    Public WithEvents lblErrTitle As System.Windows.Forms.Label
    Public WithEvents lblErrMsg1 As System.Windows.Forms.Label
    Public WithEvents lblErrCnt_0 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents fraErr As System.Windows.Forms.GroupBox
    Public WithEvents cmdList As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents _cmdHistory_1 As System.Windows.Forms.Button
    Public WithEvents _cmdHistory_0 As System.Windows.Forms.Button
    Public WithEvents cmdChk As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents fraErrCntKumi As System.Windows.Forms.GroupBox
    Public WithEvents fraSeqKumi As System.Windows.Forms.GroupBox
    Public WithEvents lblPrefecture As System.Windows.Forms.Label
    Public WithEvents lblList As System.Windows.Forms.Label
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
	Public WithEvents Frame2 As Microsoft.VisualBasic.Compatibility.VB6.PanelArray
	Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents cmdHistory As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents lblErrCnt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
