' Stand-in for gl_SLCommon32.GL_SLTable (system library): loaders and look-ups over the text tables of the data tree.
' Every table is CP932 text with one record per line (TAB-separated fields, no header); RecordGet counts exactly the
' lines the loaders read. rtn: 0 = OK, -1 = file missing or unreadable, -2 = code not found.
Imports System.IO
Imports System.Text

Namespace gl_SLCommon32

    Friend Module SLText
        Friend ReadOnly Enc As Encoding = Encoding.GetEncoding(932)

        ''' <summary>Text before the first NUL, trimmed.</summary>
        Friend Function Cut(ByVal s As String) As String
            If s Is Nothing Then Return ""
            Dim i As Integer = s.IndexOf(ChrW(0))
            Return If(i >= 0, s.Substring(0, i), s).Trim()
        End Function

        ''' <summary>Field n of a TAB-separated line, NUL-terminated ("" & NUL when absent).</summary>
        Friend Function F(ByVal fs() As String, ByVal n As Integer) As String
            Return If(n < fs.Length, fs(n).Trim(), "") & ChrW(0)
        End Function

        Friend Function Lines(ByVal file As String, ByVal count As Integer) As String()
            Dim l() As String = IO.File.ReadAllLines(file, Enc)
            If count < l.Length Then ReDim Preserve l(Math.Max(count, 0) - 1)
            Return l
        End Function
    End Module

    Public Class GL_SLTable

        ''' <summary>Number of records (lines) in a text table or survey file.</summary>
        Public Function RecordGet(ByRef i_strFile As String, ByRef o_lngCount As Integer, ByRef o_lngRtn As Integer) As Boolean
            o_lngCount = 0 : o_lngRtn = -1
            Try
                If Not File.Exists(i_strFile) Then Return False
                o_lngCount = File.ReadAllLines(i_strFile, Enc).Length
                o_lngRtn = 0
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>System messages: Msg_no, Msg_Lbl, Sys_Msg1 (dialog), Sys_Msg2 (log).</summary>
        Public Function SysMsgGet(ByRef i_strFile As String, ByRef i_lngCount As Integer, ByRef o_tbl As ClsVariable.TBL_SYSMSG_INFO, ByRef o_lngRtn As Integer) As Boolean
            o_lngRtn = -1
            Try
                Dim l() As String = Lines(i_strFile, i_lngCount)
                If o_tbl.Msg Is Nothing OrElse o_tbl.Msg.Length < l.Length Then ReDim Preserve o_tbl.Msg(l.Length - 1)
                For i As Integer = 0 To l.Length - 1
                    Dim fs() As String = l(i).Split(ControlChars.Tab)
                    With o_tbl.Msg(i)
                        .Msg_no = F(fs, 0) : .Msg_Lbl = F(fs, 1) : .Sys_Msg1 = F(fs, 2) : .Sys_Msg2 = F(fs, 3) : .reserved1 = ChrW(0)
                    End With
                Next
                o_tbl.msg_num = l.Length
                o_lngRtn = 0
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Index of message i_strMsgCd; rtn -1 when its log text is empty, -2 when the code is unknown.</summary>
        Public Function SysMsgChg(ByRef i_strMsgCd As String, ByRef i_lngMsgNum As Integer, ByRef i_tbl As ClsVariable.TBL_SYSMSG_INFO, ByRef o_lngIndex As Integer, ByRef o_lngRtn As Integer) As Boolean
            o_lngIndex = 0 : o_lngRtn = -2
            For i As Integer = 0 To i_lngMsgNum - 1
                If Cut(i_tbl.Msg(i).Msg_no) = Trim(i_strMsgCd) Then
                    If Cut(i_tbl.Msg(i).Sys_Msg2) = "" Then o_lngRtn = -1 : Return False
                    o_lngIndex = i : o_lngRtn = 0
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Code master: col_name, Code, cd_jp_name1, cd_jp_name2 (file order kept).</summary>
        Public Function TxtCodeInfoGet(ByRef i_strFile As String, ByRef i_lngCount As Integer, ByRef o_tbl As ClsVariable.TBL_MAS_CODE_TBL, ByRef o_lngRtn As Integer) As Boolean
            o_lngRtn = -1
            Try
                Dim l() As String = Lines(i_strFile, i_lngCount)
                If o_tbl.Code Is Nothing OrElse o_tbl.Code.Length < l.Length Then ReDim Preserve o_tbl.Code(l.Length - 1)
                For i As Integer = 0 To l.Length - 1
                    Dim fs() As String = l(i).Split(ControlChars.Tab)
                    With o_tbl.Code(i)
                        .system_id = ChrW(0) : .system_tbl_no = 0
                        .col_name = F(fs, 0) : .Code = F(fs, 1) : .cd_jp_name1 = F(fs, 2) : .cd_jp_name2 = F(fs, 3)
                        .entry_date = ChrW(0) : .reserved1 = ChrW(0)
                    End With
                Next
                o_tbl.code_num = l.Length
                o_lngRtn = 0
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Index of the first row with this col_name and code (both compared trimmed, before the NUL).</summary>
        Public Function TxtCodeInfoChg(ByRef i_strColName As String, ByRef i_strCd As String, ByRef i_lngCodeNum As Integer, ByRef i_tbl As ClsVariable.TBL_MAS_CODE_TBL, ByRef o_lngIndex As Integer, ByRef o_lngRtn As Integer) As Boolean
            o_lngIndex = 0 : o_lngRtn = -2
            For i As Integer = 0 To i_lngCodeNum - 1
                If Cut(i_tbl.Code(i).col_name) = Trim(i_strColName) AndAlso Cut(i_tbl.Code(i).Code) = Trim(i_strCd) Then
                    o_lngIndex = i : o_lngRtn = 0
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Calendar: input_cd, output_cd, era_name, short_era_name, start_date, end_date (yyyymmdd), chg_year.</summary>
        Public Function TxtCalGet(ByRef i_strFile As String, ByRef i_lngCount As Integer, ByRef o_tbl As ClsVariable.TBL_MAS_CALENDER_INFO, ByRef o_lngRtn As Integer) As Boolean
            o_lngRtn = -1
            Try
                Dim l() As String = Lines(i_strFile, i_lngCount)
                If o_tbl.era Is Nothing OrElse o_tbl.era.Length < l.Length Then ReDim Preserve o_tbl.era(l.Length - 1)
                For i As Integer = 0 To l.Length - 1
                    Dim fs() As String = l(i).Split(ControlChars.Tab)
                    With o_tbl.era(i)
                        .mas_calendar_id = i + 1
                        .input_cd = F(fs, 0) : .output_cd = F(fs, 1) : .era_name = F(fs, 2) : .short_era_name = F(fs, 3)
                        .start_date = F(fs, 4) : .end_date = F(fs, 5) : .chg_year = F(fs, 6) : .reserved1 = ChrW(0)
                    End With
                Next
                o_tbl.era_num = l.Length
                o_lngRtn = 0
                Return True
            Catch
                Return False
            End Try
        End Function
    End Class
End Namespace
