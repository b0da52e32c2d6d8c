' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (ButtonArray, LabelArray,
' GroupBoxArray, RadioButtonArray, PanelArray): the designers fill them with SetIndex, the forms read
' members by index and handle the members' events through the array (sender = the member).
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly members As New SortedList(Of Short, T)

        Protected Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            members(Index) = o
            HookUpEvents(o)
        End Sub

        ' Subclasses forward the member events that the forms handle through the array.
        Protected Overridable Sub HookUpEvents(ByVal o As T)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return members.Keys(members.IndexOfValue(o))
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return members(Index)
            End Get
        End Property

        Public Function LBound() As Short
            Return If(members.Count = 0, 0S, members.Keys(0))
        End Function

        Public Function UBound() As Short
            Return If(members.Count = 0, -1S, members.Keys(members.Count - 1))
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Event Click As EventHandler
        Public Event Leave As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' Only Click and Leave are forwarded to the array in this stub, while the library's
        ''' ButtonArray raises many more of the Button events through the array.
        ''' </summary>
        Protected Overrides Sub HookUpEvents(ByVal o As Button)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
            AddHandler o.Leave, Sub(s, e) RaiseEvent Leave(s, e)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal o As RadioButton)
            AddHandler o.CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class PanelArray
        Inherits BaseControlArray(Of Panel)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class
End Namespace
