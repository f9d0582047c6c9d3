' Radio button painted as a rounded, gradient-filled button whose look follows its state. The
' mouse handlers set isHover and isClicked and invalidate, and OnResize sizes the text rectangles.
' OnPaint then creates brushes and a pen for the current state, draws background, face, image and
' text into an off-screen bitmap, copies it to the screen in one call and disposes what it made.
' BrighterColor lightens the gradient for the hover look, and gray turns a bitmap grayscale in
' place.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Public Class MySelector
    Inherits RadioButton

    ''' <summary>
    ''' These colors are read at each paint; the setters don't invalidate, so a change shows on the
    ''' next repaint.
    ''' </summary>
    Private BorderC As Color = Color.Orange
    Private FillC As Color = Color.Yellow
    Private FillC2 As Color = Color.DarkOrange
    Private FillS As Color = Color.CornflowerBlue
    Private FillS2 As Color = Color.Black
    Private ShadowC As Color = Color.Black
    Private mRect As Rectangle
    Private mRectShadow As Rectangle

    Private isClicked As Boolean = False
    Private isHover As Boolean = False

    Private sdb As SolidBrush
    Private lgb As LinearGradientBrush
    Private lgbBright As LinearGradientBrush
    Private pen As Pen
    Private bText As SolidBrush
    Private bTextShadow As SolidBrush


    ''' <summary>
    ''' Centered both ways once in the constructor and reused by every paint.
    ''' </summary>
    Private fdraw As New StringFormat

    'GET COLOR FOR BUTTON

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

    Public Property FillColorSelected2() As Color
        Get
            Return FillS2
        End Get
        Set(ByVal Value As Color)
            FillS2 = Value
        End Set
    End Property


    Public Property FillColorSelected() As Color
        Get
            Return FillS
        End Get
        Set(ByVal Value As Color)
            FillS = Value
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

    'INIT mySelector

    Public Sub New()
        fdraw.Alignment = StringAlignment.Center
        fdraw.LineAlignment = StringAlignment.Center
    End Sub

    'OVERIDE PAINT EVENT AND DRAW MY SELECTOR
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        'DOUBLE BUFFERING
        Dim bmptmp As Bitmap
        Dim gtmp As Graphics
        ' The bitmap matches the control size and is copied in one DrawImageUnscaled, so a
        ' half-drawn button is never shown.
        bmptmp = New Bitmap(Me.Width, Me.Height)
        gtmp = Graphics.FromImage(bmptmp)
        gtmp.SmoothingMode = SmoothingMode.AntiAlias



        'SET BACKGROUND
        sdb = New SolidBrush(Me.BackColor)
        'BUTTON
        lgb = New LinearGradientBrush(mRect, FillC, FillC2, 90)
        'BUTTON LIGHT
        lgbBright = New LinearGradientBrush(mRect, _
        Color.FromArgb(BrighterColor(FillC.R), BrighterColor(FillC.G), _
        BrighterColor(FillC.B)), Color.FromArgb(BrighterColor(FillC2. _
        R), BrighterColor(FillC2.G), BrighterColor(FillC2.B)), 90)


        'FILL BACKGROUND
        gtmp.FillRectangle(sdb, New Rectangle(0, 0, Me.Width, Me.Height))

        ' Checked wins over hover and pressed: the gradient runs from FillS2 at the top to FillS,
        ' the border turns white, and the text and shadow brushes swap colors. Unchecked, pressing
        ' reverses the normal gradient, and hover then replaces it with the brightened one, so
        ' hover beats pressed.
        If Me.Checked Then
            lgb.Dispose()
            lgb = New LinearGradientBrush(mRect, FillS2, FillS, 90)
            pen = New Pen(Color.White)
            bText = New SolidBrush(ShadowC)
            bTextShadow = New SolidBrush(Me.ForeColor)
        Else
            pen = New Pen(BorderC)
            bTextShadow = New SolidBrush(ShadowC)
            bText = New SolidBrush(Me.ForeColor)
            If isClicked Then lgb.Dispose() : lgb = New LinearGradientBrush(mRect, FillC2, FillC, 90)
            If isHover Then lgb.Dispose() : lgb = lgbBright
        End If

        'BUTTON
        DrawRoundRect(gtmp, pen, lgb, 0, 0, Me.Width - 1, Me.Height - 1, 8)

        ' While pressed the image moves one pixel right and down and the text is drawn only at the
        ' shadow offset, so the content looks pushed in. For a control 30 high with a 16-pixel
        ' image, the image y is 7 normally and 8 pressed.
        If isClicked Then

            'AXE TEXT AND PICTURE WHEN CLICKED
            If Me.Image IsNot Nothing Then gtmp.DrawImageUnscaled(Me.Image, 6, CInt((Me.Height - Me.Image.Height) / 2) + 1)
            gtmp.DrawString(Me.Text, Me.Font, bText, mRectShadow, fdraw)

        Else
            'IMAGE
            If Me.Image IsNot Nothing Then gtmp.DrawImageUnscaled(Me.Image, 5, CInt((Me.Height - Me.Image.Height) / 2))
            'STRING
            gtmp.DrawString(Me.Text, Me.Font, bTextShadow, mRectShadow, fdraw)
            gtmp.DrawString(Me.Text, Me.Font, bText, mRect, fdraw)
        End If

        'AFFICAGE GLOBALE
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.DrawImageUnscaled(bmptmp, 0, 0)
        gtmp.Dispose()
        bmptmp.Dispose()
        sdb.Dispose()
        lgb.Dispose()
        lgbBright.Dispose()
        pen.Dispose()
        bText.Dispose()
        bTextShadow.Dispose()

    End Sub

    ''' <summary>
    ''' The face and the text follow the size; the shadow text sits one pixel down and right.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        mRect = New Rectangle(0, 0, Me.Width, Me.Height)
        mRectShadow = New Rectangle(1, 1, Me.Width, Me.Height)
    End Sub

    'OVERIDE MOUSE EVENT

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        MyBase.OnMouseEnter(e)
        'set isHover to true
        isHover = True
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        MyBase.OnMouseLeave(e)
        'set isHOver to false
        isHover = False
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' isClicked lasts from mouse down to mouse up; each handler invalidates because OnPaint picks
    ''' brushes from these flags.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(mevent)
        'set isClicked to true
        isClicked = True
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(mevent)
        'set isClicked to false
        isClicked = False
        Me.Invalidate()
    End Sub

    'DRAW ROUND RECTANGLE 

    Private Sub DrawRoundRect(ByVal g As Graphics, ByVal p As Pen, ByVal b As Brush, ByVal X As Integer, ByVal Y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)

        ' Only the top corners are rounded; the sides run to height - 2 and the path closes
        ' straight across.
        Dim gp As GraphicsPath = New GraphicsPath()
        gp.AddLine(X + radius, Y, X + width - (radius * 2), Y)
        gp.AddArc(X + width - (radius * 2), Y, radius * 2, radius * 2, 270, 90)
        gp.AddLine(X + width, Y + radius, X + width, Y + height - 2)
        gp.AddLine(X, Y + height - 2, X, Y + radius)
        gp.AddArc(X, Y, radius * 2, radius * 2, 180, 90)
        gp.CloseFigure()
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.FillPath(b, gp)
        g.DrawPath(p, gp)
        gp.Dispose()

    End Sub

    ''' <summary>
    ''' Adds to a 0–255 channel an offset that drops by 19 for each rounded 64-wide band, so dark
    ''' channels rise most and the result never exceeds 255: 0 gives 76, 128 gives 166, 255 stays
    ''' 255.
    ''' </summary>
    Private Function BrighterColor(ByVal x As Long) As Long
        BrighterColor = 76 - Int((x + 32) / 64) * 19 + x
    End Function

    Private Function DarkerColor(ByVal x As Long) As Long
        ' Same banding with a base of 60: 0 gives 60, 128 gives 150, 255 gives 239.
        DarkerColor = 60 - Int((x + 32) / 64) * 19 + x
    End Function

    Public Function gray(ByVal Im As Image) As Image
        Dim Icolor As System.Drawing.Color
        Dim nIcolor As Color
        Dim tlum As Single
        ' Casting rather than copying means the passed image's own pixels are overwritten and that
        ' same object is returned; a non-Bitmap image makes the cast throw.
        Dim mPicture As Bitmap = CType(Im, Bitmap)
        For i As Integer = 0 To mPicture.Height - 1
            For j As Integer = 0 To mPicture.Width - 1
                Icolor = mPicture.GetPixel(j, i)
                ' Weights are 30, 59 and 11 percent; pure red gives 76.5, passed to FromArgb as a
                ' whole number, and the three-argument FromArgb makes each pixel opaque.
                tlum = (Icolor.R * 30 + Icolor.G * 59 + Icolor.B * 11) / 100
                nIcolor = Color.FromArgb(tlum, tlum, tlum)
                mPicture.SetPixel(j, i, nIcolor)
            Next j
        Next i
        Return (mPicture)
    End Function

End Class
