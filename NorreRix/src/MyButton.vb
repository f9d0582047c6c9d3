' Draws a button as a rounded, vertically graded face on an offscreen bitmap, with a shadowed
' caption and an optional image, then copies the bitmap to the screen, or a grayscale version of
' it when the control is disabled. The mouse overrides only set the hover and pressed flags and
' invalidate. OnPaint reads those flags to choose an inner ring, a reversed gradient and a
' one-pixel press offset. Setting Flashing starts a timer that toggles a white inner ring every
' 200 ms and switches itself off after a fixed number of ticks. OnResize keeps the two layout
' rectangles in step with the size OnPaint draws into.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Class MyButton
    Inherits Button
    Private BorderC As Color = Color.Orange
    Private FillC As Color = Color.Yellow
    Private FillC2 As Color = Color.DarkOrange
    Private ShadowC As Color = Color.Black
    ''' <summary>
    ''' Set only in OnResize; OnPaint uses mRect for the gradient bounds and caption layout, and
    ''' mRectShadow for the shadowed or pressed caption.
    ''' </summary>
    Private mRect, mRectShadow As Rectangle
    Private isFlashing As Boolean
    Private isClicked As Boolean = False
    Private isHover As Boolean = False
    Private FlashTimer As Timer
    ''' <summary>
    ''' Counts ticks in the current flash run; only OnFlashTimer resets it, when it ends a run
    ''' itself.
    ''' </summary>
    Private nr_flashs As Integer = 0
    ''' <summary>
    ''' Because the test is "greater than", ticks raise the count from 0 to 21 (21 toggles) and the
    ''' 22nd tick ends the run, about 4.4 seconds at 200 ms.
    ''' </summary>
    Private Const MAX_FLASHS As Integer = 20
    Private drawFlash As Boolean
    Private sdb As SolidBrush
    Private lgb, lgbBright As LinearGradientBrush
    ''' <summary>
    ''' Shared by every paint; centres the caption both horizontally and vertically in its
    ''' rectangle.
    ''' </summary>
    Private fdraw As New StringFormat()

    Public Sub New()
        isFlashing = False
        drawFlash = False
        fdraw.Alignment = StringAlignment.Center
        fdraw.LineAlignment = StringAlignment.Center
        FlashTimer = New Timer
        FlashTimer.Interval = 200
        AddHandler FlashTimer.Tick, AddressOf OnFlashTimer
    End Sub

    Public Property Flashing() As Boolean
        Get
            Return isFlashing
        End Get
        Set(ByVal Value As Boolean)
            isFlashing = Value
            If isFlashing Then
                ' Starting with drawFlash True makes the first repaint show the white ring before
                ' the first tick toggles it off.
                drawFlash = True
                FlashTimer.Enabled = True
            Else
                drawFlash = False
                FlashTimer.Enabled = False
            End If
        End Set
    End Property

    Private Sub OnFlashTimer(ByVal sender As Object, ByVal e As EventArgs)
        If nr_flashs > MAX_FLASHS Then
            ' Going through the property also disables the timer; a run stopped from outside
            ' through Flashing leaves nr_flashs unchanged, so the next run counts on from there.
            Me.Flashing = False
            nr_flashs = 0
        Else
            nr_flashs += 1
            drawFlash = Not drawFlash
        End If
        ' Also runs on the stopping tick, so the ring is cleared once Flashing is False.
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' The colour setters only store the value; the new colour appears at the next repaint.
    ''' </summary>
    Public Property BorderColor() As Color
        Get
            Return BorderC
        End Get
        Set(ByVal Value As Color)
            BorderC = Value
        End Set
    End Property

    Public Property FillColor2() As Color
        Get
            Return FillC2
        End Get
        Set(ByVal Value As Color)
            FillC2 = Value
        End Set
    End Property

    Public Property FillColor() As Color
        Get
            Return FillC
        End Get
        Set(ByVal Value As Color)
            FillC = Value
        End Set
    End Property

    Public Property ShadowColor() As Color
        Get
            Return ShadowC
        End Get
        Set(ByVal Value As Color)
            ShadowC = Value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Painting into a bitmap of the control's size first lets gray convert the whole face
        ' before it reaches the screen.
        Dim bmp As Bitmap = New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.SmoothingMode = SmoothingMode.AntiAlias
        sdb = New SolidBrush(Me.BackColor)
        ' The 90-degree angle runs the gradient from FillC at the top to FillC2 at the bottom of
        ' mRect.
        lgb = New LinearGradientBrush(mRect, FillC, FillC2, 90)
        ' Each channel of both fill colours is lifted by BrighterColor.
        lgbBright = New LinearGradientBrush(mRect, _
                        Color.FromArgb(BrighterColor(FillC.R), _
                        BrighterColor(FillC.G), _
                        BrighterColor(FillC.B)), _
                        Color.FromArgb(BrighterColor(FillC2.R), _
                        BrighterColor(FillC2.G), BrighterColor(FillC2.B)), 90)
        ' Filling slightly past the bitmap edges with BackColor makes the corners outside the
        ' rounded face show the control's background.
        g.FillRectangle(sdb, New Rectangle(-1, -1, Me.Width + 2, Me.Height + 2))

        If isClicked Then
            lgb.Dispose()
            ' When pressed, the same brush is rebuilt with the colours swapped, so FillC2 is at
            ' the top.
            lgb = New LinearGradientBrush(mRect, FillC2, FillC, 90)
        End If
        Dim border As New Pen(BorderC)
        Dim fore As New SolidBrush(Me.ForeColor)
        Dim shadow As New SolidBrush(ShadowC)

        ' On hover, a ForeColor ring inset 2 px with radius 7 is drawn inside the radius-8 face;
        ' the flashing ring is drawn only when the mouse is not over the button.
        If isHover Then
            DrawRoundRect(g, border, lgb, 0, 0, _
                Me.Width - 1, Me.Height - 1, 8)
            Dim p As New Pen(Me.ForeColor)
            p.LineJoin = LineJoin.Round
            DrawRoundRectBorder(g, p, 2, 2, _
                Me.Width - 5, Me.Height - 5, 7)
            p.Dispose()
        Else
            DrawRoundRect(g, border, lgb, 0, 0, _
                Me.Width - 1, Me.Height - 1, 8)
            ' drawFlash flips on each tick, so the white ring blinks while flashing.
            If Me.isFlashing And Me.drawFlash Then
                DrawRoundRectBorder(g, Pens.White, 2, 2, _
                    Me.Width - 5, Me.Height - 5, 7)
            End If
        End If

        If isClicked Then
            If Not Me.Image Is Nothing Then
                ' A pressed image moves 1 px right and down; for a height of 30 and an image
                ' height of 16, CInt(7) + 1 puts it at y 8.
                g.DrawImageUnscaled(Me.Image, 6, CInt((Me.Height - Me.Image.Height) / 2) + 1)
            End If
            ' The pressed caption is drawn once, in ForeColor, at the shadow offset, so the text
            ' sinks one pixel and loses its shadow.
            g.DrawString(Me.Text, Me.Font, _
                fore, mRectShadow, fdraw)
        Else
            If Not Me.Image Is Nothing Then
                g.DrawImageUnscaled(Me.Image, 5, CInt((Me.Height - Me.Image.Height) / 2))
            End If
            ' The shadow is drawn first, offset by (1,1), so the foreground text then covers all
            ' of it except the lower-right edge.
            g.DrawString(Me.Text, Me.Font, _
                shadow, mRectShadow, fdraw)
            g.DrawString(Me.Text, Me.Font, _
                fore, mRect, fdraw)
        End If

        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        If Me.Enabled Then
            e.Graphics.DrawImageUnscaled(bmp, 0, 0)
        Else
            e.Graphics.DrawImageUnscaled(gray(bmp), 0, 0)
        End If
        ' gray returns bmp itself, so this one Dispose covers both branches.
        g.Dispose()
        bmp.Dispose()
        sdb.Dispose()
        lgb.Dispose()
        lgbBright.Dispose()
        border.Dispose()
        fore.Dispose()
        shadow.Dispose()

    End Sub

    ''' <summary>
    ''' The face and the text follow the size; the shadow text sits one pixel down and right.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        mRect = New Rectangle(0, 0, Me.Width, Me.Height)
        mRectShadow = New Rectangle(1, 1, Me.Width, Me.Height)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        isHover = True
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        isHover = False
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal mevent As MouseEventArgs)
        Me.isClicked = True
        Me.Invalidate()
        MyBase.OnMouseDown(mevent)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
        Me.isClicked = False
        Me.Invalidate()
        MyBase.OnMouseUp(mevent)
    End Sub

    ''' <summary>
    ''' Builds a closed path of four straight edges and four quarter arcs of diameter 2*radius, then
    ''' fills it with b and outlines it with p; GraphicsPath joins each segment's end to the next
    ''' one's start. With width 99 and radius 8, the top edge runs from x 8 to 83 and the top-right
    ''' arc sits in the box from x 83 to 99.
    ''' </summary>
    Private Sub DrawRoundRect(ByVal g As Graphics, ByVal p As Pen, _
                ByVal b As Brush, ByVal X As Integer, ByVal Y As Integer, _
                ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)
        Dim gp As GraphicsPath = New GraphicsPath()
        gp.AddLine(X + radius, Y, X + width - (radius * 2), Y)
        gp.AddArc(X + width - (radius * 2), Y, radius * 2, radius * 2, 270, 90)
        gp.AddLine(X + width, Y + radius, X + width, Y + height - (radius * 2))
        gp.AddArc(X + width - (radius * 2), Y + height - (radius * 2), radius * 2, radius * 2, 0, 90)
        gp.AddLine(X + width - (radius * 2), Y + height, X + radius, Y + height)
        gp.AddArc(X, Y + height - (radius * 2), radius * 2, radius * 2, 90, 90)
        gp.AddLine(X, Y + height - (radius * 2), X, Y + radius)
        gp.AddArc(X, Y, radius * 2, radius * 2, 180, 90)
        gp.CloseFigure()
        g.FillPath(b, gp)
        g.DrawPath(p, gp)
        gp.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same path as DrawRoundRect but only outlines it; it draws the inner hover and flash
    ''' rings.
    ''' </summary>
    Private Sub DrawRoundRectBorder(ByVal g As Graphics, _
                ByVal p As Pen, ByVal X As Integer, ByVal Y As Integer, _
                ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)
        Dim gp As GraphicsPath = New GraphicsPath()
        gp.AddLine(X + radius, Y, X + width - (radius * 2), Y)
        gp.AddArc(X + width - (radius * 2), Y, radius * 2, radius * 2, 270, 90)
        gp.AddLine(X + width, Y + radius, X + width, Y + height - (radius * 2))
        gp.AddArc(X + width - (radius * 2), Y + height - (radius * 2), radius * 2, radius * 2, 0, 90)
        gp.AddLine(X + width - (radius * 2), Y + height, X + radius, Y + height)
        gp.AddArc(X, Y + height - (radius * 2), radius * 2, radius * 2, 90, 90)
        gp.AddLine(X, Y + height - (radius * 2), X, Y + radius)
        gp.AddArc(X, Y, radius * 2, radius * 2, 180, 90)
        gp.CloseFigure()
        g.DrawPath(p, gp)
        gp.Dispose()
    End Sub

    ''' <summary>
    ''' Int floors the quotient, so 0 becomes 76, 128 gives Int(2.5) = 2 and becomes 166, and 255
    ''' gives Int(4.48) = 4 and stays 255; darker channels are lifted the most.
    ''' </summary>
    Private Function BrighterColor(ByVal x As Long) As Long
        Return CLng(76 - (Int((x + 32) / 64) * 19) + x)
    End Function

    ''' <summary>
    ''' Overwrites the pixels in place and returns the same object; the argument must be a Bitmap,
    ''' because it is assigned to a Bitmap variable.
    ''' </summary>
    Function gray(ByVal Im As System.Drawing.Image) As System.Drawing.Image
        Dim Bm As Bitmap = Im

        Dim Y As Integer
        Dim X As Integer
        For Y = 0 To Bm.Height - 1
            For X = 0 To Bm.Width - 1
                Dim c As Color = Bm.GetPixel(X, Y)
                ' The weights 30, 59 and 11 add up to 100, so white stays at 255 and black stays
                ' at 0.
                Dim Luminosity As Single = ((c.R * 30) + (c.G * 59) + (c.B * 11)) / 100

                ' The three-argument FromArgb gives an opaque colour; the Single is converted to
                ' Integer for each channel.
                Dim c2 As Color = Color.FromArgb(Luminosity, Luminosity, Luminosity)
                Bm.SetPixel(X, Y, c2)
            Next
        Next
        Return Bm
    End Function

End Class
