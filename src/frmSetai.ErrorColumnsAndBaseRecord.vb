Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns of the error list that DispErrList fills and ssErrLst_ClickEvent reads back
    ''' (the same columns frmKumiHyo and frmHokenshaHyo read by number).
    ''' </summary>
    Private Enum iErrAryCol
        ERR_CD = 2      'エラーメッセージ
        ERR_NO = 4      '構造体INDEX（kj_errmsg_info_se.Err_Renamed の添字）
    End Enum

    ''' <summary>
    ''' ベースの情報設定: after DispData has renumbered the members (blnNoFurikae), the records as
    ''' they now stand become the base that ChangeChk compares with, as cmdChk_Click does for the
    ''' first check. ChangeChk still reports a change, so the renumbered record is offered for saving.
    ''' </summary>
    Private Sub Base_ZyouhouSet()
        Dim i As Integer
        kj_header_ini_rec = kj_header_rec
        kj_se_details_ini_rec = kj_se_details_rec
        ReDim kj_se_private_ini_rec(12)
        ReDim kj_se_Age_ini(12)
        For i = LBound(kj_se_private_rec) To UBound(kj_se_private_rec)
            kj_se_private_ini_rec(i) = kj_se_private_rec(i)
            kj_se_Age_ini(i) = kj_se_Age(i)
        Next
    End Sub

End Class
