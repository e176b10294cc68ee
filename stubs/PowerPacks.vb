' Stand-in for the Visual Basic Power Packs shapes (not available here): the container draws its
' rectangles with the properties the designer sets.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Friend Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Friend MustInherit Class Shape
        Public Property Name As String
        Public Property BackColor As Color = SystemColors.Control
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1
        Public Property Location As Point
        Public Property Size As Size

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Friend Class RectangleShape
        Inherits Shape

        Friend Overrides Sub Draw(g As Graphics)
            Dim area As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, area)
                End Using
            End If
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawRectangle(p, area)
            End Using
        End Sub
    End Class

    Friend Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        ''' <summary>
        ''' Shapes are only painted, in list order, and get no clicks or mouse events as Power Packs
        ''' shapes do.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class
End Namespace
