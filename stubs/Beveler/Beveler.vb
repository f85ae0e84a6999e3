' Stands in for the Beveler control: a panel drawn with a bevelled, rounded border, used as the
' frame around groups in the settings dialog.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Beveler

    Public Class Beveler
        Inherits Panel

        Public Enum BorderType
            Pressed
            Raised
        End Enum

        Public Property BorderColor As Color = Color.LightGray
        Public Property HighlightColor As Color = Color.White
        Public Property ShadowColor As Color = Color.DarkGray
        Public Property Radius As Integer = 4
        Public Property Type As BorderType = BorderType.Pressed
        Public Property ContainerMode As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ' A rounded rectangle path inset by the given number of pixels.
        Private Function RoundRect(ByVal inset As Integer) As GraphicsPath
            Dim r As New Rectangle(inset, inset, Width - 1 - 2 * inset, Height - 1 - 2 * inset)
            Dim d As Integer = Math.Max(1, Math.Min(2 * Radius, Math.Min(r.Width, r.Height)))
            Dim p As New GraphicsPath
            p.AddArc(r.X, r.Y, d, d, 180, 90)
            p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            p.CloseFigure()
            Return p
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Width < 4 OrElse Height < 4 Then Return
            Dim topLeft As Color = If(Type = BorderType.Pressed, ShadowColor, HighlightColor)
            Dim bottomRight As Color = If(Type = BorderType.Pressed, HighlightColor, ShadowColor)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            ' The inner ring: the top-left half in one colour, the bottom-right half in the other.
            Using p As GraphicsPath = RoundRect(1), pen1 As New Pen(topLeft), pen2 As New Pen(bottomRight),
                  upper As New Region(New Rectangle(0, 0, Width, Height)), tri As New GraphicsPath
                tri.AddPolygon(New Point() {New Point(Width, 0), New Point(Width, Height), New Point(0, Height)})
                upper.Exclude(tri)
                g.SetClip(upper, CombineMode.Replace)
                g.DrawPath(pen1, p)
                g.SetClip(tri, CombineMode.Replace)
                g.DrawPath(pen2, p)
                g.ResetClip()
            End Using
            Using p As GraphicsPath = RoundRect(0), pen As New Pen(BorderColor)
                g.DrawPath(pen, p)
            End Using
        End Sub

    End Class

End Namespace
