' Lets the user pick survey text files from the input data folder and copy them into a chosen
' destination folder. The combo box picks a file kind and fills lstSelect with matching files from
' kj_strIniInDatDir. Files move into lstFile by a click or through cmdAdd, and duplicates are
' refused with message B0900. cmdFilesave_Click then copies each lstFile entry to the folder held
' in lblFileName. BtnCtrl runs after almost every action to enable only the controls that the
' current list contents allow.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmFileSave

    '(フォーム)

    '********************************************************************************
    '*  処理概要）提出用調査票ファイル保存
    '*
    '*  返    値）なし
    '*
    '*  機能説明）必要なファイルのみをファイル保存する。
    '*
    '********************************************************************************

    Public Sub frmFileSave_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        ' The two list handlers are wired here instead of with Handles, so they are attached each
        ' time Load runs.
        AddHandler lstFile.SelectedIndexChanged, AddressOf lstFile_SelectedIndexChanged
        AddHandler lstSelect.SelectedIndexChanged, AddressOf lstSelect_SelectedIndexChanged

        Dim strFileName As String = ""   '提出用ファイル名

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Me.Text = kj_strIniPgName & " (Ver." & kj_strIniVerExeMenu & ")"
        Me.lblItem.Text = Trim(kj_strIniValNengoKanji & kj_strIniValNendoW & "年度　" & kj_strIniValTodoufukenName)
        Me.lblTitle.Text = "  " & "提出用調査票ファイル保存"

        ' The literal "*" stays in the text, so the combo entries show a wildcard pattern rather
        ' than one concrete file name.
        strFileName = kj_strIniSysName & "_" & kj_strIniValNengoName & kj_strIniValNendoW & "_" _
                    & kj_strIniValTodoufukenNo & "*" & "_"

        With cmbFileKnd
            'コンボボックスへの登録
            If .Items.Count = 0 Then
                .Items.Insert(0, "保険者票 (" & strFileName & "HS.txt)")
                .Items.Insert(1, "世帯票　  (" & strFileName & "SE.txt)")
                .Items.Insert(2, "組合員票 (" & strFileName & "KI.txt)")
                .Items.Insert(3, "全調査票 (" & strFileName & "*.txt)")
            End If
            ' Setting the index can raise cmbFileKnd_SelectedIndexChanged, which is what fills
            ' lstSelect on first display.
            .SelectedIndex = 0
        End With

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub frmFileSave_FormClosing(pEventSender As Object, pEventArgs As FormClosingEventArgs) Handles MyBase.FormClosing

        MyBase.Dispose()

    End Sub

    Private Sub cmdAdd_Click(pEventSender As Object, pEventArgs As EventArgs) Handles cmdAdd.Click

        Dim intLp As Integer    '制御用
        Dim intLen As Integer   '自由制御用
        Dim intPos As Integer   '自由制御用
        Dim intCol As Integer   '自由制御用
        Dim strSelFile As String
        Dim strFile As String
        Dim blnChkFile As Boolean

        strSelFile = ""
        strFile = ""

        '全ファイル名をリストへ追加
        For intLp = 0 To lstSelect.Items.Count - 1

            strSelFile = VB6.GetItemString(lstSelect, intLp)
            blnChkFile = False
            'すでに選択ファイルに同じファイル名があるかチェック
            For intPos = 0 To lstFile.Items.Count - 1

                ' Each lstFile entry is reduced to the text after its last backslash, and only
                ' that part is compared. The backward scan runs from the length given by
                ' gl_Com.LenBVB6.
                intLen = gl_Com.LenBVB6(VB6.GetItemString(lstFile, intPos))
                For intCol = intLen To 1 Step -1
                    If Mid(VB6.GetItemString(lstFile, intPos), intCol, 1) = "\" Then
                        Dim intX As Integer
                        intX = intCol
                        Exit For
                    End If
                Next

                ' If no backslash is found, the loop leaves intCol at 0 and Mid(s, 1) returns the
                ' whole entry. For "dir\a_HS.txt" the backslash is at 4, so Mid(s, 5) gives
                ' "a_HS.txt".
                strFile = Mid(VB6.GetItemString(lstFile, intPos), intCol + 1)

                If strFile = strSelFile Then
                    blnChkFile = True
                    Exit For
                End If

            Next intPos

            If blnChkFile Then
                kj_strMsgCd = "B0900"
                kj_strMsgX = "既に同じファイル名が選択されています。" & vbCr & "(" & strSelFile & ")"
                Call kj_DispMsgBox()
            Else
                lstFile.Items.Add(strSelFile)
            End If

        Next intLp

        ' The count is shown with thousands separators, so 1234 is displayed as "1,234".
        lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")

        'ボタン制御
        Call BtnCtrl(True)

    End Sub

    Private Sub cmdCancel_Click(pEventSender As Object, pEventArgs As EventArgs) Handles cmdCancel.Click

        Close()

    End Sub

    Private Sub cmdAllDel_Click(pEventSender As Object, pEventArgs As EventArgs) Handles cmdAllDel.Click

        lstFile.Items.Clear()
        lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")

        Call BtnCtrl(True)

    End Sub

    Private Sub cmdDel_Click(ByVal pEventSender As Object, ByVal pEventArgs As EventArgs) Handles cmdDel.Click

        Dim intRow As Integer

        '一行選択の場合
        For intRow = 0 To lstFile.Items.Count - 1
            If lstFile.GetSelected(intRow) Then
                lstFile.Items.RemoveAt(intRow)
                ' Stepping back one place makes the next pass re-examine the item that shifted
                ' into the removed slot.
                intRow = intRow - 1
            End If
            ' This exit stops the loop before it runs past the shrunken list. Example: with a, b,
            ' c and b selected, b is removed, intRow goes 1→0, Next makes it 1, c is checked and 1
            ' = Count-1 ends the loop. After removing the only item, intRow is -1 and Count-1 is
            ' also -1.
            If intRow = lstFile.Items.Count - 1 Then
                Exit For
            End If
        Next
        lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")

        Call BtnCtrl(True)

    End Sub

    Private Sub cmdFilesave_Click(ByVal pEventSender As Object, ByVal pEventArgs As EventArgs) Handles cmdFileSave.Click

        Dim intLp As Integer
        Dim strInFile As String
        Dim strToFile As String
        Dim intCopyCnt As Integer   '保存した件数

        strInFile = ""
        strToFile = ""

        ' A destination folder must already be chosen through cmdFileSelect. PROC_EXIT skips the
        ' cursor and button restore, which is fine because nothing has been changed yet.
        If Trim(lblFileName.Text) = "" Then
            kj_strMsgCd = "B0120"
            kj_strMsgX = Trim(fraFileSave(1).Text)
            kj_strMsgY = "選択"
            Call kj_DispMsgBox()
            cmdFileSelect.Focus()
            GoTo PROC_EXIT
        End If

        '確認メッセージ表示
        kj_strMsgCd = "B0091"
        kj_strMsgX = Trim(cmdFileSave.Text) & "を開始し"
        kj_strMsgY = "よろしいですか"
        kj_strMsgZ = "保存対象 = " & lblCnt.Text & "ファイル"
        Call kj_DispMsgBox()
        ' Anything other than Yes abandons the save before any copy starts.
        If kj_intMsgRtn <> vbYes Then
            GoTo PROC_EXIT
        End If

        Call Me.Refresh()

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'ボタン制御
        BtnCtrl(False)
        Dim blnRtn As Boolean
        blnRtn = True

        '全ファイル保存
        For intLp = 0 To lstFile.Items.Count - 1

            '入力ファイル名
            strInFile = kj_strIniInDatDir & "\" & VB6.GetItemString(lstFile, intLp)

            '出力ファイル名
            If Microsoft.VisualBasic.Right(Trim(lblFileName.Text), 1) = "\" Then
                strToFile = Trim(lblFileName.Text) & Trim(VB6.GetItemString(lstFile, intLp))
            Else
                strToFile = Trim(lblFileName.Text) & "\" & Trim(VB6.GetItemString(lstFile, intLp))
            End If

            'ファイル存在チェック
            If kj_ChkFile(strInFile, strToFile, Trim(cmdFileSave.Text)) Then
                'ファイルコピー
                If kj_CopyFile(strInFile, strToFile, Trim(cmdFileSave.Text)) Then
                    intCopyCnt = intCopyCnt + 1
                Else
                    'ファイル保存処理で異常が発生しました。
                    '処理を中止します。
                    If kj_strMsgCd = "" Then
                        kj_strMsgCd = "B0080"
                        kj_strMsgX = Trim(cmdFileSave.Text)
                        Call kj_DispMsgBox()
                    Else
                        Call kj_DispMsgBox()
                    End If
                    blnRtn = False
                    ' A failed copy stops the remaining files and jumps past the completion
                    ' message. Buttons are still re-enabled.
                    GoTo ERROR_EXIT
                End If
            Else
                'キャンセル
                If kj_intMsgRtn = vbCancel Then
                    Exit For
                End If
            End If
        Next intLp

        ' After a Cancel the completion message still appears, reporting only the files copied
        ' before stopping.
        If blnRtn Then
            '完了メッセージ
            kj_strMsgCd = "B0061"
            kj_strMsgX = Trim(cmdFileSave.Text)
            kj_strMsgZ = "保存件数 = " & intCopyCnt & "ファイル"
            Call kj_DispMsgBox()
        End If

