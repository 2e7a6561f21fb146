' Stands in for the VB PowerPacks line shapes (Microsoft.VisualBasic.PowerPacks ShapeContainer, Shape, LineShape).

''' <summary>The surface the shapes are drawn on, behind the form's other controls.</summary>
Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As New List(Of Shape)

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        For Each s As Shape In Shapes
            s.Draw(e.Graphics)
        Next
    End Sub
End Class

Public MustInherit Class Shape
    Public Property Name As String
    Public Property BorderColor As Color = SystemColors.WindowText
    Public Property BorderWidth As Integer = 1

    Friend MustOverride Sub Draw(ByVal g As Graphics)
End Class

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
