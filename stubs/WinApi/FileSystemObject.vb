' Stand-in for the COM class Scripting.FileSystemObject that src/kj_HFLogCommon.vb creates with
' CreateObject: DeleteFile, FileExists, CreateTextFile, GetFile(..).OpenAsTextStream(8) (append),
' WriteLine, Close, on real files, text in CP932.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject"), ComVisible(True)>
Public Class FileSystemObject
    Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
        Dim f = FsoPath(FileSpec)
        If Force Then IO.File.SetAttributes(f, IO.FileAttributes.Normal)
        IO.File.Delete(f)
    End Sub

    Public Function FileExists(ByVal FileSpec As String) As Boolean
        Return IO.File.Exists(FsoPath(FileSpec))
    End Function

    Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True) As TextStream
        IO.File.WriteAllBytes(FsoPath(FileName), New Byte() {})
        Return New TextStream(FsoPath(FileName))
    End Function

    Public Function GetFile(ByVal FilePath As String) As FsoFile
        If Not FileExists(FilePath) Then Throw New IO.FileNotFoundException(FilePath)
        Return New FsoFile(FsoPath(FilePath))
    End Function

    Friend Shared Function FsoPath(ByVal p As String) As String
        Return p.Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function
End Class

Public Class FsoFile
    Private ReadOnly path As String
    Friend Sub New(ByVal p As String)
        path = p
    End Sub
    ' Only appending (8) is used by the program; every line is added to the end of the file.
    Public Function OpenAsTextStream(Optional ByVal IOMode As Integer = 1, Optional ByVal Format As Integer = 0) As TextStream
        Return New TextStream(path)
    End Function
End Class

Public Class TextStream
    Private ReadOnly path As String
    Friend Sub New(ByVal p As String)
        path = p
    End Sub
    Public Sub WriteLine(Optional ByVal Text As String = "")
        IO.File.AppendAllText(path, Text & vbCrLf, System.Text.Encoding.GetEncoding(932))
    End Sub
    Public Sub Close()
    End Sub
End Class
