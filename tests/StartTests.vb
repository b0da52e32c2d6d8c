''' <summary>The start: Start.Main and the basic settings screen frmConfig that opens after it.</summary>
Public Class StartTests
    <Fact>
    Public Sub MainReadsIniWritesLogAndLoadsTables()
        Reset()
        ' The data root the program reads from the ini must be the test copy of the data tree.
        Assert.Equal(Root, kj_HFVariable_v08.kj_strKJ)
        ' The log is read as CP932 and must contain the start message.
        Assert.Contains("起動", ReadCP932("LOG\SYSTEM.log"))
        Assert.Equal(47, kj_DataChkCommon.gl_mas_code_tbl.Code.Count(Function(c) c.col_name.StartsWith("todoufuken_cd")))
        ' Era entry 4 is expected to be 令和.
        Assert.StartsWith("令和", kj_DataChkCommon.gl_mas_calender_info.era(4).era_name)
        Assert.True(kj_HFVariable_v08.kj_hoken_tbl_rec.hoken_num >= 2)
        ' DATA exists again, although Reset deleted it before starting.
        Assert.True(Directory.Exists(Path.Combine(Root, "DATA")))
    End Sub

    <Fact>
    Public Sub ConfigShowsTheSavedSettingsForEachUserType()
        Reset()
        Using f As New frmConfig
            f.Show() : Pump()
            Assert.Equal("5 令和", f.cmbNengo.Text)
            Assert.Equal("08", f.txtNendo.Text)
            Assert.Equal("01 北海道", f.cmbTodoufuken.Text)
            Assert.Equal("001", f.txtHokensyaNo.Text)
            Assert.Equal("札幌市", f.txtHokensyaName.Text)
            Assert.True(f.cmdMenu.Enabled)
        End Using
        ' With user type 2 and the insurer keys set to NOT FOUND, the prefecture is still shown
        ' but the insurer number and name stay empty.
        Reset("VAL.VAL_USER_KBN=2;VAL.VAL_HOKENSYA_NO=NOT FOUND;VAL.VAL_HOKENSYA_NAME=NOT FOUND;VAL.VAL_HOKENSYA_KBN=NOT FOUND;VAL.VAL_HIHOKENSYA_KIBO=NOT FOUND")
        Using f As New frmConfig
            f.Show() : Pump()
            Assert.Equal("01 北海道", f.cmbTodoufuken.Text)
            Assert.Equal("", f.txtHokensyaNo.Text)
            Assert.Equal("", f.txtHokensyaName.Text)
            Assert.True(f.cmdMenu.Enabled)
        End Using
    End Sub
End Class
