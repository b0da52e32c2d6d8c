' Stand-in for the suite's data-read program kj_DataRead_HF.exe, started by frmDataAccept through
' kj_StartExe as  kj_DataRead_HF.exe 1 <1|2|3> "<input file>".  Reads an insurer's input file (the
' delivery-file format: CP932, one survey record per line) into DATA\[NAME]CYOSA_DATA_HS|SE|KI:
' records flagged deleted are left out, old-size records (SE 1654, KI 266 bytes) are padded to the
' current size, the rest renumbered 1..n. Paths come from KJ_HF.ini beside the program (BIN).
' Exit code 0 = done, 1 = bad arguments, 2 = input missing or unreadable.
Imports System.IO
Imports System.Text

Module DataRead
    Function Main(ByVal args() As String) As Integer
        Dim sj = Encoding.GetEncoding(932)
        Dim kind As Integer
        If args.Length < 3 OrElse Not Integer.TryParse(args(1), kind) OrElse kind < 1 OrElse kind > 3 Then Return 1
        Dim bin = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
        Dim ini = File.ReadAllLines(Path.Combine(bin, "KJ_HF.ini"), sj)
        Dim value = Function(key As String) ini.Select(Function(x) x.Trim()).Where(Function(x) x.StartsWith(key & "=")).Select(Function(x) x.Substring(key.Length + 1).Trim()).FirstOrDefault()
        Dim inFile = args(2).Replace("\"c, Path.DirectorySeparatorChar)
        Dim outFile = Path.Combine(Directory.GetParent(bin).FullName & value("DATA").Replace("\"c, Path.DirectorySeparatorChar), value("CYOSA_DATA_" & {"", "HS", "SE", "KI"}(kind)))
        Dim lines() As String
        Try
            lines = File.ReadAllLines(inFile, sj)
        Catch
            Return 2
        End Try
        Dim size = {0, 462, 1855, 287}(kind), n = 0
        Dim pad = If(kind = 2, "10" & Space(65) & "11" & Space(65) & "12" & Space(65), Space(21))
        Using w As New StreamWriter(outFile, False, sj)
            For Each line In lines
                Dim b = sj.GetBytes(line)
                If b.Length = size - pad.Length AndAlso kind > 1 Then b = sj.GetBytes(line & pad)
                If b.Length <> size OrElse sj.GetString(b, 35, 1) = "1" Then Continue For
                n += 1
                sj.GetBytes(n.ToString("D10")).CopyTo(b, 4)
                w.Write(sj.GetString(b) & vbCrLf)
            Next
        End Using
        Return 0
    End Function
End Module
