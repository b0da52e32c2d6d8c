' Edits the survey program's basic settings. On load it fills the era, prefecture,
' insurer-category and scale combo boxes from the tables named in the kj_SetObject calls, reads
' the stored values from the settings file into kj_HFVariable_v08 and shows them. On update it
' validates the entries and writes back only the keys that changed. The in-memory copies in
' kj_HFVariable_v08 are the shared state: IniRead fills them, IniWrite updates each one only after
' its file write succeeds, and BtnCtrl compares the controls with them to enable either Update or
' Menu. Every selection or text change handler ends in BtnCtrl(True), so the button state follows
' the current entries. Opening the menu also passes a survey-year check, and closing the form
' writes a system log entry and calls DisposeGL.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Text

''' <summary>
''' All persistent values live in kj_HFVariable_v08, not in this form; the form's own state is only
''' the two Boolean flags below.
''' </summary>
Friend Class frmConfig
	Inherits System.Windows.Forms.Form
	'**********************************************************************
	'FUNCTION     :  国保実態調査　基本情報設定画面
	'
	'ARGUMENT     :  なし
	'
	'RETURNS      :  なし
	'
	'COMMENT      :  kj_HFCommon_???関数の使用に当たっては、「kj_ChkReturn」関数
	'             :  の正常終了を前提とする
	'
	'UPDATE       :  11/19/2006
	'**********************************************************************
	
	Dim blnIniOK As Boolean 'BOOL TRUE:初期処理Ok False:Error有り
	''' <summary>
	''' blnIniOK is set by Load from the result of InitDisp and read by Activated. blnIniInput
	''' becomes True on any keystroke in the insurer number box. IniWrite queries the insurer table
	''' only while it is True, and resets it after a complete successful save.
	''' </summary>
	Dim blnIniInput As Boolean '保険者番号を入力したか
	
	''' <summary>
	''' Like the other selection and text change handlers, this only re-evaluates which buttons and
	''' insurer fields are enabled.
	''' </summary>
	Private Sub cmbGun_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGun.SelectedIndexChanged
		Call BtnCtrl(True)
	End Sub
	''' <summary>
	''' InitDisp runs first because IniRead selects items by their leading code characters, so the
	''' combo boxes must already be filled. If filling fails, IniRead is skipped and blnIniOK stays
	''' False, which makes Activated close the form.
	''' </summary>
	Private Sub frmConfig_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' The TextChanged handlers are attached here instead of with Handles, so they run only
		' from Load on. Every Text assignment after this point, including those in IniRead, goes
		' through their trimming and numeric checks and then BtnCtrl.
		AddHandler txtNendo.TextChanged, AddressOf txtNendo_TextChanged
		AddHandler txtHokensyaNo.TextChanged, AddressOf txtHokensyaNo_TextChanged
		AddHandler txtHokensyaName.TextChanged, AddressOf txtHokensyaName_TextChanged
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' No insurer number has been typed yet in this session, so IniWrite will not look up the
		' insurer table until a keystroke sets the flag.
		blnIniInput = False
		
		'初期処理-コンボボックス初期表示
		If InitDisp = False Then
			blnIniOK = False
		Else
			blnIniOK = True
			
			'初期処理-初期ファイルを読み込み、設定する
			Call IniRead()
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub frmConfig_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' The form is closed at activation, after Load has finished, using the result Load stored
		' in blnIniOK.
		If blnIniOK = False Then 
			Me.Close()
		End If
		
		' Detaching the handler makes this check run only on the first activation; later returns
		' to the form do nothing here.
		RemoveHandler Activated, AddressOf frmConfig_Activated
	End Sub
	
	Private Sub frmConfig_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '***********************************************************************
        'Sub Name: frmConfig_FormClosing()
        '
        'Purpose:  基本情報設定終了処理
        '
        '
        'Inputs:   none
        '
        'Outputs:  none
        '
        'Created 2016.12.9:LH非依存対応
        '***********************************************************************
        kj_HFVariable_v08.kj_strMsgCd = "B0040"
		' The message fields set here (code B0040 and the program name) are what kj_SystemLog(5)
		' reads through kj_HFVariable_v08. DisposeGL runs on every close, including the one
		' Activated forces after a failed start.
		kj_HFVariable_v08.kj_strMsgX = kj_HFVariable_v08.kj_strPgName
		kj_HFVariable_v08.kj_strMsgY = ""
		kj_HFVariable_v08.kj_strMsgZ = ""
        'ADD 2016.11.08 LH非依存対応 START
        kj_HFCommon_v08.kj_SystemLog(5)
        'ADD 2016.11.08 LH非依存対応 END
        kj_HFCommon_v08.DisposeGL()
	End Sub
	
	Private Sub cmdHokensya_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHokensya.Click
		'保険者選択画面を表示する
		frmSelectHokensya.ShowDialog()
		' Disposing the default instance after the modal dialog returns means the next click shows
		' a newly created selection form instead of the closed one.
		frmSelectHokensya.Dispose()
	End Sub
	
	''' <summary>
	''' IniWrite reports its own problems through kj_DispMsgBox and recomputes the buttons on
	''' success, so the click only starts it.
	''' </summary>
	Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
		'入力情報チェック-初期ファイルを書き込む
		Call IniWrite()
	End Sub
	
	''' <summary>
	''' Survey years up to 2007 are rejected outright. When the year looks unusual for today's date,
	''' the user must confirm. The menu is then chosen by user category. CInt here expects
	''' kj_strIniValNendoS to hold a numeric Western year.
	''' </summary>
	Private Sub cmdMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMenu.Click
		Dim blnSec As Boolean
		
		'調査年度エラーチェック
		If CInt(Trim(kj_HFVariable_v08.kj_strIniValNendoS)) <= 2007 Then
			' The stored era name and era year are put into the message, so the user sees the
			' rejected year as it was entered.
			kj_HFVariable_v08.kj_strMsgCd = "B0140" 'X年度以降を指定してください
			kj_HFVariable_v08.kj_strMsgX = "調査年度"
			kj_HFVariable_v08.kj_strMsgY = "「" & kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度」は、報告システムの利用はできません"
			kj_HFVariable_v08.kj_strMsgZ = "「平成20年度」以降を指定"
			
			Call kj_HFCommon_v08.kj_DispMsgBox()
			Exit Sub
		End If
		'調査年度エラーチェック
		
		'可能年度エラーチェック
		'-当年度(システム日付の西暦年度)は3月まで、次の年度は4月以降のみ
		'それ以外の場合は、確認メッセージを出しておく
		If Trim(kj_HFVariable_v08.kj_strIniValNendoS) = VB6.Format(VB.Today, "yyyy") Then
			' A year equal to the current calendar year raises the confirmation only before April.
			' The double Format turns the month into a number; for example "03" becomes 3, which
			' is below 4.
			If CDbl(VB6.Format(VB6.Format(VB.Today, "mm"), "##")) < 4 Then
				blnSec = True
			End If
		ElseIf Trim(kj_HFVariable_v08.kj_strIniValNendoS) <> "" Then
			' Any other year skips the confirmation only when it is last year and the month is
			' January to March. For example, with today in February of year Y, a setting of Y-1
			' passes silently. Y-1 in June, Y+1, or Y-2 at any time raises the prompt.
			If Int(CDbl(kj_HFVariable_v08.kj_strIniValNendoS)) + 1 = CDbl(VB6.Format(VB.Today, "yyyy")) Then
				If CDbl(VB6.Format(VB6.Format(VB.Today, "mm"), "##")) > 3 Then
					blnSec = True
				End If
			Else
				blnSec = True
			End If
		End If
		
		If blnSec Then
			kj_HFVariable_v08.kj_strMsgCd = "B0150"
			kj_HFVariable_v08.kj_strMsgX = "調査年度がパソコンの日付・時刻設定で設定されている年と一致していません"
			kj_HFVariable_v08.kj_strMsgY = "作成する調査票の年度は「" & kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度」で間違いはありませんか"
			kj_HFCommon_v08.kj_DispMsgBox()
			' Only a No answer cancels; any other result of the confirmation box lets the menu
			' open.
			If kj_HFVariable_v08.kj_intMsgRtn = MsgBoxResult.No Then
				Exit Sub
			End If
		End If
		'可能年度エラーチェック
		
		Call BtnCtrl(False)
		
		'ユーザー区分による分岐
		If kj_HFVariable_v08.kj_strIniValUserKbn = "1" Then
			'保険者
			If CInt(txtHokensyaNo.Text) >= 300 And CInt(txtHokensyaNo.Text) < 400 Then
				' Insurer numbers 300 to 399 set the insurer kind to "2", and every other number
				' sets it to "1"; for example 350 gives "2" and 120 gives "1". The value is set in
				' memory only and is not written to the settings file here.
				kj_HFVariable_v08.kj_strIniValHokensyaSyu = "2"
			Else
				kj_HFVariable_v08.kj_strIniValHokensyaSyu = "1"
			End If
			
            ' The four buttons were disabled just before this. The menu's default instance is
            ' disposed after it closes, so the next opening starts from a new form.
            frmMenu.ShowDialog()
            frmMenu.Dispose()
            
		Else
            '都道府県
            frmMenuTodofuken.ShowDialog()
        End If
		
		' Re-enables the buttons according to the current entries; without this call they would
		' stay disabled from the call made before the menu opened.
		Call BtnCtrl(True)
	End Sub
	
	Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click
		'基本情報設定を閉じる
		Me.Close()
	End Sub
	
	Private Sub cmbUser_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbUser.SelectedIndexChanged
		
		Call BtnCtrl(True)
		
	End Sub
	
	Private Sub cmbNengo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNengo.SelectedIndexChanged
		Call BtnCtrl(True)
	End Sub
	
	Private Sub txtNendo_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
		
		' Cutting to MaxLength covers programmatic assignments, which MaxLength does not limit.
		' Assigning Text inside its own TextChanged raises the event again. The nested call finds
		' the text already cut, trimmed and numeric, so it assigns equal values that raise nothing
		' further, and the recursion stops.
		txtNendo.Text = VB.Left(txtNendo.Text, txtNendo.MaxLength)
		
		txtNendo.Text = Trim(txtNendo.Text)
		
		' Non-numeric content empties the whole box rather than losing single characters; for
		' example "2a" becomes empty.
		If IsNumeric(txtNendo.Text) = False Then
			txtNendo.Text = ""
		End If
		Call BtnCtrl(True)
		
	End Sub
	
	Private Sub txtNendo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNendo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' ChkStringVB6 judges the key with the same flag set as the insurer number box. The code
		' treats a KeyAscii of 0 after the call as a rejection, and setting Handled drops the
		' keystroke.
		Call kj_HFVariable_v08.gl_Com.ChkStringVB6(KeyAscii, "0", "1", "0", "0")
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Leaving the box pads a numeric year to two digits, so "5" becomes "05". The new text runs
	''' through txtNendo_TextChanged again.
	''' </summary>
	Private Sub txtNendo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNendo.Leave
		'ADD 2016.08.16
		txtNendo.Text = VB6.Format(txtNendo.Text, "00")
	End Sub
	
	Private Sub cmbTodoufuken_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTodoufuken.SelectedIndexChanged
		' Changing the prefecture clears the insurer number, name, category and scale. Each of
		' these assignments fires its own change handler, and so BtnCtrl, before the final call
		' here.
		txtHokensyaNo.Text = "" 'ADD 2016.08.16
		txtHokensyaName.Text = "" 'ADD 2016.08.16
		'UPGRADE_WARNING: オブジェクト cmbHokensyaKbn.ListIndex の既定プロパティを解決できませんでした。 詳細はアップグレード ヘルプを参照してください。 を入力してください。
		cmbHokensyaKbn.SelectedIndex = -1 'ADD 2016.08.16
		'UPGRADE_WARNING: オブジェクト cmbGun.ListIndex の既定プロパティを解決できませんでした。 詳細はアップグレード ヘルプを参照してください。 を入力してください。
		cmbGun.SelectedIndex = -1 'ADD 2016.08.16
		Call BtnCtrl(True)
	End Sub
	
	Private Sub txtHokensyaNo_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
		
		' Uses the same cut, trim and numeric rule as the year box, so non-numeric text is
		' discarded.
		txtHokensyaNo.Text = VB.Left(txtHokensyaNo.Text, txtHokensyaNo.MaxLength)
		
		txtHokensyaNo.Text = Trim(txtHokensyaNo.Text)
		
		If IsNumeric(txtHokensyaNo.Text) = False Then
			txtHokensyaNo.Text = ""
		End If
		
		Call BtnCtrl(True)
		
	End Sub
	
	Private Sub txtHokensyaNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHokensyaNo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call kj_HFVariable_v08.gl_Com.ChkStringVB6(KeyAscii, "0", "1", "0", "0")
		' The flag is set on every key, accepted or not. IniWrite then treats the number as typed
		' and refreshes the three target flags from the insurer table.
		blnIniInput = True
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Pads the number to three digits, so "7" becomes "007". IniWrite prefixes this number with
	''' the two-digit prefecture code for the insurer table lookup.
	''' </summary>
	Private Sub txtHokensyaNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHokensyaNo.Leave
		'ADD 2016.08.16
		txtHokensyaNo.Text = VB6.Format(txtHokensyaNo.Text, "000")
	End Sub
	
	''' <summary>
	''' The name box is only cut and trimmed, with no numeric check. Its characters are screened key
	''' by key below and again in IniWrite.
	''' </summary>
	Private Sub txtHokensyaName_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
		
		txtHokensyaName.Text = VB.Left(txtHokensyaName.Text, txtHokensyaName.MaxLength)
		
		txtHokensyaName.Text = Trim(txtHokensyaName.Text)
		
		Call BtnCtrl(True)
		
	End Sub
	
	Private Sub txtHokensyaName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHokensyaName.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Uses a different flag set from the numeric boxes: the same set IniWrite applies when it
		' rechecks each character of the name.
		Call kj_HFVariable_v08.gl_Com.ChkStringVB6(KeyAscii, "0", "0", "0", "0")
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cmbHokensyaKbn_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbHokensyaKbn.SelectedIndexChanged
		Call BtnCtrl(True)
	End Sub
	
	''' <summary>
	''' Returns True only when all four combo boxes were filled. When a kj_SetObject call fails, it
	''' records the step in kj_strMsgX and the return code in kj_strMsgZ before jumping to L0.
	''' </summary>
	Private Function InitDisp() As Boolean
		On Error GoTo L0
		
		InitDisp = False
		kj_HFVariable_v08.kj_strMsgCd = ""
		kj_HFVariable_v08.kj_strMsgX = ""
		kj_HFVariable_v08.kj_strMsgY = "" 'プロシージャ名称
		kj_HFVariable_v08.kj_strMsgZ = "" 'ディスク名称またはパス名
		
		'コンボボックスリセット
		'年号
		cmbNengo.DataSource = Nothing
		' The data source is removed before clearing, because Items.Clear is not allowed while a
		' DataSource is bound. Clearing keeps these two boxes from getting duplicate entries if
		' InitDisp runs again.
		cmbNengo.Items.Clear()
		cmbTodoufuken.DataSource = Nothing
		cmbTodoufuken.Items.Clear()
		
		'キャプションにバージョン表示
		Me.Text = kj_HFVariable_v08.kj_strIniPgName & " (Ver." & kj_HFVariable_v08.kj_strIniVerExeMenu & ")"
		
		'コンボボックスにマスタ内容を設定
		If kj_HFCommon_v08.kj_SetObject("s_gl_mas_calendar_info_tbl", " ", " ", 1, cmbNengo, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
			' Each failed fill labels its step and writes "RTN = " followed by the code from
			' kj_lngDllRtn, then shares the L0 exit.
			kj_HFVariable_v08.kj_strMsgX = "初期表示-年号設定"
			kj_HFVariable_v08.kj_strMsgZ = "RTN = " & CStr(kj_HFVariable_v08.kj_lngDllRtn)
			GoTo L0
		End If
		
		If kj_HFCommon_v08.kj_SetObject("s_gl_mas_code_info_tbl", "todoufuken_cd", "01", 1, cmbTodoufuken, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
			kj_HFVariable_v08.kj_strMsgX = "初期表示-都道府県設定"
			kj_HFVariable_v08.kj_strMsgZ = "RTN = " & CStr(kj_HFVariable_v08.kj_lngDllRtn)
			GoTo L0
		End If
		
		If kj_HFCommon_v08.kj_SetObject("s_gl_mas_code_info_tbl", "s_hokensya_kbn", "01", 1, cmbHokensyaKbn, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
			kj_HFVariable_v08.kj_strMsgX = "初期表示-保険者区分設定"
			kj_HFVariable_v08.kj_strMsgZ = "RTN = " & CStr(kj_HFVariable_v08.kj_lngDllRtn)
			GoTo L0
		End If
		
		If kj_HFCommon_v08.kj_SetObject("s_gl_mas_code_info_tbl", "hihokensya_kibo", "1", 1, cmbGun, kj_HFVariable_v08.kj_strMsgY, kj_HFVariable_v08.kj_lngDllRtn) = False Then
			kj_HFVariable_v08.kj_strMsgX = "初期表示-群別設定"
			kj_HFVariable_v08.kj_strMsgZ = "RTN = " & CStr(kj_HFVariable_v08.kj_lngDllRtn)
			GoTo L0
		End If
		
		InitDisp = True
		
		Exit Function

L0: 
		' Reaching L0 without a runtime error means a kj_SetObject call returned False, so message
		' B0010 is shown. A runtime error is instead written to the system log file through
		' VbErrorVB6.
		If Err.Number <> 0 Then
			Call kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmConfig.nitDisp", "コンボボックス初期表示", "InitDisp", Err.Number, Err.Description)
		Else
			kj_HFVariable_v08.kj_strMsgCd = "B0010"
			Call kj_HFCommon_v08.kj_DispMsgBox()
		End If
	End Function
	
	''' <summary>
	''' Reads every VAL key into kj_HFVariable_v08 and turns placeholders back into empty strings.
	''' It then selects the matching combo items and fills the boxes. Any runtime error is logged
	''' and leaves the result False.
	''' </summary>
	Private Function IniRead() As Boolean
		On Error GoTo L0
		
		Dim i As Integer 'ループ変数
		
		IniRead = False
		
		'ユーザー区分
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_USER_KBN", kj_HFVariable_v08.kj_strIniValUserKbn)
		
		'年号
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NENGO", kj_HFVariable_v08.kj_strIniValNengo)
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NENGO_NAME", kj_HFVariable_v08.kj_strIniValNengoName)
		
		'年度
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NENDO", kj_HFVariable_v08.kj_strIniValNendoW)
		
		'都道府県番号
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_TODOUFUKEN_NO", kj_HFVariable_v08.kj_strIniValTodoufukenNo)
		'都道府県名称
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_TODOUFUKEN_NAME", kj_HFVariable_v08.kj_strIniValTodoufukenName)
		
		'保険者番号
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_NO", kj_HFVariable_v08.kj_strIniValHokensyaNo)
		' "NOT FOUND" is the placeholder IniWrite stores for an empty insurer number, name,
		' category or scale, so it is turned back into an empty string here.
		If kj_HFVariable_v08.kj_strIniValHokensyaNo = "NOT FOUND" Then
			kj_HFVariable_v08.kj_strIniValHokensyaNo = ""
		End If
		'保険者名称
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_NAME", kj_HFVariable_v08.kj_strIniValHokensyaName)
		If kj_HFVariable_v08.kj_strIniValHokensyaName = "NOT FOUND" Then
			kj_HFVariable_v08.kj_strIniValHokensyaName = ""
		End If
		'保険者区分
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_KBN", kj_HFVariable_v08.kj_strIniValHokensyaKbn)
		If kj_HFVariable_v08.kj_strIniValHokensyaKbn = "NOT FOUND" Then
			kj_HFVariable_v08.kj_strIniValHokensyaKbn = ""
		End If
		'被保険者規模
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HIHOKENSYA_KIBO", kj_HFVariable_v08.kj_strIniValHihokensyaKibo)
		If kj_HFVariable_v08.kj_strIniValHihokensyaKibo = "NOT FOUND" Then
			kj_HFVariable_v08.kj_strIniValHihokensyaKibo = ""
		End If
		
		'保険者票処理対象
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_INSUR_TAISYO", kj_HFVariable_v08.kj_strIniValHokenTaisyo)
		' The three target flags use "0" as their placeholder, which matches what IniWrite writes
		' when a label is blank.
		If kj_HFVariable_v08.kj_strIniValHokenTaisyo = "0" Then
			kj_HFVariable_v08.kj_strIniValHokenTaisyo = ""
		End If
		'世帯票処理対象
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOSHLD_TAISYO", kj_HFVariable_v08.kj_strIniValSetaiTaisyo)
		If kj_HFVariable_v08.kj_strIniValSetaiTaisyo = "0" Then
			kj_HFVariable_v08.kj_strIniValSetaiTaisyo = ""
		End If
		'組合票処理対象
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_ASSOC_TAISYO", kj_HFVariable_v08.kj_strIniValKumiaTaisyo)
		If kj_HFVariable_v08.kj_strIniValKumiaTaisyo = "0" Then
			kj_HFVariable_v08.kj_strIniValKumiaTaisyo = ""
		End If
		
		'群別
		Call kj_HFVariable_v08.gl_Com.GetIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_MSTGUN", kj_HFVariable_v08.kj_strIniValMstGun)
		If kj_HFVariable_v08.kj_strIniValMstGun = "NOT FOUND" Then
			kj_HFVariable_v08.kj_strIniValMstGun = ""
		End If
		
		'各パラメータに対してコンボボックスデータを設定
		
		'ユーザー区分
		cmbUser.SelectedIndex = -1
		' Items are matched by the code at the start of their text. The code is one character for
		' user category, era and scale, and two characters for prefecture and insurer category. If
		' no item matches, the selection stays at -1 and the box shows nothing.
		For i = 0 To cmbUser.Items.Count - 1
			If Trim(kj_HFVariable_v08.kj_strIniValUserKbn) = VB.Left(VB6.GetItemString(cmbUser, i), 1) Then
				cmbUser.SelectedIndex = i
				Exit For
			End If
		Next 
		
		'年号
		cmbNengo.SelectedIndex = -1
		For i = 0 To cmbNengo.Items.Count - 1
			If Trim(kj_HFVariable_v08.kj_strIniValNengo) = VB.Left(VB6.GetItemString(cmbNengo, i), 1) Then
				cmbNengo.SelectedIndex = i
				' The era name used in messages is the item text from its third character on,
				' after the one-character code and a separator.
				kj_HFVariable_v08.kj_strIniValNengoKanji = Trim(Mid(VB6.GetItemString(cmbNengo, i), 3))
				Exit For
			End If
		Next 
		
		'年度
		txtNendo.Text = kj_HFVariable_v08.kj_strIniValNendoW
		
		'都道府県
		cmbTodoufuken.SelectedIndex = -1
		' Selecting the prefecture fires cmbTodoufuken_SelectedIndexChanged, which clears the
		' insurer boxes. That is why the insurer number and name are assigned only after this
		' loop.
		For i = 0 To cmbTodoufuken.Items.Count - 1
			If Trim(kj_HFVariable_v08.kj_strIniValTodoufukenNo) = VB.Left(VB6.GetItemString(cmbTodoufuken, i), 2) Then
				cmbTodoufuken.SelectedIndex = i
				Exit For
			End If
		Next 
		
		'保険者番号
		txtHokensyaNo.Text = kj_HFVariable_v08.kj_strIniValHokensyaNo
		'保険者名称
		txtHokensyaName.Text = kj_HFVariable_v08.kj_strIniValHokensyaName
		
		'保険者区分
		cmbHokensyaKbn.SelectedIndex = -1
		' The insurer category and scale are also selected after the prefecture, because its
		' handler resets both of them to -1.
		For i = 0 To cmbHokensyaKbn.Items.Count - 1
			If Trim(kj_HFVariable_v08.kj_strIniValHokensyaKbn) = VB.Left(VB6.GetItemString(cmbHokensyaKbn, i), 2) Then
				cmbHokensyaKbn.SelectedIndex = i
				Exit For
			End If
		Next 
		
		'群別
		cmbGun.SelectedIndex = -1
		For i = 0 To cmbGun.Items.Count - 1
			If Trim(kj_HFVariable_v08.kj_strIniValHihokensyaKibo) = VB.Left(VB6.GetItemString(cmbGun, i), 1) Then
				cmbGun.SelectedIndex = i
				Exit For
			End If
		Next 
		
		' The labels show the stored target flags. BtnCtrl just below clears them again when the
		' user category is not "1".
		lblHS.Text = Trim(kj_HFVariable_v08.kj_strIniValHokenTaisyo) 'ADD 2016.08.16
		lblKI.Text = Trim(kj_HFVariable_v08.kj_strIniValKumiaTaisyo) 'ADD 2016.08.16
		lblSE.Text = Trim(kj_HFVariable_v08.kj_strIniValSetaiTaisyo) 'ADD 2016.08.16
		
		Call BtnCtrl(True)
		
		IniRead = True
		
		Exit Function
