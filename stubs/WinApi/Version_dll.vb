' Stand-in for the Windows Version.dll functions that kj_GetVersionName (src/kj_ApiCommon.vb) calls:
' GetFileVersionInfoSize / GetFileVersionInfo / VerQueryValue("\") give a file's real file version
' (System.Diagnostics.FileVersionInfo) as a VS_FIXEDFILEINFO in unmanaged memory.
Imports System.Runtime.InteropServices

Public Module Version_dll
    Private lastInfo As FileVersionInfo
    Private fixedInfo As IntPtr

    ' 0 when the file is missing or has no version resource (the caller then reports "").
    Public Function GetFileVersionInfoSize(ByVal lptstrFilename As String, ByRef lpdwHandle As Integer) As Integer
        lpdwHandle = 0
        Dim fi = ReadInfo(lptstrFilename)
        Return If(fi Is Nothing, 0, 52)
    End Function

    ' The caller's block is a Byte array passed by its first element, so the version is kept here
    ' and VerQueryValue hands out a pointer to a VS_FIXEDFILEINFO built from it.
    Public Function GetFileVersionInfo(ByVal lptstrFilename As String, ByVal dwHandle As Integer, ByVal dwLen As Integer, ByRef lpData As Byte) As Integer
        lastInfo = ReadInfo(lptstrFilename)
        If lastInfo Is Nothing Then Return 0
        lpData = 1
        Return 1
    End Function

    Public Function VerQueryValue(ByRef pBlock As Byte, ByVal lpSubBlock As String, ByRef lplpBuffer As IntPtr, ByRef puLen As Integer) As Integer
        lplpBuffer = IntPtr.Zero
        puLen = 0
        If lastInfo Is Nothing OrElse lpSubBlock <> "\" Then Return 0
        If fixedInfo = IntPtr.Zero Then fixedInfo = Marshal.AllocHGlobal(52)
        Dim v() As Integer = {&HFEEF04BD, &H10000, lastInfo.FileMajorPart << 16 Or lastInfo.FileMinorPart,
            lastInfo.FileBuildPart << 16 Or lastInfo.FilePrivatePart, lastInfo.ProductMajorPart << 16 Or lastInfo.ProductMinorPart,
            lastInfo.ProductBuildPart << 16 Or lastInfo.ProductPrivatePart, &H3F, 0, &H40004, 1, 0, 0, 0}
        Marshal.Copy(v, 0, fixedInfo, v.Length)
        lplpBuffer = fixedInfo
        puLen = 52
        Return 1
    End Function

    Private Function ReadInfo(ByVal fileName As String) As FileVersionInfo
        Try
            Dim f = fileName.TrimEnd(ChrW(0)).Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(f) Then Return Nothing
            Dim fi = FileVersionInfo.GetVersionInfo(f)
            Return If(String.IsNullOrEmpty(fi.FileVersion), Nothing, fi)
        Catch
            Return Nothing
        End Try
    End Function
End Module
