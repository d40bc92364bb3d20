' Plain stand-in for the line shapes of Microsoft.VisualBasic.PowerPacks, which can't be had here:
' a control that holds its shapes and paints each LineShape as a line. Only what Form1 uses.
Namespace Microsoft.VisualBasic.PowerPacks

    Public Class Shape
        Public Property Name As String
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New ShapeCollection

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Linie As LineShape In Shapes.OfType(Of LineShape)()
                e.Graphics.DrawLine(Pens.Black, Linie.X1, Linie.Y1, Linie.X2, Linie.Y2)
            Next
        End Sub
    End Class

End Namespace
