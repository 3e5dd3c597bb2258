' Stand-in for the Visual Basic Power Packs line shapes (Microsoft.VisualBasic.PowerPacks:
' Shape, LineShape, ShapeContainer) that frmGraphs uses. It is a stand-in written for this
' program, not the real library.

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String

        ''' <summary>Draws the shape on its container's surface.</summary>
        Friend MustOverride Sub Draw(ByVal g As Graphics)

        ''' <summary>Scales the shape as its container is scaled with the form.</summary>
        Friend MustOverride Sub Scale(ByVal factor As SizeF)
    End Class

    ''' <summary>A straight line from (X1, Y1) to (X2, Y2) in its container's coordinates.</summary>
    Public Class LineShape
        Inherits Shape

        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using pen As New Pen(BorderColor)
                g.DrawLine(pen, X1, Y1, X2, Y2)
            End Using
        End Sub

        Friend Overrides Sub Scale(ByVal factor As SizeF)
            X1 = CInt(X1 * factor.Width)
            X2 = CInt(X2 * factor.Width)
            Y1 = CInt(Y1 * factor.Height)
            Y2 = CInt(Y2 * factor.Height)
        End Sub
    End Class

    ''' <summary>
    ''' The surface the shapes are drawn on. Its background is transparent, so it shows the
    ''' form's colour; placed at the back of the form it leaves the other controls in front.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        ' When the form scales its controls (AutoScaleMode), the lines keep their places among
        ' them.
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s As Shape In Shapes
                s.Scale(factor)
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
