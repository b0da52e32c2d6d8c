Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' 保険者送付全般で共有する変数・定数・構造体と、ネイティブDLL関数の入口。
''' Module members are Shared, so every variable declared below exists once per process. The native
''' suite DLLs and the Windows API have managed stand-ins (stubs/); the functions at the end of this
''' module hand the calls on to them with the addresses kept as IntPtr.
''' </summary>
Module kj_HFVariable_v08

    '----------------------------------
    ' 定数
    '----------------------------------
    'プロセス実行中（GetExitCodeProcess の戻り）
    Public Const STILL_ACTIVE_ As Integer = &H103
    'CSV 区切り文字
    Public Const gl_kanma As String = ","
    'システムログ出力区分（kj_SystemLog → WriteSystemLogVB6）
    Public Const gl_LOG_NORMAL As Integer = 1
    ''' <summary>
    ''' The values 1, 2 and 4 are each a single distinct bit, so no two log kinds share a value and
    ''' each can be matched by plain equality.
    ''' </summary>
    Public Const gl_LOG_ERROR As Integer = 2
    Public Const gl_LOG_START As Integer = 4
    ''' <summary>
    ''' 帳票印刷の状態（kj_PRCommon.kj_Print* が返す o_lngStatus）。Each name stands for one of the
    ''' KJ_PRT_RTN_* codes the print code returns, so kj_PrintReport finds a Case for every result.
    ''' </summary>
    Public Const gl_PR_SUCCESS As Integer = KJ_PRT_RTN_SUCCESS
    ''' <summary>
    ''' Each gl_PR_* takes the value of the KJ_PRT_RTN_* code on its own line, whatever its name
    ''' says. gl_PR_NODATA holds the file I/O code, gl_PR_NOFUNDS the common error and
    ''' gl_PR_MASSOVER the print error. They can serve as Case labels only because every
    ''' KJ_PRT_RTN_* they name is itself a constant.
    ''' </summary>
    Public Const gl_PR_NODATA As Integer = KJ_PRT_RTN_ERR_FILEIO
    Public Const gl_PR_INVALIDPARAM As Integer = KJ_PRT_RTN_PARAM_ERR
    Public Const gl_PR_NOFUNDS As Integer = KJ_PRT_RTN_COMMON_ERR
    ''' <summary>
    ''' If two KJ_PRT_RTN_* codes ever had the same value, two of these constants would too, and a
    ''' Select Case over them would run only the first matching Case.
    ''' </summary>
    Public Const gl_PR_UNMATCHCHAR As Integer = KJ_PRT_RTN_ERR_INVALID_DATA
    Public Const gl_PR_PRINTTERMINATE As Integer = KJ_PRT_RTN_PRINT_CANCEL
    Public Const gl_PR_MASSOVER As Integer = KJ_PRT_RTN_PRINT_ERR
    Public Const gl_PR_LOADFORMAT As Integer = KJ_PRT_RTN_WRINIT_ERR

    '----------------------------------
    ' 共通ライブラリ
    '----------------------------------
    Public gl_Com As gl_Common32.GL_CommonVB6
    ''' <summary>
    ''' gl_SLT, like gl_Com above, has no New, so it stays Nothing until some code assigns it.
    ''' Reaching one of its members before then throws NullReferenceException.
    ''' </summary>
    Public gl_SLT As gl_SLCommon32.GL_SLTable
    '元号・年齢変換、ファイルバージョン取得（生成する箇所がないため宣言時に生成）
    Public gl_SLD As New gl_SLCommon32.GL_SLDate
    ''' <summary>
    ''' gl_SLD and gl_SLL are built by the module's field initializers. These run once, the first
    ''' time any member of this module is touched, so both objects exist before any caller can use
    ''' them and are shared by the whole process.
    ''' </summary>
    Public gl_SLL As New gl_SLCommon32.GL_SLLibInfo

    ''' <summary>
    ''' Three ERA_DATA_INFO fields of the same type sit side by side, so each can hold its own era
    ''' table. Only the _standard one has a Byte counterpart (gl_era_data_info_tbl_standard_byte)
    ''' for the native side.
    ''' </summary>
    Public gl_era_data_info_tbl As gl_SLCommon32.ClsVariable.ERA_DATA_INFO
    Public gl_era_data_info_tbl_standard As gl_SLCommon32.ClsVariable.ERA_DATA_INFO
    Public gl_era_data_info_tbl_birth As gl_SLCommon32.ClsVariable.ERA_DATA_INFO
    Public gl_year_data_info_tbl As gl_SLCommon32.ClsVariable.YEAR_DATA_INFO
    ''' <summary>
    ''' Each TBL_MAS_* table pairs a count field with its array (see the structures below). The
    ''' count is not tied to the array's length, so filling code has to set both.
    ''' </summary>
    Public gl_mas_item_tbl As TBL_MAS_ITEM_TBL
    Public gl_mas_class_tbl As TBL_MAS_CLASS_TBL
    Public gl_mas_cd_range_tbl As TBL_MAS_CD_RANGE_TBL
    'マスタのネイティブ受け渡し用（Byte 変換後）
    Public gl_era_data_info_tbl_standard_byte As ERA_DATA_INFO_byte
    ''' <summary>
    ''' TBL_MAS_CODE_TBL_byte carries code_num beside its array. The calender and sysmsg byte tables
    ''' carry only an array; kj_master_tbl has cale_num and sysm_num fields next to their addresses.
    ''' </summary>
    Public gl_mas_code_tbl_byte As TBL_MAS_CODE_TBL_byte
    Public gl_mas_calender_info_byte As TBL_MAS_CALENDER_INFO_byte
    Public gl_sysmsg_info_tbl_byte As TBL_SYSMSG_INFO_byte

    '----------------------------------
    ' INIファイル
    '----------------------------------
    Public KJ_strIniFile As String
    ''' <summary>
    ''' Like every String field in this module, this starts as Nothing. &amp; and Len treat Nothing
    ''' as zero length, but .Length, .Trim or .Substring on it throw until a value is assigned. VB
    ''' names are case-insensitive, so KJ_strIniFile above and a reference written kj_strIniFile are
    ''' the same field.
    ''' </summary>
    Public kj_strKJ As String                   'データのルートパス
    Public kj_strPgName As String
    '[SYS]
    Public kj_strIniSysName As String
    ''' <summary>
    ''' kj_strIniPgName and kj_strPgName above are separate fields, so assigning one leaves the
    ''' other unchanged.
    ''' </summary>
    Public kj_strIniPgName As String
    '[DIR]
    Public kj_strIniBinDir As String
    ''' <summary>
    ''' Each [DIR] key gets its own String. Nothing in this module joins them with kj_strKJ or with
    ''' a file name, so full paths are built by the code that reads these.
    ''' </summary>
    Public kj_strIniDatDir As String
    Public kj_strIniInDatDir As String
    Public kj_strIniOutDatDir As String
    Public kj_strIniLogDir As String
    Public kj_strIniTxtDbDir As String
    Public kj_strIniErrMsgDir As String
    Public kj_strIniWRDir As String
    '[LOG]
    Public kj_strIniSysLog As String
    ''' <summary>
    ''' The three DatRead logs end in HS, SE and KI. This is the same three-way split as the hs_,
    ''' se_ and ki_ record structures below and the three codes kept in kj_strCyousa_Cd.
    ''' </summary>
    Public kj_strIniLstPrintLog As String
    Public kj_strIniFileReadErrLog As String
    Public kj_strIniDatReadHSLog As String
    Public kj_strIniDatReadSELog As String
    Public kj_strIniDatReadKILog As String
    '[FLG]
    Public kj_strIniUserType As String
    ''' <summary>
    ''' These flags are kept as Strings, so they compare against text such as "1". Under Option
    ''' Strict, comparing them with a numeric literal needs an explicit conversion.
    ''' </summary>
    Public kj_strIniDbType As String
    '[NAME]
    Public kj_strIniSysMsg As String
    ''' <summary>
    ''' The ErrMsg HS/SE/KI names follow the same split as the kj_errmsg_info_hs/_se/_ki tables
    ''' below, and the CyosaDat HS/SE/KI names follow the three record families.
    ''' </summary>
    Public kj_strIniCodeInfo As String
    Public kj_strIniCalendarInfo As String
    Public kj_strIniHokensyaInfo As String
    Public kj_strIniErrMsgHS As String
    Public kj_strIniErrMsgSE As String
    Public kj_strIniErrMsgKI As String
    Public kj_strIniCyosaDatHS As String
    Public kj_strIniCyosaDatSE As String
    Public kj_strIniCyosaDatKI As String
    '[LIST]
    Public kj_strIniLstCyosahyoHsHf As String
    ''' <summary>
    ''' [LIST] has eight names and [WR] below has eight matching stems (CyosahyoHs/Se/Ki,
    ''' TenpuKen/Se/Ki, EntryAllSe/Ki), one [WR] entry for each [LIST] entry.
    ''' </summary>
    Public kj_strIniLstCyosahyoSeHf As String
    Public kj_strIniLstCyosahyoKiHf As String
    Public kj_strIniLstTenpuKenHf As String
    Public kj_strIniLstTenpuSeHf As String
    Public kj_strIniLstTenpuKiHf As String
    Public kj_strIniLstEntryAllSeHf As String
    Public kj_strIniLstEntryAllKiHf As String
    '[WR]
    Public kj_strIniWrCyosahyoHsHF As String
    ''' <summary>
    ''' Some [WR] names end in HF and others in Hf. Because VB identifiers ignore case, a reference
    ''' spelled either way binds to the field declared here.
    ''' </summary>
    Public kj_strIniWrCyosahyoSeHF As String
    Public kj_strIniWrCyosahyoKiHF As String
    Public kj_strIniWrTenpuKenHf As String
    Public kj_strIniWrTenpuSeHf As String
    Public kj_strIniWrTenpuKiHf As String
    Public kj_strIniWrEntryAllSeHf As String
    Public kj_strIniWrEntryAllKiHf As String
    '[VERSION]
    Public kj_strIniVerExeMenu As String
    ''' <summary>
    ''' Version values are Strings, so any comparison between them is a text comparison, in which
    ''' "10" sorts before "9".
    ''' </summary>
    Public kj_strIniVerExeDatRead As String
    Public kj_strIniVerDllCommon As String
    Public kj_strIniVerDllHfLib As String
    Public kj_strIniVerDllHsDatChk As String
    Public kj_strIniVerDllKiDatChk As String
    Public kj_strIniVerDllSeDatChk As String
    '[EXE]
    Public kj_strIniDatReadHfExe As String
    '[VAL]
    Public kj_strIniValNendoW As String          '年度（和暦）
    ''' <summary>
    ''' Year values are text too. Under Option Strict any arithmetic needs an explicit CInt or
    ''' Integer.Parse, and CInt("") throws InvalidCastException if the value was never loaded.
    ''' </summary>
    Public kj_strIniValNendoS As String          '年（西暦）
    Public kj_strIniValNengo As String
    Public kj_strIniValNengoName As String
    Public kj_strIniValNengoKanji As String      'INIからは読まない
    Public kj_strIniValUsedYear As String
    Public kj_strIniValUserKbn As String
    ''' <summary>
    ''' kj_hoken_no_tbl.hoken_cod holds 都道府県2桁 followed by 保険者番号3桁. If these two fields hold 2 and 3
    ''' digits, joining them gives the same 5-character key, e.g. "13" &amp; "001" gives "13001".
    ''' </summary>
    Public kj_strIniValTodoufukenNo As String
    Public kj_strIniValTodoufukenName As String
    Public kj_strIniValHokensyaNo As String
    Public kj_strIniValHokensyaName As String
    Public kj_strIniValHokensyaKbn As String
    Public kj_strIniValHokensyaSyu As String     'INIからは読まない（"1"/"2"）
    Public kj_strIniValHihokensyaKibo As String
    Public kj_strIniValHokenTaisyo As String
    Public kj_strIniValSetaiTaisyo As String
    Public kj_strIniValKumiaTaisyo As String
    Public kj_strIniValMstGun As String
    Public kj_strIniValRoujinAge As String
    Public kj_strIniValIryoFuka As String
    ''' <summary>
    ''' Each charge value (Iryo, Kaigo, Koki) has a matching *Last field. The two are independent
    ''' strings, so updating one does not update its partner.
    ''' </summary>
    Public kj_strIniValIryoFukaLast As String
    Public kj_strIniValKaigoFuka As String
    Public kj_strIniValKaigoFukaLast As String
    Public kj_strIniValKokiFuka As String
    Public kj_strIniValKokiFukaLast As String
    Public kj_strIniValKisoKoujyo As String
    Public kj_strIniValNenkin As String
    Public kj_strIniValNohinDatHS As String
    Public kj_strIniValNohinDatSE As String
    Public kj_strIniValNohinDatKI As String

    '----------------------------------
    ' メッセージ・作業状態
    '----------------------------------
    Public kj_strMsgCd As String
    ''' <summary>
    ''' The message code and its three insert strings are shared module state. Values set for one
    ''' message stay until overwritten, so a later message that uses fewer inserts still sees the
    ''' earlier ones unless they are cleared.
    ''' </summary>
    Public kj_strMsgX As String
    Public kj_strMsgY As String
    Public kj_strMsgZ As String
    ''' <summary>
    ''' MsgBoxResult values run from OK = 1 to No = 7, so they fit in a Short. MsgBoxResult is
    ''' Integer-based, so storing one here needs an explicit CShort under Option Strict.
    ''' </summary>
    Public kj_intMsgRtn As Short                 'DispMsgBoxVB6 の戻り（MsgBoxResult）
    ''' <summary>
    ''' Integer matches the return type of every native wrapper at the end of this module.
    ''' </summary>
    Public kj_lngDllRtn As Integer

    Public kj_strCyousa_Cd As String             '調査票区分 "1":保険者票 "2":世帯票 "3":組合員票
    Public kj_lngSagyouKbn As Integer            '作業区分 1～5
    Public kj_lngSagyouColor As Integer
    Public kj_strSagyouName As String
    ''' <summary>
    ''' Each kj_strTarget* field holds one selection at a time. Choosing another kind or file
    ''' overwrites it, so code that still needs the previous value must copy it first.
    ''' </summary>
    Public kj_strTargetCyosaDat As String
    Public kj_strTargetNohinDate As String
    Public kj_strTargetNohinFile As String
    Public kj_strTargetDatReadLog As String
    Public kj_strTargetListName As String
    ''' <summary>
    ''' kj_data_result_tbl.rec_no is an 11-character field and KJLH_CyosaDataGet takes recNo as a
    ''' String, so a record number taken from a result row can be held here as text.
    ''' </summary>
    Public kj_strRec_No As String
    Public kj_strFile As String
    Public kj_lngFileKnd As Integer              '0:ファイル選択 1:保存場所選択
    Public kj_strKeyHokensyaNo As String
    Public kj_strKeyHokensyaName As String
    ''' <summary>
    ''' Valid only from 0 to UBound(kj_hokensya_kanri_tbl_rec.dat). dat is Nothing until it is
    ''' ReDim'd, so indexing with this value before then throws.
    ''' </summary>
    Public kj_lngKeySeq As Integer               'kj_hokensya_kanri_tbl_rec.dat の添字
    ''' <summary>
    ''' False until set. As a module field, it keeps its value across calls for the life of the
    ''' process.
    ''' </summary>
    Public kj_blnKJMasterTbl As Boolean
    '履歴
    Public kj_lngMaxSeq As Integer
    ''' <summary>
    ''' Both are Integers like the SEQ field of each *_history_format record, and both start at 0.
    ''' </summary>
    Public kj_lngNowIdx As Integer
    '頁
    Public kj_lngRow As Integer
    Public kj_lngRow_All As Integer
    'エラー箇所
    Public kj_lngTargetSs As Integer
    ''' <summary>
    ''' These are two independent (Ss, Row, Col) triples, the plain one and the Jyufuku one. Setting
    ''' one triple leaves the other as it was, and both start at 0.
    ''' </summary>
    Public kj_lngTargetRow As Integer
    Public kj_lngTargetCol As Integer
    Public kj_lngTargetSsJyufuku As Integer
    Public kj_lngTargetSsJyufukuRow As Integer
    Public kj_lngTargetSsJyufukuCol As Integer
    '組合員票
    Public kj_strK50_ErrCheck_Flg As String
    ''' <summary>
    ''' Both are Strings with no fixed width, unlike the 2-character K_50 field of
    ''' ki_details_format.
    ''' </summary>
    Public kj_strK50_Workdata As String
    Public kj_ki_Age_Honnin As String
    ''' <summary>
    ''' kj_ki_Age, kj_se_Age and their _ini twins are dynamic arrays that stay Nothing until ReDim,
    ''' and UBound on Nothing throws. se_history_format and ki_history_format also carry an AGE()
    ''' String array for each history entry.
    ''' </summary>
    Public kj_ki_Age() As String
    Public kj_ki_Age_ini() As String
    Public kj_se_Age() As String
    Public kj_se_Age_ini() As String
    ''' <summary>
    ''' 年齢チェック（kj_HFCommon_v08.kumiai_err_chk）の作業域。
    ''' </summary>
    Public schen_ki_age As String
    ''' <summary>
    ''' These are shared work fields. Each run of the check overwrites them, so they hold only the
    ''' latest values.
    ''' </summary>
    Public schen_ki_seireki As String
    Public schen_ki_year As String

    ''' <summary>
    ''' ネイティブ関数へ渡すマスタの領域とそのアドレス（kj_SetKjMasterTbl）。The buffers are kept
    ''' here so the strings stay referenced while their addresses are in kj_master_tbl_info.
    ''' </summary>
    Public kj_strEraBuf As String
    Public kj_strItemBuf As String
    Public kj_strCdBuf As String
    Public kj_strClsBuf As String
    Public kj_strCdtBuf As String
    Public kj_strCalenBuf As String
    Public kj_strSysMBuf As String
    Public kj_strErrMBuf As String
    ''' <summary>
    ''' Every *Pnt starts as IntPtr.Zero. Each one pairs with the *Buf of the same stem (Era, Item,
    ''' Cd, Cls, Cdt, Calen, SysM, ErrM) and with one of the eight address fields of kj_master_tbl
    ''' (era_pnt through errm_pnt).
    ''' </summary>
    Public kj_lngEraPnt As IntPtr
    Public kj_lngItemPnt As IntPtr
    Public kj_lngCdPnt As IntPtr
    Public kj_lngClsPnt As IntPtr
    Public kj_lngCdtPnt As IntPtr
    Public kj_lngCalenPnt As IntPtr
    Public kj_lngSysMPnt As IntPtr
    Public kj_lngErrMPnt As IntPtr
    ''' <summary>
    ''' kj_KI_DataChk receives this ByRef but copies it into unmanaged memory and reads nothing
    ''' back, so the record keeps its values after the check.
    ''' </summary>
    Public kj_master_tbl_info As kj_master_tbl

    '----------------------------------
    ' 調査票レコード
    '----------------------------------
    Public kj_header_rec As header_rec
    ''' <summary>
    ''' Assigning one structure to another copies the fields, but each Char() field is a reference.
    ''' After kj_header_ini_rec = kj_header_rec, both records share the same arrays, and writing
    ''' into one shows in the other unless the arrays are cloned.
    ''' </summary>
    Public kj_header_ini_rec As header_rec
    ''' <summary>
    ''' header_rec_byte has the same field order and widths as header_rec, so converting between
    ''' them goes field by field over 50 bytes.
    ''' </summary>
    Public kj_header_rec_byte As header_rec_byte
    '保険者票
    Public kj_hs_details_rec As hs_details_format
    ''' <summary>
    ''' Same type as kj_hs_details_rec. The array-sharing rule noted for the header applies here,
    ''' and to every *_ini_rec below.
    ''' </summary>
    Public kj_hs_details_ini_rec As hs_details_format
    ''' <summary>
    ''' Dynamic array, Nothing until ReDim. Each element carries a SEQ followed by a full header and
    ''' hs details.
    ''' </summary>
    Public kj_hs_history_rec() As hs_history_format
    '世帯票
    Public kj_se_details_rec As se_details_format
    Public kj_se_details_ini_rec As se_details_format
    ''' <summary>
    ''' An array of whole 世帯票 details records, separate from the single kj_se_details_rec, so
    ''' filling one does not change the other.
    ''' </summary>
    Public kj_se_details_All_rec() As se_details_format
    ''' <summary>
    ''' ReDim kj_se_private_rec(12) gives the 13 members that follow the details. 13 × 67 = 871
    ''' bytes, so a full 世帯票 is 50 + 934 + 871 = 1855 bytes.
    ''' </summary>
    Public kj_se_private_rec() As se_private_format
    Public kj_se_private_ini_rec() As se_private_format
    Public kj_se_history_rec() As se_history_format
    '組合員票
    Public kj_ki_details_rec As ki_details_format
    Public kj_ki_details_ini_rec As ki_details_format
    Public kj_ki_private_rec As ki_private_format
    Public kj_ki_private_ini_rec As ki_private_format
    ''' <summary>
    ''' ReDim kj_ki_private_rec2(11) gives the 12 entries that follow the 本人部, 12 × 7 = 84 bytes.
    ''' </summary>
    Public kj_ki_private_rec2() As ki_private_format2
    Public kj_ki_private_ini_rec2() As ki_private_format2
    Public kj_ki_history_rec() As ki_history_format
    Public kj_ki_details_rec_byte As ki_details_format_byte
    Public kj_ki_private_rec_byte As ki_private_format_byte
    ''' <summary>
    ''' The Byte twins have the same field widths as the Char versions above them. The single
    ''' private record and the array are kept apart, as in the Char forms.
    ''' </summary>
    Public kj_ki_private_rec2_byte() As ki_private_format2_byte
    'チェックエラーメッセージ
    Public kj_errmsg_info_hs As TBL_ERRMSG_INFO
    ''' <summary>
    ''' There is one error table per record kind (hs, se, ki), each paired with an item table of the
    ''' same suffix below.
    ''' </summary>
    Public kj_errmsg_info_se As TBL_ERRMSG_INFO
    Public kj_errmsg_info_ki As TBL_ERRMSG_INFO
    Public kj_errmsg_item_info_hs As TBL_ERRMSG_ITEM_INFO
    Public kj_errmsg_item_info_se As TBL_ERRMSG_ITEM_INFO
    Public kj_errmsg_item_info_ki As TBL_ERRMSG_ITEM_INFO
    '保険者情報・保険者管理・検索
    Public kj_hoken_tbl_rec As kj_hoken_tbl
    ''' <summary>
    ''' This is the table kj_lngKeySeq indexes. hoken_num and the length of dat are separate values.
    ''' </summary>
    Public kj_hokensya_kanri_tbl_rec As kj_hokensya_kanri_tbl
    ''' <summary>
    ''' Its four count arrays stay Nothing until Initialize is called on this field.
    ''' </summary>
    Public kj_ken_tenpusyo_tbl_rec As kj_ken_tenpusyo_tbl
    Public kj_search_key_tbl_rec As kj_search_key_tbl
    ''' <summary>
    ''' Three separate arrays of the same 64-byte result type, so filling the search results does
    ''' not touch the list or print rows.
    ''' </summary>
    Public kj_data_result_rec() As kj_data_result_tbl
    Public kj_list_rec() As kj_data_result_tbl
    Public kj_print_rec() As kj_data_result_tbl

    '----------------------------------
    ' 調査票レコード（文字項目は Char 配列、1文字1バイト）
    '----------------------------------
    ''' <summary>
    ''' 調査票データのヘッダー部（50桁）。全調査票の先頭。
    ''' </summary>
    Public Structure header_rec
        ''' <summary>
        ''' Byte offsets within the 50-byte header: H_Year 0–3, H_Record 4–13, H_Make_date 14–21,
        ''' five one-byte flags at 22–26, H_Make_time1 27–32, H_Reserved01 33–34, H_Del_flg 35,
        ''' H_Reserved02 36, A_22 37–38, A_23 39–49. Field order is byte order, so reordering or
        ''' resizing a field moves everything after it.
        ''' </summary>
        <VBFixedString(4), MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public H_Year() As Char
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Public H_Record() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public H_Make_date() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Chosa_knd() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Make_kbn() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Err_Flg() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Ret_Flg() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Punch_Flg() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public H_Make_time1() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public H_Reserved01() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Del_flg() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Reserved02() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public A_22() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public A_23() As Char
    End Structure

    Public Structure header_rec_byte
        ''' <summary>
        ''' This is a field-for-field twin of header_rec with Byte arrays. Both must change
        ''' together, or the two stop describing the same 50 bytes.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public H_Year() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Public H_Record() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public H_Make_date() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Chosa_knd() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Make_kbn() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Err_Flg() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Ret_Flg() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Punch_Flg() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public H_Make_time1() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public H_Reserved01() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Del_flg() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public H_Reserved02() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public A_22() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public A_23() As Byte
    End Structure

    ''' <summary>
    ''' 保険者票の明細部（412桁）。T_15 はない。
    ''' </summary>
    Public Structure hs_details_format
        ''' <summary>
        ''' Offsets: H_01 0–1, H_02 2–4, H_03 5–6. K_nn starts at 7 + 7 × (n − 1), so K_20 is
        ''' 140–146. I_nn starts at 147 + 7 × (n − 1), so I_16 is 252–258. In a whole record all of
        ''' these shift by the 50-byte header.
        ''' </summary>
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public H_01() As Char
        <VBFixedString(3), MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public H_02() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public H_03() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_01() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_02() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_03() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_04() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_05() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_06() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_07() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_08() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_09() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_10() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_11() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_12() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_13() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_14() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_15() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_16() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_17() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_18() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_19() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public K_20() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_01() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_02() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_03() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_04() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_05() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_06() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_07() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_08() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_09() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_10() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_11() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_12() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_13() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_14() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_15() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public I_16() As Char
        ''' <summary>
        ''' T_01 through T_14 start at 259 and step by 7, so T_14 is 350–356. With no T_15, T_16
        ''' follows at 357–363, giving 15 T fields, 105 bytes.
        ''' </summary>
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_01() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_02() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_03() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_04() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_05() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_06() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_07() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_08() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_09() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_10() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_11() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_12() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_13() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_14() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public T_16() As Char
        ''' <summary>
        ''' H_04 to H_07 are 12 bytes each at 364, 376, 388 and 400, ending at 411, for 412 bytes in
        ''' all.
        ''' </summary>
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public H_04() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public H_05() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public H_06() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public H_07() As Char
    End Structure

    ''' <summary>
    ''' 世帯票の明細部（934桁）。A_13, A_14, A_18, A_19, A_15, A_16 の順で並ぶ。
    ''' </summary>
    Public Structure se_details_format
        ''' <summary>
        ''' Offsets: A_01 0–1, A_02 2–4, A_03 5–6, A_04 7, A_05 8–13, then the one-byte A_06, A_07,
        ''' A_08, A_09 and A_11 at 14–18.
        ''' </summary>
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public A_01() As Char
        <VBFixedString(3), MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public A_02() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public A_03() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_04() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_05() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_06() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_07() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_08() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_09() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_11() As Char
        ''' <summary>
        ''' A_13, A_14, A_18, A_19, A_15 and A_16 are 6 bytes each at 19, 25, 31, 37, 43 and 49.
        ''' A_20 is at 55, A_21 at 56 and A_17 at 57–58, so B_01 starts at 59.
        ''' </summary>
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_13() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_14() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_18() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_19() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_15() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public A_16() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_20() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public A_21() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public A_17() As Char
        ''' <summary>
        ''' Each B group of ten fields (11, 11, 9, 9, 12, 8, 12, 12, 9, 12) is 105 bytes: B_01
        ''' starts at 59, B_21 at 164 and B_41 at 269.
        ''' </summary>
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public B_01() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public B_02() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_03() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_04() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_05() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public B_06() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_07() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_08() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_09() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_10() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public B_21() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public B_22() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_23() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_24() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_25() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public B_26() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_27() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_28() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_29() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_30() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public B_41() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public B_42() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_43() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_44() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_45() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public B_46() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_47() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_48() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public B_49() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public B_50() As Char
        ''' <summary>
        ''' Each E group has nine fields (93 bytes) and no E_10, E_30 or E_50: E_01 starts at 374,
        ''' E_21 at 467 and E_41 at 560.
        ''' </summary>
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public E_01() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public E_02() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_03() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_04() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_05() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public E_06() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_07() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_08() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_09() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public E_21() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public E_22() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_23() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_24() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_25() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public E_26() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_27() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_28() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_29() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public E_41() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public E_42() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_43() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_44() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_45() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public E_46() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_47() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public E_48() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public E_49() As Char
        ''' <summary>
        ''' The C groups use the same nine-field, 93-byte pattern as E: C_01 at 653, C_21 at 746,
        ''' C_41 at 839.
        ''' </summary>
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public C_01() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public C_02() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_03() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_04() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_05() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public C_06() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_07() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_08() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_09() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public C_21() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public C_22() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_23() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_24() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_25() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public C_26() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_27() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_28() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_29() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public C_41() As Char
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public C_42() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_43() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_44() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_45() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public C_46() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_47() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public C_48() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public C_49() As Char
        ''' <summary>
        ''' D_00 fills 932–933, closing the 934-byte details.
        ''' </summary>
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public D_00() As Char
    End Structure

    ''' <summary>
    ''' 世帯票の世帯員部（67桁）。明細部の後に 13 件続く。
    ''' </summary>
    Public Structure se_private_format
        ''' <summary>
        ''' Offsets: SETAI_REC_NO 0–1, D_02 to D_04 at 2–4, D_05 5–9, D_06 10, D_07 11–12, D_08
        ''' 13–22, D_12 23–30, D_13 31–40, D_15 41–46, D_16 47–56, D_17 57–66. Member n (0-based)
        ''' begins at 984 + 67n in a full record, so member 12 is 1788–1854.
        ''' </summary>
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public SETAI_REC_NO() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public D_02() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public D_03() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public D_04() As Char
        <VBFixedString(5), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public D_05() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public D_06() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public D_07() As Char
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Public D_08() As Char
        <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public D_12() As Char
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Public D_13() As Char
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public D_15() As Char
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Public D_16() As Char
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Public D_17() As Char
    End Structure

    ''' <summary>
    ''' 組合員票の明細部（145桁）。
    ''' </summary>
    Public Structure ki_details_format
        ''' <summary>
        ''' Offsets: K_01 0–1, K_02 2–4, K_03 5, K_04 6–10. Then four groups of 12 + 12 + 9 = 33
        ''' bytes start at 11 (K_11), 44 (K_21), 77 (K_31) and 110 (K_41).
        ''' </summary>
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public K_01() As Char
        <VBFixedString(3), MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public K_02() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_03() As Char
        <VBFixedString(5), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public K_04() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_11() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_12() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_13() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_21() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_22() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_23() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_31() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_32() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_33() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_41() As Char
        <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_42() As Char
        <VBFixedString(9), MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_43() As Char
        ''' <summary>
        ''' K_50 fills 143–144, closing the 145-byte details.
        ''' </summary>
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public K_50() As Char
    End Structure

    ''' <summary>
    ''' 組合員票の本人部（8桁）。明細部の後に 1 件。
    ''' </summary>
    Public Structure ki_private_format
        ''' <summary>
        ''' K_51 0, K_52 1, K_53 2–6, K_54 7. Only this single 本人部 record has K_54.
        ''' </summary>
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_51() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_52() As Char
        <VBFixedString(5), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public K_53() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_54() As Char
    End Structure

    ''' <summary>
    ''' 組合員票の世帯員部（7桁）。本人部の後に 12 件続く。
    ''' </summary>
    Public Structure ki_private_format2
        ''' <summary>
        ''' Same as ki_private_format without K_54, so 7 bytes. Entry n (0-based) starts at 50 + 145
        ''' + 8 + 7n = 203 + 7n, so entry 11 is 280–286 and a full 組合員票 is 287 bytes.
        ''' </summary>
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_51() As Char
        <VBFixedString(1), MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_52() As Char
        <VBFixedString(5), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public K_53() As Char
    End Structure

    Public Structure ki_details_format_byte
        ''' <summary>
        ''' This Byte twin matches ki_details_format field for field, 145 bytes, so each Char field
        ''' copies to the Byte field of the same name.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public K_01() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public K_02() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_03() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public K_04() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_11() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_12() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_13() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_21() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_22() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_23() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_31() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_32() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_33() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_41() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Public K_42() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> Public K_43() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public K_50() As Byte
    End Structure

    Public Structure ki_private_format_byte
        ''' <summary>
        ''' Byte twin of ki_private_format, 8 bytes including K_54.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_51() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_52() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public K_53() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_54() As Byte
    End Structure

    Public Structure ki_private_format2_byte
        ''' <summary>
        ''' Byte twin of ki_private_format2, 7 bytes without K_54.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_51() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=1)> Public K_52() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public K_53() As Byte
    End Structure

    '履歴（1件分）
    Public Structure hs_history_format
        ''' <summary>
        ''' SEQ plus whole header and details copies. Assigning a current record into HEADER or
        ''' DETAILS shares its Char arrays, as noted for the header.
        ''' </summary>
        Public SEQ As Integer
        Public HEADER As header_rec
        Public DETAILS As hs_details_format
    End Structure

    Public Structure se_history_format
        ''' <summary>
        ''' PRIVATES and AGE are dynamic arrays with no MarshalAs size, and they stay Nothing until
        ''' ReDim'd for each history entry.
        ''' </summary>
        Public SEQ As Integer
        Public HEADER As header_rec
        Public DETAILS As se_details_format
        Public PRIVATES() As se_private_format
        Public AGE() As String
    End Structure

    Public Structure ki_history_format
        ''' <summary>
        ''' Holds one 本人部 (PRIVATE_Renamed) and a dynamic array of 世帯員部 entries, the same split as
        ''' kj_ki_private_rec and kj_ki_private_rec2.
        ''' </summary>
        Public SEQ As Integer
        Public HEADER As header_rec
        Public DETAILS As ki_details_format
        Public PRIVATE_Renamed As ki_private_format
        Public PRIVATES() As ki_private_format2
        Public AGE() As String
    End Structure

    '----------------------------------
    ' チェックエラーメッセージ
    '----------------------------------
    ''' <summary>
    ''' エラー項目の関連番号（8バイト、NUL終端）。1エラーにつき 100 件がヘッダーの後に続く。
    ''' </summary>
    Public Structure CHK_ERR_ITEM
        ''' <summary>
        ''' An 8-byte NUL-terminated field leaves room for at most 7 bytes of text.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public Item_no() As Byte
    End Structure

    ''' <summary>
    ''' エラー1件のヘッダー（204バイト）。文字項目は CP932 の NUL 終端。Err_Lbl と Err_Knd は利用者種別
    ''' ごとに1文字。1レコードは 204 + 100 x 8 = 1004 バイト。
    ''' </summary>
    Public Structure CHK_ERR_INFO_STR
        ''' <summary>
        ''' Offsets: Err_No 0–15, Err_Lbl 16–23, Err_Knd 24–31, Err_Flg 32–33, Err_Msg 34–161,
        ''' Err_Txt 162–199. Err_Msg can hold at most 127 bytes of text before its NUL, which is 63
        ''' double-byte CP932 characters.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Public Err_No() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public Err_Lbl() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public Err_Knd() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public Err_Flg() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=128)> Public Err_Msg() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=38)> Public Err_Txt() As Byte
        ''' <summary>
        ''' Item_num sits at offset 200, already a multiple of 4, so no padding comes before it and
        ''' the header stays 204 bytes.
        ''' </summary>
        Public Item_num As Integer
    End Structure

    Public Structure TBL_ERRMSG_INFO
        ''' <summary>
        ''' Err_num is a separate field from the Err_Renamed array, so ReDim of the array does not
        ''' change the count.
        ''' </summary>
        Public Err_num As Integer
        Public Err_Renamed() As CHK_ERR_INFO_STR
    End Structure

    '添字は (エラー番号, 0～99)
    Public Structure TBL_ERRMSG_ITEM_INFO
        ''' <summary>
        ''' Two-dimensional, so the fifth item of error 3 is Item(3, 4), and ReDim Item(n, 99) gives
        ''' 100 slots for each of errors 0 to n.
        ''' </summary>
        Public Item(,) As CHK_ERR_ITEM
    End Structure

    '----------------------------------
    ' 保険者情報・保険者管理・検索（ネイティブの受け渡し領域）
    '----------------------------------
    ''' <summary>
    ''' 保険者情報（60バイト）。hoken_cod は都道府県2桁＋保険者番号3桁＋NUL、hoken_nam は CP932 の NUL 終端。
    ''' </summary>
    Public Structure kj_hoken_no_tbl
        ''' <summary>
        ''' hoken_cod 0–5 and hoken_nam 6–51. The name keeps 45 bytes of text before its NUL, 22
        ''' double-byte characters.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public hoken_cod() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=46)> Public hoken_nam() As Byte
        ''' <summary>
        ''' The four Shorts fill 52–59. Offset 52 is already 2-aligned, so the record is 60 bytes
        ''' with no padding.
        ''' </summary>
        Public gun_no As Short                   '群別
        Public hs_taisyo As Short                '対象 1:なし 2:あり
        Public se_taisyo As Short
        Public ki_taisyo As Short
    End Structure

    Public Structure kj_hoken_tbl
        ''' <summary>
        ''' hoken_num is kept apart from dat, so it does not follow a ReDim of dat.
        ''' </summary>
        Public hoken_num As Integer
        Public dat() As kj_hoken_no_tbl
    End Structure

    ''' <summary>
    ''' 保険者ごとの件数（124バイト）。
    ''' </summary>
    Public Structure kj_hokensya_cnt_tbl
        ''' <summary>
        ''' hoken_cod and hoken_nam have the same 6 and 46 widths as in kj_hoken_no_tbl, here as
        ''' Char arrays, one byte each when marshalled.
        ''' </summary>
        <VBFixedString(6), MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public hoken_cod() As Char
        <VBFixedString(46), MarshalAs(UnmanagedType.ByValArray, SizeConst:=46)> Public hoken_nam() As Char
        Public hoken_no_tbl_oft As Integer
        ''' <summary>
        ''' hs, se and ki each have cnt, cnt_on, cnt_off and cmp_flg, and se and ki add kibo and
        ''' kibo_flg. The 18 Integers start at offset 52, so regist_cnt is 120–123 and the record is
        ''' 124 bytes.
        ''' </summary>
        Public hs_cnt As Integer
        Public hs_cnt_on As Integer
        Public hs_cnt_off As Integer
        Public hs_cmp_flg As Integer
        Public se_cnt As Integer
        Public se_cnt_on As Integer
        Public se_cnt_off As Integer
        Public se_cmp_flg As Integer
        Public se_kibo As Integer
        Public se_kibo_flg As Integer
        Public ki_cnt As Integer
        Public ki_cnt_on As Integer
        Public ki_cnt_off As Integer
        Public ki_cmp_flg As Integer
        Public ki_kibo As Integer
        Public ki_kibo_flg As Integer
        Public regist_cnt As Integer
    End Structure

    Public Structure kj_hokensya_kanri_tbl
        Public hoken_num As Integer
        Public dat() As kj_hokensya_cnt_tbl
    End Structure

    '都道府県添付書の件数（ネイティブでは 88 バイト）
    Public Structure kj_ken_tenpusyo_tbl
        ''' <summary>
        ''' There are 2 single counts plus 4 arrays of 5, 22 Integers in all: 22 × 4 = 88 bytes.
        ''' </summary>
        Public hs_ci_cnt As Integer
        Public hs_km_cnt As Integer
        ''' <summary>
        ''' VBFixedArray(4) means bounds 0 to 4, five elements, the same count as SizeConst:=5. A
        ''' new structure has these arrays as Nothing until Initialize runs.
        ''' </summary>
        <VBFixedArray(4), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public se_ho_cnt() As Integer
        <VBFixedArray(4), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public se_hi_cnt() As Integer
        <VBFixedArray(4), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public ki_ho_cnt() As Integer
        <VBFixedArray(4), MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public ki_hi_cnt() As Integer

        ''' <summary>
        ''' ReDim without Preserve, so each call gives fresh zeroed arrays. This is a Structure, so
        ''' calling Initialize on a copy (such as an element read into a local) leaves the
        ''' original's arrays untouched.
        ''' </summary>
        Public Sub Initialize()
            ReDim se_ho_cnt(4)
            ReDim se_hi_cnt(4)
            ReDim ki_ho_cnt(4)
            ReDim ki_hi_cnt(4)
        End Sub
    End Structure

    '調査票データの検索キー（20バイト）
    Public Structure kj_search_key_tbl
        ''' <summary>
        ''' Offsets: cyosa_kbn 0–3, hkn_no 4–7, err_kbn 8–9, two padding bytes 10–11 to align the
        ''' next Integer, record_num 12–15, record_rec 16–19, 20 bytes in all.
        ''' </summary>
        Public cyosa_kbn As Integer
        <VBFixedString(4), MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public hkn_no() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public err_kbn() As Char
        Public record_num As Integer             '結果の最大件数
        Public record_rec As Integer             '結果の件数
    End Structure

    '調査票データの検索結果（64バイト）。cmp_flg = 1:基本情報と不一致
    Public Structure kj_data_result_tbl
        ''' <summary>
        ''' Offsets: rec_no 0–10, cyu_no 11–17, err_kbn 18–19, date_time 20–34, one padding byte at
        ''' 35, cmp_flg 36–39, reserve 40–63.
        ''' </summary>
        <VBFixedString(11), MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public rec_no() As Char
        <VBFixedString(7), MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public cyu_no() As Char
        <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public err_kbn() As Char
        <VBFixedString(15), MarshalAs(UnmanagedType.ByValArray, SizeConst:=15)> Public date_time() As Char
        Public cmp_flg As Integer
        <VBFixedString(24), MarshalAs(UnmanagedType.ByValArray, SizeConst:=24)> Public reserve() As Char
    End Structure

    '----------------------------------
    ' マスタ（kj_KI_DataChk へ渡す）
    '----------------------------------
    ''' <summary>
    ''' 各マスタの件数と領域アドレス。era は常に1件のため件数がない。
    ''' </summary>
    Public Structure kj_master_tbl
        ''' <summary>
        ''' IntPtr follows the process bitness. In a 32-bit process each count/address pair is 8
        ''' bytes and the record is 4 + 7 × 8 = 60 bytes; in a 64-bit process padding after each
        ''' Integer makes it 8 + 7 × 16 = 120.
        ''' </summary>
        Public era_pnt As IntPtr
        ''' <summary>
        ''' Each count field comes just before the address it describes, for seven pairs. era_pnt
        ''' alone has no count.
        ''' </summary>
        Public Item_num As Integer
        Public item_pnt As IntPtr
        Public code_num As Integer
        Public code_pnt As IntPtr
        Public clas_num As Integer
        Public clas_pnt As IntPtr
        Public codt_num As Integer
        Public codt_pnt As IntPtr
        Public cale_num As Integer
        Public cale_pnt As IntPtr
        Public sysm_num As Integer
        Public sysm_pnt As IntPtr
        Public errm_num As Integer
        Public errm_pnt As IntPtr
    End Structure

    Public Structure TBL_MAS_ITEM_TBL
        ''' <summary>
        ''' Item_no is the count, not an item number, and it is separate from the Item array's
        ''' length.
        ''' </summary>
        Public Item_no As Integer                '件数
        Public Item() As gl_SLCommon32.ClsVariable.TBL_ITEM_TBL
    End Structure

    Public Structure TBL_MAS_CLASS_TBL
        ''' <summary>
        ''' cls_num and code_num below follow the same count-plus-array pattern as Item_no.
        ''' </summary>
        Public cls_num As Integer
        Public Cls() As gl_SLCommon32.ClsVariable.TBL_CLASS_INFO
    End Structure

    Public Structure TBL_MAS_CD_RANGE_TBL
        Public code_num As Integer
        Public Code() As gl_SLCommon32.ClsVariable.TBL_CODE_RANGE
    End Structure

    '元号データ（48バイト）
    Public Structure ERA_DATA_INFO_byte
        ''' <summary>
        ''' Offsets: era_cd 0–1, jp_year 2–4, month 5–7, day 8–10, era_dat 11–42, reserved1 43–47.
        ''' The fields are all bytes, so there is no padding and the record is 48 bytes.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public era_cd() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public jp_year() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public month_Renamed() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public day_Renamed() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> Public era_dat() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public reserved1() As Byte
    End Structure

    'コード情報（264バイト）
    Public Structure TBL_CODE_INFO_byte
        ''' <summary>
        ''' system_id 0–3, system_tbl_no 4–7, col_name 8–38, Code 39–42, cd_jp_name1 43–143,
        ''' cd_jp_name2 144–244, entry_date 245–257, reserved1 258–260. The Integer raises the
        ''' alignment to 4, so 261 rounds up to 264.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public system_id() As Byte
        Public system_tbl_no As Integer
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=31)> Public col_name() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public Code() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=101)> Public cd_jp_name1() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=101)> Public cd_jp_name2() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=13)> Public entry_date() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public reserved1() As Byte
    End Structure

    Public Structure TBL_MAS_CODE_TBL_byte
        ''' <summary>
        ''' code_num is the count; the Code array's own length is a separate value.
        ''' </summary>
        Public code_num As Integer
        Public Code() As TBL_CODE_INFO_byte
    End Structure

    '暦情報（56バイト）
    Public Structure TBL_CLS_ERA_byte
        ''' <summary>
        ''' mas_calendar_id 0–3, input_cd 4–6, output_cd 7–9, era_name 10–20, short_era_name 21–22,
        ''' start_date 23–35, end_date 36–48, chg_year 49–53, reserved1 54–55, 56 bytes.
        ''' </summary>
        Public mas_calendar_id As Integer
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public input_cd() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public output_cd() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=11)> Public era_name() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public short_era_name() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=13)> Public start_date() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=13)> Public end_date() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=5)> Public chg_year() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Public reserved1() As Byte
    End Structure

    Public Structure TBL_MAS_CALENDER_INFO_byte
        ''' <summary>
        ''' There is only an array and no count field; the count passed on goes in
        ''' kj_master_tbl.cale_num.
        ''' </summary>
        Public era() As TBL_CLS_ERA_byte
    End Structure

    'システムメッセージ（400バイト）
    Public Structure TBL_SYSTEM_MSG_byte
        ''' <summary>
        ''' Msg_no 0–5, Msg_Lbl 6–8, Sys_Msg1 9–136, Sys_Msg2 137–392, reserved1 393–399. The fields
        ''' are all bytes, so there is no padding and the record is 400 bytes.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public Msg_no() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)> Public Msg_Lbl() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=128)> Public Sys_Msg1() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=256)> Public Sys_Msg2() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=7)> Public reserved1() As Byte
    End Structure

    Public Structure TBL_SYSMSG_INFO_byte
        ''' <summary>
        ''' Like the calendar table, there is no count here; it goes in kj_master_tbl.sysm_num.
        ''' </summary>
        Public Msg() As TBL_SYSTEM_MSG_byte
    End Structure

    '----------------------------------
    ' Windows API
    '----------------------------------
    '.dwOSVersionInfoSize = Len(OSV) = 148
    Public Structure OSVERSIONINFO
        ''' <summary>
        ''' GetVersionEx reads this size to know which structure it was given, so it has to be set
        ''' before the call.
        ''' </summary>
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        ''' <summary>
        ''' 128 characters as a ByValTStr, which with the five Integers before it (20 bytes) gives
        ''' the 148 bytes noted above.
        ''' </summary>
        <VBFixedString(128), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128)> Public szCSDVersion As String
    End Structure

    Public Structure PROCESS_INFORMATION
        ''' <summary>
        ''' The handles are held as 32-bit Integers, four fields in all, 16 bytes.
        ''' </summary>
        Public hProcess As Integer
        Public hThread As Integer
        Public dwProcessId As Integer
        Public dwThreadId As Integer
    End Structure

    ''' <summary>
    ''' The structure goes ByRef, so the values filled in by the call come back in the caller's
    ''' variable.
    ''' </summary>
    Public Function GetVersionEx(ByRef lpVersionInformation As OSVERSIONINFO) As Integer
        Return kernel32.GetVersionEx(lpVersionInformation)
    End Function

    ''' <summary>
    ''' The returned handle is an Integer. Each handle obtained here needs a matching CloseHandle
    ''' once the caller is done with it.
    ''' </summary>
    Public Function OpenProcess(ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer
        Return kernel32.OpenProcess(dwDesiredAccess, bInheritHandle, dwProcessId)
    End Function

    ''' <summary>
    ''' lpExitCode is ByRef and receives the code. A value equal to STILL_ACTIVE_ (&amp;H103) means
    ''' the process is still running, so a wait loop re-checks after Sleep.
    ''' </summary>
    Public Function GetExitCodeProcess(ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
        Return kernel32.GetExitCodeProcess(hProcess, lpExitCode)
    End Function

    ''' <summary>
    ''' Takes the same Integer handle that OpenProcess returns.
    ''' </summary>
    Public Function CloseHandle(ByVal hObject As Integer) As Integer
        Return kernel32.CloseHandle(hObject)
    End Function

    ''' <summary>
    ''' The wait is in milliseconds, so Sleep(500) pauses the calling thread for half a second; the
    ''' thread does nothing else meanwhile.
    ''' </summary>
    Public Sub Sleep(ByVal dwMilliseconds As Integer)
        kernel32.Sleep(dwMilliseconds)
    End Sub

    '----------------------------------
    ' 調査票ライブラリ（KJL_Haifu_Lib_v09）、共通ライブラリ（KJL_Common_v08）、組合員票チェック
    ' 文字列は NUL 終端で渡す。戻り 0 = 正常。
    '----------------------------------
    Public Function KJLH_HokenInfoGet(ByVal fileName As String, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef cnt As Integer) As Integer
        ' cnt is ByRef and is written by the callee. addr is passed as a plain number, so the
        ' memory behind it must be unmanaged or pinned and large enough for what is written there.
        Return KJL_Haifu_Lib_v09.KJLH_HokenInfoGet(fileName, fileNum, addr, cnt)
    End Function

    Public Function KJLH_HokenOffsetGet(ByVal cd As String, ByVal cyosaCd As Integer, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef oft As Integer) As Integer
        ' oft comes back ByRef. cyosaCd is passed as an Integer, while kj_strCyousa_Cd is kept as
        ' a String, so a caller holding that code has to convert it first.
        Return KJL_Haifu_Lib_v09.KJLH_HokenOffsetGet(cd, cyosaCd, fileNum, addr, oft)
    End Function

    Public Function KJLH_KnrTblGet(ByVal max As Integer, ByVal addr As IntPtr, ByRef count As Integer) As Integer
        ' max and count are separate, so the number of entries written comes back in count rather
        ' than being assumed equal to max.
        Return KJL_Haifu_Lib_v09.KJLH_KnrTblGet(max, addr, count)
    End Function

    Public Function KJLH_TenpusyoGet1(ByVal addr As IntPtr) As Integer
        ' Only an address is passed, with no size or count, so the memory it points to must
        ' already be as large as the record the callee writes.
        Return KJL_Haifu_Lib_v09.KJLH_TenpusyoGet1(addr)
    End Function

    Public Function KJLH_CyosaDataSearch(ByVal file As String, ByVal keyAddr As IntPtr, ByVal resultAddr As IntPtr) As Integer
        ' Both the key and the result area are passed as addresses and must stay in place for the
        ' whole call.
        Return KJL_Haifu_Lib_v09.KJLH_CyosaDataSearch(file, keyAddr, resultAddr)
    End Function

    Public Function KJLH_CyosaDataGet(ByVal kind As Integer, ByVal file As String, ByVal recNo As String, ByVal addr As IntPtr) As Integer
        ' recNo goes as a String and addr receives the record, so addr must point at room for the
        ' record kind named by kind.
        Return KJL_Haifu_Lib_v09.KJLH_CyosaDataGet(kind, file, recNo, addr)
    End Function

    Public Function KJLH_CyosaDataRenewal(ByVal kind As Integer, ByVal sagyoKbn As Integer, ByVal errFlg As Integer, ByVal recAddr As IntPtr, ByVal cntAddr As IntPtr) As Integer
        ' Both recAddr and cntAddr are addresses, so the callee reads the record and the counts
        ' directly from memory the caller keeps valid until the call returns.
        Return KJL_Haifu_Lib_v09.KJLH_CyosaDataRenewal(kind, sagyoKbn, errFlg, recAddr, cntAddr)
    End Function

    Public Function KJLH_NohinFilMake(ByVal kind As Integer, ByVal kbn As Integer, ByVal file As String) As Integer
        ' Only plain values go across, with no addresses, so no memory has to be prepared for this
        ' call.
        Return KJL_Haifu_Lib_v09.KJLH_NohinFilMake(kind, kbn, file)
    End Function

    Public Function KJLH_CyosaDataCheck(ByVal file As String) As Integer
        ' Takes just the file name and returns the library's status code.
        Return KJL_Haifu_Lib_v09.KJLH_CyosaDataCheck(file)
    End Function

    Public Function KJLH_CyosaLst(ByVal kind As Integer, ByVal keyAddr As IntPtr, ByVal listAddr As IntPtr) As Integer
        ' As with the search, the key and list areas are addresses, and the caller owns and sizes
        ' both.
        Return KJL_Haifu_Lib_v09.KJLH_CyosaLst(kind, keyAddr, listAddr)
    End Function

    Public Function KJL_ErrMsgGet(ByVal file As String, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef oft As Integer) As Integer
        ' oft comes back ByRef, in the same shape as KJL_ErrMsgChg below.
        Return KJL_Common_v08.KJL_ErrMsgGet(file, fileNum, addr, oft)
    End Function

    Public Function KJL_ErrMsgChg(ByVal cd As String, ByVal fileNum As Integer, ByVal addr As IntPtr, ByRef oft As Integer) As Integer
        ' It takes a code string instead of a file name, with the same fileNum, addr and ByRef oft
        ' parameters as KJL_ErrMsgGet.
        Return KJL_Common_v08.KJL_ErrMsgChg(cd, fileNum, addr, oft)
    End Function

    ''' <summary>
    ''' The master-table record goes to the check as a copy in unmanaged memory, freed on return.
    ''' </summary>
    Public Function kj_KI_DataChk(ByVal chkKnd As Integer, ByRef master As kj_master_tbl, ByVal koreiNenrei As Integer, ByVal recAddr As IntPtr, ByRef errCnt As Integer) As Integer
        ' Allocates exactly Marshal.SizeOf(kj_master_tbl) bytes, 60 or 120 depending on bitness,
        ' outside the managed heap so the address stays fixed during the call.
        Dim p As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(kj_master_tbl)))
        ' False is passed because the block is freshly allocated and holds no earlier structure to
        ' release. The address fields inside master are copied as plain numbers, so the buffers
        ' they point at are not copied.
        Marshal.StructureToPtr(master, p, False)
        ' The result goes straight to the function name. Nothing is read back from p afterwards,
        ' so changes the check makes to its copy are not returned to master.
        kj_KI_DataChk = kj_KI_DataChk_v08.kj_KI_DataChk(chkKnd, p, koreiNenrei, recAddr, errCnt)
        ' Freed right after the call, so the check must not keep the address p for later use.
        Marshal.FreeHGlobal(p)
    End Function

End Module
