' Stand-in for Microsoft.VisualBasic.PowerPacks (line shapes and PrintForm), which is not to be had here.
' ShapeContainer is a control that holds and draws its shapes and scales them with the form; a LineShape
' is drawn as a line and raises MouseHover each time the pointer comes to rest on it. PrintForm only keeps
' the members the designer sets.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Public Event MouseHover As EventHandler

        Protected Friend MustOverride Function HitTest(p As Point) As Boolean
        Protected Friend MustOverride Sub Draw(g As Graphics)
        Protected Friend MustOverride Sub Scale(factor As SizeF)

        Protected Friend Sub OnMouseHover(e As EventArgs)
            RaiseEvent MouseHover(Me, e)
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Protected Friend Overrides Function HitTest(p As Point) As Boolean
            ' Distance from p to the segment, within a few pixels.
            Dim dx As Double = X2 - X1, dy As Double = Y2 - Y1
            Dim t As Double = 0
            If dx <> 0 Or dy <> 0 Then t = Math.Max(0, Math.Min(1, ((p.X - X1) * dx + (p.Y - Y1) * dy) / (dx * dx + dy * dy)))
            Dim ex As Double = X1 + t * dx - p.X, ey As Double = Y1 + t * dy - p.Y
            Return Math.Sqrt(ex * ex + ey * ey) <= 3
        End Function

        Protected Friend Overrides Sub Draw(g As Graphics)
            g.DrawLine(Pens.Black, X1, Y1, X2, Y2)
        End Sub

        Protected Friend Overrides Sub Scale(factor As SizeF)
            X1 = CInt(X1 * factor.Width) : X2 = CInt(X2 * factor.Width)
            Y1 = CInt(Y1 * factor.Height) : Y2 = CInt(Y2 * factor.Height)
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New ShapeCollection(Me)
        ' Restarted on each move: when it fires, the pointer has rested for the system's hover time.
        Private WithEvents hoverTimer As New Timer With {.Interval = SystemInformation.MouseHoverTime}

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            hoverTimer.Stop()
            hoverTimer.Start()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            hoverTimer.Stop()
        End Sub

        Private Sub Rested(sender As Object, e As EventArgs) Handles hoverTimer.Tick
            hoverTimer.Stop()
            Dim p As Point = PointToClient(Cursor.Position)
            For Each s As Shape In Shapes.ToArray()
                If s.HitTest(p) Then s.OnMouseHover(EventArgs.Empty)
            Next
        End Sub

        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s As Shape In Shapes
                s.Scale(factor)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly owner As ShapeContainer

        Public Sub New(owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Overloads Sub AddRange(shapes As Shape())
            MyBase.AddRange(shapes)
            owner.Invalidate()
        End Sub
    End Class

    Namespace Printing
        Public Class PrintForm
            Inherits System.ComponentModel.Component
            Public Property DocumentName As String
            Public Property Form As Form
            Public Property PrintAction As System.Drawing.Printing.PrintAction
            Public Property PrinterSettings As System.Drawing.Printing.PrinterSettings
            Public Property PrintFileName As String

            Public Sub New(container As System.ComponentModel.IContainer)
                container.Add(Me)
            End Sub
        End Class
    End Namespace

End Namespace
