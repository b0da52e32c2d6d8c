' Stand-in for shell32 ShellExecute as frmOutCsvCiSe calls it ("explore" on the output folder):
' opens the folder with xdg-open when that exists, otherwise does nothing; returns success (> 32).
Public Module shell32
    Public Function ShellExecute(ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Try
            If IO.File.Exists("/usr/bin/xdg-open") Then Process.Start("/usr/bin/xdg-open", """" & lpFile.Replace("\"c, IO.Path.DirectorySeparatorChar) & """")
        Catch
        End Try
        Return 42
    End Function
End Module
