' Builds the descriptor kj_master_tbl_info from the master tables held in memory: era date, item,
' code name, class, code range, calendar, system message, and one error-message set chosen by
' kj_strCyousa_Cd. Each table is written record by record into a new NUL-filled string buffer that
' is pinned with a GCHandle, and the buffer's address and record count go into the descriptor.
' Some tables first pass through byte-array structures, with text cut or padded to a fixed width
' and encoded in code page 932; others are copied as they are. Each pin is held in a module field
' and released only when the next call rebuilds that buffer. The source tables must be filled
' before the call.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Partial Module kj_HFCommon_v08
    '************************************************************************************************
    '* クラス名        :kj_HFCommon_v08                                                             *
    '*                                                                                              *
    '*  機能           :保険者送付全般で使用する関数をまとめたモジュール                            *
    '*                                                                                              *
    '*  作成日時       :2002/10/10                                                                  *
    '*                                                                                              *
    '************************************************************************************************


    ' Pinned handles for the buffers whose addresses are handed to native code. Each one is
    ' kept until the next call replaces that buffer.
    Private kj_ghEraKeep As GCHandle
    ''' <summary>
    ''' Held at module level because the buffer addresses are read through kj_master_tbl_info after
    ''' kj_SetKjMasterTbl returns. Each handle is freed only at the start of its own table's section
    ''' on the next call.
    ''' </summary>
    Private kj_ghItemKeep As GCHandle
    Private kj_ghCdKeep As GCHandle
    Private kj_ghClsKeep As GCHandle
    Private kj_ghCdtKeep As GCHandle
    Private kj_ghCalenKeep As GCHandle
    Private kj_ghSysMKeep As GCHandle
    Private kj_ghErrMKeep As GCHandle

    ''' <summary>
    ''' KjMasterTblInfo構造体設定
    ''' </summary>
    Public Function kj_SetKjMasterTbl(ByRef i_strDate As String, Optional ByRef i_blnClear As Boolean = False) As Boolean
        ' Any exception in the body jumps to ErrorHandler, for example from GetEncoding or
        ' StructureToPtr. The function then returns its default value, False.
        On Error GoTo ErrorHandler

        Dim lp_Index As Integer
        Dim lp_Index1 As Integer
        ' One cursor is used by every section. It starts at a buffer's pinned address and moves
        ' forward by one record size after each StructureToPtr.
        Dim pnt_lng As IntPtr
        Dim lngSize As Integer

        ' The local handles are only passed on to the matching module field. The code name section
        ' allocates straight into kj_ghCdKeep.
        Dim gh_log As GCHandle
        Dim gh_item As GCHandle
        Dim gh_cls As GCHandle
        Dim gh_cdt As GCHandle
        Dim gh_calen As GCHandle
        Dim gh_sysm As GCHandle
        Dim gh_errm As GCHandle

        '初期化
        With kj_HFVariable_v08.gl_era_data_info_tbl_standard
            ' Each field is first filled with NULs to its byte width: 2+3+3+3+32+5 = 48, the
            ' lngSize used for the era buffer below. With a blank date the fields stay like this.
            .era_cd = New String(vbNullChar, 2)
            .jp_year = New String(vbNullChar, 3)
            .month_Renamed = New String(vbNullChar, 3)
            .day_Renamed = New String(vbNullChar, 3)
            .era_dat = New String(vbNullChar, 32)
            .reserved1 = New String(vbNullChar, 5)
        End With
        ' The date is read by position: character 1 is the era code, 2-3 the year, 4-5 the month
        ' and 6-7 the day. Each part is closed with a NUL.
        If Trim(i_strDate) <> "" Then
            With kj_HFVariable_v08.gl_era_data_info_tbl_standard
                ' Example: "A123456" gives era_cd "A"+NUL, jp_year "12"+NUL, month "34"+NUL and
                ' day "56"+NUL. A shorter string gives shorter or empty parts, because Mid does
                ' not fail past the end.
                .era_cd = Mid(i_strDate, 1, 1) + vbNullChar
                .jp_year = Mid(i_strDate, 2, 2) + vbNullChar
                .month_Renamed = Mid(i_strDate, 4, 2) + vbNullChar
                .day_Renamed = Mid(i_strDate, 6, 2) + vbNullChar
                ' era_dat and reserved1 become a single NUL here. The PadRight below widens them
                ' back to 32 and 5 NULs.
                .era_dat = vbNullChar
                .reserved1 = vbNullChar
            End With
        End If

        ' 全ての構造体をMarshalを使いByte変換してパス渡しする

        ''----- 元号データ ----->
        lngSize = 48
        ' The old pin must be released before kj_strEraBuf is replaced, or the previous buffer
        ' would stay pinned with nothing left to free it.
        If kj_ghEraKeep.IsAllocated Then kj_ghEraKeep.Free()
        'ByText変換用
        kj_HFVariable_v08.kj_strEraBuf = New String(vbNullChar, lngSize)
        ' Pinning stops the garbage collector from moving the string, so the address taken from it
        ' stays valid while kj_ghEraKeep holds the pin.
        gh_log = GCHandle.Alloc(kj_HFVariable_v08.kj_strEraBuf, GCHandleType.Pinned)
        kj_ghEraKeep = gh_log
        'ポインタ取得
        pnt_lng = gh_log.AddrOfPinnedObject()
        ' kj_lngEraPnt is the value later copied into era_pnt of the descriptor.
        kj_HFVariable_v08.kj_lngEraPnt = pnt_lng
        'Byte構造体への変換
        With kj_HFVariable_v08.gl_era_data_info_tbl_standard_byte
            ' Left cuts the text to the field width and PadRight fills it out with NULs, so each
            ' string has exactly that many characters before the code page 932 encoding.
            .era_cd = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_HFVariable_v08.gl_era_data_info_tbl_standard.era_cd, 2).PadRight(2, vbNullChar))
            .jp_year = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_HFVariable_v08.gl_era_data_info_tbl_standard.jp_year, 3).PadRight(3, vbNullChar))
            .month_Renamed = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_HFVariable_v08.gl_era_data_info_tbl_standard.month_Renamed, 3).PadRight(3, vbNullChar))
            .day_Renamed = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_HFVariable_v08.gl_era_data_info_tbl_standard.day_Renamed, 3).PadRight(3, vbNullChar))
            .era_dat = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_HFVariable_v08.gl_era_data_info_tbl_standard.era_dat, 32).PadRight(32, vbNullChar))
            .reserved1 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_HFVariable_v08.gl_era_data_info_tbl_standard.reserved1, 5).PadRight(5, vbNullChar))
        End With
        ' fDeleteOld is False because the target is a fresh NUL buffer with no earlier structure
        ' contents to release.
        Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_era_data_info_tbl_standard_byte, pnt_lng, False)
        ''----- 元号データ -----<

        '----- 品名マスタ ----->
        If kj_ghItemKeep.IsAllocated Then kj_ghItemKeep.Free()
        ' Only a positive count builds a buffer. With zero the pin was already released above and
        ' the pointer is set to 0.
        If kj_HFVariable_v08.gl_mas_item_tbl.Item_no > 0 Then
            'メモリ確保
            lngSize = kj_HFVariable_v08.gl_mas_item_tbl.Item_no * 328
            ' The buffer is sized at 328 characters per item; for example, an Item_no of 3 gives
            ' 984. The records are written one after another, each SizeOf(TBL_ITEM_TBL) past the
            ' last.
            kj_HFVariable_v08.kj_strItemBuf = New String(vbNullChar, lngSize)
            gh_item = GCHandle.Alloc(kj_HFVariable_v08.kj_strItemBuf, GCHandleType.Pinned)
            kj_ghItemKeep = gh_item
            'ポインタ取得
            pnt_lng = gh_item.AddrOfPinnedObject
            kj_HFVariable_v08.kj_lngItemPnt = pnt_lng
            'Byte構造体への代入
            For lp_Index = 0 To kj_HFVariable_v08.gl_mas_item_tbl.Item_no - 1
                ' Item records are marshalled straight from gl_mas_item_tbl, without conversion to
                ' a byte structure.
                Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_mas_item_tbl.Item(lp_Index), pnt_lng, False)
                pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(gl_SLCommon32.ClsVariable.TBL_ITEM_TBL)), IntPtr)
            Next lp_Index
        Else
            ' A zero pointer, together with Item_num 0 in the descriptor, marks an empty item
            ' table.
            kj_HFVariable_v08.kj_lngItemPnt = 0
        End If
        '----- 品名マスタ -----<

        ''----- コード名マスタ ----->
        If kj_ghCdKeep.IsAllocated Then kj_ghCdKeep.Free()
        ' The code name table is sized at 264 characters per entry. Unlike the item table, each
        ' entry is first converted into a TBL_CODE_INFO_byte with fixed-width byte fields.
        If kj_DataChkCommon.gl_mas_code_tbl.code_num > 0 Then
            'メモリ確保
            lngSize = kj_DataChkCommon.gl_mas_code_tbl.code_num * 264
            kj_HFVariable_v08.kj_strCdBuf = New String(vbNullChar, lngSize)
            'ポインタ取得
            kj_ghCdKeep = GCHandle.Alloc(kj_HFVariable_v08.kj_strCdBuf, GCHandleType.Pinned)
            pnt_lng = kj_ghCdKeep.AddrOfPinnedObject
            kj_HFVariable_v08.kj_lngCdPnt = pnt_lng
            'コード数
            kj_HFVariable_v08.gl_mas_code_tbl_byte.code_num = kj_DataChkCommon.gl_mas_code_tbl.code_num
            For lp_Index = 0 To kj_DataChkCommon.gl_mas_code_tbl.code_num - 1
                ' ReDim Preserve grows the byte array by one slot per pass and keeps the entries
                ' already converted. Slot lp_Index exists before the With block fills it.
                ReDim Preserve kj_HFVariable_v08.gl_mas_code_tbl_byte.Code(lp_Index)
                'Byte構造体への変換
                With kj_HFVariable_v08.gl_mas_code_tbl_byte.Code(lp_Index)
                    ' The text widths are 4, 31, 4, 101, 101, 13 and 3 bytes. system_tbl_no is
                    ' copied as a value without encoding.
                    .system_id = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).system_id, 4).PadRight(4, vbNullChar))
                    .system_tbl_no = kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).system_tbl_no
                    .col_name = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).col_name, 31).PadRight(31, vbNullChar))
                    .Code = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).Code, 4).PadRight(4, vbNullChar))
                    .cd_jp_name1 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).cd_jp_name1, 101).PadRight(101, vbNullChar))
                    .cd_jp_name2 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).cd_jp_name2, 101).PadRight(101, vbNullChar))
                    .entry_date = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).entry_date, 13).PadRight(13, vbNullChar))
                    .reserved1 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_code_tbl.Code(lp_Index).reserved1, 3).PadRight(3, vbNullChar))
                End With
                ' Each converted entry is written at the cursor, and the cursor then moves on by
                ' the marshalled size of TBL_CODE_INFO_byte.
                Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_mas_code_tbl_byte.Code(lp_Index), pnt_lng, False)
                pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.TBL_CODE_INFO_byte)), IntPtr)
            Next lp_Index
        Else
            ' Zero entries leave the code name pointer at 0. kj_strCdBuf keeps its last contents,
            ' but it is no longer pinned.
            kj_HFVariable_v08.kj_lngCdPnt = 0
        End If
        '----- コード名マスタ -----<

        '----- 収録分類マスタ ----->
        If kj_ghClsKeep.IsAllocated Then kj_ghClsKeep.Free()
        ' Class records are copied as they are, at 288 characters of buffer per record, with the
        ' cursor advancing by SizeOf(TBL_CLASS_INFO).
        If kj_HFVariable_v08.gl_mas_class_tbl.cls_num > 0 Then
            'メモリ確保
            lngSize = kj_HFVariable_v08.gl_mas_class_tbl.cls_num * 288
            kj_HFVariable_v08.kj_strClsBuf = New String(vbNullChar, lngSize)
            gh_cls = GCHandle.Alloc(kj_HFVariable_v08.kj_strClsBuf, GCHandleType.Pinned)
            kj_ghClsKeep = gh_cls
            'ポインタ取得
            pnt_lng = gh_cls.AddrOfPinnedObject
            kj_HFVariable_v08.kj_lngClsPnt = pnt_lng
            'Byte構造体への代入
            For lp_Index = 0 To kj_HFVariable_v08.gl_mas_class_tbl.cls_num - 1
                Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_mas_class_tbl.Cls(lp_Index), pnt_lng, False)
                pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(gl_SLCommon32.ClsVariable.TBL_CLASS_INFO)), IntPtr)
            Next lp_Index
        Else
            ' Zero class records give a 0 pointer in the descriptor.
            kj_HFVariable_v08.kj_lngClsPnt = 0
        End If
        '----- 収録分類マスタ -----<

        '----- 個人コード範囲マスタ ----->
        If kj_ghCdtKeep.IsAllocated Then kj_ghCdtKeep.Free()
        ' Code range records are copied as they are, at 384 characters of buffer per record, with
        ' the cursor advancing by SizeOf(TBL_CODE_RANGE).
        If kj_HFVariable_v08.gl_mas_cd_range_tbl.code_num > 0 Then
            'メモリ確保
            lngSize = kj_HFVariable_v08.gl_mas_cd_range_tbl.code_num * 384
            kj_HFVariable_v08.kj_strCdtBuf = New String(vbNullChar, lngSize)
            gh_cdt = GCHandle.Alloc(kj_HFVariable_v08.kj_strCdtBuf, GCHandleType.Pinned)
            kj_ghCdtKeep = gh_cdt
            'ポインタ取得
            pnt_lng = gh_cdt.AddrOfPinnedObject
            kj_HFVariable_v08.kj_lngCdtPnt = pnt_lng
            'Byte構造体への代入
            For lp_Index = 0 To kj_HFVariable_v08.gl_mas_cd_range_tbl.code_num - 1
                Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_mas_cd_range_tbl.Code(lp_Index), pnt_lng, False)
                pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(gl_SLCommon32.ClsVariable.TBL_CODE_RANGE)), IntPtr)
            Next lp_Index
        Else
            ' Zero code range records give a 0 pointer in the descriptor.
            kj_HFVariable_v08.kj_lngCdtPnt = 0
        End If
        '----- 個人コード範囲マスタ -----<

        ''----- 暦情報 ----->
        If kj_ghCalenKeep.IsAllocated Then kj_ghCalenKeep.Free()
        ' Calendar entries are converted like the code name table, at 56 characters of buffer per
        ' entry.
        If kj_DataChkCommon.gl_mas_calender_info.era_num > 0 Then
            'メモリ確保
            lngSize = kj_DataChkCommon.gl_mas_calender_info.era_num * 56
            kj_HFVariable_v08.kj_strCalenBuf = New String(vbNullChar, lngSize)
            gh_calen = GCHandle.Alloc(kj_HFVariable_v08.kj_strCalenBuf, GCHandleType.Pinned)
            kj_ghCalenKeep = gh_calen
            'ポインタ取得
            pnt_lng = gh_calen.AddrOfPinnedObject
            kj_HFVariable_v08.kj_lngCalenPnt = pnt_lng
            'Byte構造体への代入
            For lp_Index = 0 To kj_DataChkCommon.gl_mas_calender_info.era_num - 1
                ' The byte array grows one slot per pass, as in the code name section.
                ReDim Preserve kj_HFVariable_v08.gl_mas_calender_info_byte.era(lp_Index)
                'Byte構造体への変換
                With kj_HFVariable_v08.gl_mas_calender_info_byte.era(lp_Index)
                    ' mas_calendar_id is copied as a value. The text fields that follow take
                    ' 3+3+11+2+13+13+5+2 = 52 bytes.
                    .mas_calendar_id = kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).mas_calendar_id
                    .input_cd = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).input_cd, 3).PadRight(3, vbNullChar))
                    .output_cd = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).output_cd, 3).PadRight(3, vbNullChar))
                    .era_name = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).era_name, 11).PadRight(11, vbNullChar))
                    .short_era_name = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).short_era_name, 2).PadRight(2, vbNullChar))
                    .start_date = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).start_date, 13).PadRight(13, vbNullChar))
                    .end_date = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).end_date, 13).PadRight(13, vbNullChar))
                    .chg_year = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).chg_year, 5).PadRight(5, vbNullChar))
                    .reserved1 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(kj_DataChkCommon.gl_mas_calender_info.era(lp_Index).reserved1, 2).PadRight(2, vbNullChar))
                End With
                'Byte構造体への代入
                Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_mas_calender_info_byte.era(lp_Index), pnt_lng, False)
                ' The cursor advances by the marshalled size of TBL_CLS_ERA_byte, which is the
                ' type written at each position.
                pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.TBL_CLS_ERA_byte)), IntPtr)
            Next lp_Index

        Else
            ' Zero calendar entries give a 0 pointer in the descriptor.
            kj_HFVariable_v08.kj_lngCalenPnt = 0
        End If
        ''----- 暦情報 -----<

        ''----- システムメッセージマスタ ----->
        If kj_ghSysMKeep.IsAllocated Then kj_ghSysMKeep.Free()
        ' System messages are converted and written at 400 characters of buffer per message.
        If gl_sysmsg_info_tbl.msg_num > 0 Then
            'メモリ確保
            lngSize = gl_sysmsg_info_tbl.msg_num * 400
            kj_HFVariable_v08.kj_strSysMBuf = New String(vbNullChar, lngSize)
            gh_sysm = GCHandle.Alloc(kj_HFVariable_v08.kj_strSysMBuf, GCHandleType.Pinned)
            kj_ghSysMKeep = gh_sysm
            'ポインタ取得
            pnt_lng = gh_sysm.AddrOfPinnedObject
            kj_HFVariable_v08.kj_lngSysMPnt = pnt_lng
            'Byte構造体への代入
            For lp_Index = 0 To gl_sysmsg_info_tbl.msg_num - 1

                ' The byte array grows one slot per pass, as in the earlier converted sections.
                ReDim Preserve kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index)

                ' The byte widths are 6+3+128+256+7 = 400, the same figure used to size the
                ' buffer.
                kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index).Msg_no = System.Text.Encoding.GetEncoding(932).GetBytes(Left(gl_sysmsg_info_tbl.Msg(lp_Index).Msg_no, 6).PadRight(6, vbNullChar))
                kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index).Msg_Lbl = System.Text.Encoding.GetEncoding(932).GetBytes(Left(gl_sysmsg_info_tbl.Msg(lp_Index).Msg_Lbl, 3).PadRight(3, vbNullChar))
                kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index).Sys_Msg1 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(gl_sysmsg_info_tbl.Msg(lp_Index).Sys_Msg1, 128).PadRight(128, vbNullChar))
                kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index).Sys_Msg2 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(gl_sysmsg_info_tbl.Msg(lp_Index).Sys_Msg2, 256).PadRight(256, vbNullChar))
                kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index).reserved1 = System.Text.Encoding.GetEncoding(932).GetBytes(Left(gl_sysmsg_info_tbl.Msg(lp_Index).reserved1, 7).PadRight(7, vbNullChar))

                ' Each converted message is written at the cursor, which then advances by
                ' SizeOf(TBL_SYSTEM_MSG_byte).
                Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.gl_sysmsg_info_tbl_byte.Msg(lp_Index), pnt_lng, False)
                pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.TBL_SYSTEM_MSG_byte)), IntPtr)
            Next lp_Index
        Else
            ' Zero messages give a 0 pointer in the descriptor.
            kj_HFVariable_v08.kj_lngSysMPnt = 0
        End If
        ''----- システムメッセージマスタ -----<

        ''----- ｱﾗｲﾒｯｾｰｼﾞ項目情報(返戻区分不正) ----->
        If kj_ghErrMKeep.IsAllocated Then kj_ghErrMKeep.Free()
        ' kj_strCyousa_Cd picks the error-message set: "1" uses the hs tables, "3" the ki tables
        ' and "2" the se tables. For any other value no error buffer is built, and kj_lngErrMPnt
        ' is not assigned here.
        Select Case kj_HFVariable_v08.kj_strCyousa_Cd
            Case "1"
                If kj_HFVariable_v08.kj_errmsg_info_hs.Err_num > 0 Then
                    ' When i_blnClear is True, each entry's Err_Flg is reset to "0"+NUL in the
                    ' source table before copying. The reset therefore lasts beyond this call.
                    If i_blnClear = True Then
                        'エラー項目チェックフラグ
                        For lp_Index = 0 To kj_HFVariable_v08.kj_errmsg_info_hs.Err_num - 1
                            kj_HFVariable_v08.kj_errmsg_info_hs.Err_Renamed(lp_Index).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" + vbNullChar)
                        Next lp_Index
                    End If
                    'メモリ確保
                    lngSize = kj_HFVariable_v08.kj_errmsg_info_hs.Err_num * 1004
                    ' Each error entry gets 1004 characters. Its buffer block holds one
                    ' CHK_ERR_INFO_STR header followed by its 100 CHK_ERR_ITEM records.
                    kj_HFVariable_v08.kj_strErrMBuf = New String(vbNullChar, lngSize)
                    gh_errm = GCHandle.Alloc(kj_HFVariable_v08.kj_strErrMBuf, GCHandleType.Pinned)
                    kj_ghErrMKeep = gh_errm
                    'ポインタ取得
                    pnt_lng = gh_errm.AddrOfPinnedObject
                    kj_HFVariable_v08.kj_lngErrMPnt = pnt_lng
                    'Byte構造体への代入
                    For lp_Index = 0 To kj_HFVariable_v08.kj_errmsg_info_hs.Err_num - 1
                        ' Header and items are interleaved in the buffer. Entry 0's header is
                        ' followed by items (0,0) to (0,99), then entry 1's header comes, and so
                        ' on.
                        Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.kj_errmsg_info_hs.Err_Renamed(lp_Index), pnt_lng, False)
                        pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.CHK_ERR_INFO_STR)), IntPtr)
                        ' Item rows always run 0 to 99, whatever the entry, so
                        ' kj_errmsg_item_info_hs must have at least 100 columns for each row.
                        For lp_Index1 = 0 To 99
                            Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.kj_errmsg_item_info_hs.Item(lp_Index, lp_Index1), pnt_lng, False)
                            pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.CHK_ERR_ITEM)), IntPtr)
                        Next lp_Index1
                    Next lp_Index
                Else
                    ' Zero error entries give a 0 pointer in the descriptor.
                    kj_HFVariable_v08.kj_lngErrMPnt = 0
                End If

            ' Same layout as case "1", using the ki entry and item tables.
            Case "3"

                If kj_HFVariable_v08.kj_errmsg_info_ki.Err_num > 0 Then
                    If i_blnClear = True Then
                        'エラー項目チェックフラグ
                        For lp_Index = 0 To kj_HFVariable_v08.kj_errmsg_info_ki.Err_num - 1
                            kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(lp_Index).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" + vbNullChar)
                        Next lp_Index
                    End If
                    'メモリ確保
                    lngSize = kj_HFVariable_v08.kj_errmsg_info_ki.Err_num * 1004
                    kj_HFVariable_v08.kj_strErrMBuf = New String(vbNullChar, lngSize)
                    gh_errm = GCHandle.Alloc(kj_HFVariable_v08.kj_strErrMBuf, GCHandleType.Pinned)
                    kj_ghErrMKeep = gh_errm
                    'ポインタ取得
                    pnt_lng = gh_errm.AddrOfPinnedObject
                    kj_HFVariable_v08.kj_lngErrMPnt = pnt_lng
                    'Byte構造体への代入
                    For lp_Index = 0 To kj_HFVariable_v08.kj_errmsg_info_ki.Err_num - 1
                        Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.kj_errmsg_info_ki.Err_Renamed(lp_Index), pnt_lng, False)
                        pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.CHK_ERR_INFO_STR)), IntPtr)
                        For lp_Index1 = 0 To 99
                            Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.kj_errmsg_item_info_ki.Item(lp_Index, lp_Index1), pnt_lng, False)
                            pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.CHK_ERR_ITEM)), IntPtr)
                        Next lp_Index1
                    Next lp_Index
                Else
                    kj_HFVariable_v08.kj_lngErrMPnt = 0
                End If
            ' Same layout as case "1", using the se entry and item tables.
            Case "2"

                If kj_HFVariable_v08.kj_errmsg_info_se.Err_num > 0 Then
                    If i_blnClear = True Then
                        'エラー項目チェックフラグ
                        For lp_Index = 0 To kj_HFVariable_v08.kj_errmsg_info_se.Err_num - 1
                            kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(lp_Index).Err_Flg = System.Text.Encoding.GetEncoding(932).GetBytes("0" + vbNullChar)
                        Next lp_Index
                    End If
                    'メモリ確保
                    lngSize = kj_HFVariable_v08.kj_errmsg_info_se.Err_num * 1004
                    kj_HFVariable_v08.kj_strErrMBuf = New String(vbNullChar, lngSize)
                    gh_errm = GCHandle.Alloc(kj_HFVariable_v08.kj_strErrMBuf, GCHandleType.Pinned)
                    kj_ghErrMKeep = gh_errm
                    'ポインタ取得
                    pnt_lng = gh_errm.AddrOfPinnedObject
                    kj_HFVariable_v08.kj_lngErrMPnt = pnt_lng
                    'Byte構造体への代入
                    For lp_Index = 0 To kj_HFVariable_v08.kj_errmsg_info_se.Err_num - 1
                        Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.kj_errmsg_info_se.Err_Renamed(lp_Index), pnt_lng, False)
                        pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.CHK_ERR_INFO_STR)), IntPtr)
                        For lp_Index1 = 0 To 99
                            Runtime.InteropServices.Marshal.StructureToPtr(kj_HFVariable_v08.kj_errmsg_item_info_se.Item(lp_Index, lp_Index1), pnt_lng, False)
                            pnt_lng = CType(pnt_lng.ToInt64 + Marshal.SizeOf(GetType(kj_HFVariable_v08.CHK_ERR_ITEM)), IntPtr)
                        Next lp_Index1
                    Next lp_Index
                Else
                    kj_HFVariable_v08.kj_lngErrMPnt = 0
                End If

        End Select
        ''----- ｱﾗｲﾒｯｾｰｼﾞ項目情報 -----<

        ''----- マスターテーブル ----->
        With kj_HFVariable_v08.kj_master_tbl_info
            ' The descriptor gets each table's pointer set above together with the count read from
            ' the same source table. A count of 0 is paired with a 0 pointer.
            .era_pnt = kj_HFVariable_v08.kj_lngEraPnt
            .Item_num = kj_HFVariable_v08.gl_mas_item_tbl.Item_no
            .item_pnt = kj_HFVariable_v08.kj_lngItemPnt
            .code_num = kj_DataChkCommon.gl_mas_code_tbl.code_num
            .code_pnt = kj_HFVariable_v08.kj_lngCdPnt
            .clas_num = kj_HFVariable_v08.gl_mas_class_tbl.cls_num
            .clas_pnt = kj_HFVariable_v08.kj_lngClsPnt

            .codt_num = kj_HFVariable_v08.gl_mas_cd_range_tbl.code_num
            .codt_pnt = kj_HFVariable_v08.kj_lngCdtPnt

            .cale_num = kj_DataChkCommon.gl_mas_calender_info.era_num
            .cale_pnt = kj_HFVariable_v08.kj_lngCalenPnt
            .sysm_num = gl_sysmsg_info_tbl.msg_num
            .sysm_pnt = kj_HFVariable_v08.kj_lngSysMPnt
            ' The error count follows the same kj_strCyousa_Cd choice as the buffer. The two
            ' therefore describe the same hs, ki or se set.
            Select Case kj_HFVariable_v08.kj_strCyousa_Cd
                Case "1"
                    .errm_num = kj_HFVariable_v08.kj_errmsg_info_hs.Err_num
                Case "3"
                    .errm_num = kj_HFVariable_v08.kj_errmsg_info_ki.Err_num
                Case "2"
                    .errm_num = kj_HFVariable_v08.kj_errmsg_info_se.Err_num
                ' For an unmatched code errm_num keeps whatever value it already held.
                Case Else

            End Select
            ' errm_pnt is copied in every case, including the unmatched one.
            .errm_pnt = kj_HFVariable_v08.kj_lngErrMPnt

        End With
        ''----- マスターテーブル -----<

        Return True
' Reached only through On Error, because the normal path returns True above. The failure is logged
' through gl_Com.VbErrorVB6, with the log path built from kj_strIniLogDir, a backslash and
' kj_strIniSysLog. Pins made before the failure stay in their module fields until the next call.
ErrorHandler:

        '   エラー時の処理
        '   エラーメッセージ表示
        kj_HFVariable_v08.gl_Com.VbErrorVB6(kj_HFVariable_v08.kj_strIniPgName, kj_HFVariable_v08.kj_strIniLogDir & "\" & kj_HFVariable_v08.kj_strIniSysLog, _
                       "kj_SetKjMasterTbl", "KjMasterTblInfo構造体設定", "KjMasterTblInfo構造体設定", Err.Number, _
                       Err.Description & "(kj_SetKjMasterTbl)")
    End Function

End Module
