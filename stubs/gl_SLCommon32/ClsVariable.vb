' Stand-in for the structures of gl_SLCommon32.ClsVariable (system library): the in-memory system-message,
' code and calendar tables, the era/Western date records, and the item/class/code-range table entries.
' String fields hold NUL-terminated text; the widths in the comments are those the program repacks to (CP932 bytes).
Imports System.Runtime.InteropServices

Namespace gl_SLCommon32
    Public Class ClsVariable

        ''' <summary>One system message: Msg_no(6) Msg_Lbl(3) Sys_Msg1(128, dialog text) Sys_Msg2(256, log text) reserved1(7).</summary>
        Public Structure TBL_SYSTEM_MSG
            Public Msg_no As String
            Public Msg_Lbl As String
            Public Sys_Msg1 As String
            Public Sys_Msg2 As String
            Public reserved1 As String
        End Structure

        Public Structure TBL_SYSMSG_INFO
            Public msg_num As Integer
            Public Msg() As TBL_SYSTEM_MSG
        End Structure

        ''' <summary>One code-master row: system_id(4) system_tbl_no col_name(31) Code(4) cd_jp_name1(101) cd_jp_name2(101) entry_date(13) reserved1(3).</summary>
        Public Structure TBL_CODE_INFO
            Public system_id As String
            Public system_tbl_no As Integer
            Public col_name As String
            Public Code As String
            Public cd_jp_name1 As String
            Public cd_jp_name2 As String
            Public entry_date As String
            Public reserved1 As String
        End Structure

        Public Structure TBL_MAS_CODE_TBL
            Public code_num As Integer
            Public Code() As TBL_CODE_INFO
        End Structure

        ''' <summary>One era: mas_calendar_id input_cd(3) output_cd(3) era_name(11) short_era_name(2) start_date(13) end_date(13) chg_year(5) reserved1(2).</summary>
        Public Structure TBL_CLS_ERA
            Public mas_calendar_id As Integer
            Public input_cd As String
            Public output_cd As String
            Public era_name As String
            Public short_era_name As String
            Public start_date As String
            Public end_date As String
            Public chg_year As String
            Public reserved1 As String
        End Structure

        Public Structure TBL_MAS_CALENDER_INFO
            Public era_num As Integer
            Public era() As TBL_CLS_ERA
        End Structure

        ''' <summary>Era date: era_cd(2) jp_year(3) month(3) day(3) era_dat(32) reserved1(5).</summary>
        Public Structure ERA_DATA_INFO
            Public era_cd As String
            Public jp_year As String
            Public month_Renamed As String
            Public day_Renamed As String
            Public era_dat As String
            Public reserved1 As String
        End Structure

        ''' <summary>Western date: year(5) month(3) day(3) year_dat(32) reserved1(5).</summary>
        Public Structure YEAR_DATA_INFO
            Public year_Renamed As String
            Public month_Renamed As String
            Public day_Renamed As String
            Public year_dat As String
            Public reserved1 As String
        End Structure

        ' Item, class and code-range master entries: the program only marshals them by size (nothing fills them).
        <StructLayout(LayoutKind.Sequential, Size:=328)> Public Structure TBL_ITEM_TBL
            Public reserved As Integer
        End Structure

        <StructLayout(LayoutKind.Sequential, Size:=288)> Public Structure TBL_CLASS_INFO
            Public reserved As Integer
        End Structure

        <StructLayout(LayoutKind.Sequential, Size:=384)> Public Structure TBL_CODE_RANGE
            Public reserved As Integer
        End Structure
    End Class
End Namespace
