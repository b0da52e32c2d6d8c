' Stand-in for the library-information class of gl_SLCommon32 behind gl_SLL (system library): appends one line per
' file (name, file version, size, last write time) to the version log (LOG\OSVersion.log).
Imports System.IO

Namespace gl_SLCommon32
    Public Class GL_SLLibInfo

        ''' <summary>Appends the version line of i_strFile to i_strLogFile (i_lngMode 2 = append). A file without a version resource shows "-".</summary>
        Public Function FileVersionInfo(ByRef i_lngMode As Integer, ByRef i_strLogFile As String, ByRef i_strFile As String, ByRef o_lngRtn As Integer) As Boolean
            o_lngRtn = -1
            Try
                Dim fi As New FileInfo(i_strFile)
                Dim ver As String = Nothing
                Try
                    ver = Diagnostics.FileVersionInfo.GetVersionInfo(fi.FullName).FileVersion
                Catch
                End Try
                File.AppendAllText(i_strLogFile, String.Format("{0,-40} Ver.{1,-12} {2,10:#,0} {3:yyyy/MM/dd HH:mm:ss}", i_strFile.Substring(Math.Max(i_strFile.LastIndexOf("\"c), i_strFile.LastIndexOf("/"c)) + 1), If(String.IsNullOrEmpty(ver), "-", ver), fi.Length, fi.LastWriteTime) & vbCrLf, Enc)
                o_lngRtn = 0
                Return True
            Catch
                Return False
            End Try
        End Function
    End Class
End Namespace
