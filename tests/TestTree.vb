Imports System.Reflection

''' <summary>
''' What every test shares: the program's data tree beside the test build (out/KJ, made by the build from src/KJ),
''' put back to its shipped state before each test, and answers for the dialogs the program opens.
''' </summary>
Friend Module TestTree
    ''' <summary>The BIN folder of the test copy of the data tree, where the program, KJ_HF.ini and the tests live.</summary>
    Public ReadOnly Bin As String = Path.GetDirectoryName(GetType(TestTree).Assembly.Location)
    Public ReadOnly Root As String = Path.GetDirectoryName(Bin)

    ''' <summary>Shipped KJ_HF.ini back in place, run-time folders emptied, the program started as Start.Main does.</summary>
    Public Sub Reset(Optional iniChanges As String = "")
        File.Copy(Path.Combine(Root, "..", "..", "..", "src", "KJ", "BIN", "KJ_HF.ini"), Path.Combine(Bin, "KJ_HF.ini"), True)
        For Each d In {"LOG", "DATA", "IN_DATA", "OUT_DATA"}
            If Directory.Exists(Path.Combine(Root, d)) Then Directory.Delete(Path.Combine(Root, d), True)
        Next
        For Each kv In iniChanges.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim p = kv.Split("="c)
            SetIni(p(0).Split("."c)(0), p(0).Split("."c)(1), p(1))
        Next
        Dialogs.Shown.Clear() : Dialogs.Drivers.Clear()
        Start.Main()
    End Sub

    Public Sub SetIni(section As String, key As String, value As String)
        Dim com As New gl_Common32.GL_CommonVB6
        com.WriteIniVB6(Path.Combine(Bin, "KJ_HF.ini"), section, key, value)
    End Sub

    Public Function GetIni(section As String, key As String) As String
        Dim com As New gl_Common32.GL_CommonVB6, v As String = ""
        com.GetIniVB6(Path.Combine(Bin, "KJ_HF.ini"), section, key, v)
        Return v
    End Function

    Public Function ReadCP932(relPath As String) As String
        Return File.ReadAllText(Path.Combine(Root, relPath), Text.Encoding.GetEncoding(932))
    End Function

    ''' <summary>Lets pending window messages run, so that handlers and timers fire.</summary>
    Public Sub Pump(Optional ms As Integer = 100)
        Dim t = Environment.TickCount
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Environment.TickCount - t < ms
    End Sub
    ''' <summary>The controls a user doesn't see whole: outside their parent's client area, or labels whose text, as Mono
    ''' draws it (wrapped at the label's width, lines that don't fit left out), is taller than the label.</summary>
    Public Function NotWhole(ParamArray cs As Control()) As String
        Return String.Join(" ", cs.Where(Function(c)
                                             Using g = c.CreateGraphics()
                                                 Return Not c.Parent.ClientRectangle.Contains(c.Bounds) OrElse
                                                     (TypeOf c Is Label AndAlso g.MeasureString(c.Text, c.Font, c.Width).Height > c.Height)
                                             End Using
                                         End Function).Select(Function(c) c.Name))
    End Function
    ''' <summary>A mouse click on a cell of a grid; row -1 is the column header.</summary>
    Public Sub ClickCell(s As FarPoint.Win.Spread.FpSpread, r As Integer, c As Integer)
        Dim rc = s.GetCellRectangle(0, 0, Math.Max(r, 0), c)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, rc.X + 2, If(r < 0, rc.Y - 3, rc.Y + 2), 0)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s, {e})
    End Sub
End Module

''' <summary>
''' Answers the modal dialogs the program opens (its coded message boxes, print dialogs): each one that shows is
''' recorded with its text and closed by pressing the button of the next queued answer (OK when none is queued).
''' </summary>
Friend Class Dialogs
    Public Shared ReadOnly Shown As New List(Of String)
    Private Shared ReadOnly Queue As New Queue(Of DialogResult)
    Private Shared WithEvents Timer As New Timer With {.Interval = 50, .Enabled = True}

    Friend Shared ReadOnly Drivers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private Shared ReadOnly Driven As New HashSet(Of Form)

    ''' <summary>What the user does on the next modal form of type T instead of answering it (a form the action leaves
    ''' open is then answered like a dialog). An exception in the action is recorded in Shown.</summary>
    Public Shared Sub Drive(Of T As Form)(act As Action(Of T))
        Drivers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(DirectCast(f, T))))
    End Sub

    Public Shared Sub Answer(ParamArray results As DialogResult())
        For Each r In results
            Queue.Enqueue(r)
        Next
    End Sub

    Private Shared Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' Only the innermost modal form (the last one opened) takes input. It is handled from its own message loop, so
        ' that the dialogs a queued action opens are answered too.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f Is Nothing OrElse Driven.Contains(f) Then Return
        Dim d = Drivers.FindIndex(Function(x) x.Key Is f.GetType())
        Dim act As Action(Of Form) = If(d >= 0, Drivers(d).Value, AddressOf Close)
        If d >= 0 Then Drivers.RemoveAt(d)
        Driven.Add(f)
        f.BeginInvoke(Sub()
                          Try
                              act(f)
                          Catch ex As Exception
                              Shown.Add(ex.ToString())
                          End Try
                          Driven.Remove(f)
                      End Sub)
    End Sub

    ''' <summary>Records the form's text and presses the button of the next queued answer (OK when none is queued).</summary>
    Private Shared Sub Close(f As Form)
        Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim text = If(fld IsNot Nothing, CStr(fld.GetValue(f)), f.Text)
        Dim want = If(Queue.Count > 0, Queue.Dequeue(), DialogResult.OK)
        Shown.Add(text)
        Dim btn As IButtonControl = AllControls(f).OfType(Of Button).LastOrDefault(Function(b) b.DialogResult = want)
        ' Mono's common dialogs (the print dialog) have plain OK/Cancel buttons: the form's accept and cancel buttons.
        If btn Is Nothing AndAlso f.GetType().DeclaringType Is GetType(CommonDialog) Then btn = If(want = DialogResult.OK, f.AcceptButton, f.CancelButton)
        If btn IsNot Nothing Then btn.PerformClick() Else f.DialogResult = want
    End Sub

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function
End Class
