' Extends the shared GL_CommonVB6 so messages shown through it use this program's system name as
' their title. Its DispMsgBoxVB6 overload fills SYSTEM_NAME from the INI file on first use. It
' then passes all the other arguments to the base method, with that name in place of the caller's
' title.
Imports VB = Microsoft.VisualBasic

Namespace gl_Common32
    ''' <summary>
    ''' This class has the same name as its base class, and Global selects the base type from
    ''' outside this namespace so the two do not clash.
    ''' </summary>
    Public Class GL_CommonVB6
        Inherits Global.gl_Common32.GL_CommonVB6

        '************************************************************************************************
        '* メソッド名     : DispMsgBoxVB6
        '* 
        '* 機能           : メッセージを表示する関数
        '* 
        '* 返り値         : 真偽値     True：正常終了、False：異常終了
        '* 
        '* 機能説明       : 
        '* 
        '* 備考           : 
        '************************************************************************************************
        Overloads Function DispMsgBoxVB6(ByRef i_strMsgTitle As String, ByRef i_strLogFileName As String, ByRef i_strMsgCd As String, ByRef i_strMsgX As String, ByRef i_strMsgY As String, ByRef i_strMsgZ As String _
                                       , ByRef i_lngMsgFileNum As Integer, ByRef i_udtSysMsgTbl As gl_SLCommon32.ClsVariable.TBL_SYSMSG_INFO, ByRef o_intRtnCd As Short) As Boolean
            '引数i_strMsgTitle をオーバーロード

            If String.IsNullOrEmpty(gl_ComParts.SYSTEM_NAME) Then
                gl_ComParts.SYSTEM_NAME = gl_ComParts.getSystemName()
            End If
            ' i_strMsgTitle is never read. The base method's result and its o_intRtnCd output pass
            ' straight back to the caller.
            DispMsgBoxVB6 = MyBase.DispMsgBoxVB6(gl_ComParts.SYSTEM_NAME, i_strLogFileName, i_strMsgCd, i_strMsgX, i_strMsgY, i_strMsgZ, i_lngMsgFileNum, i_udtSysMsgTbl, o_intRtnCd)

        End Function

    End Class
End Namespace
