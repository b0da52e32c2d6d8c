' Stand-in for the FarPoint Spread cell types (text, number, currency, combo box, button), header renderers, the
' FarPoint.Win editing controls (FpCombo, FpButton) and border, the key maps (InputMap, Keystroke, SpreadActions)
' and the setting enumerations and designer-only classes the program uses.
Imports System.Globalization
Imports FarPoint.Win.Spread

Namespace FarPoint.Win.Spread.CellType
    ''' <summary>Base of the cell types: turns a cell value into its shown text and typed text into a value.</summary>
    Public MustInherit Class BaseCellType
        Friend Overridable Function Format(v As Object) As String
            Return If(v Is Nothing, "", CStr(v))
        End Function
        Friend Overridable Function Parse(s As String) As Object
            Return s
        End Function
        Public Overridable Function Clone() As Object
            Return MemberwiseClone()
        End Function
    End Class

    Public Class TextCellType
        Inherits BaseCellType
        Public Property MaxLength As Integer = 255
        Public Property [Static] As Boolean
    End Class

    ''' <summary>Numbers as Double, shown with DecimalPlaces and, if ShowSeparator, grouped with Separator.</summary>
    Public Class NumberCellType
        Inherits BaseCellType
        Public Property DecimalPlaces As Integer
        ''' <summary>
        ''' These defaults are fixed to a period and a comma, whatever the system's culture. In
        ''' FarPoint Spread the number cell's decimal and group separators come from the regional
        ''' settings unless they are set.
        ''' </summary>
        Public Property DecimalSeparator As String = "."
        Public Property Separator As String = ","
        Public Property ShowSeparator As Boolean
        Public Property MaximumValue As Double = 99999999999999
        Public Property MinimumValue As Double = -99999999999999
        Friend Overridable Function Num(d As Decimal) As Object
            Return CDbl(d)
        End Function
        Friend Overrides Function Parse(s As String) As Object
            Dim t = s.Trim(), d As Decimal
            If Separator <> "" Then t = t.Replace(Separator, "")
            If DecimalSeparator <> "" Then t = t.Replace(DecimalSeparator, ".")
            Return If(Decimal.TryParse(t, NumberStyles.Number, CultureInfo.InvariantCulture, d), Num(d), s)
        End Function
        Friend Overrides Function Format(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is String OrElse TypeOf v Is Boolean Then Return MyBase.Format(v)
            Dim f = If(ShowSeparator, "#,##0", "0") & If(DecimalPlaces > 0, "." & New String("0"c, DecimalPlaces), "")
            Return CDec(v).ToString(f, CultureInfo.InvariantCulture).Replace(",", ChrW(1)).Replace(".", DecimalSeparator).Replace(ChrW(1), Separator)
        End Function
        Friend Function InRange(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is String OrElse (CDbl(v) >= MinimumValue AndAlso CDbl(v) <= MaximumValue)
        End Function
    End Class

    ''' <summary>Numbers as Decimal, grouped by default; the symbol shows only when set and ShowCurrencySymbol.</summary>
    Public Class CurrencyCellType
        Inherits NumberCellType
        Public Sub New()
            ShowSeparator = True
        End Sub
        ''' <summary>
        ''' The currency symbol is empty by default in this stub, so nothing is prefixed until it is
        ''' set. In FarPoint Spread the currency cell takes its symbol from the regional settings by
        ''' default.
        ''' </summary>
        Public Property CurrencySymbol As String = ""
        Public Property ShowCurrencySymbol As Boolean = True
        Public Property EnableSubEditor As Boolean
        Friend Overrides Function Num(d As Decimal) As Object
            Return d
        End Function
        Friend Overrides Function Parse(s As String) As Object
            Return MyBase.Parse(If(CurrencySymbol <> "", s.Replace(CurrencySymbol, ""), s))
        End Function
        Friend Overrides Function Format(v As Object) As String
            Dim t = MyBase.Format(v)
            Return If(ShowCurrencySymbol AndAlso v IsNot Nothing AndAlso Not TypeOf v Is String, CurrencySymbol & t, t)
        End Function
    End Class

    Public Enum EditorValue
        [String] = 0 : Index = 1 : ItemData = 2
    End Enum

    ''' <summary>A list cell: an integer value is an item index (-1 = blank), a string value is the text itself.</summary>
    Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = {}
        Public Property EditorValue As EditorValue
        Public Property Editable As Boolean
        Public Property ListWidth As Integer
        Public Property AutoSearch As Integer
        Public Property AllowEditorVerticalAlign As Boolean
        Public Sub RemoveItem(index As Integer)
            Dim l = Items.ToList()
            l.RemoveAt(index)
            Items = l.ToArray()
        End Sub
        Public Overrides Function Clone() As Object
            Dim c = DirectCast(MyBase.Clone(), ComboBoxCellType)
            c.Items = CType(Items.Clone(), String())
            Return c
        End Function
        Friend Overrides Function Format(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is String Then Return MyBase.Format(v)
            Dim i = CInt(v)
            Return If(i >= 0 AndAlso i < Items.Length, If(Items(i), ""), "")
        End Function
        Friend Overrides Function Parse(s As String) As Object
            Dim i = Array.IndexOf(Items, s)
            Return If(EditorValue = EditorValue.Index AndAlso i >= 0, CObj(i), s)
        End Function
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property ButtonColor As Color = SystemColors.Control
        Public Property Text As String = ""
    End Class

    Public Class EnhancedColumnHeaderRenderer
        Inherits FarPoint.Win.FpButton
        Public Property ShrinkToFit As Boolean
        Public Property ActiveBackgroundColor As Color
        Public Property SelectedActiveBackgroundColor As Color
        Public Property SelectedBackgroundColor As Color
        Public Property SelectedGridLineColor As Color
    End Class

    Public Class FlatColumnHeaderRenderer
        Public Property ActiveMouseOverBackColor As Color
    End Class
End Namespace

Namespace FarPoint.Win
    Public Enum BevelBorderType
        Lowered = 0 : Raised = 1
    End Enum

    Public Class BevelBorder
        Public Sub New(type As BevelBorderType)
            Me.New(type, SystemColors.ControlLightLight, SystemColors.ControlDark)
        End Sub
        Public Sub New(type As BevelBorderType, highlight As Color, shadow As Color)
            Me.Type = type : HighlightColor = highlight : ShadowColor = shadow
        End Sub
        Public ReadOnly Property Type As BevelBorderType
        Public ReadOnly Property HighlightColor As Color
        Public ReadOnly Property ShadowColor As Color
    End Class

    Public Class DropDownEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    ''' <summary>The editor of a combo cell; its DropDown event can cancel the list.</summary>
    Public Class FpCombo
        Inherits ComboBox
        Public Shadows Event DropDown As EventHandler(Of DropDownEventArgs)
        Protected Overrides Sub OnDropDown(e As EventArgs)
            Dim d As New DropDownEventArgs
            RaiseEvent DropDown(Me, d)
            If d.Cancel Then BeginInvoke(Sub() DroppedDown = False) Else MyBase.OnDropDown(e)
        End Sub
        Protected Overrides Function IsInputKey(k As Keys) As Boolean
            Return Util.EdInputKey(k) OrElse MyBase.IsInputKey(k)
        End Function
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Tab AndAlso DroppedDown Then DroppedDown = False ' Tab takes the item and moves on, as with the list closed
            If Not DroppedDown Then Util.EdKey(Me, e)
        End Sub
    End Class

    ''' <summary>The editor of a button cell.</summary>
    Public Class FpButton
        Inherits Button
        Public Property WordWrap As Boolean = True
        Protected Overrides Function IsInputKey(k As Keys) As Boolean
            Return Util.EdInputKey(k) OrElse MyBase.IsInputKey(k)
        End Function
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Util.EdKey(Me, e)
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    ''' <summary>The editor of text and number cells.</summary>
    Friend Class CellTextBox
        Inherits TextBox
        ' A click on the text being edited selects it again where the grid replaces on typing (EditModeReplace),
        ' as entering the cell does; a drag still selects part of it.
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If SelectionLength = 0 AndAlso If(TryCast(Parent, FpSpread)?.EditModeReplace, False) Then SelectAll()
        End Sub
        Protected Overrides Function IsInputKey(k As Keys) As Boolean
            Return Util.EdInputKey(k) OrElse MyBase.IsInputKey(k)
        End Function
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Util.EdKey(Me, e)
        End Sub
    End Class

    Partial Friend Module Util
        ' Keys an editor passes to its grid's key map instead of the form.
        Friend Function EdInputKey(k As Keys) As Boolean
            Select Case k And Keys.KeyCode
                Case Keys.Tab, Keys.Enter, Keys.Escape, Keys.Up, Keys.Down : Return (k And Keys.Alt) = 0
            End Select
            Return False
        End Function
        Friend Sub EdKey(c As Control, e As KeyEventArgs)
            If Not e.Handled Then TryCast(c.Parent, FpSpread)?.EditorKey(e)
        End Sub
    End Module

    ''' <summary>Key-to-action map; a key not found here is looked up in Parent.</summary>
    Public Class InputMap
        Private _parent As InputMap
        Friend ReadOnly Map As New Dictionary(Of Keys, Object)
        Public Property Parent As InputMap
            Get
                If _parent Is Nothing Then _parent = New InputMap
                Return _parent
            End Get
            Set(v As InputMap)
                _parent = v
            End Set
        End Property
        Public Sub Put(keystroke As Keystroke, action As Object)
            Map(keystroke.KeyData) = action
        End Sub
        Friend Function Find(k As Keys) As Object
            Dim a As Object = Nothing
            If Map.TryGetValue(k, a) OrElse _parent Is Nothing Then Return a
            Return _parent.Find(k)
        End Function
    End Class

    Public Class Keystroke
        Friend ReadOnly KeyData As Keys
        Public Sub New(keyCode As Keys, modifiers As Keys)
            KeyData = keyCode Or modifiers
        End Sub
        Public Sub New(keyChar As Char)
            KeyData = CType(-AscW(keyChar), Keys) ' a typed character; never matches a key code
        End Sub
    End Class

    ''' <summary>The actions a key can be mapped to (compared by reference).</summary>
    Public NotInheritable Class SpreadActions
        Private Sub New()
        End Sub
        Public Shared ReadOnly None, CancelEditing, ClearCell, ClipboardCopy, ClipboardCut, ClipboardPasteAll, ComboShowList,
            CSEStopEditing, DateTimeNow, ExtendToFirstCell, ExtendToFirstColumn, ExtendToFirstItem, ExtendToLastCell,
            ExtendToLastColumn, ExtendToLastItem, ExtendToNextColumnVisual, ExtendToNextItem, ExtendToNextPageOfColumns,
            ExtendToNextPageOfItems, ExtendToNextPageOfRows, ExtendToNextRow, ExtendToPreviousColumnVisual,
            ExtendToPreviousItem, ExtendToPreviousPageOfColumns, ExtendToPreviousPageOfItems, ExtendToPreviousPageOfRows,
            ExtendToPreviousRow, MoveToFirstCell, MoveToFirstColumn, MoveToFirstItem, MoveToLastCell, MoveToLastColumn,
            MoveToLastItem, MoveToNextColumn, MoveToNextColumnVisual, MoveToNextColumnWrap, MoveToNextItem,
            MoveToNextPageOfColumns, MoveToNextPageOfItems, MoveToNextPageOfRows, MoveToNextRow, MoveToPreviousColumn,
            MoveToPreviousColumnVisual, MoveToPreviousColumnWrap, MoveToPreviousItem, MoveToPreviousPageOfColumns,
            MoveToPreviousPageOfItems, MoveToPreviousPageOfRows, MoveToPreviousRow, Redo, ScrollToFirstCell,
            ScrollToFirstColumn, ScrollToLastCell, ScrollToLastColumn, ScrollToNextColumnVisual, ScrollToNextPageOfColumns,
            ScrollToNextPageOfRows, ScrollToNextRow, ScrollToPreviousColumnVisual, ScrollToPreviousPageOfColumns,
            ScrollToPreviousPageOfRows, ScrollToPreviousRow, SelectColumn, SelectFirstItem, SelectLastItem, SelectNextItem,
            SelectNextPageOfItems, SelectPreviousItem, SelectPreviousPageOfItems, SelectRow, SelectSheet, ShowSubEditor,
            StartEditing, StartEditingFormula, StopEditing, ToggleItem, Undo As New Object
    End Class

    Public Enum InputMapMode
        WhenFocused = 0 : WhenAncestorOfFocused = 1
    End Enum
    Public Enum OperationMode
        Normal = 0 : [ReadOnly] = 1 : RowMode = 2 : SingleSelect = 3 : MultiSelect = 4 : ExtendedSelect = 5
    End Enum
    Public Enum CellHorizontalAlignment
        General = 0 : Left = 1 : Center = 2 : Right = 3
    End Enum
    Public Enum CellVerticalAlignment
        General = 0 : Top = 1 : Center = 2 : Bottom = 3
    End Enum
    Public Enum SplitBoxPolicy
        AsNeeded = 0 : Always = 1 : Never = 2
    End Enum
    Public Enum ScrollBarPolicy
        AsNeeded = 0 : Always = 1 : Never = 2
    End Enum
    Public Enum ScrollTipPolicy
        Off = 0 : Horizontal = 1 : Vertical = 2 : Both = 3
    End Enum
    Public Enum ScrollBarTrackPolicy
        Off = 0 : Horizontal = 1 : Vertical = 2 : Both = 3
    End Enum
    Public Enum TextTipPolicy
        Off = 0 : Fixed = 1 : Floating = 2
    End Enum
    <Flags> Public Enum SelectionBlockOptions
        None = 0 : Cells = 1 : Rows = 2 : Columns = 4 : Sheet = 8
    End Enum
    Public Enum SelectionStyles
        None = 0 : SelectionNone = 0 : SelectionColors = 1 : SelectionRenderer = 2 : Both = 3
    End Enum
    Public Enum ButtonDrawModes
        Always = 0 : CurrentCell = 1 : CurrentRow = 2 : CurrentColumn = 4
    End Enum
    Public Enum CursorType
        Normal = 0
    End Enum
    Public Enum VerticalPosition
        Top = 0 : Center = 1 : Bottom = 2 : Nearest = 3
    End Enum
    Public Enum HorizontalPosition
        Left = 0 : Center = 1 : Right = 2 : Nearest = 3
    End Enum
    Public Enum GridLineType
        None = 0 : Flat = 1
    End Enum

    Public Class GridLine
        Public Sub New(type As GridLineType, Optional color As Color = Nothing)
            Me.Type = type : Me.Color = color
        End Sub
        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color
    End Class

    Public Class TipAppearance
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
    End Class

    Public Class DefaultFocusIndicatorRenderer
        Public Sub New(thickness As Integer)
            Me.Thickness = thickness
        End Sub
        Public ReadOnly Property Thickness As Integer
    End Class
End Namespace