ERROR_EXIT:

        'ボタン制御
        BtnCtrl(True)

        Cursor.Current = System.Windows.Forms.Cursors.Default

PROC_EXIT:

    End Sub

    Private Sub cmbFileKnd_SelectedIndexChanged(pEventSender As Object, pEventArgs As EventArgs) Handles cmbFileKnd.SelectedIndexChanged

        Dim strFileName As String = ""   '入力ファイル名
        Dim strFile As String = ""       'Dir()取得ファイル名

        '調査票種別変更によりリストボックスクリア
        lstSelect.Items.Clear()

        '全部追加により、選択ファイルに追加されたもの全てクリア
        lstFile.Items.Clear()
        lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")

        ' The pattern starts with a backslash because it is appended directly to
        ' kj_strIniInDatDir. For index 0 it reads "\SYS_NENGONENDO_NO*_HS.txt", built from the ini
        ' values, and index 3 accepts any suffix before ".txt".
        strFileName = "\" & kj_strIniSysName & "_" & kj_strIniValNengoName & kj_strIniValNendoW & "_" _
                    & kj_strIniValTodoufukenNo & "*" & "_"

        Select Case cmbFileKnd.SelectedIndex
            Case 0
                strFileName = strFileName & "HS.txt"
            Case 1
                strFileName = strFileName & "SE.txt"
            Case 2
                strFileName = strFileName & "KI.txt"
            Case 3
                strFileName = strFileName & "*.txt"
        End Select

        strFileName = kj_strIniInDatDir & strFileName

        'ファイル検索の準備
        strFile = Dir(strFileName, FileAttribute.Normal)

        ' Dir with a pattern returns the first match, and each later Dir() call returns the next
        ' one until it returns an empty string.
        Do Until strFile = "" 'すべてのファイルを取得する

            'ファイル名のチェック
            If (GetAttr(kj_strIniInDatDir & "\" & strFile) And vbNormal) = 0 Then
                'リストボックスに表示
                lstSelect.Items.Add(strFile)
            End If

            '次のファイル名を取得
            strFile = Dir()
        Loop

        Call BtnCtrl(True)

    End Sub

    Private Sub cmdFileSelect_Click(pEventSender As Object, pEventArgs As EventArgs) Handles cmdFileSelect.Click

        ' kj_lngFileKnd is set before showing frmFileSelect, and the chosen path comes back
        ' through kj_strFile.
        kj_lngFileKnd = 1

        My.Forms.frmFileSelect.ShowDialog()
        lblFileName.Text = kj_strFile

        Call BtnCtrl(True)

        ' Disposing the default instance makes the next ShowDialog create a fresh form. Clearing
        ' kj_strFile stops an old path from being reused.
        My.Forms.frmFileSelect.Dispose()
        kj_strFile = ""

    End Sub

    Private Sub lstFile_SelectedIndexChanged(pEventSender As Object, pEventArgs As EventArgs)

        BtnCtrl(True)

    End Sub

    Private Sub lstSelect_SelectedIndexChanged(pEventSender As Object, pEventArgs As EventArgs)

        Dim intLp As Integer
        Dim strSelFile As String    '選択ファイル
        Dim strFile As String       '既存ファイル

        strSelFile = ""
        strFile = ""

        ' A single click in lstSelect adds that item immediately. Unlike cmdAdd, it compares the
        ' whole lstFile entry without removing any path part.
        strSelFile = VB6.GetItemString(lstSelect, lstSelect.SelectedIndex)

        'すでに選択ファイルに同じファイル名があるかチェック
        Dim blnChkFile As Boolean   '既存ファイルと重複チェックフラグ
        blnChkFile = False

        For intLp = 0 To lstFile.Items.Count - 1

            strFile = VB6.GetItemString(lstFile, intLp)
            If strFile = strSelFile Then
                blnChkFile = True
                Exit For
            End If

        Next intLp


        If blnChkFile Then
            kj_strMsgCd = "B0900"
            kj_strMsgX = "既に同じファイル名が選択されています。" & vbCr & "(" & strSelFile & ")"
            Call kj_DispMsgBox()
        Else
            lstFile.Items.Add(strSelFile)
        End If

        lblCnt.Text = VB6.Format(lstFile.Items.Count, "#,###")

        Call BtnCtrl(True)

    End Sub

    Private Sub picFileSave_Click(pEventSender As Object, pEventArgs As EventArgs) Handles picFileSave.Click

        cmdFileSave.Focus()
        ' The picture box acts as a second Save button and runs the same handler.
        cmdFilesave_Click(cmdFileSave, New System.EventArgs())

    End Sub

    Private Sub BtnCtrl(ByRef i_blnOnOff As Boolean)

        'ボタン制御

        If i_blnOnOff = False Then

            'ボタン制御
            fraFileSave(0).Enabled = False
            fraFileSave(1).Enabled = False
            fraFileSave(2).Enabled = False
            cmdAllDel.Enabled = False
            cmdDel.Enabled = False
            cmdCancel.Enabled = False
            cmdFileSave.Enabled = False
            picFileSave.Enabled = False
            Me.Enabled = False
            cmdFileSelect.Enabled = False
            cmdAdd.Enabled = False

        Else

            Me.Enabled = True
            fraFileSave(0).Enabled = True
            fraFileSave(1).Enabled = True
            fraFileSave(2).Enabled = True
            cmdCancel.Enabled = True

            'ボタン制御（コピー対象ファイル追加関連）
            If lstSelect.Items.Count = 0 Then
                cmdAdd.Enabled = False
            Else
                cmdAdd.Enabled = True
            End If

            'ボタン制御（コピー対象ファイル関連）
            If lstFile.Items.Count = 0 Then
                cmdFileSave.Enabled = False
                picFileSave.Enabled = False
                cmdAllDel.Enabled = False
                cmdDel.Enabled = False
                cmdFileSelect.Enabled = False
            Else
                cmdFileSelect.Enabled = True
                cmdAllDel.Enabled = True
                Dim intRow As Integer
                ' cmdDel is enabled as soon as any selected row is found. It is disabled only when
                ' the scan reaches the last row with nothing selected.
                For intRow = 0 To lstFile.Items.Count - 1
                    If lstFile.GetSelected(intRow) Then
                        cmdDel.Enabled = True
                        Exit For
                    Else
                        If intRow = lstFile.Items.Count - 1 Then
                            cmdDel.Enabled = False
                        End If
                    End If
                Next
                cmdFileSave.Enabled = True
                picFileSave.Enabled = True
            End If

        End If

    End Sub
End Class
