' Stand-in for the Visual Basic PowerPacks shapes, which cannot be had here: a container that
' draws the borders of its visible rectangles.

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property BorderColor As Color = Color.Black
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
        Public Property Visible As Boolean = True
    End Class

    Public Class RectangleShape
        Inherits Shape
    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Item As Shape In Shapes
                If Item.Visible AndAlso TypeOf Item Is RectangleShape Then
                    Using Border As New Pen(Item.BorderColor)
                        e.Graphics.DrawRectangle(Border, New Rectangle(Item.Location, Item.Size))
                    End Using
                End If
            Next
        End Sub
    End Class

End Namespace
