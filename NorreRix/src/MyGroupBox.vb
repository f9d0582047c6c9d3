' Paints a group box whose caption sits in a rounded, vertically graded title band TitleHeight
' pixels high, and draws the rest of the frame as separate lines and arcs down to the control's
' bottom edge. Every property setter and OnResize invalidate, so OnPaint always redraws with the
' current colours and size. OnPaint does not call the base painting, so DrawRoundRect draws the
' band, the frame and the shadowed caption itself.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class MyGroupBox
    Inherits GroupBox
    Private BorderC As Color = Color.CornflowerBlue
    Private FillC As Color = Color.White
    Private FillC2 As Color = Color.RoyalBlue
    Private ShadowC As Color = Color.White
    Private TitleH As Integer = 40

    Public Property BorderColor() As Color
        Get
            Return BorderC
        End Get
        Set(ByVal Value As Color)
            BorderC = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property FillColor2() As Color
        Get
            Return FillC2
        End Get
        Set(ByVal Value As Color)
            FillC2 = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property FillColor() As Color
        Get
            Return FillC
        End Get
        Set(ByVal Value As Color)
            FillC = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property ShadowColor() As Color
        Get
            Return ShadowC
        End Get
        Set(ByVal Value As Color)
            ShadowC = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property TitleHeight() As Integer
        Get
            Return TitleH
        End Get
        Set(ByVal Value As Integer)
            TitleH = Value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' The gradient spans the title band, from FillC at the top to FillC2 at the bottom.
        Dim mRect As Rectangle = New Rectangle(0, 0, Me.Width - 1, TitleH)
        Dim lgb As LinearGradientBrush = New LinearGradientBrush(mRect, FillC, FillC2, 90)
        Dim border As New Pen(BorderC)
        DrawRoundRect(e.Graphics, border, lgb, 0, 0, _
            Me.Width - 1, TitleH, 8)
        lgb.Dispose()
        border.Dispose()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' The path has no bottom arcs, so joining the end of the right edge to the start of the left
    ''' edge gives a flat bottom at height - 2*radius. With TitleH 40 and radius 8, the band is
    ''' filled down to y 24 and the caption is centred in that 24-pixel strip.
    ''' </summary>
    Private Sub DrawRoundRect(ByVal g As Graphics, ByVal p As Pen, _
                ByVal b As Brush, ByVal X As Integer, ByVal Y As Integer, _
                ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)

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
        ' The frame below the band uses Me.Height rather than height, so the sides, the bottom
        ' arcs and the bottom line at Me.Height - 1 follow the control's size while the band
        ' follows TitleH.
        g.DrawLine(p, X, height - 2 * radius, X, Me.Height - radius)
        g.DrawLine(p, width, height - 2 * radius, width, Me.Height - radius)
        g.DrawArc(p, X, Me.Height - 2 * radius - 1, 2 * radius, 2 * radius, 90, 90)
        g.DrawLine(p, X + radius, Me.Height - 1, width - radius, Me.Height - 1)
        g.DrawArc(p, width - 2 * radius, Me.Height - 2 * radius - 1, 2 * radius, 2 * radius, 0, 90)

        Dim fdraw As StringFormat = New StringFormat()
        fdraw.Alignment = StringAlignment.Center
        fdraw.LineAlignment = StringAlignment.Center
        Dim shadow As New SolidBrush(ShadowC)
        Dim fore As New SolidBrush(Me.ForeColor)
        ' The shadow brush draws the caption first, offset by 1 px, and the foreground is drawn
        ' over it.
        g.DrawString(Me.Text, Me.Font, shadow, New RectangleF(X + 1, Y + 1, width, height - 2 * radius), fdraw)
        g.DrawString(Me.Text, Me.Font, fore, New RectangleF(X, Y, width, height - 2 * radius), fdraw)
        shadow.Dispose()
        fore.Dispose()
        fdraw.Dispose()

    End Sub


End Class
