' Lets the user pick either a single file or only a folder, with the mode read from the shared
' field kj_lngFileKnd before the form is shown: 1 means folder only, and any other value shows the
' file list as well. The drive, directory and file list controls are chained, so a drive change
' moves the directory list, a directory change moves the file list and the folder label, and a
' file selection fills the file-name label. Every text change on those two labels reruns BtnCtrl,
' which keeps OK disabled until the current mode has what it needs. On OK the chosen path is
' written to kj_strFile and kj_lngFileKnd is reset to 0 before closing, while Cancel closes
' without touching either field.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmFileSelect

    '********************************************************************************
    '*　処理概要　：　Ｆｏｒｍロード
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Public Sub frmFileSelect_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        ' The wait cursor covers the layout work below and is put back at the end of Load.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Me.Text = kj_HFVariable_v08.kj_strIniPgName & " (Ver." & kj_HFVariable_v08.kj_strIniVerExeMenu & ")"
        lblItem.Text = VB.Trim(kj_HFVariable_v08.kj_strIniValNengoKanji & kj_HFVariable_v08.kj_strIniValNendoW & "年度　" & kj_HFVariable_v08.kj_strIniValTodoufukenName & "　" & kj_HFVariable_v08.kj_strIniValHokensyaName)

        ' An empty list name hides the label instead of showing blank text.
        If kj_HFVariable_v08.kj_strTargetListName = "" Then
            lblListName.Visible = False
        Else
            lblListName.Text = kj_HFVariable_v08.kj_strTargetListName
        End If

        ' The first two characters of the selected drive entry, such as "C:", plus a backslash
        ' give the starting root path; SelectedIndex must point at a real item here or the Items
        ' lookup throws.
        dirSelect.Path = VB.Trim(VB.Left(drvSelect.Items(drvSelect.SelectedIndex), 2)) & "\"
        filSelect.Path = dirSelect.Path

        'ファイル保存区分の指定による画面表示項目の制御を実施する
        If kj_HFVariable_v08.kj_lngFileKnd = 1 Then   'ファイルの保存場所の選択の場合
            lblTitle.Text = "ファイルの保存場所"
            filSelect.Visible = False
            lblFileKnd.Visible = False
            cmbFileKnd.Visible = False
            lblTitleFil.Visible = False
            lblFileNm.Visible = False
            drvSelect.Width = VB6.TwipsToPixelsX(5830)
            dirSelect.Width = VB6.TwipsToPixelsX(5830)
            dirSelect.Height = VB6.TwipsToPixelsY(2460)
            lblTitleDir.Top = VB6.TwipsToPixelsY(3165)
            lblFileDir.Top = VB6.TwipsToPixelsY(3120)
        Else        'それ以外の場合（ファイルの選択）
            lblTitle.Text = "ファイル名参照"
            filSelect.Path = dirSelect.Path
            ' Index 2 is the all-files entry, and changing the index raises
            ' cmbFileKnd_SelectedIndexChanged, which sets the same "*.*" pattern as the next line.
            cmbFileKnd.SelectedIndex = 2
            filSelect.Pattern = "*.*"
        End If

        ' Writing the folder label raises its TextChanged handler and so runs BtnCtrl, and the
        ' explicit call below still runs it if the text did not change.
        lblFileDir.Text = dirSelect.DirList(dirSelect.DirListIndex)

        ' コマンドボタンの制御
        Call BtnCtrl()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '********************************************************************************
    '*　処理概要　：　Ｆｏｒｍのクローズイベント
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub frmFileSelect_FormClosing(eventSender As Object, eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing

        '画面がクローズされる時のイベント
        Me.Dispose()

    End Sub

    '********************************************************************************
    '*　処理概要　：　戻るボタン押下処理
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub cmdCancel_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCancel.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    '********************************************************************************
    '*　処理概要　：　決定ボタン押下処理
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub cmdOk_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdOk.Click

        'ファイル保存区分の指定による取得パスの制御を実施する
        If kj_HFVariable_v08.kj_lngFileKnd = 0 Then   'ファイルの選択の場合
            ' A root folder such as "C:\" already ends in a backslash, so the name is appended
            ' directly, while "C:\data" gets one added, giving "C:\data\a.txt".
            If VB.Right(VB.Trim(lblFileDir.Text), 1) = "\" Then
                kj_HFVariable_v08.kj_strFile = VB.Trim(lblFileDir.Text) & VB.Trim(lblFileNm.Text)
            Else
                kj_HFVariable_v08.kj_strFile = VB.Trim(lblFileDir.Text) & "\" & VB.Trim(lblFileNm.Text)
            End If
        Else    'それ以外の場合（ファイルの保存場所の選択）
            kj_HFVariable_v08.kj_strFile = VB.Trim(lblFileDir.Text)
        End If

        'ファイル保存区分の初期化
        kj_HFVariable_v08.kj_lngFileKnd = 0

        Me.Close()

    End Sub

    '********************************************************************************
    '*　処理概要　：　ドライブ選択時処理
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub drvSelect_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles drvSelect.SelectedIndexChanged
        ' Any error while switching drives, for example a drive that cannot be read, jumps to the
        ' recovery code below.
        On Error GoTo drvSelect_SelectedIndexChanged_Err

        dirSelect.Path = drvSelect.Drive
        ' The directory handler is called directly so that the folder label and the file list
        ' follow the new drive.
        dirSelect_SelectedIndexChanged(dirSelect, New System.EventArgs())
        Exit Sub

drvSelect_SelectedIndexChanged_Err:

        'エラー内容をMsgBoxで表示
        kj_HFVariable_v08.kj_strMsgCd = "B0900"
        kj_HFVariable_v08.kj_strMsgX = Err.Description
        Call kj_HFCommon_v08.kj_DispMsgBox()
        ' Recovery takes the drive from CurDir and resynchronizes the directory and file lists
        ' with it after the message box has been shown.
        drvSelect.Drive = CurDir()
        dirSelect.Path = drvSelect.Drive
        filSelect.Path = dirSelect.Path

    End Sub

    '********************************************************************************
    '*　処理概要　：　ディレクトリ変更時処理
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub dirSelect_Change(eventSender As Object, eventArgs As EventArgs) Handles dirSelect.Change
        ' Clearing the name on a folder change forces a new file choice, and the label's
        ' TextChanged handler then disables OK in file mode.
        lblFileNm.Text = ""
    End Sub

    '********************************************************************************
    '*　処理概要　：　ディレクトリ選択処理
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub dirSelect_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles dirSelect.SelectedIndexChanged
        On Error GoTo dirSelect_SelectedIndexChanged_Err

        ' The highlighted directory entry becomes the current path, and the folder label and file
        ' list are then pointed at it.
        dirSelect.Path = dirSelect.DirList(dirSelect.DirListIndex)
        lblFileDir.Text = dirSelect.Path
        filSelect.Path = dirSelect.Path
        filSelect.Refresh()
        Exit Sub

dirSelect_SelectedIndexChanged_Err:

        'エラー内容をMsgBoxで表示
        kj_HFVariable_v08.kj_strMsgCd = "B0900"
        kj_HFVariable_v08.kj_strMsgX = Err.Description
        Call kj_HFCommon_v08.kj_DispMsgBox()
        ' This is the same fallback as in the drive handler: the current directory's drive is
        ' restored and both lists are resynchronized.
        drvSelect.Drive = CurDir()
        dirSelect.Path = drvSelect.Drive
        filSelect.Path = dirSelect.Path

    End Sub

    '********************************************************************************
    '*　処理概要　：　ファイルリストボックス選択処理
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub filSelect_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles filSelect.SelectedIndexChanged

        ' An index of -1 means nothing is selected, so the last chosen name is kept instead of
        ' being overwritten.
        If filSelect.SelectedIndex > -1 Then
            lblFileNm.Text = filSelect.Items(filSelect.SelectedIndex)
        End If

    End Sub

    '********************************************************************************
    '*　処理概要　：　コンボボックス選択処理
    '*　　　　　　：　コンボボックスで指定した拡張子のファイルリストが表す
    '*　　　　　　：　内容を指定する　
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub cmbFileKnd_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cmbFileKnd.SelectedIndexChanged

        ' The cases follow the order of the combo entries, and any other index leaves the current
        ' pattern unchanged.
        Select Case cmbFileKnd.SelectedIndex
            Case 0      '「ﾃｷｽﾄ形式 (*.txt)」の場合
                filSelect.Pattern = "*.txt"
            Case 1      '「ﾃﾞｰﾀ形式 (*.dat)」の場合
                filSelect.Pattern = "*.dat"
            Case 2      '「すべてのﾌｧｲﾙ (*.*)」の場合
                filSelect.Pattern = "*.*"
        End Select

    End Sub

    '********************************************************************************
    '*　処理概要　：　選択したファイルの存在フォルダ表示が更新された際の処理
    '*　　　　　　：　ファイルの存在フォルダが選択されている時にコマンドボタンを
    '*　　　　　　：　使用できるようにする
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub lblFileDir_Change() Handles lblFileDir.TextChanged

        ' コマンドボタンの制御
        Call BtnCtrl()

    End Sub

    '********************************************************************************
    '*　処理概要　：　選択したファイル名が更新された際の処理
    '*　　　　　　：　ファイル名が選択されている時にコマンドボタンを
    '*　　　　　　：　使用できるようにする
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub lblFileNm_Change() Handles lblFileNm.TextChanged

        ' コマンドボタンの制御
        Call BtnCtrl()

    End Sub

    '********************************************************************************
    '*　処理概要　：　コマンドボタンの制御
    '*　　　　　　：　コマンドボタンの使用/不使用を制御する
    '*　パラメータ：　なし
    '*　戻り値　　：　なし
    '********************************************************************************
    Private Sub BtnCtrl()

        ' Both modes need a folder. File mode (kj_lngFileKnd = 0) also needs a file name, and any
        ' other mode enables OK as soon as a folder is shown.
        If VB.Trim(lblFileDir.Text) = "" Then
            cmdOk.Enabled = False
        Else
            If kj_HFVariable_v08.kj_lngFileKnd = 0 Then
                If VB.Trim(lblFileNm.Text) = "" Then
                    cmdOk.Enabled = False
                Else
                    cmdOk.Enabled = True
                End If
            Else
                cmdOk.Enabled = True
            End If
        End If

    End Sub

End Class
