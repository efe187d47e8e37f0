' Stand-in for Microsoft.VisualBasic.PowerPacks (the Visual Basic Power Packs line and shape
' controls), which is not to be had here. It holds only what fNode.Designer.vb uses: a
' ShapeContainer that paints its shapes, and the RectangleShape that draws the form's border.

Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As New List(Of Shape)

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        For Each Item In Shapes
            Item.Draw(e.Graphics)
        Next
    End Sub
End Class

Public MustInherit Class Shape
    Friend MustOverride Sub Draw(Graphics As Graphics)
End Class

Public Class RectangleShape
    Inherits Shape

    Public Property BackColor As Color = Color.Transparent
    Public Property BorderColor As Color = Color.Black
    Public Property BorderWidth As Integer = 1
    Public Property Location As Point
    Public Property Name As String
    Public Property Size As Size

    Friend Overrides Sub Draw(Graphics As Graphics)
        Dim Bounds As New Rectangle(Location, Size)
        Using Fill As New SolidBrush(BackColor)
            Graphics.FillRectangle(Fill, Bounds)
        End Using
        Using Border As New Pen(BorderColor, BorderWidth)
            Graphics.DrawRectangle(Border, Bounds)
        End Using
    End Sub
End Class
