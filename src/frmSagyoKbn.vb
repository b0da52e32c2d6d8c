' Shows the work-type menu next to the main menu and lets the user choose New, Modify, Delete or
' Print for the current survey form. A click stores the chosen button's caption, colour and a work
' code in shared variables before opening a modal dialog. When the dialog returns, BtnCtrl decides
' again which buttons are enabled, using the shared insurer-management record and survey code, so
' changes made in the dialog show up. BtnCtrl runs on load and after every click.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System

Partial Friend Class frmSagyoKbn
	Inherits System.Windows.Forms.Form
	Private Sub frmSagyoKbn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'    メニュー画面を中央に表示する。
		Dim intMenuTop As Integer = CInt(VB6.PixelsToTwipsY(frmMenu.Top))
		Dim intMenuLeft As Integer = CInt(VB6.PixelsToTwipsX(frmMenu.Left))
		' Both positions are converted to twips so fixed twip offsets can be added, then converted
		' back to pixels. For example, a menu at twips 1000,500 puts this form at 3370 down and
		' 3245 across.
		Me.Top = CInt(VB6.TwipsToPixelsY(intMenuTop + 2370))
		Me.Left = CInt(VB6.TwipsToPixelsX(intMenuLeft + 2745))

		'コントロールの使用許可対象を設定する。
		BtnCtrl()

	End Sub
	
	Private Sub frmSagyoKbn_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		' Disposes the form's resources as part of closing.
		MyBase.Dispose()
	End Sub
	
	Private Sub cmdSagyo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdSagyo_3.Click, _cmdSagyo_2.Click, _cmdSagyo_1.Click, _cmdSagyo_0.Click
		' The four buttons form one control array, and the sender's index picks the branch below.
		Dim Index As Short = cmdSagyo.GetIndex(eventSender)

        '    作業区分を共有領域に設定する。
        kj_strSagyouName = cmdSagyo(Index).Text
        ' The colour is stored as an OLE integer, so kj_lngSagyouColor holds a VB6-style value
        ' rather than a Color.
        kj_lngSagyouColor = System.Drawing.ColorTranslator.ToOle(cmdSagyo(Index).BackColor) '＊VB6値系へ変換
        ' Each branch sets the work code (New 1, Modify 2, Delete 3, Print 5) before its dialog is
        ' shown.
        Select Case Index
            Case 0
                '        新規
                kj_lngSagyouKbn = 1

                '2019/9/30↓　調査票毎に処理を分ける
                Select Case kj_strCyousa_Cd
                    Case "1"    '保険者票
                        Call frmHokenshaHyo.ShowDialog()
                    Case "2"    '世帯票
                        Call frmSetai.ShowDialog()
                    Case "3"    '組合票
                        kj_ki_details_rec.K_50 = vbNullChar
                        Call frmKumiHyo.ShowDialog()
                End Select
                '2019/9/30↑

            Case 1
                '        修正
                kj_lngSagyouKbn = 2
                ' Modify, Delete and Print all open the same selection dialog and differ only in
                ' kj_lngSagyouKbn. The dialog is disposed once it closes.
                frmSelect.ShowDialog()
                frmSelect.Dispose()

            Case 2
                '        削除
                kj_lngSagyouKbn = 3
                frmSelect.ShowDialog()
                frmSelect.Dispose()

            Case 3
                '        印刷
                kj_lngSagyouKbn = 5

                '2019/10/17 ↓
                frmSelect.ShowDialog()
                frmSelect.Dispose()
                '2019/10/17 ↑

        End Select

		'    コントロールの使用許可対象を設定する。
		BtnCtrl()
	End Sub


	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Decides availability from shared state only. With no insurer number (hoken_num 0), only New
	''' is enabled. Otherwise the count for the current survey form in dat(0) enables Modify, Delete
	''' and Print when it is above zero. A survey code outside "1", "2" and "3" leaves the buttons
	''' unchanged.
	''' </summary>
	Public Sub BtnCtrl()

        '    処理区分に応じたコントロールの使用可能設定
        If kj_hokensya_kanri_tbl_rec.hoken_num = 0 Then
            cmdSagyo(0).Enabled = True
            cmdSagyo(1).Enabled = False
            cmdSagyo(2).Enabled = False
            cmdSagyo(3).Enabled = False
        Else

            '2019/9/30↓　調査票別に処理を分ける
            Select Case kj_strCyousa_Cd

                Case "1" '保険者票
                    cmdSagyo(0).Enabled = True

                    ' For the insurer form, New is the reverse of the other three. Once hs_cnt is
                    ' above zero, for example 1, New is disabled and the rest are enabled. At 0,
                    ' only New is enabled.
                    If kj_hokensya_kanri_tbl_rec.dat(0).hs_cnt > 0 Then
                        cmdSagyo(0).Enabled = False
                        cmdSagyo(1).Enabled = True
                        cmdSagyo(2).Enabled = True
                        cmdSagyo(3).Enabled = True
                    Else
                        cmdSagyo(0).Enabled = True
                        cmdSagyo(1).Enabled = False
                        cmdSagyo(2).Enabled = False
                        cmdSagyo(3).Enabled = False
                    End If

                Case "3" ' 組合票

                    ' For the union and household forms, New stays enabled whatever the count.
                    ' Only the other three buttons depend on ki_cnt or se_cnt.
                    cmdSagyo(0).Enabled = True 'KUMITODOKELEVEL　組合程度（保険者票は無くてはじまらない）

                    If kj_hokensya_kanri_tbl_rec.dat(0).ki_cnt > 0 Then
                        cmdSagyo(1).Enabled = True
                        cmdSagyo(2).Enabled = True
                        cmdSagyo(3).Enabled = True
                    Else
                        cmdSagyo(1).Enabled = False
                        cmdSagyo(2).Enabled = False
                        cmdSagyo(3).Enabled = False
                    End If

                Case "2" ' 世帯票

                    cmdSagyo(0).Enabled = True

                    If kj_hokensya_kanri_tbl_rec.dat(0).se_cnt > 0 Then
                        cmdSagyo(1).Enabled = True
                        cmdSagyo(2).Enabled = True
                        cmdSagyo(3).Enabled = True
                    Else
                        cmdSagyo(1).Enabled = False
                        cmdSagyo(2).Enabled = False
                        cmdSagyo(3).Enabled = False
                    End If
            End Select
            '2019/9/30↑

        End If

	End Sub
End Class
