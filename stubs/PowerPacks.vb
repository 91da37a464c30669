' Stand-in for the Visual Basic Power Packs shapes (Microsoft.VisualBasic.PowerPacks), which are
' not available here: a container control that draws rectangle outlines, nothing more.

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>Base of the shapes drawn by a ShapeContainer.</summary>
    Public MustInherit Class Shape
        Public Property Name As String
        Public Property Location As Point
        Public Property Size As Size

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    ''' <summary>A rectangle drawn as its outline.</summary>
    Public Class RectangleShape
        Inherits Shape

        Public Property BorderColor As Color = Color.Black

        Friend Overrides Sub Draw(g As Graphics)
            Using pen As New Pen(BorderColor)
                g.DrawRectangle(pen, Location.X, Location.Y, Size.Width - 1, Size.Height - 1)
            End Using
        End Sub
    End Class

    ''' <summary>A control that draws its shapes; it shows its parent's background.</summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each item In Shapes
                item.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
