Imports System.Reflection

''' <summary>The basic settings screen frmConfig: save, insurer pick, processing menus, exit.</summary>
Public Class ConfigTests
    ''' <summary>The main form as the program has it (its default instance, which other screens write into).</summary>
    Private Shared Function Config() As frmConfig
        ' The default instance from My.Forms is used, not a new form, because frmSelectHokensya
        ' writes the picked insurer into that instance. Pump after Show lets the form load before
        ' its controls are read.
        Dim f = Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmConfig
        f.Show() : Pump()
        Return f
    End Function

    ''' <summary>A new start of the program on the same data tree (closing the main form dropped the shared objects).</summary>
    Private Shared Sub Restart()
        kj_HFVariable_v08.gl_SLD = New gl_SLCommon32.GL_SLDate
        kj_HFVariable_v08.gl_SLL = New gl_SLCommon32.GL_SLLibInfo
        ' Start.Main then reads the saved settings back into kj_HFVariable_v08. The restart test
        ' checks this through kj_strIniCyosaDatSE and kj_strIniValNengoName.
        Start.Main()
    End Sub

    <Fact>
    Public Sub InsurerPickedInTheListLandsOnConfig()
        Reset()
        Using f = Config()
            Dim sel = Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmSelectHokensya
            Dim listed = "", cut = ""
            ' The handler is attached before the click because the dialog opens inside
            ' cmdHokensya's click. BeginInvoke defers the reads and the pick until Shown has
            ' returned.
            AddHandler sel.Shown, Sub() sel.BeginInvoke(Sub()
                                                            listed = sel.ssList.ActiveSheet.GetText(1, 1)
                                                            cut = NotWhole(sel.cmdOk, sel.cmdCancel)
                                                            ClickCell(sel.ssList, 1, 1)
                                                            sel.cmdOk.PerformClick()
                                                        End Sub)
            f.cmdHokensya.PerformClick() : Pump()
            ' Row 1 lists 函館市, and NotWhole finds no OK or Cancel button cut off.
            Assert.Equal(("函館市", ""), (listed, cut))
            ' The pick fills the insurer number, name, group and the three lblHS/SE/KI values, and
            ' it turns 更新 on.
            Assert.Equal({"002", "函館市", "2 B群", "2", "2", "1"}, {f.txtHokensyaNo.Text, f.txtHokensyaName.Text, f.cmbGun.Text, f.lblHS.Text, f.lblSE.Text, f.lblKI.Text})
            Assert.True(f.cmdUpdate.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsAreThereAfterARestart()
        Reset()
        Using f As New frmConfig
            f.Show() : Pump()
            ' FindString picks the first era item whose text starts with "4". With year 30 this
            ' saves letter H and year 2018 (1988 + 30).
            f.cmbNengo.SelectedIndex = f.cmbNengo.FindString("4")
            f.txtNendo.Text = "30"
            f.cmbHokensyaKbn.SelectedIndex = f.cmbHokensyaKbn.FindString("02")
            f.cmdUpdate.PerformClick() : Pump()
            Assert.True(f.cmdMenu.Enabled)
        End Using
        ' Each of the three survey file names is built as KJ_ + era letter and year (H30) +
        ' _01001_ + the kind, for example KJ_H30_01001_SE.txt.
        Assert.Equal({"H", "30", "2018", "02", "KJ_H30_01001_HS.txt", "KJ_H30_01001_SE.txt", "KJ_H30_01001_KI.txt"},
                     {GetIni("VAL", "VAL_NENGO_NAME"), GetIni("VAL", "VAL_NENDO"), GetIni("VAL", "VAL_YEAR"), GetIni("VAL", "VAL_HOKENSYA_KBN"), GetIni("NAME", "CYOSA_DATA_HS"), GetIni("NAME", "CYOSA_DATA_SE"), GetIni("NAME", "CYOSA_DATA_KI")})
        Restart()
        Assert.Equal({"KJ_H30_01001_SE.txt", "H"}, {kj_HFVariable_v08.kj_strIniCyosaDatSE, kj_HFVariable_v08.kj_strIniValNengoName})
        Using f As New frmConfig
            f.Show() : Pump()
            ' After a fresh load nothing has changed yet, so 更新 is off.
            Assert.Equal({"30", "02 中核市"}, {f.txtNendo.Text, f.cmbHokensyaKbn.Text})
            Assert.False(f.cmdUpdate.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RefusedSaveShowsTheMessageAndSavesNothing()
        Reset()
        ' The ini is snapshotted first so the final comparison shows that neither refused save
        ' wrote to it.
        Dim ini = ReadCP932("BIN\KJ_HF.ini")
        Using f As New frmConfig
            f.Show() : Pump()
            ' First refusal: the year is empty.
            f.txtNendo.Text = ""
            f.cmdUpdate.PerformClick() : Pump()
            f.cmbNengo.SelectedIndex = f.cmbNengo.FindString("4")
            ' Second refusal: 平成19 comes before the 平成20 the message allows.
            f.txtNendo.Text = "19"
            f.cmdUpdate.PerformClick() : Pump()
        End Using
        ' Dialogs.Shown holds the messages in the order they were shown.
        Assert.Equal({"調査年度を入力して下さい。", "調査年度が「平成19年度」は、報告システムの利用はできません。" & vbCrLf & "「平成20年度」以降を指定して下さい。"}, Dialogs.Shown)
        Assert.Equal(ini, ReadCP932("BIN\KJ_HF.ini"))
    End Sub

    <Fact>
    Public Sub MenuOpensForEachUserType()
        Reset()
        Dim opened As New List(Of String)
        ' s is Object here, so s.lblItem is late-bound. The entries record which menu opened and
        ' its caption.
        AddHandler Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmMenu.Shown, Sub(s, e) opened.Add(s.GetType().Name & " " & s.lblItem.Text)
        AddHandler Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmMenuTodofuken.Shown, Sub(s, e) opened.Add(s.GetType().Name & " " & s.lblItem.Text)
        Using f As New frmConfig
            f.Show() : Pump()
            f.cmdMenu.PerformClick() : Pump()
            ' User type 1, once saved, opens frmMenuTodofuken instead of frmMenu.
            f.cmbUser.SelectedIndex = 1
            f.cmdUpdate.PerformClick() : Pump()
            f.cmdMenu.PerformClick() : Pump()
        End Using
        Assert.Equal({"frmMenu 令和08年度　北海道　札幌市", "frmMenuTodofuken 令和08年度　北海道"}, opened)
    End Sub

    <Fact>
    Public Sub ExitWritesTheLogLine()
        Reset()
        Config().cmdEnd.PerformClick() : Pump()
        ' The log is read before Restart, so the check sees the file as the exit left it.
        Dim log = ReadCP932("LOG\SYSTEM.log")
        Restart()
        Assert.Contains(",5,B0040,報告システム 終了", log)
    End Sub
End Class