L0: 
		'** ログファイル出力
		Call kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmConfig.IniRead", "初期表示", "IniRead", Err.Number, Err.Description)
	End Function
	
	''' <summary>
	''' Validates the entries, resets delivery dates and deletes their output files, then writes
	''' each changed value to the settings file and to its in-memory copy. A write failure jumps to
	''' L1 without undoing earlier writes, so keys saved before the failure stay changed. Returns
	''' True only when every step, ending with the VAL_MSTGUN write, has succeeded.
	''' </summary>
	Private Function IniWrite() As Boolean
		Dim strTmpBuf As String
		Dim lngOffset As Integer
		Dim i As Short
		Dim j As Integer
		Dim k As Boolean
		
		'追加
        Dim strCD As String = ""
        Dim strNAME As String = ""
		Dim lngRecodeNum As Integer
		
		On Error GoTo L1
		
		IniWrite = False
		
		'基本情報設定データ保存変更フラグをクリア
		k = False
		
		' B0120 is the default code for a missing required entry. kj_strMsgY holds "入力" for typed
		' fields and is switched to "選択" for combo boxes. Later checks replace the code with
		' B0100.
		kj_HFVariable_v08.kj_strMsgCd = "B0120"
		
		'必須情報未設定Err
		kj_HFVariable_v08.kj_strMsgY = "入力"
		
		' The first empty required field stops the save, and its lblItem caption becomes
		' kj_strMsgX.
		If Trim(cmbUser.Text) = "" Then
			kj_HFVariable_v08.kj_strMsgX = lblItem(1).Text
			GoTo L1
		End If
		If Trim(cmbNengo.Text) = "" Then
			kj_HFVariable_v08.kj_strMsgX = lblItem(2).Text
			kj_HFVariable_v08.kj_strMsgY = "選択"
			GoTo L1
		End If
		
		If Trim(txtNendo.Text) = "" Then
			kj_HFVariable_v08.kj_strMsgX = lblItem(2).Text
			GoTo L1
		End If
		
		If Trim(cmbTodoufuken.Text) = "" Then
			kj_HFVariable_v08.kj_strMsgX = lblItem(4).Text
			kj_HFVariable_v08.kj_strMsgY = "選択"
			GoTo L1
		End If
		
		'調査年度日付チェック
		strTmpBuf = VB.Left(cmbNengo.Text, 1) & Trim(txtNendo.Text) & Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5)
		
		' The value checked is built from the era code, the typed era year, and the part of
		' kj_strIniValUsedYear from its fifth character on.
		If kj_HFCommon_v08.kj_ChkDate(strTmpBuf) = False Then
			kj_HFVariable_v08.kj_strMsgCd = "B0100" '入力指定の内容が誤っています。
			kj_HFVariable_v08.kj_strMsgX = lblItem(2).Text
			kj_HFVariable_v08.kj_strMsgY = ""
			cmbNengo.Focus()
			GoTo L1
		End If
		
		'調査年度チェック
		lngOffset = InStr(kj_HFVariable_v08.gl_year_data_info_tbl.year_Renamed, vbNullChar)
		' The Western year is read from gl_year_data_info_tbl as it stands after kj_ChkDate. It is
		' cut at the first null character, if any, because CInt cannot parse trailing nulls.
		strTmpBuf = kj_HFVariable_v08.gl_year_data_info_tbl.year_Renamed
		If lngOffset > 0 Then strTmpBuf = VB.Left(strTmpBuf, lngOffset - 1)
		If CInt(strTmpBuf) <= 2007 Then
			kj_HFVariable_v08.kj_strMsgCd = "B0140" 'X年度以降を指定してください
			kj_HFVariable_v08.kj_strMsgX = "調査年度"
			kj_HFVariable_v08.kj_strMsgY = "「" & Mid(cmbNengo.Text, 3) & Trim(txtNendo.Text) & "年度」は、報告システムの利用はできません"
			kj_HFVariable_v08.kj_strMsgZ = "「平成20年度」以降を指定"
			txtNendo.Focus()
			GoTo L1
		End If
		
		'ユーザー区分が保険者の場合
		If VB.Left(cmbUser.Text, 1) = "1" Then
			
			'保険者番号
			If Trim(txtHokensyaNo.Text) = "" Then
				kj_HFVariable_v08.kj_strMsgX = lblItem(5).Text
				GoTo L1
			End If
			
			'保険者名称
			If Trim(txtHokensyaName.Text) = "" Then
				kj_HFVariable_v08.kj_strMsgX = lblItem(6).Text
				GoTo L1
			End If
			
			'保険者区分
			If Trim(cmbHokensyaKbn.Text) = "" Then
				kj_HFVariable_v08.kj_strMsgX = lblItem(7).Text
				kj_HFVariable_v08.kj_strMsgY = "選択"
				GoTo L1
			End If
			
			'群別
			If Trim(cmbGun.Text) = "" Then
				kj_HFVariable_v08.kj_strMsgX = lblItem(8).Text
				kj_HFVariable_v08.kj_strMsgY = "選択"
				GoTo L1
			End If
			
			kj_HFVariable_v08.kj_strMsgCd = "B0100" '入力指定の内容が誤っています。
			kj_HFVariable_v08.kj_strMsgY = ""
			' A year of "00" is rejected, with message B0100, only for insurer users.
			If Trim(txtNendo.Text) = "00" Then
				kj_HFVariable_v08.kj_strMsgX = lblItem(2).Text
				GoTo L1
			End If
			
			kj_HFVariable_v08.kj_strMsgCd = "B0100" '入力指定の内容が誤っています。
			kj_HFVariable_v08.kj_strMsgY = ""
			
			'保険者番号と保険者区分の整合性チェック
			If CInt(txtHokensyaNo.Text) >= 300 And CInt(txtHokensyaNo.Text) < 400 Then
				' Insurer numbers 300 to 399 need a category code of 5 or more, and all other
				' numbers need 4 or less. For example, number 350 with category "03", or number
				' 120 with category "06", stops at L1 and names the category field.
				If CInt(VB.Left(cmbHokensyaKbn.Text, 2)) < 5 Then
					kj_HFVariable_v08.kj_strMsgX = lblItem(7).Text
					GoTo L1
				End If
			Else
				If CInt(VB.Left(cmbHokensyaKbn.Text, 2)) > 4 Then
					kj_HFVariable_v08.kj_strMsgX = lblItem(7).Text
					GoTo L1
				End If
			End If
		End If
		
		kj_HFVariable_v08.kj_strMsgCd = "B0100" '入力指定の内容が誤っています。
		kj_HFVariable_v08.kj_strMsgY = ""
		' The numeric checks come after the required-field checks, so an empty field is reported
		' as missing rather than as invalid.
		If IsNumeric(txtNendo.Text) = False Then
			kj_HFVariable_v08.kj_strMsgX = lblItem(2).Text '調査年度
			GoTo L1
		End If
		
		'保険者のみの設定項目
		If VB.Left(cmbUser.Text, 1) = "1" Then
			
			'保険者番号数字チェック
			If IsNumeric(txtHokensyaNo.Text) = False Then
				kj_HFVariable_v08.kj_strMsgX = lblItem(5).Text '保険者番号
				GoTo L1
			End If
			
			'保険者名称文字チェック
			For j = 1 To Len(Trim(txtHokensyaName.Text))
				' Each character of the trimmed name goes through ChkStringVB6 with the name box's
				' flag set; the first rejected character stops the save.
				i = Asc(Mid(Trim(txtHokensyaName.Text), j, 1))
				If kj_HFVariable_v08.gl_Com.ChkStringVB6(i, "0", "0", "0", "0") = False Then
					kj_HFVariable_v08.kj_strMsgX = lblItem(6).Text
					GoTo L1
				End If
			Next
			
			'保険者番号入力時は、保険者台帳から処理対象を取得する
			If blnIniInput Then
				' The lookup key is the two-digit prefecture code followed by the insurer number;
				' for example "13" and "007" give "13007". The call fills lngRecodeNum, which is
				' used below as an index into dat.
				If kj_HFCommon_v08.kj_KJLH_HokenOffGet(VB.Left(cmbTodoufuken.Text, 2) & txtHokensyaNo.Text, "0", kj_HFVariable_v08.kj_hoken_tbl_rec.hoken_num, kj_HFVariable_v08.kj_hoken_tbl_rec, lngRecodeNum, kj_HFVariable_v08.kj_lngDllRtn) Then
					If lngRecodeNum <> kj_HFVariable_v08.kj_hoken_tbl_rec.hoken_num Then
						' Unless lngRecodeNum equals hoken_num, the record after it is tried
						' first. Its code and name are decoded as code page 932 text, cut before
						' the first null, and compared with the key and the entered name. When
						' both match, that record's three flags are shown.
						If Trim(VB.Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).hoken_cod), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).hoken_cod), vbNullChar) - 1)) = VB.Left(cmbTodoufuken.Text, 2) & txtHokensyaNo.Text And Trim(VB.Left(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).hoken_nam), InStr(Encoding.GetEncoding(932).GetString(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).hoken_nam), vbNullChar) - 1)) = Trim(txtHokensyaName.Text) Then
							lblHS.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).hs_taisyo)
							lblKI.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).ki_taisyo)
							lblSE.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum + 1).se_taisyo)
						Else
							' If either the code or the name of the next record differs, the flags
							' come from record lngRecodeNum itself.
							lblHS.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum).hs_taisyo)
							lblKI.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum).ki_taisyo)
							lblSE.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum).se_taisyo)
						End If
					Else
						' When lngRecodeNum equals hoken_num, the next record is not examined.
						lblHS.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum).hs_taisyo)
						lblKI.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum).ki_taisyo)
						lblSE.Text = CStr(kj_HFVariable_v08.kj_hoken_tbl_rec.dat(lngRecodeNum).se_taisyo)
					End If
				Else
					' Without a table hit, the flags follow the number range: 300 to 399 gives HS
					' 2, KI 2, SE 1, and any other number gives HS 2, KI 1, SE 2.
					If CDbl(txtHokensyaNo.Text) >= 300 And CDbl(txtHokensyaNo.Text) < 400 Then
						lblHS.Text = "2"
						lblKI.Text = "2"
						lblSE.Text = "1"
					Else
						lblHS.Text = "2"
						lblKI.Text = "1"
						lblSE.Text = "2"
					End If
				End If
			End If
		End If
		
		'納品日をクリアし、出力済みファイルを削除する
		If kj_HFVariable_v08.kj_strIniValNohinDatHS <> "―" Then
			' A stored delivery date is reset to "―". The output file name is built from the
			' stored era name, year, prefecture and insurer number, which still hold the old
			' values because they are rewritten only further down. Reversing this order would
			' target the new file name.
			kj_HFVariable_v08.kj_strIniValNohinDatHS = "―"
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_INSUR", kj_HFVariable_v08.kj_strIniValNohinDatHS) Then
				' The deletion result is not acted on, so the save continues whether or not the
				' file existed.
				If kj_HFCommon_v08.kj_DeleteFile(kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & kj_HFVariable_v08.kj_strIniValHokensyaNo & "_HS.txt") Then
				End If
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_NOHIN_DATE_INSUR"
				GoTo L1
			End If
		End If
		
		If kj_HFVariable_v08.kj_strIniValNohinDatKI <> "―" Then
			kj_HFVariable_v08.kj_strIniValNohinDatKI = "―"
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_ASSOC", kj_HFVariable_v08.kj_strIniValNohinDatKI) Then
				If kj_HFCommon_v08.kj_DeleteFile(kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & kj_HFVariable_v08.kj_strIniValHokensyaNo & "_KI.txt") Then
				End If
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_WriteIni"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_NOHIN_DATE_ASSOC"
				GoTo L1
			End If
		End If
		
		If kj_HFVariable_v08.kj_strIniValNohinDatSE <> "―" Then
			kj_HFVariable_v08.kj_strIniValNohinDatSE = "―"
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NOHIN_DATE_HOSHLD", kj_HFVariable_v08.kj_strIniValNohinDatSE) Then
				If kj_HFCommon_v08.kj_DeleteFile(kj_HFVariable_v08.kj_strIniOutDatDir & "\" & kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & kj_HFVariable_v08.kj_strIniValTodoufukenNo & kj_HFVariable_v08.kj_strIniValHokensyaNo & "_SE.txt") Then
				End If
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_NOHIN_DATE_HOSHLD"
				GoTo L1
			End If
		End If
		
		'ユーザー区分
		If kj_HFVariable_v08.kj_strIniValUserKbn <> VB.Left(cmbUser.Text, 1) Then
			' Every key below follows the same rule. It is written only when the control differs
			' from the in-memory value, and the in-memory value is updated only after the write
			' returns True.
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_USER_KBN", VB.Left(cmbUser.Text, 1)) Then
				kj_HFVariable_v08.kj_strIniValUserKbn = VB.Left(cmbUser.Text, 1)
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_USER_KBN"
				GoTo L1
			End If
		End If
		
		'年号
		If kj_HFVariable_v08.kj_strIniValNengo <> VB.Left(cmbNengo.Text, 1) Then
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NENGO", VB.Left(cmbNengo.Text, 1)) Then
				kj_HFVariable_v08.kj_strIniValNengo = VB.Left(cmbNengo.Text, 1)
				kj_HFVariable_v08.kj_strIniValNengoKanji = Mid(cmbNengo.Text, 3)
				' The era name used in file names is the code field returned by kj_GetCodeName for
				' the new era. If the lookup fails, the name becomes empty, and it is written in
				' either case.
				If kj_HFCommon_v08.kj_GetCodeName("s_gl_mas_calendar_info_tbl", " ", kj_HFVariable_v08.kj_strIniValNengo, 2, strCD, strNAME, kj_HFVariable_v08.kj_lngDllRtn) = False Then
					kj_HFVariable_v08.kj_strIniValNengoName = ""
				Else
					kj_HFVariable_v08.kj_strIniValNengoName = strCD
				End If
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NENGO_NAME", kj_HFVariable_v08.kj_strIniValNengoName) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_NENGO_NAME"
					GoTo L1
				End If
				' k records that the era or the year changed, which triggers the recalculation of
				' the derived keys below.
				k = True
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_NENGO"
				GoTo L1
			End If
		End If
		
		'調査年度
		If kj_HFVariable_v08.kj_strIniValNendoW <> Trim(txtNendo.Text) Then
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_NENDO", Trim(txtNendo.Text)) Then
				kj_HFVariable_v08.kj_strIniValNendoW = Trim(txtNendo.Text)
				k = True
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_NENDO"
				GoTo L1
			End If
		End If
		
		'年号・年度が変更された場合は、関連項目を更新する
		If k Then
			' kj_ChkDate checks the saved era and year. Only when it accepts them are the Western
			' year, the file names, the age and the used year rewritten; otherwise they keep their
			' previous values.
			strTmpBuf = kj_HFVariable_v08.kj_strIniValNengo & kj_HFVariable_v08.kj_strIniValNendoW & Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5)
			If kj_HFCommon_v08.kj_ChkDate(strTmpBuf) Then
				Dim lngNullPos As Integer = InStr(kj_HFVariable_v08.gl_year_data_info_tbl.year_Renamed, vbNullChar)
				If lngNullPos < 1 Then
					' With no null character in the buffer, the whole string is taken.
					lngNullPos = kj_HFVariable_v08.gl_year_data_info_tbl.year_Renamed.Length + 1
				End If
				kj_HFVariable_v08.kj_strIniValNendoS = Trim(VB.Left(kj_HFVariable_v08.gl_year_data_info_tbl.year_Renamed, lngNullPos - 1))
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_YEAR", kj_HFVariable_v08.kj_strIniValNendoS) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_YEAR"
					GoTo L1
				End If
				
				' The survey data file name keeps everything after the underscore that follows the
				' system name and the old era-year part, and swaps in the new era name and year.
				' For example, with system name "SYS", era name "X", year "21" and old value
				' "SYS_X20_rest", InStr starts at position 5 and finds the underscore at 8. "rest"
				' is kept, and the result is "SYS_X21_rest".
				kj_HFVariable_v08.kj_strIniCyosaDatHS = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & Mid(kj_HFVariable_v08.kj_strIniCyosaDatHS, InStr(Len(kj_HFVariable_v08.kj_strIniSysName) + 2, kj_HFVariable_v08.kj_strIniCyosaDatHS, "_") + 1)
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "NAME", "CYOSA_DATA_HS", kj_HFVariable_v08.kj_strIniCyosaDatHS) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_YEAR"
					GoTo L1
				End If
				
				kj_HFVariable_v08.kj_strIniCyosaDatKI = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & Mid(kj_HFVariable_v08.kj_strIniCyosaDatKI, InStr(Len(kj_HFVariable_v08.kj_strIniSysName) + 2, kj_HFVariable_v08.kj_strIniCyosaDatKI, "_") + 1)
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "NAME", "CYOSA_DATA_KI", kj_HFVariable_v08.kj_strIniCyosaDatKI) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_YEAR"
					GoTo L1
				End If
				
				kj_HFVariable_v08.kj_strIniCyosaDatSE = kj_HFVariable_v08.kj_strIniSysName & "_" & kj_HFVariable_v08.kj_strIniValNengoName & kj_HFVariable_v08.kj_strIniValNendoW & "_" & Mid(kj_HFVariable_v08.kj_strIniCyosaDatSE, InStr(Len(kj_HFVariable_v08.kj_strIniSysName) + 2, kj_HFVariable_v08.kj_strIniCyosaDatSE, "_") + 1)
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "NAME", "CYOSA_DATA_SE", kj_HFVariable_v08.kj_strIniCyosaDatSE) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_YEAR"
					GoTo L1
				End If
				
				'老人年齢
				kj_HFVariable_v08.kj_strIniValRoujinAge = CStr(CInt(kj_HFVariable_v08.kj_strIniValNendoS) - 1932)
				' The age value is the Western year minus 1932, clamped to the range 70 to 75. For
				' example, 2010 gives 78, which is stored as 75, and 2004 gives 72, which is kept
				' as is.
				If CInt(kj_HFVariable_v08.kj_strIniValRoujinAge) > 75 Then
					kj_HFVariable_v08.kj_strIniValRoujinAge = "75"
				ElseIf CInt(kj_HFVariable_v08.kj_strIniValRoujinAge) < 70 Then
					kj_HFVariable_v08.kj_strIniValRoujinAge = "70"
				End If
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_ROUJIN_AGE", kj_HFVariable_v08.kj_strIniValRoujinAge) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_ROUJIN_AGE"
					GoTo L1
				End If
				
				' Only the leading four characters of the used-year value are replaced by the new
				' Western year; the rest, from position 5, stays.
				kj_HFVariable_v08.kj_strIniValUsedYear = kj_HFVariable_v08.kj_strIniValNendoS & Mid(kj_HFVariable_v08.kj_strIniValUsedYear, 5)
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_USED_YEAR", kj_HFVariable_v08.kj_strIniValUsedYear) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_USED_YEAR"
					GoTo L1
				End If
			End If
		End If
		
		'都道府県
		If kj_HFVariable_v08.kj_strIniValTodoufukenNo <> VB.Left(cmbTodoufuken.Text, 2) Then
			' The prefecture code is the first two characters of the item text, and the name
			' starts at character 4. The name is written untrimmed but kept trimmed in memory.
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_TODOUFUKEN_NO", VB.Left(cmbTodoufuken.Text, 2)) Then
				kj_HFVariable_v08.kj_strIniValTodoufukenNo = VB.Left(cmbTodoufuken.Text, 2)
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_TODOUFUKEN_NO"
				GoTo L1
			End If
			If kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_TODOUFUKEN_NAME", Mid(cmbTodoufuken.Text, 4)) Then
				kj_HFVariable_v08.kj_strIniValTodoufukenName = Trim(Mid(cmbTodoufuken.Text, 4))
			Else
				kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
				kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_TODOUFUKEN_NAME"
				GoTo L1
			End If
		End If
		
		'保険者番号
		If kj_HFVariable_v08.kj_strIniValHokensyaNo <> Trim(txtHokensyaNo.Text) Then
			If Trim(txtHokensyaNo.Text) = "" Then
				' An empty entry is written as "NOT FOUND", which IniRead maps back to empty,
				' while memory keeps the empty string.
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_NO", "NOT FOUND") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOKENSYA_NO"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_NO", Trim(txtHokensyaNo.Text)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOKENSYA_NO"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValHokensyaNo = Trim(txtHokensyaNo.Text)
		End If
		
		'保険者名称
		If kj_HFVariable_v08.kj_strIniValHokensyaName <> Trim(txtHokensyaName.Text) Then
			If Trim(txtHokensyaName.Text) = "" Then
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_NAME", "NOT FOUND") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOKENSYA_NAME"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_NAME", Trim(txtHokensyaName.Text)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOKENSYA_NAME"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValHokensyaName = Trim(txtHokensyaName.Text)
		End If
		
		'保険者区分
		If kj_HFVariable_v08.kj_strIniValHokensyaKbn <> VB.Left(cmbHokensyaKbn.Text, 2) Then
			If Trim(cmbHokensyaKbn.Text) = "" Then
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_KBN", "NOT FOUND") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOKENSYA_KBN"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOKENSYA_KBN", VB.Left(cmbHokensyaKbn.Text, 2)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOKENSYA_KBN"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValHokensyaKbn = VB.Left(cmbHokensyaKbn.Text, 2)
		End If
		
		'保険者票処理対象
		If kj_HFVariable_v08.kj_strIniValHokenTaisyo <> Trim(lblHS.Text) Then
			' The target flags use "0" as their empty placeholder, which IniRead turns back into
			' empty.
			If Trim(lblHS.Text) = "" Then
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_INSUR_TAISYO", "0") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_CITY_TAISYO"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_INSUR_TAISYO", Trim(lblHS.Text)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_INSUR_TAISYO"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValHokenTaisyo = Trim(lblHS.Text)
		End If
		
		'組合票処理対象
		If kj_HFVariable_v08.kj_strIniValKumiaTaisyo <> Trim(lblKI.Text) Then
			If Trim(lblKI.Text) = "" Then
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_ASSOC_TAISYO", "0") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_ASSOC_TAISYO"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_ASSOC_TAISYO", Trim(lblKI.Text)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_ASSOC_TAISYO"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValKumiaTaisyo = Trim(lblKI.Text)
		End If
		
		'世帯票処理対象
		If kj_HFVariable_v08.kj_strIniValSetaiTaisyo <> Trim(lblSE.Text) Then
			If Trim(lblSE.Text) = "" Then
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOSHLD_TAISYO", "0") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOSHLD_TAISYO"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HOSHLD_TAISYO", Trim(lblSE.Text)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HOSHLD_TAISYO"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValSetaiTaisyo = Trim(lblSE.Text)
		End If
		
		'群別
		If kj_HFVariable_v08.kj_strIniValHihokensyaKibo <> VB.Left(cmbGun.Text, 1) Then
			If Trim(cmbGun.Text) = "" Then
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HIHOKENSYA_KIBO", "NOT FOUND") Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HIHOKENSYA_KIBO"
					GoTo L1
				End If
			Else
				If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_HIHOKENSYA_KIBO", VB.Left(cmbGun.Text, 1)) Then
					kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
					kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_HIHOKENSYA_KIBO"
					GoTo L1
				End If
			End If
			kj_HFVariable_v08.kj_strIniValHihokensyaKibo = VB.Left(cmbGun.Text, 1)
		End If
		
		' VAL_MSTGUN is rewritten with its read value on every run that reaches here. As the last
		' write, its success is what completes the save.
		If Not kj_HFVariable_v08.gl_Com.WriteIniVB6(kj_HFVariable_v08.KJ_strIniFile, "VAL", "VAL_MSTGUN", kj_HFVariable_v08.kj_strIniValMstGun) Then
			kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6"
			kj_HFVariable_v08.kj_strMsgZ = "[VAL]VAL_MSTGUN"
		Else
			Call BtnCtrl(True)
			kj_HFVariable_v08.kj_strMsgCd = ""
			kj_HFVariable_v08.kj_strMsgX = ""
			kj_HFVariable_v08.kj_strMsgY = ""
			' Clearing the flag means a later save without new typing in the insurer number will
			' not query the insurer table again.
			blnIniInput = False
			IniWrite = True
			Exit Function
		End If
		
