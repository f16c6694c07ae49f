' Stand-in for Microsoft.VisualBasic.PowerPacks: a container control whose line shapes are drawn on its parent.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String = ""
        Public Property BorderColor As Color = Color.Black
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New ShapeCollection

        ' The lines are drawn on the parent, and the container shows no window of its own: under Mono
        ' such a window lies over the parent's other controls, whatever their order.
        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            Visible = False
            If Parent IsNot Nothing Then AddHandler Parent.Paint, AddressOf PaintLines
        End Sub

        ' The lines scale with the container when the form scales to its font.
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each line In Shapes.OfType(Of LineShape)()
                line.X1 = CInt(line.X1 * factor.Width)
                line.X2 = CInt(line.X2 * factor.Width)
                line.Y1 = CInt(line.Y1 * factor.Height)
                line.Y2 = CInt(line.Y2 * factor.Height)
            Next
        End Sub

        Private Sub PaintLines(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each line In Shapes.OfType(Of LineShape)()
                Using pen As New Pen(line.BorderColor)
                    e.Graphics.DrawLine(pen, line.X1, line.Y1, line.X2, line.Y2)
                End Using
            Next
        End Sub
    End Class

End Namespace
