''' <summary>
''' Reads a file's version resource and formats its file version as four dotted numbers, or forwards
''' a shell open request. kj_GetVersionName gets the resource size, fills a byte buffer with the
''' resource, and queries the root fixed-info block. It then copies that block into
''' tagVS_FIXEDFILEINFO and builds the string from its four version halves. ShellExecute passes its
''' arguments unchanged to shell32.ShellExecute.
''' </summary>
Module kj_ApiCommon
    Public Declare Sub MoveMemory Lib "kernel32.dll" Alias "RtlMoveMemory" _
       (ByRef Destination As tagVS_FIXEDFILEINFO, _
       ByVal Source As Integer, _
       ByVal Length As Integer)

    Public Structure tagVS_FIXEDFILEINFO
        Dim dwSignature As Integer
        Dim dwStrucVersion As Integer
        Dim dwFileVersionMSL As Short
        Dim dwFileVersionMSH As Short
        Dim dwFileVersionLSL As Short
        Dim dwFileVersionLSH As Short
        Dim dwProductVersionMS As Integer
        Dim dwProductVersionLS As Integer
        Dim dwFileFlagsMask As Integer
        Dim dwFileFlags As Integer
        Dim dwFileOS As Integer
        Dim dwFileType As Integer
        Dim dwFileSubtype As Integer
        Dim dwFileDateMS As Integer
        Dim dwFileDateLS As Integer
    End Structure

    Public Function ShellExecute(ByVal hWnd As Integer, _
     ByVal lpOperation As String, _
     ByVal lpFile As String, _
     ByVal lpParameters As String, _
     ByVal lpDirectory As String, _
     ByVal nShowCmd As Integer) As Integer
        Return shell32.ShellExecute(hWnd, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)
    End Function
    Public Const SW_SHOWNORMAL As Short = 1

    Function kj_GetVersionName(ByVal i_FileName As String, ByRef o_Version As String) As Boolean
        ' Any failure jumps to ErrorHand and returns False, with o_Version left as "" by the lines
        ' below.
        On Error GoTo ErrorHand

        Dim lngBuf As Integer
        Dim p As Integer
        Dim pBufAddress As IntPtr
        Dim lenBuf As Integer
        kj_GetVersionName = False
        o_Version = ""

        lngBuf = GetFileVersionInfoSize(i_FileName, lngBuf)
        ' Zero means the file has no version resource. The function still returns True, with an
        ' empty o_Version.
        If lngBuf > 0 Then

            Dim b(0 To lngBuf - 1) As Byte
            p = GetFileVersionInfo(i_FileName, 0&, lngBuf, b(0))
            If p = 0 Then Exit Function
            ' "\" selects the root fixed-info block.
            p = VerQueryValue(b(0), "\", pBufAddress, lenBuf)
            If p = 0 Then Exit Function

            Dim fi As tagVS_FIXEDFILEINFO
            ' pBufAddress points into b, so the block is copied out here while b is still in
            ' scope.
            fi = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(pBufAddress, GetType(tagVS_FIXEDFILEINFO)), tagVS_FIXEDFILEINFO)
            o_Version = CInt(fi.dwFileVersionMSH) & "." & CInt(fi.dwFileVersionMSL) & "." & CInt(fi.dwFileVersionLSH) & "." & CInt(fi.dwFileVersionLSL)
        End If

        kj_GetVersionName = True
        Exit Function


ErrorHand:
    End Function
End Module
