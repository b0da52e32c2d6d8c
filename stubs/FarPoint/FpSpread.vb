' Stand-in for the FarPoint Spread for Windows Forms grid control (FpSpread) with its sheet collection, events and
' event arguments. The control draws its active sheet itself (headers, cells, spans, selection, active cell),
' scrolls, follows the key maps set with SetInputMap, and edits the active cell in a child editor: a text box, an
' FpCombo for combo cells or an FpButton for button cells.
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    ''' <summary>
    ''' Draws and edits only the first sheet through a single viewport, with frozen columns but no
    ''' frozen rows, splits, tab strip or zoom. Input maps are stored per input mode and operation
    ''' mode, and fall back to the fixed key table in DefaultAction. The only editors are a text
    ''' box, an FpCombo and an FpButton, whereas the real control supports many sheets, viewports
    ''' and cell editors.
    ''' </summary>
    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event LeaveCell As EventHandler(Of LeaveCellEventArgs)
        Public Event Advance As EventHandler(Of AdvanceEventArgs)
        Public Event TextTipFetch As EventHandler(Of TextTipFetchEventArgs)
        Public Event Change As EventHandler(Of ChangeEventArgs)
        Public Event ComboCloseUp As EventHandler(Of EditorNotifyEventArgs)
        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler
        Public Event AutoSortingColumn As EventHandler(Of AutoSortingColumnEventArgs)

        Public ReadOnly Property Sheets As SheetViewCollection
        Public Property EditModePermanent As Boolean
        Public Property EditModeReplace As Boolean
        ''' <summary>
        ''' Stored only; this control never reads it.
        ''' </summary>
        Public Property SelectionBlockOptions As SelectionBlockOptions
        Public Property ButtonDrawMode As ButtonDrawModes
        Public Property TextTipPolicy As TextTipPolicy
        ''' <summary>
        ''' TextTipAppearance and the properties below it are only stored and nothing in this
        ''' control reads them. So split boxes, scroll tips, zoom, clipboard keys, the tab strip and
        ''' the focus renderer do not exist here, unlike the real control.
        ''' </summary>
        Public Property TextTipAppearance As TipAppearance
        Public Property ColumnSplitBoxPolicy As SplitBoxPolicy
        Public Property RowSplitBoxPolicy As SplitBoxPolicy
        Public Property ScrollBarTrackPolicy As ScrollBarTrackPolicy
        Public Property ScrollTipPolicy As ScrollTipPolicy
        Public Property AllowUserZoom As Boolean
        Public Property AutoClipboard As Boolean
        Public Property PaintSelectionHeader As Boolean
        Public Property TabStripRatio As Double
        Public Property MoveActiveOnFocus As Boolean
        Public Property FocusRenderer As Object

        Private ReadOnly _maps As New Dictionary(Of Integer, InputMap), _vs As New VScrollBar, _hs As New HScrollBar, _tip As New ToolTip
        Private _vPol, _hPol As ScrollBarPolicy, _top, _left As Integer, _tipAt As String
        Private _ed, _old As Control, _edSheet As SheetView, _edR, _edC As Integer, _edOrig As String, _ending, _quiet, _inside As Boolean

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.AppWorkspace
            _vs.Visible = False : _hs.Visible = False
            _vs.TabStop = False : _hs.TabStop = False
            Controls.Add(_vs) : Controls.Add(_hs)
            AddHandler _vs.ValueChanged, Sub() ScrollTo(_vs.Value, _left)
            AddHandler _hs.ValueChanged, Sub() ScrollTo(_top, _hs.Value + Frozen())
        End Sub

        Private Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose() : _old?.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' Always the first sheet, and reading it adds an empty sheet when there is none; the real
        ''' control returns the sheet at its active sheet index.
        ''' </summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If Sheets.Count = 0 Then Sheets.AddRange({New SheetView})
                Return Sheets(0)
            End Get
        End Property

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _vPol
            End Get
            Set(v As ScrollBarPolicy)
                _vPol = v
                Invalidate()
            End Set
        End Property
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPol
            End Get
            Set(v As ScrollBarPolicy)
                _hPol = v
                Invalidate()
            End Set
        End Property

        Public Sub SetInputMap(mode As InputMapMode, operationMode As OperationMode, map As InputMap)
            _maps(CInt(mode) * 8 + CInt(operationMode)) = map
        End Sub
        ''' <summary>
        ''' The cursor type is ignored and the one cursor applies to the whole control, while the
        ''' real control keeps a cursor for each type.
        ''' </summary>
        Public Sub SetCursor(type As CursorType, cursor As Cursor)
            Me.Cursor = cursor
        End Sub
        ''' <summary>
        ''' Empty: this control has a single viewport, so every viewport index taken by these
        ''' methods is ignored.
        ''' </summary>
        Public Sub SetActiveViewport(sheetIndex As Integer, rowViewportIndex As Integer, columnViewportIndex As Integer)
        End Sub
        Public Sub SetViewportTopRow(rowViewportIndex As Integer, row As Integer)
            ScrollTo(row, _left)
        End Sub
        Public Sub SetViewportLeftColumn(rowViewportIndex As Integer, columnViewportIndex As Integer, column As Integer)
            _left = column
            Invalidate()
        End Sub
        Public Function GetCellRectangle(rowViewportIndex As Integer, columnViewportIndex As Integer, row As Integer, column As Integer) As Rectangle
            Return CellRect(ActiveSheet, row, column)
        End Function

        ''' <summary>Scrolls so the cell shows: at the top/left, or just into view (Nearest).</summary>
        Public Sub ShowCell(rowViewportIndex As Integer, columnViewportIndex As Integer, row As Integer, column As Integer, vPos As VerticalPosition, hPos As HorizontalPosition)
            ' Only Top and Left force the position. Every other position, such as Center or
            ' Bottom, behaves as Nearest, unlike the real control.
            Dim s = ActiveSheet, t = _top, l = Math.Max(_left, Frozen())
            If row >= 0 AndAlso row < s.NR Then
                If vPos = VerticalPosition.Top OrElse row < t Then t = row
                Dim y = HdrH() + Enumerable.Range(t, Math.Max(0, row - t + 1)).Sum(Function(i) s.RowH(i))
                While y > ViewH() AndAlso t < row
                    y -= s.RowH(t)
                    t += 1
                End While
            End If
            If column >= Frozen() AndAlso column < s.NC Then
                If hPos = HorizontalPosition.Left OrElse column < l Then l = column
                Dim x = HdrW() + Enumerable.Range(0, Frozen()).Sum(Function(i) s.ColW(i)) + Enumerable.Range(l, Math.Max(0, column - l + 1)).Sum(Function(i) s.ColW(i))
                While x > ViewW() AndAlso l < column
                    x -= s.ColW(l)
                    l += 1
                End While
            End If
            ScrollTo(t, l)
        End Sub

        ''' <summary>False ends editing (committing the text); True starts editing the active cell.</summary>
        Public Property EditMode As Boolean
            Get
                Return _ed IsNot Nothing
            End Get
            Set(v As Boolean)
                If v Then StartEdit() Else EndEdit(True)
            End Set
        End Property

        Public ReadOnly Property EditingControl As Control
            Get
                Return _ed
            End Get
        End Property

        '--- called by the sheet ---

        Friend Function EditText(s As SheetView, r As Integer, c As Integer) As String
            If _ed Is Nothing OrElse s IsNot _edSheet OrElse r <> _edR OrElse c <> _edC OrElse TypeOf _ed Is FpButton Then Return Nothing
            Return _ed.Text
        End Function

        Friend Sub SheetChanged(s As SheetView, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            If _ed IsNot Nothing AndAlso Not _ending AndAlso s Is _edSheet Then
                If Not s.CanEdit(_edR, _edC) Then
                    EndEdit(True)
                ElseIf _edR >= r1 AndAlso _edR <= r2 AndAlso _edC >= c1 AndAlso _edC <= c2 AndAlso Not TypeOf _ed Is FpButton Then
                    _ed.Text = s.Txt(_edR, _edC)
                End If
            End If
            Invalidate()
        End Sub

        Friend Sub ActiveMoved(s As SheetView)
            If s IsNot ActiveSheet Then Return
            If _ed IsNot Nothing AndAlso (s.AR <> _edR OrElse s.AC <> _edC) Then EndEdit(True)
            ShowCell(0, 0, s.AR, s.AC, VerticalPosition.Nearest, HorizontalPosition.Nearest)
            If EditModePermanent AndAlso ContainsFocus Then StartEdit()
            Invalidate()
        End Sub

        Friend Sub OnAutoSortingColumn(e As AutoSortingColumnEventArgs)
            RaiseEvent AutoSortingColumn(Me, e)
        End Sub

        '--- geometry ---

        Private Function Frozen() As Integer
            Return Math.Min(ActiveSheet.FrozenColumnCount, ActiveSheet.NC)
        End Function
        Private Function HdrW() As Integer
            Dim h = ActiveSheet.RowHeader
            Return If(h.Visible, Enumerable.Range(0, h.NC).Sum(Function(i) h.ColW(i)), 0)
        End Function
        Private Function HdrH() As Integer
            Dim h = ActiveSheet.ColumnHeader
            Return If(h.Visible, Enumerable.Range(0, h.NR).Sum(Function(i) h.RowH(i)), 0)
        End Function
        Private Function ViewW() As Integer
            Return ClientSize.Width - If(_vs.Visible, _vs.Width, 0)
        End Function
        Private Function ViewH() As Integer
            Return ClientSize.Height - If(_hs.Visible, _hs.Height, 0)
        End Function

        ' Left edge of a data column: frozen columns first, then the columns from the first scrolled one.
        Private Function PosX(c As Integer) As Integer
            Dim s = ActiveSheet, f = Frozen(), l = Math.Max(_left, f), x = HdrW()
            For k = 0 To Math.Min(c, f) - 1
                x += s.ColW(k)
            Next
            If c < f Then Return x
            For k = l To c - 1
                x += s.ColW(k)
            Next
            For k = c To l - 1
                x -= s.ColW(k)
            Next
            Return x
        End Function
        ''' <summary>
        ''' Rows are placed from the top scrolled row with no frozen rows, which the real control
        ''' supports.
        ''' </summary>
        Private Function PosY(r As Integer) As Integer
            Dim s = ActiveSheet, y = HdrH()
            For k = _top To r - 1
                y += s.RowH(k)
            Next
            For k = r To _top - 1
                y -= s.RowH(k)
            Next
            Return y
        End Function
        Private Function XOf(a As SheetArea, c As Integer) As Integer
            Return If(a.Kind = 2 OrElse a.Kind = 3, Enumerable.Range(0, Math.Max(0, c)).Sum(Function(i) a.ColW(i)), PosX(c))
        End Function
        Private Function YOf(a As SheetArea, r As Integer) As Integer
            Return If(a.Kind = 1 OrElse a.Kind = 3, Enumerable.Range(0, Math.Max(0, r)).Sum(Function(i) a.RowH(i)), PosY(r))
        End Function

        ' Rectangle of a cell, covering the whole span when the cell anchors one.
        Private Function CellRect(a As SheetArea, r As Integer, c As Integer) As Rectangle
            Dim sp = a.SpanOf(r, c), r2 = r + 1, c2 = c + 1
            If sp.X = c AndAlso sp.Y = r AndAlso Not sp.IsEmpty Then r2 = sp.Bottom : c2 = sp.Right
            Dim x = XOf(a, c), y = YOf(a, r)
            Return New Rectangle(x, y, XOf(a, c2) - x, YOf(a, r2) - y)
        End Function

        Private Function VisCols() As List(Of Integer)
            Dim s = ActiveSheet, f = Frozen(), l As New List(Of Integer), x = HdrW()
            For c = 0 To s.NC - 1
                If c >= f AndAlso c < _left Then Continue For
                If x >= ViewW() Then Exit For
                Dim w = s.ColW(c)
                If w > 0 Then l.Add(c) : x += w
            Next
            Return l
        End Function
        Private Function VisRows() As List(Of Integer)
            Dim s = ActiveSheet, l As New List(Of Integer), y = HdrH()
            For r = _top To s.NR - 1
                If y >= ViewH() Then Exit For
                Dim h = s.RowH(r)
                If h > 0 Then l.Add(r) : y += h
            Next
            Return l
        End Function

        Private Function HitTest(p As Point, ByRef a As SheetArea, ByRef r As Integer, ByRef c As Integer) As Boolean
            Dim s = ActiveSheet, inRowHdr = p.X < HdrW(), inColHdr = p.Y < HdrH()
            If p.X >= ViewW() OrElse p.Y >= ViewH() Then Return False
            a = If(inColHdr, If(inRowHdr, s.SheetCorner, s.ColumnHeader), If(inRowHdr, s.RowHeader, s))
            Dim area = a
            r = If(inColHdr, Enumerable.Range(0, s.ColumnHeader.NR).ToList(), VisRows()).
                Where(Function(i) p.Y >= YOf(area, i) AndAlso p.Y < YOf(area, i) + area.RowH(i)).DefaultIfEmpty(-1).First()
            c = If(inRowHdr, Enumerable.Range(0, s.RowHeader.NC).ToList(), VisCols()).
                Where(Function(i) p.X >= XOf(area, i) AndAlso p.X < XOf(area, i) + area.ColW(i)).DefaultIfEmpty(-1).First()
            Dim sp = a.SpanOf(r, c)
            If Not sp.IsEmpty Then r = sp.Y : c = sp.X
            Return r >= 0 AndAlso c >= 0
        End Function

        Private Sub ScrollTo(t As Integer, l As Integer)
            Dim s = ActiveSheet
            t = Math.Max(0, Math.Min(t, MaxTop())) : l = Math.Max(Frozen(), Math.Min(l, s.NC - 1))
            If t = _top AndAlso l = _left Then Return
            _top = t : _left = l
            Invalidate()
        End Sub

        ' The last top row that still fills the view.
        Private Function MaxTop() As Integer
            Dim s = ActiveSheet, h = ViewH() - HdrH(), t = s.NR
            While t > 0 AndAlso h >= s.RowH(t - 1)
                h -= s.RowH(t - 1)
                t -= 1
            End While
            Return Math.Min(t, Math.Max(0, s.NR - 1))
        End Function

        Private Sub UpdateBars()
            Dim s = ActiveSheet, w = SystemInformation.VerticalScrollBarWidth, h = SystemInformation.HorizontalScrollBarHeight
            Dim totH = HdrH() + Enumerable.Range(0, s.NR).Sum(Function(i) s.RowH(i)), totW = HdrW() + Enumerable.Range(0, s.NC).Sum(Function(i) s.ColW(i))
            Dim vOn = Need(_vPol, totH > ClientSize.Height), hOn = Need(_hPol, totW > ClientSize.Width - If(vOn, w, 0))
            If hOn AndAlso Not vOn Then vOn = Need(_vPol, totH > ClientSize.Height - h)
            Place(_vs, vOn, New Rectangle(ClientSize.Width - w, 0, w, ClientSize.Height - If(hOn, h, 0)), s.NR - 1, s.NR - MaxTop(), _top)
            Place(_hs, hOn, New Rectangle(0, ClientSize.Height - h, ClientSize.Width - If(vOn, w, 0), h), s.NC - Frozen() - 1, VisCols().Count - Frozen() - 1, _left - Frozen())
            _top = Math.Max(0, Math.Min(_top, MaxTop())) ' after a resize or a smaller RowCount
        End Sub
        Private Shared Function Need(p As ScrollBarPolicy, over As Boolean) As Boolean
            Return p = ScrollBarPolicy.Always OrElse (p = ScrollBarPolicy.AsNeeded AndAlso over)
        End Function
        Private Shared Sub Place(b As ScrollBar, show As Boolean, rc As Rectangle, max As Integer, page As Integer, value As Integer)
            If b.Visible <> show Then b.Visible = show
            If b.Bounds <> rc Then b.Bounds = rc
            If b.Maximum <> Math.Max(0, max) Then b.Maximum = Math.Max(0, max)
            If b.LargeChange <> Math.Max(1, page) Then b.LargeChange = Math.Max(1, page)
            value = Math.Max(0, Math.Min(value, b.Maximum))
            If b.Value <> value Then b.Value = value
        End Sub

        '--- painting ---

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            UpdateBars()
            Dim s = ActiveSheet, g = e.Graphics, hw = HdrW(), hh = HdrH(), cols = VisCols(), rows = VisRows()
            g.Clear(BackColor)
            g.SetClip(New Rectangle(hw, hh, ViewW() - hw, ViewH() - hh))
            PaintArea(g, s, rows, cols)
            If s.AR >= 0 AndAlso s.AC >= 0 AndAlso (s.OperationMode = OperationMode.Normal OrElse s.OperationMode = OperationMode.RowMode) Then
                Using p As New Pen(Color.Black, 2)
                    g.DrawRectangle(p, Rectangle.Inflate(CellRect(s, s.AR, s.AC), -1, -1))
                End Using
            End If
            If hh > 0 Then
                g.SetClip(New Rectangle(hw, 0, ViewW() - hw, hh))
                PaintArea(g, s.ColumnHeader, Enumerable.Range(0, s.ColumnHeader.NR).ToList(), cols)
            End If
            If hw > 0 Then
                g.SetClip(New Rectangle(0, hh, hw, ViewH() - hh))
                PaintArea(g, s.RowHeader, rows, Enumerable.Range(0, s.RowHeader.NC).ToList())
            End If
            g.ResetClip()
            If hh > 0 AndAlso hw > 0 Then PaintArea(g, s.SheetCorner, Enumerable.Range(0, s.ColumnHeader.NR).ToList(), Enumerable.Range(0, s.RowHeader.NC).ToList())
            If _ed IsNot Nothing Then
                Dim rc = EdBounds()
                If _ed.Bounds <> rc Then _ed.Bounds = rc
                _ed.Visible = rc.X >= hw AndAlso rc.Y >= hh AndAlso rc.Bottom <= ViewH() AndAlso rc.Right <= ViewW()
            End If
            MyBase.OnPaint(e)
        End Sub

        ' The edited cell's rectangle; a text box keeps its own height, centred in the cell.
        Private Function EdBounds() As Rectangle
            Dim rc = CellRect(_edSheet, _edR, _edC)
            If Not TypeOf _ed Is CellTextBox Then Return rc
            Return New Rectangle(rc.X + 2, rc.Y + Math.Max(0, (rc.Height - _ed.Height) \ 2), rc.Width - 4, Math.Min(_ed.Height, rc.Height))
        End Function

        Private Sub PaintArea(g As Graphics, a As SheetArea, rows As List(Of Integer), cols As List(Of Integer))
            Dim done As New HashSet(Of Rectangle)
            For Each r In rows
                For Each c In cols
                    Dim sp = a.SpanOf(r, c)
                    If sp.IsEmpty Then
                        PaintCell(g, a, r, c)
                    ElseIf done.Add(sp) Then
                        PaintCell(g, a, sp.Y, sp.X)
                    End If
                Next
            Next
        End Sub

        Private Sub PaintCell(g As Graphics, a As SheetArea, r As Integer, c As Integer)
            Dim s = a.Sheet, rc = CellRect(a, r, c), hdr = a.Kind > 0
            If rc.Width <= 0 OrElse rc.Height <= 0 Then Return
            Dim back As Color = a.Eff(r, c, "BackColor"), fore As Color = a.Eff(r, c, "ForeColor"), v = a.GetValue(r, c)
            Dim ct = TryCast(a.Eff(r, c, "CellType"), BaseCellType), fnt = If(TryCast(a.Eff(r, c, "Font"), Font), Font)
            Dim t = If(hdr, CStr(If(v, AutoText(a, r, c))), If(_ed IsNot Nothing AndAlso a Is _edSheet AndAlso r = _edR AndAlso c = _edC, "", a.Txt(r, c)))
            If back.IsEmpty Then back = If(hdr, SystemColors.Control, SystemColors.Window)
            If fore.IsEmpty Then fore = SystemColors.WindowText
            If Not hdr AndAlso s.SelectionStyle <> SelectionStyles.None AndAlso s.IsSelected(r, c) Then
                back = If(s.SelectionBackColor.IsEmpty, SystemColors.Highlight, s.SelectionBackColor)
                fore = If(s.SelectionForeColor.IsEmpty, SystemColors.HighlightText, s.SelectionForeColor)
            End If
            Dim btn = TryCast(ct, ButtonCellType)
            If btn IsNot Nothing AndAlso (ButtonDrawMode = ButtonDrawModes.Always OrElse (r = s.AR AndAlso c = s.AC)) Then
                back = btn.ButtonColor
                If t = "" Then t = btn.Text
            Else
                btn = Nothing
            End If
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rc)
            End Using
            Using p As New Pen(If(hdr, SystemColors.ControlDark, Color.FromArgb(208, 215, 229)))
                If hdr OrElse s.HorizontalGridLine Is Nothing OrElse s.HorizontalGridLine.Type <> GridLineType.None Then g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
                If hdr OrElse s.VerticalGridLine Is Nothing OrElse s.VerticalGridLine.Type <> GridLineType.None Then g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
            End Using
            Dim bb = TryCast(a.Eff(r, c, "Border"), BevelBorder)
            If btn IsNot Nothing OrElse bb IsNot Nothing Then ControlPaint.DrawBorder3D(g, rc, If(bb IsNot Nothing AndAlso bb.Type = BevelBorderType.Lowered, Border3DStyle.SunkenOuter, Border3DStyle.RaisedInner))
            Dim ha As CellHorizontalAlignment = a.Eff(r, c, "HorizontalAlignment"), va As CellVerticalAlignment = a.Eff(r, c, "VerticalAlignment")
            If ha = CellHorizontalAlignment.General Then ha = If(hdr OrElse btn IsNot Nothing, CellHorizontalAlignment.Center, If(TypeOf ct Is NumberCellType OrElse (ct Is Nothing AndAlso IsNumeric(v) AndAlso Not TypeOf v Is String), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left))
            Dim al = {StringAlignment.Near, StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
            Using sf As New StringFormat With {.Alignment = al(ha), .LineAlignment = If(va = CellVerticalAlignment.General, StringAlignment.Center, al(va)), .Trimming = StringTrimming.None},
                  b As New SolidBrush(fore)
                If Not hdr Then sf.FormatFlags = StringFormatFlags.NoWrap
                g.DrawString(t, fnt, b, New RectangleF(rc.X + 2, rc.Y + 1, rc.Width - 4, rc.Height - 2), sf)
            End Using
            If a.Kind = 1 AndAlso r = a.NR - 1 AndAlso s.GetColumnSortIndicator(c) <> SortIndicator.None Then
                Dim x = rc.Right - 9, y = rc.Top + rc.Height \ 2, up = s.GetColumnSortIndicator(c) = SortIndicator.Ascending
                g.FillPolygon(SystemBrushes.ControlDarkDark, {New Point(x - 4, If(up, y + 2, y - 2)), New Point(x + 4, If(up, y + 2, y - 2)), New Point(x, If(up, y - 2, y + 2))})
            End If
        End Sub

        ' Header text when none is set: column letters in the last column-header row, row numbers in the row header.
        Private Shared Function AutoText(a As SheetArea, r As Integer, c As Integer) As String
            If a.Kind = 1 AndAlso r = a.NR - 1 Then Return ColName(c)
            If a.Kind = 2 AndAlso c = If(a.AutoTextIndex < 0, a.NC - 1, a.AutoTextIndex) Then Return CStr(r + 1)
            Return ""
        End Function
        Private Shared Function ColName(c As Integer) As String
            Return If(c >= 26, ColName(c \ 26 - 1), "") & ChrW(65 + c Mod 26)
        End Function

        '--- mouse ---

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not ContainsFocus Then
                _quiet = True
                Focus()
                _quiet = False
            End If
            Dim a As SheetArea = Nothing, r, c As Integer
            If Not HitTest(e.Location, a, r, c) Then Return
            Dim s = ActiveSheet, ce As New CellClickEventArgs(New SpreadView(Me), r, c, e.X, e.Y, e.Button, a.Kind = 1 OrElse a.Kind = 3, a.Kind = 2 OrElse a.Kind = 3)
            RaiseEvent CellClick(Me, ce)
            ' Header clicks, right clicks and cancelled clicks end here, so clicking a header
            ' neither selects nor sorts. There is also no drag selection, both of which the real
            ' control has.
            If ce.Cancel OrElse a.Kind <> 0 OrElse e.Button <> MouseButtons.Left Then Return
            Dim was = r = s.AR AndAlso c = s.AC
            MoveTo(r, c)
            If s.AR <> r OrElse s.AC <> c Then Return
            Dim ct = s.GetCellType(r, c)
            If was OrElse TypeOf ct Is ComboBoxCellType OrElse TypeOf ct Is ButtonCellType Then StartEdit()
            If TypeOf _ed Is FpButton Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(New SpreadView(Me), _ed, r, c))
            ElseIf TypeOf _ed Is FpCombo AndAlso e.X >= _ed.Right - 18 Then
                DirectCast(_ed, FpCombo).DroppedDown = True
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            StartEdit()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollTo(_top - Math.Sign(e.Delta) * 3, _left)
        End Sub

        ' Raises TextTipFetch (TipText pre-filled with the cell text) when the pointer reaches another cell.
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim a As SheetArea = Nothing, r, c As Integer
            ' Only Off is told apart; every other TextTipPolicy shows the tip the same way.
            If TextTipPolicy = TextTipPolicy.Off OrElse Not HitTest(e.Location, a, r, c) Then
                If _tipAt IsNot Nothing Then _tip.SetToolTip(Me, Nothing) : _tipAt = Nothing
                Return
            End If
            If $"{a.Kind},{r},{c}" = _tipAt Then Return
            _tipAt = $"{a.Kind},{r},{c}"
            Dim te As New TextTipFetchEventArgs(New SpreadView(Me), r, c, a.Kind = 2 OrElse a.Kind = 3, a.Kind = 1 OrElse a.Kind = 3, a.GetText(r, c))
            RaiseEvent TextTipFetch(Me, te)
            _tip.SetToolTip(Me, If(te.ShowTip, te.TipText, Nothing))
        End Sub

        '--- focus and keys ---

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If _quiet Then Return
            If _ed IsNot Nothing Then _ed.Focus() Else If EditModePermanent Then StartEdit()
        End Sub

        ' Enter is raised once when the focus comes from outside, not again as it moves between grid and editor.
        Protected Overrides Sub OnEnter(e As EventArgs)
            If _inside Then Return
            _inside = True
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            _inside = False
            EndEdit(True, False)
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Function IsInputKey(k As Keys) As Boolean
            Select Case k And Not Keys.Shift
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Tab, Keys.Enter : Return True
            End Select
            Return MyBase.IsInputKey(k)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled Then DoKey(e, InputMapMode.WhenFocused)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) OrElse _ed IsNot Nothing Then Return
            StartEdit(e.KeyChar.ToString())
            e.Handled = _ed IsNot Nothing
        End Sub

        ' Called by the editors for keys their own handlers left unhandled.
        Friend Sub EditorKey(e As KeyEventArgs)
            DoKey(e, InputMapMode.WhenAncestorOfFocused)
        End Sub

        Private Sub DoKey(e As KeyEventArgs, mode As InputMapMode)
            Dim m As InputMap = Nothing, a As Object = Nothing
            If _maps.TryGetValue(CInt(mode) * 8 + CInt(ActiveSheet.OperationMode), m) Then a = m.Find(e.KeyData)
            If a Is Nothing Then a = DefaultAction(e.KeyData, mode)
            If a IsNot Nothing AndAlso DoAction(a, e.KeyData) Then e.Handled = True : e.SuppressKeyPress = True
        End Sub

        Private Shared Function DefaultAction(k As Keys, mode As InputMapMode) As Object
            Select Case k
                Case Keys.Up : Return SpreadActions.MoveToPreviousRow
                Case Keys.Down, Keys.Enter : Return SpreadActions.MoveToNextRow
                Case Keys.Tab : Return SpreadActions.MoveToNextColumnWrap
                Case Keys.Tab Or Keys.Shift : Return SpreadActions.MoveToPreviousColumnWrap
                Case Keys.Escape : Return SpreadActions.CancelEditing
                Case Keys.PageUp : Return SpreadActions.MoveToPreviousPageOfRows
                Case Keys.PageDown : Return SpreadActions.MoveToNextPageOfRows
                Case Keys.Down Or Keys.Alt, Keys.F4 : Return SpreadActions.ComboShowList
            End Select
            If mode = InputMapMode.WhenAncestorOfFocused Then Return Nothing
            Select Case k
                Case Keys.Left : Return SpreadActions.MoveToPreviousColumn
                Case Keys.Right : Return SpreadActions.MoveToNextColumn
                Case Keys.Home : Return SpreadActions.MoveToFirstColumn
                Case Keys.End : Return SpreadActions.MoveToLastColumn
                Case Keys.F2 : Return SpreadActions.StartEditing
                Case Keys.Delete : Return SpreadActions.ClearCell
            End Select
            Return Nothing
        End Function

        ' Runs a mapped action; False leaves the key to the focused control.
        Private Function DoAction(a As Object, k As Keys) As Boolean
            Dim s = ActiveSheet, page = Math.Max(1, VisRows().Count - 1)
            Select Case True
                Case a Is SpreadActions.None
                    If (k And Keys.KeyCode) = Keys.Tab Then FindForm()?.SelectNextControl(Me, (k And Keys.Shift) = 0, True, True, True)
                Case a Is SpreadActions.MoveToNextColumn, a Is SpreadActions.MoveToNextColumnVisual : Nav(0, 1, False)
                Case a Is SpreadActions.MoveToPreviousColumn, a Is SpreadActions.MoveToPreviousColumnVisual : Nav(0, -1, False)
                Case a Is SpreadActions.MoveToNextColumnWrap : Nav(0, 1, True)
                Case a Is SpreadActions.MoveToPreviousColumnWrap : Nav(0, -1, True)
                Case a Is SpreadActions.MoveToNextRow : Nav(1, 0, False)
                Case a Is SpreadActions.MoveToPreviousRow : Nav(-1, 0, False)
                Case a Is SpreadActions.MoveToNextPageOfRows : MoveTo(Math.Min(s.NR - 1, s.AR + page), s.AC)
                Case a Is SpreadActions.MoveToPreviousPageOfRows : MoveTo(Math.Max(0, s.AR - page), s.AC)
                Case a Is SpreadActions.MoveToFirstColumn : MoveTo(s.AR, 0)
                Case a Is SpreadActions.MoveToLastColumn : MoveTo(s.AR, s.NC - 1)
                Case a Is SpreadActions.MoveToFirstCell : MoveTo(0, 0)
                Case a Is SpreadActions.MoveToLastCell : MoveTo(s.NR - 1, s.NC - 1)
                Case a Is SpreadActions.ScrollToNextRow : ScrollTo(_top + 1, _left)
                Case a Is SpreadActions.ScrollToPreviousRow : ScrollTo(_top - 1, _left)
                Case a Is SpreadActions.StartEditing : StartEdit()
                Case a Is SpreadActions.StopEditing : EndEdit(True)
                Case a Is SpreadActions.CancelEditing : EndEdit(False)
                Case a Is SpreadActions.ComboShowList
                    If TypeOf _ed Is FpCombo Then DirectCast(_ed, FpCombo).DroppedDown = True
                Case a Is SpreadActions.ClearCell
                    If _ed IsNot Nothing OrElse Not s.CanEdit(s.AR, s.AC) Then Return False
                    s.SetText(s.AR, s.AC, "")
                    RaiseEvent Change(Me, New ChangeEventArgs(New SpreadView(Me), s.AR, s.AC))
                ' SelectRow does nothing yet still marks the key handled, where the real action
                ' selects the active row.
                Case a Is SpreadActions.SelectRow
                Case Else : Return False
            End Select
            Return True
        End Function

        ' Moves the active cell by rows or columns (wrapping to the next row), skipping hidden and spanned-over
        ' cells; at the edge of the sheet raises Advance instead.
        Private Sub Nav(dr As Integer, dc As Integer, wrap As Boolean)
            Dim s = ActiveSheet, r = Math.Max(s.AR, 0), c = Math.Max(s.AC, 0), sp As Rectangle
            Do
                r += dr : c += dc
                If wrap AndAlso c >= s.NC Then c = 0 : r += 1
                If wrap AndAlso c < 0 Then c = s.NC - 1 : r -= 1
                If r < 0 OrElse c < 0 OrElse r >= s.NR OrElse c >= s.NC Then
                    RaiseEvent Advance(Me, New AdvanceEventArgs(dr + dc > 0))
                    Return
                End If
                sp = s.SpanOf(r, c)
            Loop While s.RowH(r) = 0 OrElse s.ColW(c) = 0 OrElse (Not sp.IsEmpty AndAlso (sp.X <> c OrElse sp.Y <> r))
            MoveTo(r, c)
        End Sub

        ' A user move: commits the editor, raises LeaveCell, then moves (selecting the row in the row modes).
        Private Sub MoveTo(r As Integer, c As Integer)
            Dim s = ActiveSheet
            If r = s.AR AndAlso c = s.AC Then Return
            EndEdit(True)
            RaiseEvent LeaveCell(Me, New LeaveCellEventArgs(New SpreadView(Me), s.AR, s.AC, r, c))
            If s.OperationMode >= OperationMode.RowMode Then s.Sel.Clear() : s.Sel.Add(New CellRange(r, 0, 1, s.NC))
            s.SetActiveCell(r, c)
        End Sub

        '--- editing ---

        Private Sub StartEdit(Optional typed As String = Nothing)
            Dim s = ActiveSheet, r = s.AR, c = s.AC
            If _ed IsNot Nothing OrElse Not s.CanEdit(r, c) Then Return
            Dim ct = s.GetCellType(r, c), t = s.Txt(r, c), combo = TryCast(ct, ComboBoxCellType), btn = TryCast(ct, ButtonCellType)
            If combo IsNot Nothing Then
                Dim fc As New FpCombo With {.DropDownStyle = If(combo.Editable, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)}
                fc.Items.AddRange(combo.Items.Select(Function(x) CObj(If(x, ""))).ToArray())
                fc.SelectedIndex = Array.IndexOf(combo.Items, t)
                AddHandler fc.DropDownClosed, Sub() ComboClosed()
                _ed = fc
            ElseIf btn IsNot Nothing Then
                _ed = New FpButton With {.Text = If(t <> "", t, btn.Text), .BackColor = btn.ButtonColor}
                AddHandler _ed.Click, Sub() RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(New SpreadView(Me), _ed, _edR, _edC))
            Else
                Dim ml = If(TryCast(ct, TextCellType)?.MaxLength, 0)
                Dim tb As New CellTextBox With {.BorderStyle = BorderStyle.None, .MaxLength = If(ml > 0, ml, 32767), .Text = If(typed, t),
                    .TextAlign = If(TypeOf ct Is NumberCellType, HorizontalAlignment.Right, HorizontalAlignment.Left)}
                If typed IsNot Nothing OrElse Not EditModeReplace Then tb.SelectionStart = tb.TextLength Else tb.SelectAll()
                _ed = tb
            End If
            _ed.Font = If(TryCast(s.Eff(r, c, "Font"), Font), Font)
            _edSheet = s : _edR = r : _edC = c : _edOrig = t
            _ed.Bounds = EdBounds()
            Controls.Add(_ed)
            If ContainsFocus Then _ed.Focus()
            If TypeOf _ed Is CellTextBox AndAlso typed Is Nothing AndAlso EditModeReplace Then DirectCast(_ed, CellTextBox).SelectAll()
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
        End Sub

        ' Stores the editor text if it changed (numbers must be within the cell type's range), raising Change.
        Private Sub Commit()
            Dim t = _ed.Text
            If t = _edOrig OrElse TypeOf _ed Is FpButton Then Return
            Dim nt = TryCast(_edSheet.GetCellType(_edR, _edC), NumberCellType)
            If nt IsNot Nothing AndAlso Not nt.InRange(nt.Parse(t)) Then Return
            _edSheet.SetText(_edR, _edC, t)
            _edOrig = t
            RaiseEvent Change(Me, New ChangeEventArgs(New SpreadView(Me), _edR, _edC))
        End Sub

        Private Sub ComboClosed()
            If _ed Is Nothing OrElse _ending Then Return
            Commit()
            RaiseEvent ComboCloseUp(Me, New EditorNotifyEventArgs(New SpreadView(Me), _ed, _edR, _edC))
        End Sub

        Private Sub EndEdit(save As Boolean, Optional refocus As Boolean = True)
            If _ed Is Nothing OrElse _ending Then Return
            _ending = True
            Try
                If save Then Commit()
                RaiseEvent EditModeOff(Me, EventArgs.Empty)
            Finally
                Dim ed = _ed
                If refocus AndAlso ed.ContainsFocus Then
                    _quiet = True
                    Focus()
                    _quiet = False
                End If
                _ed = Nothing
                Controls.Remove(ed)
                _old?.Dispose() ' an editor is disposed one edit later, never inside its own key handler
                _old = ed
                _ending = False
                Invalidate()
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Offers only indexing, Count and AddRange, with no Add or Remove as on the real collection.
    ''' </summary>
    Public Class SheetViewCollection
        Private ReadOnly _owner As FpSpread, _l As New List(Of SheetView)
        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return _l(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _l.Count
            End Get
        End Property
        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                s.Owner = _owner
                _l.Add(s)
            Next
            _owner.Invalidate()
        End Sub
    End Class

    Public Class SpreadView
        Public Sub New(owner As FpSpread)
            Me.Owner = owner
        End Sub
        Public ReadOnly Property Owner As FpSpread
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer, x As Integer, y As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.View = view : Me.Row = row : Me.Column = column : Me.X = x : Me.Y = y : Me.Button = button : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property Cancel As Boolean
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer, newRow As Integer, newColumn As Integer)
            Me.View = view : Me.Row = row : Me.Column = column : Me.NewRow = newRow : Me.NewColumn = newColumn
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public ReadOnly Property NewColumn As Integer
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, editingControl As Control, row As Integer, column As Integer)
            Me.View = view : Me.EditingControl = editingControl : Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class AdvanceEventArgs
        Inherits EventArgs
        Public Sub New(advanceNext As Boolean)
            Me.AdvanceNext = advanceNext
        End Sub
        Public ReadOnly Property AdvanceNext As Boolean
    End Class

    Public Class AutoSortingColumnEventArgs
        Inherits EventArgs
        Public Sub New(column As Integer)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As Integer
        Public Property Cancel As Boolean
    End Class

    Public Class TextTipFetchEventArgs
        Inherits EventArgs
        Public Sub New(view As SpreadView, row As Integer, column As Integer, rowHeader As Boolean, columnHeader As Boolean, tipText As String)
            Me.View = view : Me.Row = row : Me.Column = column : Me.RowHeader = rowHeader : Me.ColumnHeader = columnHeader : Me.TipText = tipText
        End Sub
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowHeader As Boolean
        Public ReadOnly Property ColumnHeader As Boolean
        Public Property TipText As String
        Public Property ShowTip As Boolean
        ''' <summary>
        ''' Never read by the control, so setting it does not wrap the tip.
        ''' </summary>
        Public Property WrapText As Boolean
    End Class
End Namespace
