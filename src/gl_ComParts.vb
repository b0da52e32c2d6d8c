' Shared helpers for opening and closing VB file numbers and for message boxes titled with the
' system name. FileOpenVB6 and FileCloseVB6 wrap FileOpen and FileClose and turn any error into a
' False return. FileOpenVB6 also switches written files to Shift-JIS output. The system name is
' read from the INI file located by getIniPath and cached in SYSTEM_NAME by MsgBox or by the
' GL_CommonVB6 overload. If that read fails, a built-in name is used instead.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Reflection

Module gl_ComParts
	
	'************************************************************************************************
    '* 全てのGLにてコピーすべき【バージョン固有共通関数】
    '* gl_ComParts
    '*
    '* 作成情報：119/09/30 Ver2 の内容を本バージョン用にカスタマイズ
    '*           2019/06/20 Textbox系以外の起動OnRe_FocusColor全廃、
    '*                             全てOnRe_PropClear起動。
    '************************************************************************************************
	
	' ファイルオープンモード
	Public Const GL_B_FileOpen_MODE_INPUT As String = "0"
	''' <summary>
	''' FileOpenVB6 compares these codes as strings, and any other value opens nothing.
	''' </summary>
	Public Const GL_B_FileOpen_MODE_OUTPUT As String = "1"
	Public Const GL_B_FileOpen_MODE_APPEND As String = "2"

	' クラス内部でのみ使用のためプライベート
	Private Const INI_DIR As String = "BIN" ' INIファイルの格納場所
	Private Const INI_NAME As String = "KJ_HF.ini" ' INIファイル名

	' システム名
	Public SYSTEM_NAME As String = ""
	''' <summary>
	''' Fallback title when the INI entry cannot be read. SYSTEM_NAME stays empty until a message
	''' first needs it.
	''' </summary>
	Public Const SYSTEM_NAME_DEF As String = "国民健康保険実態調査　報告システム"
	'************************************************************************************************
	'* メソッド名     : FileOpenVB6
	'* 
	'* 機能           : 1.画面からCall時に渡されたオープンモードでファイルをオープンする
	'*                : 2.ファイル番号とファイルポインタを返却値として返す
	'* 
	'* 返り値         : 真偽値     True：正常終了、False：異常終了
	'* 
	'* 機能説明       : 
	'* 
	'* 備考           : 
	'*
	'*
	'************************************************************************************************
	Public Function FileOpenVB6(ByRef i_strFileName As String, ByRef o_intFileNo As Short, ByRef i_strOpenMode As String) As Boolean
		' Any error jumps to LabErr, which sets the number to 0 and returns False. This includes
		' an error in the encoding swap after the file is already open.
		On Error GoTo LabErr
		'********************************************************************************
		'*  処理概要：ファイルオープンを行う共通部品
		'*    返却値：True               - 終了（正常）
		'*            False              - 終了（異常終了）
		'*    機能説明：1.画面からCall時に渡されたオープンモードでファイルをオープンする
		'*              2.ファイル番号とファイルポインタを返却値として返す
		'*              3.戻り値正常時：True
		'*              4.戻り値異常時：False
		'*    備考:    
		'*
		'********************************************************************************
		
		'オープン＆クローズで使用する変数定義
        Dim intFileNo As Short = 0 'ファイル番号
        Dim intNewFileNo As Short '現在使用されている最大のファイルポインタ数に１を加算する。
		
		'ファイル番号取得
		intNewFileNo = FreeFile
		
		' An unrecognised mode opens no file, yet the function still returns True along with the
		' free number.
		Select Case i_strOpenMode
			
			Case GL_B_FileOpen_MODE_INPUT 'INPUTでオープン指定時
				' Every mode locks the file against writes by other openers, and input mode opens
				' it read-only.
				FileOpen(intNewFileNo, i_strFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockWrite)
				
			Case GL_B_FileOpen_MODE_OUTPUT 'OUTPUTでオープン指定時
				FileOpen(intNewFileNo, i_strFileName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
				
			Case GL_B_FileOpen_MODE_APPEND 'APPENDでオープン指定時
				FileOpen(intNewFileNo, i_strFileName, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
				
			Case Else
				'処理なし
				
		End Select
		' Mono's VB runtime writes Output and Append files as UTF-8; the program's lists and logs are Shift-JIS.
		If i_strOpenMode = GL_B_FileOpen_MODE_OUTPUT Or i_strOpenMode = GL_B_FileOpen_MODE_APPEND Then
			' Reflection fetches the runtime's internal object for this file number and replaces
			' its private m_sw writer. The new writer uses the same base stream with code page
			' 932, auto-flush and CRLF line ends, so later Print and Write calls on this number
			' emit Shift-JIS.
			Dim vf As Object = GetType(FileSystem).GetMethod("GetStream", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(System.Reflection.Assembly), GetType(Integer)}, Nothing).Invoke(Nothing, {GetType(gl_ComParts).Assembly, CInt(intNewFileNo)})
			Dim sw As FieldInfo = vf.GetType().GetField("m_sw", BindingFlags.Instance Or BindingFlags.NonPublic)
			sw.SetValue(vf, New StreamWriter(sw.GetValue(vf).BaseStream, System.Text.Encoding.GetEncoding(932)) With {.AutoFlush = True, .NewLine = vbCrLf})
		End If
		
		'戻り変数(ファイル番号)にファイル番号（呼出し元指定引数)をセット
		intFileNo = intNewFileNo
		'戻り変数(ファイル番号)に値をセット
		o_intFileNo = intFileNo
		
		FileOpenVB6 = True
		
		Exit Function
		
LabErr: 
		'戻り値異常
		o_intFileNo = 0
		FileOpenVB6 = False
	End Function
	
	
	'************************************************************************************************
	'* メソッド名     : FileCloseVB6
	'* 
	'* 機能           : 1.画面からCall時に渡されたファイル番号でオープン中のファイルをクローズする
	'* 
	'* 返り値         : 真偽値     True：正常終了、False：異常終了
	'* 
	'* 機能説明       : 
	'* 
	'* 備考           : 
	'*
	'*
	'************************************************************************************************
	Public Function FileCloseVB6(ByRef i_intFileNo As Short) As Boolean
		' An error raised while closing yields False instead of propagating to the caller.
		On Error GoTo LabErr
		'********************************************************************************
		
		FileClose((i_intFileNo))
		
		FileCloseVB6 = True
		
		Exit Function
		
LabErr: 
		FileCloseVB6 = False
	End Function
	
	
	'************************************************************************************************
	'* メソッド名     : MsgBox
	'* 
	'* 機能           : Wrapper of Microsoft.MsgBox
	'* 
	'* 返り値         : MsgBoxResult
	'************************************************************************************************
	Public Function MsgBox(ByVal Prompt As Object, Optional ByVal Button As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
		' Loads and caches the name on first use, and tries again on later calls while it is still
		' empty. The Title argument is ignored, so every box shows the system name.
		If String.IsNullOrEmpty(SYSTEM_NAME) Then
			SYSTEM_NAME = getSystemName()
		End If
		MsgBox = VB.Interaction.MsgBox(Prompt, Button, SYSTEM_NAME)
	End Function
	
	'************************************************************************************************
	'* メソッド名     : getSystemName
	'* 
	'* 機能           : Get system name from INI file.
	'*                  If get a error then return predefined name.
	'* 
	'* 返り値         : System name
	'************************************************************************************************
	Public Function getSystemName() As String
		Dim sysName As String
		sysName = ""
        Dim iniPath As String
        iniPath = ""

        iniPath = getIniPath()
        Dim objCom As New kj_HokensyaMenu_v20.gl_Common32.GL_CommonVB6
        ' Reads key PG_NAME in section SYS into sysName. If GetIniVB6 reports failure, the
        ' built-in name is returned instead.
        If objCom.GetIniVB6(iniPath, "SYS", "PG_NAME", sysName) Then
            getSystemName = sysName
        Else
            getSystemName = SYSTEM_NAME_DEF
        End If
        objCom = Nothing
    End Function

    '************************************************************************************************
    '* メソッド名     : getIniPath
    '* 
    '* 機能           : get absolute path of Ini file.
    '* 
    '* 返り値         : Ini file path
    '************************************************************************************************
	Private Function getIniPath() As String
        Dim d_pathname As String
        d_pathname = ""
        Dim lngInStr As Long
        lngInStr = 0

        Try
            ' Moves up to the parent of the application folder. For example, C:\App\Bin1 is cut at
            ' its last backslash to C:\App and becomes C:\App\BIN\KJ_HF.ini.
            d_pathname = My.Application.Info.DirectoryPath
            lngInStr = InStrRev(d_pathname, "\")
            ' With no backslash, InStrRev returns 0 and Substring gets a length of -1 and throws,
            ' so the Catch returns an empty path.
            d_pathname = d_pathname.ToString.Substring(0, CInt(lngInStr - 1))
            getIniPath = d_pathname & "\" & INI_DIR & "\" & INI_NAME
        Catch ex As Exception
            getIniPath = ""
        End Try

    End Function
End Module
