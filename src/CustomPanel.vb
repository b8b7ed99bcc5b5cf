Imports System.Drawing.Drawing2D

''' <summary>
''' The direction of a CustomPanel's gradient. Horizontal to BackwardDiagonal carry the numbers
''' 0 to 3 that Settings.txt stores; None paints the plain BackColor.
''' </summary>
Public Enum LinearGradientMode
    Horizontal = 0
    Vertical = 1
    ForwardDiagonal = 2
    BackwardDiagonal = 3
    None = 4
End Enum

''' <summary>
''' A panel that paints a gradient from BackColor to BackColor2 in GradientMode, with an optional
''' border of BorderWidth in BorderColor whose corners are rounded by Curvature.
''' </summary>
Public Class CustomPanel
    Inherits Panel

    Private _backColor2 As Color = Color.White
    Private _gradientMode As LinearGradientMode = LinearGradientMode.None
    Private _borderColor As Color = Color.Black
    Private _borderWidth As Integer = 1
    Private _curvature As Integer = 0

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint and OptimizedDoubleBuffer lets OnPaintBackground
        ' draw everything into one buffered pass. ResizeRedraw repaints the whole panel on resize,
        ' so the gradient and border are redrawn for the new size instead of only the newly
        ' exposed strip.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property BackColor2() As Color
        Get
            Return _backColor2
        End Get
        Set(ByVal value As Color)
            _backColor2 = value
            ' Each setter calls Invalidate, so a changed colour, mode, width or curvature shows at
            ' the next paint.
            Invalidate()
        End Set
    End Property

    Public Property GradientMode() As LinearGradientMode
        Get
            Return _gradientMode
        End Get
        Set(ByVal value As LinearGradientMode)
            _gradientMode = value
            Invalidate()
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal value As Color)
            _borderColor = value
            Invalidate()
        End Set
    End Property

    Public Property BorderWidth() As Integer
        Get
            Return _borderWidth
        End Get
        Set(ByVal value As Integer)
            _borderWidth = value
            Invalidate()
        End Set
    End Property

    Public Property Curvature() As Integer
        Get
            Return _curvature
        End Get
        Set(ByVal value As Integer)
            _curvature = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        Dim rect As Rectangle = ClientRectangle
        ' A LinearGradientBrush throws on a zero-width or zero-height rectangle, so a collapsed
        ' panel paints nothing.
        If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
        ' Modes outside 0-3 paint the plain colour.
        If _gradientMode >= LinearGradientMode.Horizontal AndAlso _gradientMode <= LinearGradientMode.BackwardDiagonal Then
            Using brush As New LinearGradientBrush(rect, BackColor, _backColor2, CType(_gradientMode, Drawing2D.LinearGradientMode))
                e.Graphics.FillRectangle(brush, rect)
            End Using
        Else
            Using brush As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(brush, rect)
            End Using
        End If
        ' Besides a BorderWidth of zero or less, the inherited BorderStyle set to None turns the
        ' custom border off.
        If BorderStyle <> BorderStyle.None AndAlso _borderWidth > 0 Then
            ' A pen strokes centred on the path, so the edge is inset by half the width to keep
            ' the stroke inside the client area. For example, width 4 on a 100x50 panel gives an
            ' edge of (2,2,96,46).
            Dim half As Integer = _borderWidth \ 2
            Dim edge As New Rectangle(half, half, rect.Width - _borderWidth, rect.Height - _borderWidth)
            ' The returned path belongs to the caller and is disposed here together with the pen.
            Using pen As New Pen(_borderColor, _borderWidth), path As GraphicsPath = RoundedPath(edge, _curvature)
                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
                e.Graphics.DrawPath(pen, path)
            End Using
        End If
    End Sub

    Private Shared Function RoundedPath(ByVal rect As Rectangle, ByVal radius As Integer) As GraphicsPath
        Dim path As New GraphicsPath
        ' d is the corner arc's diameter, capped by the shorter side. Radius 10 on 96x46 gives 20;
        ' radius 40 gives min(80,46)=46, so the short sides become half circles.
        Dim d As Integer = Math.Min(radius * 2, Math.Min(rect.Width, rect.Height))
        ' Curvature of zero or less gives square corners.
        If d <= 0 Then
            path.AddRectangle(rect)
        Else
            ' The arcs run clockwise from the top-left corner. AddArc joins each one to the
            ' previous with a straight edge, and CloseFigure adds the last, left edge.
            path.AddArc(rect.X, rect.Y, d, d, 180, 90)
            path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
            path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
            path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
        End If
        Return path
    End Function
End Class
