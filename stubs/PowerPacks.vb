' Stand-in for the line shapes of Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks), which
' cannot be had here: only what PointExtract.Designer.vb uses, a control that draws its lines.
Namespace Global.Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each line In Shapes.OfType(Of LineShape)()
                e.Graphics.DrawLine(Pens.Black, line.X1, line.Y1, line.X2, line.Y2)
            Next
        End Sub
    End Class

    Public MustInherit Class Shape
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property Name As String
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer
    End Class
End Namespace
