' Stand-in for the formula engine of the FarPoint Spread grid: evaluates the A1-style formulas the program sets
' (IF, OR, AND, SUM, LEN, comparisons, + - &, string and number literals, cell references and ranges). A formula
' is evaluated whenever its cell's value is read, so totals always follow their inputs.
Namespace FarPoint.Win.Spread
    ''' <summary>
    ''' Parses and evaluates the formula text by recursive descent on each call. Comparisons sit at
    ''' the lowest level, then + - &amp; left to right, then literals, parentheses, unary minus,
    ''' function calls, and cell references or ranges read through the given SheetArea. Any
    ''' exception becomes the text #VALUE!.
    ''' </summary>
    Friend Class Calc
        Private s As String, p As Integer, a As SheetArea

        Friend Shared Function Eval(f As String, area As SheetArea) As Object
            Dim c As New Calc With {.s = f.Trim().TrimStart("="c), .a = area}
            Try
                Dim v = c.Cmp()
                Return If(TypeOf v Is List(Of Object), DirectCast(v, List(Of Object)).FirstOrDefault(), v)
            Catch ex As Exception
                Return "#VALUE!"
            End Try
        End Function

        Private Function Peek() As Char
            While p < s.Length AndAlso s(p) = " "c
                p += 1
            End While
            Return If(p < s.Length, s(p), ChrW(0))
        End Function

        Private Function Cmp() As Object
            Dim x = Add()
            Peek()
            For Each op In {"<>", "<=", ">=", "=", "<", ">"}
                If String.CompareOrdinal(s, p, op, 0, op.Length) = 0 Then
                    p += op.Length
                    Dim d = Compare(x, Add())
                    Select Case op
                        Case "<>" : Return d <> 0
                        Case "<=" : Return d <= 0
                        Case ">=" : Return d >= 0
                        Case "=" : Return d = 0
                        Case "<" : Return d < 0
                        Case Else : Return d > 0
                    End Select
                End If
            Next
            Return x
        End Function

        Private Function Add() As Object
            Dim x = Atom()
            Do
                Dim op = Peek()
                ' Any other character ends the expression, and nothing checks that all the text
                ' was read, so =A1*2 gives A1's value where the real engine would multiply.
                If op <> "+"c AndAlso op <> "-"c AndAlso op <> "&"c Then Return x
                p += 1
                Dim y = Atom()
                x = If(op = "&"c, CObj(Str(x) & Str(y)), If(op = "+"c, Num(x) + Num(y), Num(x) - Num(y)))
            Loop
        End Function

        Private Function Atom() As Object
            Dim ch = Peek(), st = p
            If ch = "("c Then
                p += 1
                Dim v = Cmp()
                Peek()
                p += 1
                Return v
            ElseIf ch = """"c Then
                p = s.IndexOf(""""c, st + 1) + 1
                Return s.Substring(st + 1, p - st - 2)
            ElseIf ch = "-"c Then
                p += 1
                Return -Num(Atom())
            ElseIf Char.IsDigit(ch) OrElse ch = "."c Then
                While p < s.Length AndAlso (Char.IsDigit(s(p)) OrElse s(p) = "."c)
                    p += 1
                End While
                Return Double.Parse(s.Substring(st, p - st), Globalization.CultureInfo.InvariantCulture)
            End If
            While p < s.Length AndAlso Char.IsLetter(s(p))
                p += 1
            End While
            Dim name = s.Substring(st, p - st).ToUpperInvariant()
            If Peek() = "("c Then
                p += 1
                Dim args As New List(Of Object)
                If Peek() = ")"c Then
                    p += 1
                Else
                    Do
                        args.Add(Cmp())
                        Peek()
                        p += 1
                    Loop While s(p - 1) = ","c
                End If
                Return Fn(name, args)
            End If
            p = st
            Dim r1, c1, r2, c2 As Integer
            RefAt(r1, c1)
            If Peek() <> ":"c Then Return a.GetValue(r1, c1)
            p += 1
            Peek()
            RefAt(r2, c2)
            Dim l As New List(Of Object)
            For r = Math.Min(r1, r2) To Math.Max(r1, r2)
                For c = Math.Min(c1, c2) To Math.Max(c1, c2)
                    l.Add(a.GetValue(r, c))
                Next
            Next
            Return l
        End Function

        ' Reads an A1 reference at the current position into a zero-based row and column.
        Private Sub RefAt(ByRef r As Integer, ByRef c As Integer)
            r = 0 : c = 0
            While p < s.Length AndAlso Char.IsLetter(s(p))
                c = c * 26 + AscW(Char.ToUpperInvariant(s(p))) - 64
                p += 1
            End While
            While p < s.Length AndAlso Char.IsDigit(s(p))
                r = r * 10 + AscW(s(p)) - 48
                p += 1
            End While
            If r < 1 OrElse c < 1 Then Throw New FormatException("bad reference")
            r -= 1 : c -= 1
        End Sub

        Private Shared Function Fn(name As String, args As List(Of Object)) As Object
            Dim all = args.SelectMany(Function(v) If(TryCast(v, List(Of Object)), New List(Of Object) From {v}))
            Select Case name
                Case "IF" : Return If(Bool(args(0)), args(1), If(args.Count > 2, args(2), CObj(False)))
                Case "OR" : Return all.Any(AddressOf Bool)
                Case "AND" : Return all.All(AddressOf Bool)
                Case "SUM" : Return all.Where(Function(v) v IsNot Nothing AndAlso (Not TypeOf v Is String OrElse IsNumeric(v))).Sum(Function(v) Num(v))
                Case "LEN" : Return CDbl(Str(args(0)).Length)
            End Select
            ' Only these five functions exist; any other name throws and Eval returns #VALUE!,
            ' while the real engine knows far more functions.
            Throw New NotSupportedException(name)
        End Function

        Private Shared Function Bool(v As Object) As Boolean
            If TypeOf v Is Boolean Then Return CBool(v)
            If v Is Nothing OrElse TypeOf v Is String Then Return String.Equals(CStr(v), "TRUE", StringComparison.OrdinalIgnoreCase)
            Return CDbl(v) <> 0
        End Function

        Private Shared Function Num(v As Object) As Double
            If v Is Nothing OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then Return 0
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            Return CDbl(v)
        End Function

        Private Shared Function Str(v As Object) As String
            If TypeOf v Is Boolean Then Return If(CBool(v), "TRUE", "FALSE")
            Return If(v Is Nothing, "", CStr(v))
        End Function

        Private Shared Function IsNum(v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean
        End Function

        ' Compares like a spreadsheet: an empty cell matches "" or 0, numbers sort before text.
        Private Shared Function Compare(x As Object, y As Object) As Integer
            Dim nx = IsNum(x), ny = IsNum(y)
            If x Is Nothing Then nx = ny : x = If(ny, CObj(0.0), "")
            If y Is Nothing Then ny = nx : y = If(nx, CObj(0.0), "")
            If nx AndAlso ny Then Return CDbl(x).CompareTo(CDbl(y))
            If nx <> ny Then Return If(nx, -1, 1)
            Return String.Compare(Str(x), Str(y), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class
End Namespace
