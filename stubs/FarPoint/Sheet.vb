' Stand-in for the sheet model of the FarPoint Spread grid: SheetView with its header areas, cells, rows, columns,
' styles, spans, selections and sorting, plus GrapeCity.Spreadsheet.Win.BaseStyleInfo. Cells, rows, columns and
' styles keep their settings in property bags; a cell's effective setting is its own, else its row's, its
' column's, the alternating row's, the default row's, the default column's, else the area's DefaultStyle.
Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports Bag = System.Collections.Generic.Dictionary(Of String, Object)

Namespace GrapeCity.Spreadsheet.Win
    ''' <summary>The style settings shared by StyleInfo, Cell, Column and Row.</summary>
    Public Class BaseStyleInfo
        Friend Bag As Bag
        Friend Overridable Function G(<CallerMemberName> Optional n As String = Nothing) As Object
            Return FarPoint.Win.Spread.Util.GetV(Bag, n)
        End Function
        Friend Overridable Sub S(v As Object, <CallerMemberName> Optional n As String = Nothing)
            FarPoint.Win.Spread.Util.SetV(Bag, n, v)
        End Sub
        Public Property Locked As Boolean
            Get
                Return G()
            End Get
            Set(v As Boolean)
                S(v)
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return G()
            End Get
            Set(v As Color)
                S(v)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return G()
            End Get
            Set(v As Color)
                S(v)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return G()
            End Get
            Set(v As Font)
                S(v)
            End Set
        End Property
        Public Property CellType As BaseCellType
            Get
                Return G()
            End Get
            Set(v As BaseCellType)
                S(v)
            End Set
        End Property
        Public Property HorizontalAlignment As FarPoint.Win.Spread.CellHorizontalAlignment
            Get
                Return G()
            End Get
            Set(v As FarPoint.Win.Spread.CellHorizontalAlignment)
                S(v)
            End Set
        End Property
        Public Property VerticalAlignment As FarPoint.Win.Spread.CellVerticalAlignment
            Get
                Return G()
            End Get
            Set(v As FarPoint.Win.Spread.CellVerticalAlignment)
                S(v)
            End Set
        End Property
        Public Property CanFocus As Boolean
            Get
                Return Not False.Equals(G())
            End Get
            Set(v As Boolean)
                S(v)
            End Set
        End Property
        Public Property TabStop As Boolean
            Get
                Return Not False.Equals(G())
            End Get
            Set(v As Boolean)
                S(v)
            End Set
        End Property
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Friend Module Util
        Friend Function GetV(d As Bag, n As String) As Object
            Dim v As Object = Nothing
            If d IsNot Nothing Then d.TryGetValue(n, v)
            Return v
        End Function
        Friend Sub SetV(d As Bag, n As String, v As Object)
            If v Is Nothing Then d.Remove(n) Else d(n) = v
        End Sub
        Friend Function Key(r As Integer, c As Integer) As Long
            Return CLng(r) << 20 Or c
        End Function
    End Module

    ''' <summary>Settings of the rows or the columns of an area, one bag per index plus the default bag (-1).</summary>
    Friend Class Axis
        Friend ReadOnly L As New List(Of Bag), Def As New Bag
        Default Friend ReadOnly Property Item(i As Integer) As Bag
            Get
                If i < 0 Then Return Def
                While L.Count <= i
                    L.Add(New Bag)
                End While
                Return L(i)
            End Get
        End Property
        Friend Function Size(i As Integer, dflt As Integer) As Integer
            If False.Equals(If(GetV(Me(i), "Visible"), GetV(Def, "Visible"))) Then Return 0
            Return CInt(If(If(GetV(Me(i), "Size"), GetV(Def, "Size")), dflt))
        End Function
    End Class

    Public Class StyleInfo
        Inherits GrapeCity.Spreadsheet.Win.BaseStyleInfo
        Friend Area As SheetArea
        Public Sub New()
            Bag = New Bag
        End Sub
        Friend Overrides Sub S(v As Object, <CallerMemberName> Optional n As String = Nothing)
            MyBase.S(v, n)
            Area?.Sheet?.Changed()
        End Sub
        ''' <summary>
        ''' Eff never reads this property, so a parent name has no effect on any cell's effective
        ''' setting here. In FarPoint Spread, a style takes the settings it leaves unset from the
        ''' named parent style.
        ''' </summary>
        Public Property Parent As String
        Public Property Renderer As Object
    End Class

    ''' <summary>One cell or an inclusive range of cells; getters read the first cell, setters write every cell.</summary>
    Public Class Cell
        Inherits GrapeCity.Spreadsheet.Win.BaseStyleInfo
        Friend A As SheetArea, R1, C1, R2, C2 As Integer
        Friend Sub New(area As SheetArea, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            A = area : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub
        Private Iterator Function Pts() As IEnumerable(Of Point)
            For r = R1 To Math.Min(R2, Math.Max(R1, A.RowCount - 1))
                For c = C1 To Math.Min(C2, Math.Max(C1, A.ColumnCount - 1))
                    Yield New Point(c, r)
                Next
            Next
        End Function
        Friend Overrides Function G(<CallerMemberName> Optional n As String = Nothing) As Object
            Return A.Eff(R1, C1, n)
        End Function
        Friend Overrides Sub S(v As Object, <CallerMemberName> Optional n As String = Nothing)
            For Each p In Pts()
                SetV(A.CB(p.Y, p.X, True), n, v)
            Next
            If n = "Value" OrElse n = "Formula" Then A.Sheet.Changed(R1, C1, R2, C2) Else A.Sheet.Changed()
        End Sub
        Public Property Value As Object
            Get
                Return A.GetValue(R1, C1)
            End Get
            Set(v As Object)
                S(If(TypeOf v Is String AndAlso CStr(v) = "", Nothing, v))
            End Set
        End Property
        Public Property Text As String
            Get
                Return A.GetText(R1, C1)
            End Get
            Set(v As String)
                For Each p In Pts()
                    A.SetText(p.Y, p.X, v)
                Next
            End Set
        End Property
        Public Property Formula As String
            Get
                Return CStr(GetV(A.CB(R1, C1), "Formula"))
            End Get
            Set(v As String)
                S(If(v = "", Nothing, v))
            End Set
        End Property
        Public Property Border As Object
            Get
                Return G()
            End Get
            Set(v As Object)
                S(v)
            End Set
        End Property
        Public Property ColumnSpan As Integer
            Get
                Return Math.Max(1, A.SpanOf(R1, C1).Width)
            End Get
            Set(v As Integer)
                A.SetSpan(R1, C1, RowSpan, v)
            End Set
        End Property
        Public Property RowSpan As Integer
            Get
                Return Math.Max(1, A.SpanOf(R1, C1).Height)
            End Get
            Set(v As Integer)
                A.SetSpan(R1, C1, v, ColumnSpan)
            End Set
        End Property
    End Class

    Public Class Cells
        Friend A As SheetArea
        Friend Sub New(area As SheetArea)
            A = area
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(A, row, column, row, column)
            End Get
        End Property
        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(A, row, column, row2, column2)
            End Get
        End Property
        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function
    End Class

    ''' <summary>A row or column (or a range of them, or the default one when the index is -1) of an area.
    ''' Size, visibility and sort indicator are shared with the matching data rows or columns.</summary>
    Public MustInherit Class AxisItem
        Inherits GrapeCity.Spreadsheet.Win.BaseStyleInfo
        Friend A As SheetArea, IsCol As Boolean, I1, I2 As Integer
        Private Function Ax(n As String) As Axis
            Dim geo = n = "Size" OrElse n = "Visible" OrElse n = "Resizable" OrElse n = "SortIndicator"
            Return If(IsCol, If(geo, A.ColGeo, A.ColSt), If(geo, A.RowGeo, A.RowSt))
        End Function
        Friend Overrides Function G(<CallerMemberName> Optional n As String = Nothing) As Object
            Return GetV(Ax(n)(I1), n)
        End Function
        Friend Overrides Sub S(v As Object, <CallerMemberName> Optional n As String = Nothing)
            For i = I1 To I2
                SetV(Ax(n)(i), n, v)
            Next
            A.Sheet.Changed()
        End Sub
        Public Property Visible As Boolean
            Get
                Return Not False.Equals(G())
            End Get
            Set(v As Boolean)
                S(v)
            End Set
        End Property
        Public Property Resizable As Boolean
            Get
                Return Not False.Equals(G())
            End Get
            Set(v As Boolean)
                S(v)
            End Set
        End Property
        Public Property Tag As Object
            Get
                Return G()
            End Get
            Set(v As Object)
                S(v)
            End Set
        End Property
        ''' <summary>The header text: the last column-header row, or the last row-header column.</summary>
        Public Property Label As String
            Get
                Return CStr(GetV(A.Sheet.LabelBag(IsCol, I1), "Value"))
            End Get
            Set(v As String)
                For i = I1 To I2
                    SetV(A.Sheet.LabelBag(IsCol, i), "Value", If(v = "", Nothing, v))
                Next
                A.Sheet.Changed()
            End Set
        End Property
    End Class

    Public Class Column
        Inherits AxisItem
        Public Property Width As Single
            Get
                Return A.ColW(I1)
            End Get
            Set(v As Single)
                S(CInt(v), "Size")
            End Set
        End Property
        Public Property SortIndicator As SortIndicator
            Get
                Return G()
            End Get
            Set(v As SortIndicator)
                S(v)
            End Set
        End Property
    End Class

    Public Class Row
        Inherits AxisItem
        Public Property Height As Single
            Get
                Return A.RowH(I1)
            End Get
            Set(v As Single)
                S(CInt(v), "Size")
            End Set
        End Property
    End Class

    Public Class AxisCollection(Of T As {AxisItem, New})
        Private ReadOnly A As SheetArea, IsCol As Boolean
        Friend Sub New(area As SheetArea, col As Boolean)
            A = area : IsCol = col
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return Item(index, index)
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer, index2 As Integer) As T
            Get
                Return New T With {.A = A, .IsCol = IsCol, .I1 = index, .I2 = index2}
            End Get
        End Property
        Public Function [Get](index As Integer) As T
            Return Item(index, index)
        End Function
        Public ReadOnly Property [Default] As T
            Get
                Return Item(-1, -1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return If(IsCol, A.ColumnCount, A.RowCount)
            End Get
        End Property
    End Class

    Public Class AlternatingRow
        Inherits StyleInfo
    End Class

    Public Class AlternatingRows
        Friend ReadOnly L As New List(Of AlternatingRow)
        Public Function [Get](index As Integer) As AlternatingRow
            While L.Count <= index
                L.Add(New AlternatingRow)
            End While
            Return L(index)
        End Function
    End Class

    ''' <summary>A part of a sheet holding cells: the data area (the SheetView itself), the column header, the row
    ''' header, the corner or the column footer.</summary>
    Public Class SheetArea
        Friend Sheet As SheetView, Kind As Integer ' 0 data, 1 column header, 2 row header, 3 corner, 4 footer
        Friend ReadOnly CellBags As New Dictionary(Of Long, Bag), Spans As New List(Of Rectangle), Busy As New HashSet(Of Long)
        Friend ColSt As New Axis, RowSt As New Axis, ColGeo, RowGeo As Axis
        Friend NR As Integer = 1, NC As Integer = 1
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Columns As AxisCollection(Of Column)
        Public ReadOnly Property Rows As AxisCollection(Of Row)
        Public Property AutoTextIndex As Integer = -1
        Private _visible As Boolean = True

        Friend Sub New(sheet As SheetView, kind As Integer)
            Me.Sheet = If(sheet, TryCast(Me, SheetView))
            Me.Kind = kind
            DefaultStyle.Area = Me
            ColGeo = ColSt : RowGeo = RowSt
            Cells = New FarPoint.Win.Spread.Cells(Me)
            Columns = New AxisCollection(Of Column)(Me, True)
            Rows = New AxisCollection(Of Row)(Me, False)
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                Sheet.Changed()
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return If(Kind = 2, Sheet.NR, If(Kind = 3, Sheet.ColumnHeader.NR, NR))
            End Get
            Set(v As Integer)
                NR = Math.Max(0, v)
                If Kind = 0 Then Sheet.Trim()
                Sheet.Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return If(Kind = 1 OrElse Kind = 4, Sheet.NC, If(Kind = 3, Sheet.RowHeader.NC, NC))
            End Get
            Set(v As Integer)
                NC = Math.Max(0, v)
                If Kind = 0 Then Sheet.Trim()
                Sheet.Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
            End Set
        End Property

        Friend Function CB(r As Integer, c As Integer, Optional make As Boolean = False) As Bag
            Dim b As Bag = Nothing
            If Not CellBags.TryGetValue(Key(r, c), b) AndAlso make Then b = New Bag : CellBags(Key(r, c)) = b
            Return b
        End Function

        ''' <summary>The effective setting n of a cell.</summary>
        Friend Function Eff(r As Integer, c As Integer, n As String) As Object
            Dim alt = Sheet.AlternatingRows.L
            For Each d In {CB(r, c), RowSt(r), ColSt(c), If(Kind = 0 AndAlso alt.Count > 0 AndAlso r >= 0, alt(r Mod alt.Count).Bag, Nothing), RowSt.Def, ColSt.Def, DefaultStyle.Bag}
                Dim v = GetV(d, n)
                If v IsNot Nothing Then Return v
            Next
            Return Nothing
        End Function

        Friend Function ColW(c As Integer) As Integer
            Return ColGeo.Size(c, If(Kind = 2 OrElse Kind = 3, 40, 60))
        End Function
        Friend Function RowH(r As Integer) As Integer
            Return RowGeo.Size(r, 20)
        End Function

        ''' <summary>The stored value, or the formula's result ("#REF!" for a circular reference).</summary>
        Public Function GetValue(row As Integer, column As Integer) As Object
            Dim b = CB(row, column), f = GetV(b, "Formula")
            If f Is Nothing Then Return GetV(b, "Value")
            If Not Busy.Add(Key(row, column)) Then Return "#REF!"
            Try
                Return Calc.Eval(CStr(f), Me)
            Finally
                Busy.Remove(Key(row, column))
            End Try
        End Function

        ''' <summary>The shown text: the open editor's text for the cell being edited, else the value through the cell type.</summary>
        Public Function GetText(row As Integer, column As Integer) As String
            Return If(If(Kind = 0, Sheet.Owner?.EditText(Sheet, row, column), Nothing), Txt(row, column))
        End Function
        Friend Function Txt(r As Integer, c As Integer) As String
            Dim ct = TryCast(Eff(r, c, "CellType"), BaseCellType), v = GetValue(r, c)
            Return If(ct Is Nothing, If(v Is Nothing, "", CStr(v)), ct.Format(v))
        End Function

        ''' <summary>Stores typed text as the cell type reads it (a number, a combo index, the text).</summary>
        Public Sub SetText(row As Integer, column As Integer, value As String)
            Dim ct = TryCast(Eff(row, column, "CellType"), BaseCellType)
            SetV(CB(row, column, True), "Value", If(value = "", Nothing, If(ct Is Nothing, value, ct.Parse(value))))
            Sheet.Changed(row, column, row, column)
        End Sub

        Friend Function SpanOf(r As Integer, c As Integer) As Rectangle
            Return Spans.FirstOrDefault(Function(x) x.Contains(c, r))
        End Function
        Friend Sub SetSpan(r As Integer, c As Integer, rows As Integer, cols As Integer)
            Spans.RemoveAll(Function(x) x.X = c AndAlso x.Y = r)
            If rows > 1 OrElse cols > 1 Then Spans.Add(New Rectangle(c, r, Math.Max(1, cols), Math.Max(1, rows)))
            Sheet.Changed()
        End Sub
    End Class

    Public Class SheetView
        Inherits SheetArea
        Implements System.ComponentModel.ISupportInitialize
        Friend Owner As FpSpread, AR As Integer, AC As Integer
        Friend ReadOnly Sel As New List(Of CellRange)
        Private _op As OperationMode
        Public ReadOnly Property ColumnHeader As SheetArea
        Public ReadOnly Property RowHeader As SheetArea
        Public ReadOnly Property SheetCorner As SheetArea
        Public ReadOnly Property ColumnFooter As SheetArea
        Public ReadOnly Property AlternatingRows As New FarPoint.Win.Spread.AlternatingRows
        Public ReadOnly Property Models As SheetViewModels
        Public Property Protect As Boolean = True
        Public Property SelectionPolicy As SelectionPolicy
        Public Property SelectionStyle As SelectionStyles = SelectionStyles.SelectionColors
        Public Property SelectionUnit As SelectionUnit
        Public Property SelectionBackColor As Color
        Public Property SelectionForeColor As Color
        Public Property SheetName As String
        Public Property ReferenceStyle As ReferenceStyle
        Public Property FrozenColumnCount As Integer
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine

        Public Sub New()
            MyBase.New(Nothing, 0)
            NR = 500 : NC = 26
            ColumnHeader = New SheetArea(Me, 1) With {.ColGeo = ColSt}
            RowHeader = New SheetArea(Me, 2) With {.RowGeo = RowSt}
            SheetCorner = New SheetArea(Me, 3) With {.RowGeo = ColumnHeader.RowSt, .ColGeo = RowHeader.ColSt}
            ColumnFooter = New SheetArea(Me, 4) With {.ColGeo = ColSt}
            Models = New SheetViewModels(Me)
        End Sub

        Private Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Changed()
        End Sub

        ''' <summary>Clears the cells, spans and selections of every area.</summary>
        Public Sub Reset()
            ' FarPoint Spread's Reset also returns the sheet's other settings, such as row and
            ' column counts and styles, to their defaults. This stub clears only cell bags, spans
            ' and selections; counts, row, column and default styles, alternating rows and the
            ' other properties keep their values.
            For Each a In {Me, ColumnHeader, RowHeader, SheetCorner, ColumnFooter}
                a.CellBags.Clear()
                a.Spans.Clear()
            Next
            Sel.Clear()
            Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
        End Sub

        ''' <summary>Repaints the grid; a data change in the given range also refreshes an open editor there.</summary>
        Friend Sub Changed(Optional r1 As Integer = 0, Optional c1 As Integer = 0, Optional r2 As Integer = -1, Optional c2 As Integer = -1)
            Owner?.SheetChanged(Me, r1, c1, r2, c2)
        End Sub

        ' Drops the cells, rows and columns beyond RowCount and ColumnCount.
        Friend Sub Trim()
            For Each a In {Me, RowHeader, ColumnHeader}
                For Each k In a.CellBags.Keys.ToList()
                    If (a IsNot ColumnHeader AndAlso k >> 20 >= NR) OrElse (a IsNot RowHeader AndAlso (k And &HFFFFF) >= NC) Then a.CellBags.Remove(k)
                Next
            Next
            If RowSt.L.Count > NR Then RowSt.L.RemoveRange(NR, RowSt.L.Count - NR)
            If ColSt.L.Count > NC Then ColSt.L.RemoveRange(NC, ColSt.L.Count - NC)
        End Sub

        Friend Function LabelBag(col As Boolean, i As Integer) As Bag
            Return If(col, ColumnHeader.CB(ColumnHeader.NR - 1, i, True), RowHeader.CB(i, RowHeader.NC - 1, True))
        End Function

        Public Property OperationMode As OperationMode
            Get
                Return _op
            End Get
            Set(v As OperationMode)
                _op = v
                Changed()
            End Set
        End Property

        Public ReadOnly Property SheetCornerStyle As StyleInfo
            Get
                Return SheetCorner.DefaultStyle
            End Get
        End Property

        ''' <summary>1 + the last row holding a value or formula.</summary>
        Public ReadOnly Property NonEmptyRowCount As Integer
            Get
                Return CellBags.Where(Function(kv) HasData(kv.Value)).Select(Function(kv) CInt(kv.Key >> 20) + 1).DefaultIfEmpty(0).Max()
            End Get
        End Property
        Public ReadOnly Property NonEmptyColumnCount As Integer
            Get
                Return CellBags.Where(Function(kv) HasData(kv.Value)).Select(Function(kv) CInt(kv.Key And &HFFFFF) + 1).DefaultIfEmpty(0).Max()
            End Get
        End Property
        Private Shared Function HasData(b As Bag) As Boolean
            Return b.ContainsKey("Value") OrElse b.ContainsKey("Formula")
        End Function

        Public Function GetCellType(row As Integer, column As Integer) As BaseCellType
            Return TryCast(Eff(row, column, "CellType"), BaseCellType)
        End Function

        Friend Function CanEdit(r As Integer, c As Integer) As Boolean
            If r < 0 OrElse c < 0 OrElse r >= NR OrElse c >= NC OrElse (_op <> OperationMode.Normal AndAlso _op <> OperationMode.RowMode) Then Return False
            If Protect AndAlso CBool(If(Eff(r, c, "Locked"), False)) Then Return False
            Return Not If(TryCast(GetCellType(r, c), TextCellType)?.Static, False)
        End Function

        Public Property ActiveRowIndex As Integer
            Get
                Return AR
            End Get
            Set(v As Integer)
                SetActiveCell(v, AC)
            End Set
        End Property
        Public Property ActiveColumnIndex As Integer
            Get
                Return AC
            End Get
            Set(v As Integer)
                SetActiveCell(AR, v)
            End Set
        End Property

        ''' <summary>Moves the active cell without raising LeaveCell.</summary>
        Public Sub SetActiveCell(row As Integer, column As Integer)
            AR = row : AC = column
            Owner?.ActiveMoved(Me)
        End Sub

        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For Each k In CellBags.Keys.ToList()
                Dim r = k >> 20, c = k And &HFFFFF
                If r >= row AndAlso r < CLng(row) + rowCount AndAlso c >= column AndAlso c < CLng(column) + columnCount Then
                    If dataOnly Then CellBags(k).Remove("Value") : CellBags(k).Remove("Formula") Else CellBags.Remove(k)
                End If
            Next
            Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
        End Sub

        ''' <summary>Copies values and formulas (or whole cells) of a block; the block is read before it is written.</summary>
        Public Sub CopyRange(fromRow As Integer, fromColumn As Integer, toRow As Integer, toColumn As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Dim rn = Math.Min(rowCount, NR - Math.Max(fromRow, toRow)), cn = Math.Min(columnCount, NC - Math.Max(fromColumn, toColumn))
            Dim src = (From i In Enumerable.Range(0, Math.Max(0, rn)) From j In Enumerable.Range(0, Math.Max(0, cn))
                       Select i, j, b = If(CB(fromRow + i, fromColumn + j), New Bag)).ToList()
            For Each x In src
                If dataOnly Then
                    Dim d = CB(toRow + x.i, toColumn + x.j, True)
                    SetV(d, "Value", GetV(x.b, "Value"))
                    SetV(d, "Formula", GetV(x.b, "Formula"))
                Else
                    CellBags(Key(toRow + x.i, toColumn + x.j)) = New Bag(x.b)
                End If
            Next
            Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
        End Sub

        ''' <summary>Removes rows; the rows below (cells, row headers, row settings) move up.</summary>
        Public Sub RemoveRows(row As Integer, count As Integer)
            For Each a In {Me, RowHeader}
                Dim kept = a.CellBags.Where(Function(kv) kv.Key >> 20 < row OrElse kv.Key >> 20 >= row + count).ToList()
                a.CellBags.Clear()
                For Each kv In kept
                    a.CellBags(If(kv.Key >> 20 < row, kv.Key, kv.Key - (CLng(count) << 20))) = kv.Value
                Next
                If a.RowSt.L.Count > row Then a.RowSt.L.RemoveRange(row, Math.Min(count, a.RowSt.L.Count - row))
            Next
            NR = Math.Max(0, NR - count)
            Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
        End Sub

        ''' <summary>Sorts whole rows of the block by the keys (stable); the cells of the block travel with their row.</summary>
        Public Sub SortRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, byRows As Boolean, sortInfo As SortInfo())
            ' The byRows argument is ignored, so this stub always reorders rows. In FarPoint
            ' Spread, passing false for byRows sorts columns instead.
            Dim n = Math.Max(0, Math.Min(rowCount, NR - row)), idx = Enumerable.Range(row, n).ToArray()
            Dim keys = sortInfo.Where(Function(k) k IsNot Nothing).ToArray()
            Array.Sort(idx, Function(x, y)
                                For Each k In keys
                                    Dim ea = CStr(GetValue(x, k.Index)) = "", eb = CStr(GetValue(y, k.Index)) = ""
                                    If ea <> eb Then Return If(ea, 1, -1) ' blank cells last, ascending or descending
                                    Dim a = If(GetValue(x, k.Index), ""), b = If(GetValue(y, k.Index), "")
                                    If a.GetType() IsNot b.GetType() Then a = CStr(a) : b = CStr(b)
                                    Dim d = If(k.Comparer, System.Collections.Comparer.Default).Compare(a, b)
                                    If d <> 0 Then Return If(k.Ascending, d, -d)
                                Next
                                Return x.CompareTo(y)
                            End Function)
            For c = column To Math.Min(column + columnCount, NC) - 1
                Dim col = c, moved = idx.Select(Function(r) CB(r, col)).ToArray()
                For i = 0 To n - 1
                    If moved(i) Is Nothing Then CellBags.Remove(Key(row + i, c)) Else CellBags(Key(row + i, c)) = moved(i)
                Next
            Next
            Changed(0, 0, Integer.MaxValue, Integer.MaxValue)
        End Sub

        ''' <summary>Sorts the filled rows by one column, toggling the direction, after a cancelable AutoSortingColumn.</summary>
        Public Sub AutoSortColumn(column As Integer)
            Dim e As New AutoSortingColumnEventArgs(column)
            Owner?.OnAutoSortingColumn(e)
            If e.Cancel Then Return
            Dim asc = GetColumnSortIndicator(column) <> SortIndicator.Ascending
            SortRange(0, 0, NonEmptyRowCount, NC, True, {New SortInfo(column, asc)})
            For c = 0 To NC - 1
                SetColumnSortIndicator(c, If(c <> column, SortIndicator.None, If(asc, SortIndicator.Ascending, SortIndicator.Descending)))
            Next
        End Sub

        Public Function GetColumnSortIndicator(column As Integer) As SortIndicator
            Return Columns(column).SortIndicator
        End Function
        Public Sub SetColumnSortIndicator(column As Integer, value As SortIndicator)
            Columns(column).SortIndicator = value
        End Sub

        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Sel.Add(New CellRange(row, column, rowCount, columnCount))
            Changed()
        End Sub
        Public Function GetSelections() As CellRange()
            Return Sel.ToArray()
        End Function
        Public ReadOnly Property IsBlockSelected As Boolean
            Get
                Return Sel.Count > 0
            End Get
        End Property
        Public Sub ClearSelection()
            Sel.Clear()
            Changed()
        End Sub
        Friend Function IsSelected(r As Integer, c As Integer) As Boolean
            Return Sel.Any(Function(x) r >= x.Row AndAlso c >= x.Column AndAlso (x.RowCount < 0 OrElse r < x.Row + x.RowCount) AndAlso (x.ColumnCount < 0 OrElse c < x.Column + x.ColumnCount))
        End Function

        Public Sub AddRowHeaderSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            RowHeader.SetSpan(row, column, rowCount, columnCount)
        End Sub
    End Class

    Public Class SheetViewModels
        Private ReadOnly _s As SheetView
        Friend Sub New(s As SheetView)
            _s = s
        End Sub
        ''' <summary>The last selected range, or the active cell when nothing is selected.</summary>
        Public ReadOnly Property Selection As SheetSelectionModel
            Get
                Dim r = If(_s.Sel.LastOrDefault(), New CellRange(_s.AR, _s.AC, 1, 1))
                Return New SheetSelectionModel(r.Row, r.Column, r.Row + r.RowCount - 1, r.Column + r.ColumnCount - 1)
            End Get
        End Property
    End Class

    Public Class SortInfo
        Public Sub New(index As Integer, ascending As Boolean, Optional comparer As IComparer = Nothing)
            Me.Index = index : Me.Ascending = ascending : Me.Comparer = comparer
        End Sub
        Public ReadOnly Property Index As Integer
        Public ReadOnly Property Ascending As Boolean
        Public ReadOnly Property Comparer As IComparer
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum SortIndicator
        None = 0 : Ascending = 1 : Descending = 2
    End Enum
    Public Enum ReferenceStyle
        A1 = 0 : R1C1 = 1
    End Enum
    Public Enum SelectionPolicy
        [Single] = 0 : Range = 1 : MultiRange = 2
    End Enum
    Public Enum SelectionUnit
        Cell = 0 : Row = 1 : Column = 2
    End Enum

    Public Class CellRange
        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
    End Class

    Public Class SheetSelectionModel
        Friend Sub New(anchorRow As Integer, anchorColumn As Integer, leadRow As Integer, leadColumn As Integer)
            Me.AnchorRow = anchorRow : Me.AnchorColumn = anchorColumn : Me.LeadRow = leadRow : Me.LeadColumn = leadColumn
        End Sub
        Public ReadOnly Property AnchorRow As Integer
        Public ReadOnly Property AnchorColumn As Integer
        Public ReadOnly Property LeadRow As Integer
        Public ReadOnly Property LeadColumn As Integer
    End Class
End Namespace
