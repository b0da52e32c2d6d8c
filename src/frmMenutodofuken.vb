' Main menu form: on load, InitDisp fills the title bar and a heading label from shared kj_ values
' and stores success in blnIniOK, and the first Activated event closes the form if that failed.
' Each menu button opens one modal dialog while every control on the form is disabled, then
' re-enables them. The end button writes a system log entry and stops the whole application,
' whereas cancel only closes this form, which disposes itself while closing.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class frmMenuTodofuken
	Inherits System.Windows.Forms.Form
	'UPGRADE_NOTE: DefInt ステートメントは削除されました。変数を明示的に型指定してください。 2004/06/14
	'Option Strictが'off'の場合、Int16データ型は暗黙的にInteger型に強制型変換されます。
	
	Private blnIniOK As Boolean '初期処理正常終了フラグ
	
	
	Private Sub cmdMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMenu.Click
		' Index is the position in the cmdMenu control array of the button that raised the event,
		' and it picks the dialog below.
		Dim Index As Short = cmdMenu.GetIndex(eventSender)

		'使用不能にする
		cmdEnd.Enabled = False
		cmdCancel.Enabled = False
		Dim i As Integer
		For i = cmdMenu.LBound To cmdMenu.UBound
			cmdMenu(i).Enabled = False
		Next 
		' Everything stays disabled while a dialog is open, so no second dialog can be started
		' until it returns.
		Me.Enabled = False


		Select Case Index
			Case 0 '保険者提出ファイル読込
				' kj_lngFileKnd is shared state and is set to 0 before both the read and the save
				' dialogs.
				kj_lngFileKnd = 0
				Call frmFileRead.ShowDialog()
				Call frmFileRead.Dispose()
			Case 1 '保険者一覧
				Call frmHokensyaList.ShowDialog()
				Call frmHokensyaList.Dispose()
			Case 2 '提出用調査票ファイル保存
				kj_lngFileKnd = 0
				Call frmFileSave.ShowDialog()
				Call frmFileSave.Dispose()
		End Select

		'使用可能にする
		Me.Enabled = True
		cmdEnd.Enabled = True
		cmdCancel.Enabled = True
		For i = cmdMenu.LBound To cmdMenu.UBound
			cmdMenu(i).Enabled = True
		Next 
		cmdEnd.Select()
	End Sub

	Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click

		'各変数に初期値をセット
		kj_strMsgCd = "B0040"
		' The message fields are filled before kj_SystemLog(5) is called, and End then stops the
		' application at once.
		kj_strMsgX = kj_strPgName
		kj_strMsgY = ""
		kj_strMsgZ = ""

		Call kj_SystemLog(5)
		End
    End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub frmMenuTodofuken_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dispose()
	End Sub

	Private Sub frmMenuTodofuken_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If blnIniOK = False Then
			Me.Close()
		End If

		' Removing the handler limits the startup check to the first activation.
		RemoveHandler Me.Activated, AddressOf frmMenuTodofuken_Activated
	End Sub

	Private Sub frmMenuTodofuken_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'初期処理
		If InitDisp() = False Then
			blnIniOK = False
		Else
			blnIniOK = True
		End If

	End Sub
	Private Function InitDisp() As Boolean
		Dim strBuff As String

		On Error GoTo Err_
		InitDisp = False

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		'各変数に初期値をセット
		kj_strMsgCd = ""
		kj_strMsgX = ""
		kj_strMsgY = ""
		kj_strMsgZ = ""

		'タイトルバーへのプログラム名、バージョン表示
		Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"

		' Trim removes the outer spaces left when any of the joined values is blank.
		strBuff = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName)
		lblItem.Text = strBuff

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

		InitDisp = True

		Exit Function
' After a runtime error InitDisp is still False, so Load sets blnIniOK to False and the form
' closes on activation.
Err_:
		'エラーログ作成 引数はすべて ByRef なので初期化必須
		If Err.Number <> 0 Then
			Call gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmMenutodofuken.InitDisp", "初期表示", "InitDisp", Err.Number, Err.Description)
		Else
			'ｴﾗｰ処理有り
			If kj_strMsgCd <> "" Then
				Call kj_DispMsgBox()
			End If
		End If

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Function
End Class
