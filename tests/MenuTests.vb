Imports System.Reflection
Imports System.Runtime.InteropServices
Imports kj_HokensyaMenu_v20.kj_HFVariable_v08

''' <summary>The insurer menu frmMenu: form type choice, counts, delivery dates and buttons.</summary>
Public Class MenuTests
    ''' <summary>Opens the menu from the basic settings screen as a user does and runs act while it is open.</summary>
    Private Sub WithMenu(act As Action(Of frmMenu))
        ' err carries any exception thrown by act inside the deferred callback. It is rethrown
        ' once the menu has closed, so a failed assertion fails the test instead of escaping into
        ' the message loop.
        Dim m = Global.kj_HokensyaMenu_v20.My.MyProject.Forms.frmMenu, err As Exception = Nothing
        AddHandler m.Shown, Sub() m.BeginInvoke(Sub()
                                                    Try
                                                        act(m)
                                                    Catch ex As Exception
                                                        err = ex
                                                    End Try
                                                    ' Cancel is pressed even after a failure, so the
                                                    ' menu closes and the click on cmdMenu can return.
                                                    m.cmdCancel.PerformClick()
                                                End Sub)
        Using f As New frmConfig
            f.Show() : Pump()
            f.cmdMenu.PerformClick() : Pump()
            Assert.True(f.cmdMenu.Enabled)
        End Using
        If err IsNot Nothing Then Throw New Exception("in frmMenu", err)
    End Sub

    ''' <summary>Picks a form type; returns counts | delivery dates | buttons 0-4 | selectable types | rows of the loaded error table.</summary>
    Private Function Pick(m As frmMenu, i As Short) As String
        ' i = -1 reads the screen with no type picked. Values 0, 1 and 2 are HS, SE and KI,
        ' matching tbl.
        If i >= 0 Then m.optList(i).PerformClick()
        Dim tbl = {kj_errmsg_info_hs.Err_Renamed, kj_errmsg_info_se.Err_Renamed, kj_errmsg_info_ki.Err_Renamed}
        ' Example result: "1 0 3 1 1 2|― 2026/12/01 ―|11010|111|n". That is six counts (two per
        ' type), three delivery dates, the enabled flags of buttons 0-4, the enabled flags of the
        ' three options, and the row count of the chosen type's error array.
        Return String.Join(" ", Enumerable.Range(0, 6).Select(Function(k) m.lblCnt(k).Text)) & "|" &
            String.Join(" ", Enumerable.Range(0, 3).Select(Function(k) m.lblMakeDate(k).Text)) & "|" &
            String.Concat(Enumerable.Range(0, 5).Select(Function(k) If(m.cmdMenu(k).Enabled, "1", "0"))) & "|" &
            String.Concat(Enumerable.Range(0, 3).Select(Function(k) If(m.optList(k).Enabled, "1", "0"))) &
            If(i >= 0, "|" & tbl(i).Length, "")
    End Function

    Private Function TableRows(name As String) As Integer
        Return File.ReadAllLines(Path.Combine(Root, "TABLE", name)).Length
    End Function

    <Fact>
    Public Sub OptionShowsCountsDatesAndButtonsOfTheType()
        ' With this setting, the first scenario expects the third option (組合員票) disabled, so only
        ' types 0 and 1 are picked.
        Reset("VAL.VAL_ASSOC_TAISYO=1")
        WithMenu(Sub(m)
                     ' With no type picked, all five buttons are off. Picking a type turns on
                     ' buttons 0 and 3 even with no forms.
                     Assert.Equal("0 0 0 0 0 0|- - -|00000|110", Pick(m, -1))
                     Assert.Equal("0 0 0 0 0 0|- - -|10010|110|" & TableRows("ERR_MSG_HS.txt"), Pick(m, 0))
                     Assert.Equal("0 0 0 0 0 0|- - -|10010|110|" & TableRows("ERR_MSG_SE.txt"), Pick(m, 1))
                 End Sub)
        Reset("VAL.VAL_NOHIN_DATE_HOSHLD=2026/12/01")
        ' Each entry is kind:errFlg. The expected counts read as flagged (1 or 2) first and normal
        ' (0) second: HS 1 and 0, SE 3 and 1, KI 1 and 2.
        For Each form In {"1:2", "2:0", "2:1", "2:2", "2:2", "3:0", "3:0", "3:1"}
            AddForm(form(0), form(2))
        Next
        WithMenu(Sub(m)
                     Assert.Equal("1 0 3 1 1 2|― 2026/12/01 ―|11010|111|" & TableRows("ERR_MSG_HS.txt"), Pick(m, 0))
                     Assert.Equal("1 0 3 1 1 2|― 2026/12/01 ―|11111|111|" & TableRows("ERR_MSG_SE.txt"), Pick(m, 1))
                     Assert.Equal("1 0 3 1 1 2|― 2026/12/01 ―|11011|111|" & TableRows("ERR_MSG_KI.txt"), Pick(m, 2))
                 End Sub)
    End Sub

    ''' <summary>Adds a form of kind 1 HS / 2 SE / 3 KI, error class errFlg (0 normal, 1 error, 2 warning), through the program's kj_KJLH_CyosaDataRenewal.</summary>
    Private Sub AddForm(kind As Char, errFlg As Char)
        ' Static keeps the counter between calls, so each added form gets the next record number.
        Static no As Integer
        no += 1
        ' The record is the year and the 10-digit number padded to 22 characters, then the kind, a
        ' space and the error flag, padded to 50, then 01001.
        Dim rec = ((kj_strIniValNendoS & no.ToString("D10")).PadRight(22) & kind & " " & errFlg).PadRight(50) & "01001"
        ' Val(kind) indexes the full record length: 462 for HS, 1855 for SE, 287 for KI.
        rec = rec.PadRight({0, 462, 1855, 287}(Val(kind)))
        ' pos runs on through every Fill, so the header and each detail and person structure take
        ' consecutive slices in field order.
        Dim pos = 0
        kj_header_rec = Fill(kj_header_rec, rec, pos)
        Select Case kind
            Case "1"c
                kj_hs_details_rec = Fill(kj_hs_details_rec, rec, pos)
            Case "2"c
                kj_se_details_rec = Fill(kj_se_details_rec, rec, pos)
                ReDim kj_se_private_rec(12)
                For i = 0 To 12 : kj_se_private_rec(i) = Fill(kj_se_private_rec(i), rec, pos) : Next
            Case "3"c
                kj_ki_details_rec = Fill(kj_ki_details_rec, rec, pos)
                kj_ki_private_rec = Fill(kj_ki_private_rec, rec, pos)
                ReDim kj_ki_private_rec2(11)
                For i = 0 To 11 : kj_ki_private_rec2(i) = Fill(kj_ki_private_rec2(i), rec, pos) : Next
        End Select
        ' Work type 1 is what Survey.Add also uses to save a new form.
        kj_lngSagyouKbn = 1
        Assert.True(kj_HFCommon_v08.kj_KJLH_CyosaDataRenewal(kind, 0))
    End Sub

    ''' <summary>The structure's fixed-length fields in order, cut from rec at pos.</summary>
    Private Function Fill(Of T As Structure)(s As T, rec As String, ByRef pos As Integer) As T
        ' The structure is boxed once as ValueType so each SetValue writes into the same box.
        ' Passing a plain T would box a fresh copy each time and lose the write.
        Dim o As ValueType = s
        For Each f In GetType(T).GetFields()
            ' Every field must carry MarshalAs, because its SizeConst is the field's length in
            ' characters.
            Dim n = f.GetCustomAttribute(Of MarshalAsAttribute)().SizeConst
            f.SetValue(o, rec.Substring(pos, n).ToCharArray()) : pos += n
        Next
        ' Unboxing returns the filled copy; the caller's s is left unchanged.
        Return CType(o, T)
    End Function
End Class
