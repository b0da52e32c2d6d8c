' Decides whether the form's data differs from what was saved by comparing each current record
' with its snapshot copy held in the variables ending in ini. ChangeChk returns True only when
' every compared field matches. A difference, a skipped check or a runtime error all end at label
' L1 with the result False, and only runtime errors are logged.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks

Partial Friend Class frmKumiHyo
	Inherits Form




	'********************************************************************************
	'*  機能：フォーム上のデータと登録保存されている内容とを比較する
	'*  返値：True:変更なし  False:変更あり または エラー
	'*  備考：
	'*
	'*  作成：00/12/18
	'*  更新：01/09/18  機関介護対応
	'*      :03/08/05  INIのときの添字の件
	'*      :03/10/28  (01)介護廃止対応
	'*      :06/03/18  ③一部負担金減額認証・特別療養費対応
	'********************************************************************************
	Function ChangeChk() As Boolean

		Dim intCnt As Integer ' ### ADD 2003/08/05

		On Error GoTo L1 ''### ADD 2003/12/02

		ChangeChk = False

		' In mode 2 with blnNoFurikae set, the result is False without any comparison. In any
		' other mode the flag is cleared and the comparison runs.
		If kj_lngSagyouKbn = 2 Then '### ADD 2003/08/05 訂正モードのときのみチェックする
			If blnNoFurikae = True Then '###ADD 2003/12/02
				GoTo L1 '###ADD 2003/12/02
			End If '###ADD 2003/12/02
		Else
			blnNoFurikae = False ''### ADD 2003/12/02
		End If

		With kj_ki_details_ini_rec


			' Each field is a character array, so both sides are turned into strings to compare
			' their contents. The first mismatch jumps to L1.
			If New String(.K_01) <> New String(kj_ki_details_rec.K_01) Then GoTo L1
			If New String(.K_02) <> New String(kj_ki_details_rec.K_02) Then GoTo L1
			If New String(.K_03) <> New String(kj_ki_details_rec.K_03) Then GoTo L1
			If New String(.K_04) <> New String(kj_ki_details_rec.K_04) Then GoTo L1

			If New String(.K_11) <> New String(kj_ki_details_rec.K_11) Then GoTo L1
			If New String(.K_12) <> New String(kj_ki_details_rec.K_12) Then GoTo L1
			If New String(.K_13) <> New String(kj_ki_details_rec.K_13) Then GoTo L1

			If New String(.K_21) <> New String(kj_ki_details_rec.K_21) Then GoTo L1
			If New String(.K_22) <> New String(kj_ki_details_rec.K_22) Then GoTo L1
			If New String(.K_23) <> New String(kj_ki_details_rec.K_23) Then GoTo L1

			If New String(.K_31) <> New String(kj_ki_details_rec.K_31) Then GoTo L1
			If New String(.K_32) <> New String(kj_ki_details_rec.K_32) Then GoTo L1
			If New String(.K_33) <> New String(kj_ki_details_rec.K_33) Then GoTo L1

			If New String(.K_41) <> New String(kj_ki_details_rec.K_41) Then GoTo L1
			If New String(.K_42) <> New String(kj_ki_details_rec.K_42) Then GoTo L1
			If New String(.K_43) <> New String(kj_ki_details_rec.K_43) Then GoTo L1

		End With

		With kj_ki_private_ini_rec

			If New String(.K_51) <> New String(kj_ki_private_rec.K_51) Then GoTo L1
			If New String(.K_52) <> New String(kj_ki_private_rec.K_52) Then GoTo L1
			If New String(.K_53) <> New String(kj_ki_private_rec.K_53) Then GoTo L1
			If New String(.K_54) <> New String(kj_ki_private_rec.K_54) Then GoTo L1

			' intCnt is still 0 here, so this checks the first age entry before the loop.
			If kj_ki_Age_ini(intCnt) <> kj_ki_Age(intCnt) Then GoTo L1 '### ADD 2003/08/05

			' The loop is bounded by the snapshot array, so kj_ki_private_rec2, kj_ki_Age_ini and
			' kj_ki_Age need at least as many elements. A shorter one raises an error that lands
			' in L1.
			For intCnt = 0 To UBound(kj_ki_private_ini_rec2) '### ADD 2003/08/05

				With kj_ki_private_ini_rec2(intCnt) '### ADD 2003/08/05

					If New String(.K_51) <> New String(kj_ki_private_rec2(intCnt).K_51) Then GoTo L1
					If New String(.K_52) <> New String(kj_ki_private_rec2(intCnt).K_52) Then GoTo L1
					If New String(.K_53) <> New String(kj_ki_private_rec2(intCnt).K_53) Then GoTo L1

					If kj_ki_Age_ini(intCnt) <> kj_ki_Age(intCnt) Then GoTo L1 '### ADD 2003/08/05

				End With

			Next


		End With

		' Reached only when every comparison matched.
		ChangeChk = True
		Exit Function

L1:

		''### ADD START 2003/12/02 ####################################
		If Err.Number <> 0 Then

			' A mismatch jump leaves Err.Number at 0, so only runtime errors are written to the
			' system log under the configured log directory. The result stays False either way.
			gl_Com.VbErrorVB6(kj_strIniPgName, kj_strIniLogDir & "\" & kj_strIniSysLog, "frmKumiHyo.ChangeChk", "変更チェック", "画面修正しているかﾁｪｯｸを行う", Err.Number, Err.Description)

		Else
		End If
		''### ADD E N D  2003/12/02 ####################################

	End Function
End Class
