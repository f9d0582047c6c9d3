' Paints a panel as a titled frame: a gradient header with rounded top corners and a centered,
' shadowed title, plus an unfilled outline that runs down both sides and around rounded bottom
' corners to the panel's bottom edge. Each property setter and OnResize invalidates, so OnPaint
' always redraws from the current fields and size. OnPaint builds the brush and pen, DrawRoundRect
' does all the drawing, and OnPaint then disposes them.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Public Class MyPanel
    Inherits Panel
    Private BorderC As Color = Color.Orange
    Private FillC As Color = Color.Yellow
    Private FillC2 As Color = Color.DarkOrange
    Private TitleS As String = "Optimization"
    Private ShadowC As Color = Color.Black
    ''' <summary>
    ''' Header band height in pixels; the filled face stops 2 × 8 pixels above it, so 56 gives a
    ''' face 40 pixels tall with the title centered in it.
    ''' </summary>
    Private TitleH As Integer = 56

    Public Property BorderColor() As Color
        Get
            Return BorderC
        End Get
        Set(ByVal Value As Color)
            BorderC = Value
            Invalidate()
        End Set
    End Property

    Public Property FillColor2() As Color
        Get
            Return FillC2
        End Get
        Set(ByVal Value As Color)
            FillC2 = Value
            Invalidate()
        End Set
    End Property


    Public Property FillColor() As Color
        Get
            Return FillC
        End Get
        Set(ByVal Value As Color)
            FillC = Value
            Invalidate()
        End Set
    End Property

    Public Property ShadowColor() As Color
        Get
            Return ShadowC
        End Get
        Set(ByVal Value As Color)
            ShadowC = Value
            Invalidate()
        End Set
    End Property

    Public Property Title() As String
        Get
            Return TitleS
        End Get
        Set(ByVal Value As String)
            TitleS = Value
            Invalidate()
        End Set
    End Property

    Public Property TitleHeight() As Integer
        Get
            Return TitleH
        End Get
        Set(ByVal Value As Integer)
            TitleH = Value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' At 90 degrees FillC sits at the top of the band and FillC2 at the bottom; Width - 1
        ' keeps the right border on the last visible pixel column.
        Dim mRect As New Rectangle(0, 0, Me.Width - 1, TitleH)
        Dim lgb As New LinearGradientBrush(mRect, FillC, FillC2, 90)

        Dim border As New Pen(BorderC)
        Call DrawRoundRect(e.Graphics, border, lgb, 0, 0, Me.Width - 1, TitleH, 8)
        lgb.Dispose()
        border.Dispose()

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' The outline depends on Width and Height, so the whole area is repainted, not only newly
        ' exposed parts.
        Invalidate()
    End Sub

    Private Sub DrawRoundRect(ByVal g As Graphics, ByVal p As Pen, ByVal b As Brush, ByVal X As Integer, ByVal Y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)

        ' The face's right side ends at height - 2 × radius, and the path joins straight across
        ' from there to the left side, giving a flat bottom.
        Dim gp As GraphicsPath = New GraphicsPath()
        gp.AddLine(X + radius, Y, X + width - (radius * 2), Y)
        gp.AddArc(X + width - (radius * 2), Y, radius * 2, radius * 2, 270, 90)
        gp.AddLine(X + width, Y + radius, X + width, Y + height - (radius * 2))
        gp.AddLine(X, Y + height - (radius * 2), X, Y + radius)
        gp.AddArc(X, Y, radius * 2, radius * 2, 180, 90)
        gp.CloseFigure()
        g.FillPath(b, gp)
        g.DrawPath(p, gp)
        gp.Dispose()

        ' Draw line
        g.DrawLine(p, X, height - 2 * radius, X, Me.Height - radius)
        ' Both side lines start where the face ends and use Me.Height rather than the height
        ' argument, so the outline reaches the panel bottom whatever TitleH is.
        g.DrawLine(p, width, height - 2 * radius, width, Me.Height - radius)

        ' Draw corners
        g.DrawArc(p, X, Me.Height - (2 * radius) - 1, 2 * radius, 2 * radius, 90, 90)
        ' The bottom arcs sit one pixel up so this edge lands on Me.Height - 1, the last visible
        ' row.
        g.DrawLine(p, X + radius, Me.Height - 1, width - radius, Me.Height - 1)
        g.DrawArc(p, width - (2 * radius), Me.Height - (2 * radius) - 1, 2 * radius, 2 * radius, 0, 90)
        Dim format As New StringFormat
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center
        Dim shadow As New SolidBrush(ShadowC)
        Dim fore As New SolidBrush(Me.ForeColor)
        ' The shadow pass is drawn first, one pixel right and down, so the ForeColor text covers
        ' all but its lower-right edge.
        g.DrawString(Title, Font, shadow, New RectangleF(X + 1, Y + 1, width, height - 2 * radius), format)
        g.DrawString(Title, Font, fore, New RectangleF(X, Y, width, height - 2 * radius), format)
        shadow.Dispose()
        fore.Dispose()
        format.Dispose()

    End Sub
End Class