L1: 
		' A runtime error is logged. A failed settings write, marked by kj_strMsgY, shows B0080
		' for the whole registration. Any other path with a code set shows that validation
		' message.
		If Err.Number <> 0 Then
			Call kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, "frmConfig.IniWrite", "初期情報登録", "IniWrite", Err.Number, Err.Description)
		ElseIf kj_HFVariable_v08.kj_strMsgY = "gl_Com.WriteIniVB6" Then
			kj_HFVariable_v08.kj_strMsgCd = "B0080"
			kj_HFVariable_v08.kj_strMsgX = "基本情報登録処理"
			Call kj_HFCommon_v08.kj_DispMsgBox()
		ElseIf kj_HFVariable_v08.kj_strMsgCd <> "" Then
			Call kj_HFCommon_v08.kj_DispMsgBox()
		End If
    End Function
	
	''' <summary>
	''' False disables every action button, as done while the menu is open. True keeps End enabled
	''' and enables Menu only when all required entries are present and equal to the stored values.
	''' In every other case Update is enabled instead, so exactly one of Update and Menu is active.
	''' </summary>
	Private Sub BtnCtrl(ByRef i_blnOnOff As Boolean)
		If i_blnOnOff = False Then
			
			'制御指示時、前処理として一律に制御
			cmdUpdate.Enabled = False
			cmdMenu.Enabled = False
			cmdEnd.Enabled = False
			cmdHokensya.Enabled = False
		Else
			cmdEnd.Enabled = True
			'ユーザー：必須入力チェック
			If Trim(cmbUser.Text) = "" Then
				' An empty user category still enables Update, so IniWrite's message is what
				' reports the missing entry.
				cmdUpdate.Enabled = True
				cmdMenu.Enabled = False
			Else
				'年号,年度,都道府県：必須入力チェック
				If Trim(cmbNengo.Text) = "" Or Trim(txtNendo.Text) = "" Or Trim(cmbTodoufuken.Text) = "" Then 
					cmdUpdate.Enabled = True
					cmdMenu.Enabled = False
				ElseIf VB.Left(cmbUser.Text, 1) = "1" And (Trim(txtHokensyaNo.Text) = "" Or Trim(txtHokensyaName.Text) = "" Or Trim(cmbHokensyaKbn.Text) = "") Then 
					'ユーザー：保険者の場合
					'保険者番号,保険者名称,保険者区分：必須入力チェック
					cmdUpdate.Enabled = True
					cmdMenu.Enabled = False
				ElseIf VB.Left(cmbNengo.Text, 1) = Trim(kj_HFVariable_v08.kj_strIniValNengo) And Trim(txtNendo.Text) = Trim(kj_HFVariable_v08.kj_strIniValNendoW) And VB.Left(cmbTodoufuken.Text, 2) = Trim(kj_HFVariable_v08.kj_strIniValTodoufukenNo) And Trim(txtHokensyaNo.Text) = Trim(kj_HFVariable_v08.kj_strIniValHokensyaNo) And Trim(txtHokensyaName.Text) = Trim(kj_HFVariable_v08.kj_strIniValHokensyaName) And VB.Left(cmbHokensyaKbn.Text, 2) = Trim(kj_HFVariable_v08.kj_strIniValHokensyaKbn) And VB.Left(cmbGun.Text, 1) = Trim(kj_HFVariable_v08.kj_strIniValHihokensyaKibo) Then 
					'該当情報が初期ファイルと全て一致するときは、
					'更新ボタンを無効とする
					cmdUpdate.Enabled = False
					' The comparison uses the leading code characters of each combo and the
					' trimmed box texts, the same forms IniWrite saves, so a freshly saved state
					' enables Menu.
					cmdMenu.Enabled = True
				Else
					cmdUpdate.Enabled = True
					cmdMenu.Enabled = False
				End If
				'ユーザー：保険者の場合に、保険者選択ボタンを有効とする
				If VB.Left(cmbUser.Text, 1) = "1" Then
					' For insurer users the number and name boxes stay disabled, and the selection
					' button is enabled only once a prefecture is chosen.
					cmdHokensya.Enabled = True
					txtHokensyaNo.Enabled = False
					txtHokensyaName.Enabled = False
					cmbHokensyaKbn.Enabled = True
					cmdHokensya.BackColor = System.Drawing.Color.White
					txtHokensyaNo.BackColor = System.Drawing.SystemColors.Control
					txtHokensyaName.BackColor = System.Drawing.SystemColors.Control
					cmbHokensyaKbn.BackColor = System.Drawing.Color.White
					If cmbTodoufuken.Text = "" Then
						cmdHokensya.Enabled = False
					Else
						cmdHokensya.Enabled = True
					End If
					' The scale combo is disabled with a grey background whichever way this test
					' goes.
					If Trim(txtHokensyaNo.Text) = "" Then
						cmbGun.Enabled = False
						cmbGun.BackColor = System.Drawing.SystemColors.Control
					Else
						cmbGun.Enabled = False
						cmbGun.BackColor = System.Drawing.SystemColors.Control
					End If
				Else
					' For other users every insurer field is emptied. These assignments raise the
					' text and selection change handlers, which call BtnCtrl again. The nested
					' calls find the fields already empty, set the same values and raise nothing
					' further, so the recursion ends.
					txtHokensyaNo.Text = ""
					txtHokensyaName.Text = ""
					cmdHokensya.Enabled = False
					txtHokensyaNo.Enabled = False
					txtHokensyaName.Enabled = False
					cmbHokensyaKbn.Enabled = False
					cmbHokensyaKbn.SelectedIndex = -1
					cmdHokensya.BackColor = System.Drawing.SystemColors.Control
					txtHokensyaNo.BackColor = System.Drawing.SystemColors.Control
					txtHokensyaName.BackColor = System.Drawing.SystemColors.Control
					cmbHokensyaKbn.BackColor = System.Drawing.SystemColors.Control
					cmbGun.Enabled = False
					cmbGun.SelectedIndex = -1
					cmbGun.BackColor = System.Drawing.SystemColors.Control
					lblHS.Text = "" 'ADD 2016.08.16
					lblKI.Text = "" 'ADD 2016.08.16
					lblSE.Text = "" 'ADD 2016.08.16
					
				End If
			End If
		End If
	End Sub
End Class
