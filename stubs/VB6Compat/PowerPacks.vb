' Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, LineShape) as the designers of
' frmMenu, frmDataAccept and frmMakeHokensyaList set them: a transparent container that draws its lines.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks
    Public MustInherit Class Shape
        Inherits Component
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    ' A line from (X1, Y1) to (X2, Y2) in the container's coordinates.
    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New List(Of Shape)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class
End Namespace
