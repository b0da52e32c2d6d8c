' Stand-in for shell32 ShellExecute as frmOutCsvCiSe calls it ("explore" on the output folder):
' opens the folder with xdg-open; returns 42 (success, > 32) when it did, ERROR_PATH_NOT_FOUND (3) for
' a missing folder and SE_ERR_NOASSOC (31) when there is nothing to open it with.
Public Module shell32
    Public Function ShellExecute(ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Dim dir = lpFile.Replace("\"c, IO.Path.DirectorySeparatorChar)
        If Not IO.Directory.Exists(dir) Then Return 3
        Try
            Process.Start("/usr/bin/xdg-open", """" & dir & """")
            Return 42
        Catch
            Return 31
        End Try
    End Function
End Module
