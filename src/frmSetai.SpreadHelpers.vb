' Form helpers for the ssSetai_0 to ssSetai_5 spread controls: one moves focus into ssSetai_1, one
' suspends or resumes layout on all six spreads together, and ClearType resets the processing
' counters and saves the current header, detail, per-part and age records as the initial values
' while shrinking the history to one empty entry.
Imports System.Math

Imports FarPoint.Win.Spread

Partial Friend Class frmSetai
    Inherits System.Windows.Forms.Form

    '全画面再描画用フラグ

#Region "スプレッドのフォーカスセット処理　SSSetFocus"
    Public Sub SSSetFocus()
        ' Does nothing until blnIniOK is set, so focus is not moved before the form is
        ' initialized.
        If Not blnIniOK Then Exit Sub
        '施術 
        If kj_lngSagyouKbn = 2 Or kj_lngSagyouKbn = 1 Then
            ' Only work kinds 1 and 2 get focus, placed at row 0, column 2 of the active sheet.
            Me.ssSetai_1.ActiveSheet.SetActiveCell(0, 2)
            Me.ssSetai_1.Focus()
        End If
    End Sub
#End Region

#Region "スプレッドの再描画処理　ReDraw"
    Public Sub SSReDraw(ByRef i_blnReDraw As Boolean)
        Dim i As Integer

        ' Each value of i maps to one spread, 0 to ssSetai_0 through 5 to ssSetai_5; False
        ' suspends layout on all six and True resumes it, so calls should come in False and True
        ' pairs.
        For i = 0 To 5
            Select Case i
                Case 0
                    '画面非表示中はスプレッドの再描画を禁止
                    '２枚目　あはき
                    If i_blnReDraw = False Then
                        Me.ssSetai_0.SuspendLayout()
                    Else
                        Me.ssSetai_0.ResumeLayout()
                    End If
                Case 1
                    '３枚目　柔
                    If i_blnReDraw = False Then
                        Me.ssSetai_1.SuspendLayout()
                    Else
                        Me.ssSetai_1.ResumeLayout()
                    End If
                Case 2
                    '４枚目　整
                    If i_blnReDraw = False Then
                        Me.ssSetai_2.SuspendLayout()
                    Else
                        Me.ssSetai_2.ResumeLayout()
                    End If
                Case 3
                    '５枚目　カイロ
                    If i_blnReDraw = False Then
                        Me.ssSetai_3.SuspendLayout()
                    Else
                        Me.ssSetai_3.ResumeLayout()
                    End If
                Case 4
                    '６枚目　動鍼
                    If i_blnReDraw = False Then
                        Me.ssSetai_4.SuspendLayout()
                    Else
                        Me.ssSetai_4.ResumeLayout()
                    End If
                Case 5
                    '７枚目　矯正
                    If i_blnReDraw = False Then
                        Me.ssSetai_5.SuspendLayout()
                    Else
                        Me.ssSetai_5.ResumeLayout()
                    End If
            End Select
        Next
    End Sub
#End Region

#Region "得意先、返戻等の情報　ClearType"
    Public Function ClearType() As Boolean
        Dim i As Integer

        ClearType = False
        '処理管理NOをリセット
        kj_lngNowIdx = 0
        kj_lngMaxSeq = 99

        'ヘッダー情報イニシャル用に保存
        kj_header_ini_rec = kj_header_rec
        '明細情報イニシャル用に保存
        kj_se_details_ini_rec = kj_se_details_rec

        '部位情報を再定義
        '２枚目　あはき
        ReDim kj_se_private_ini_rec(12)
        ' ReDim gives both initial arrays indexes 0 to 12; the loop fills them by the same index,
        ' using the bounds of kj_se_private_rec for both arrays.
        ReDim kj_se_Age_ini(12)
        For i = LBound(kj_se_private_rec) To UBound(kj_se_private_rec)
            kj_se_private_ini_rec(i) = kj_se_private_rec(i)
            kj_se_Age_ini(i) = kj_se_Age(i)
        Next

        '履歴情報を再定義
        ReDim kj_se_history_rec(0)
        '２枚目　あはき
        ReDim kj_se_history_rec(0).PRIVATES(0)
        ' The history keeps a single entry, whose PRIVATES and AGE arrays are each resized to one
        ' element.
        ReDim kj_se_history_rec(0).AGE(0)

        ' Returns True once all the resets and saves above have been carried out.
        ClearType = True
    End Function
#End Region

End Class
