' Stand-in for the module Support of Microsoft.VisualBasic.Compatibility (namespace
' Microsoft.VisualBasic.Compatibility.VB6): Format with VB6 semantics, twips/pixels, GetItemString and
' the font helpers, as the program calls them (as VB6.X, VB6.Support.X or unqualified).
Imports System.Text

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        Private tpp As SizeF ' twips per pixel of the screen

        ' VB6 Format: "@" patterns lay the text out, "0"/"#" patterns format a number (text that is not
        ' numeric comes back as it is), other patterns format a date (y m d h n s, aaa = Japanese weekday).
        Public Function Format(ByVal Expression As Object, ByVal Style As String) As String
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            Dim s As String = CStr(Expression)
            If Style.IndexOf("@"c) >= 0 Then Return FormatText(s, Style)
            If Style.IndexOfAny("0#".ToCharArray()) >= 0 Then Return If(IsNumeric(Expression), FormatNumber6(CDec(Expression), Style), s)
            If TypeOf Expression Is Date OrElse IsDate(s) Then Return FormatDate(CDate(Expression), Style)
            Return s
        End Function

        ' "@" takes a character from the right of the text, or a space when none is left; characters
        ' beyond the placeholders stay in front.
        Private Function FormatText(ByVal s As String, ByVal style As String) As String
            Dim sb As New StringBuilder, k As Integer = s.Length
            For i As Integer = style.Length - 1 To 0 Step -1
                If style(i) <> "@"c Then
                    sb.Insert(0, style(i))
                ElseIf k > 0 Then
                    k -= 1
                    sb.Insert(0, s(k))
                Else
                    sb.Insert(0, " "c)
                End If
            Next
            Return s.Substring(0, k) & sb.ToString()
        End Function

        ' Digits fill the placeholders from the right; "#" shows nothing for a missing digit (so 0 with
        ' "#,###" is ""), "0" shows a zero; extra digits go to the leftmost placeholder; "," groups by 3.
        Private Function FormatNumber6(ByVal v As Decimal, ByVal style As String) As String
            Dim digits As String = Math.Round(Math.Abs(v), MidpointRounding.AwayFromZero).ToString(Globalization.CultureInfo.InvariantCulture)
            If digits = "0" Then digits = ""
            Dim grp As Boolean = style.Contains(","), pat As String = style.Replace(",", "")
            Dim first As Integer = pat.IndexOfAny("0#".ToCharArray()), k As Integer = digits.Length
            Dim sb As New StringBuilder
            For i As Integer = pat.Length - 1 To 0 Step -1
                If pat(i) <> "0"c AndAlso pat(i) <> "#"c Then
                    sb.Insert(0, pat(i))
                ElseIf k > 0 Then
                    Dim n As Integer = If(i = first, k, 1)
                    k -= n
                    sb.Insert(0, digits.Substring(k, n))
                ElseIf pat(i) = "0"c Then
                    sb.Insert(0, "0"c)
                End If
            Next
            Dim r As String = sb.ToString()
            If grp Then
                For i As Integer = r.Length - 3 To 1 Step -3
                    r = r.Insert(i, ",")
                Next
            End If
            Return If(v < 0 AndAlso digits <> "", "-", "") & r
        End Function

        ' m/mm means minutes right after an hour token or before a seconds token, else the month.
        Private Function FormatDate(ByVal d As Date, ByVal style As String) As String
            Dim sb As New StringBuilder, prev As Char = " "c, i As Integer = 0
            Do While i < style.Length
                Dim c As Char = Char.ToLower(style(i)), j As Integer = i + 1
                If "ymdhnsa".IndexOf(c) < 0 Then
                    sb.Append(style(i))
                    i = j
                    Continue Do
                End If
                Do While j < style.Length AndAlso Char.ToLower(style(j)) = c
                    j += 1
                Loop
                Dim n As Integer = j - i, fmt As String = If(n > 1, "00", "0")
                If c = "m"c AndAlso (prev = "h"c OrElse NextToken(style, j) = "s"c) Then c = "n"c
                Select Case c
                    Case "y"c : sb.Append(If(n > 2, d.Year.ToString("0000"), (d.Year Mod 100).ToString("00")))
                    Case "m"c : sb.Append(d.Month.ToString(fmt))
                    Case "d"c : sb.Append(d.Day.ToString(fmt))
                    Case "h"c : sb.Append(d.Hour.ToString(fmt))
                    Case "n"c : sb.Append(d.Minute.ToString(fmt))
                    Case "s"c : sb.Append(d.Second.ToString(fmt))
                    Case "a"c : sb.Append("日月火水木金土"(d.DayOfWeek)).Append(If(n > 3, "曜日", ""))
                End Select
                prev = c
                i = j
            Loop
            Return sb.ToString()
        End Function

        Private Function NextToken(ByVal style As String, ByVal j As Integer) As Char
            For Each ch As Char In style.Substring(j).ToLower()
                If "ymdhns".IndexOf(ch) >= 0 Then Return ch
            Next
            Return " "c
        End Function

        Private Function TwipsPerPixel() As SizeF
            If tpp.IsEmpty Then
                Try
                    Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                        tpp = New SizeF(1440 / g.DpiX, 1440 / g.DpiY)
                    End Using
                Catch
                    tpp = New SizeF(15, 15)
                End Try
            End If
            Return tpp
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixel().Width
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixel().Height
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixel().Width
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixel().Height
        End Function

        ' An X in a VB6 user scale (ScaleLeft, ScaleWidth) to pixels of a width of OriginalWidthInPixels.
        Public Function ToPixelsUserX(ByVal X As Double, ByVal ScaleLeft As Double, ByVal ScaleWidth As Double, ByVal OriginalWidthInPixels As Integer) As Double
            Return (X - ScaleLeft) * OriginalWidthInPixels / ScaleWidth
        End Function

        Public Function GetItemString(ByVal LB As ListBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function

        Public Function GetItemString(ByVal CB As ComboBox, ByVal Index As Integer) As String
            Return CB.GetItemText(CB.Items(Index))
        End Function

        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet)
        End Function

        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            Return New Font(CurrentFont, If(Bold, CurrentFont.Style Or FontStyle.Bold, CurrentFont.Style And Not FontStyle.Bold))
        End Function
    End Module
End Namespace
