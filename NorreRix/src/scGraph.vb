' Draws a scrolling bar chart of the last 31 integer readings, labelled in KiB/s. NewValue shifts
' the readings left, appends the newest and raises two maxima: maxVal, the highest reading ever
' seen, and maxVisible, which sets the scale of the bars. It then invalidates the control, so the
' Paint handler runs DrawBackground for the gradient and grid, then DrawValues for the bars and
' captions. The colour setters also repaint, but the setters for the two maxima do not.
Imports System.Drawing.Drawing2D

Public Class scGraph
    ''' <summary>
    ''' Each bar is this bitmap stretched to the bar's width and height.
    ''' </summary>
    Dim img As Bitmap = My.Resources.graph1
    ''' <summary>
    ''' Upper bound 30 gives 31 slots: index 0 is the oldest reading and index 30 the newest.
    ''' </summary>
    Private DataVal(30) As Integer
    ''' <summary>
    ''' Both maxima start at 1, so the scaling division in DrawValues never divides by zero while
    ''' all readings are still 0.
    ''' </summary>
    Private maxVal As Integer = 1
    Private maxVisible As Integer = 1
    Private Color1 As Color
    Private Color2 As Color
    Private ShadowC As Color
    Private GridC As Color

    Public GraphColor As Brush = Brushes.LimeGreen
    Public GraphTitle As String = "Max"

    Private myTitle As String
    Private myFont As New Font("Verdana", 7, FontStyle.Regular)
    Private mySmallFont As New Font("Arial", 4.8, FontStyle.Regular)
    Private w As Integer
    Private h As Integer
    Private sx As Integer
    Private lgb As LinearGradientBrush
    Private penB As Pen

    Public Sub NewValue(ByVal Value As Integer)
        ' The loop drops the oldest reading. It can only raise maxVisible, never lower it, so the
        ' scale keeps its peak after that peak scrolls off.
        For n As Integer = 1 To DataVal.Length - 1
            DataVal(n - 1) = DataVal(n)
            If DataVal(n - 1) > maxVisible Then
                maxVisible = DataVal(n - 1)
            End If
        Next
        DataVal(DataVal.Length - 1) = Value
        ' A new all-time high also becomes the scale. For example, with maxVal 80, a reading of
        ' 120 sets both maxima to 120.
        If Value > maxVal Then
            maxVal = Value
            maxVisible = maxVal
        End If
        If Value > maxVisible Then
            maxVisible = Value
        End If
        Me.Invalidate()
    End Sub

    Private Sub DrawBackground(ByRef g As Drawing.Graphics)
        w = Me.Width - 1
        h = Me.Height - 1
        Dim x, y As Integer
        ' At an angle of 90 the gradient runs vertically, from Color1 at the top to Color2 at the
        ' bottom.
        lgb = New LinearGradientBrush(New Rectangle(0, 0, w, h), Color1, Color2, 90)

        g.FillRectangle(lgb, 0, 0, w, h)

        penB = New Pen(GridC)
        penB.Width = 2
        g.DrawRectangle(penB, New Rectangle(1, 1, w - 1, h - 1))

        ' Grid spacing comes from the height: 150 high gives (150-10)/10 = 14 pixels between lines
        ' in both directions. Below 16 pixels high the spacing would round to 0 or less, so it
        ' stays at 1.
        sx = Math.Max((Me.Height - 10) / 10, 1)
        penB.Width = 1
        For x = 0 To Me.Width Step sx
            ' The lines at 0 and at the full width are skipped so they do not draw over the
            ' border.
            If x > 0 And x < Me.Width Then
                g.DrawLine(penB, x, 2, x, h)
            End If
        Next

        For y = 0 To Me.Height Step sx
            If y > 0 And y < Me.Height Then
                g.DrawLine(penB, 2, y, w, y)
            End If
        Next
        ' A new brush and pen are created on every paint, so they are disposed here.
        lgb.Dispose()
        penB.Dispose()
    End Sub

    Public Sub DrawValues(ByRef g As Drawing.Graphics)
        Dim y As Integer
        Dim h As Integer
        Dim txtH As String
        Dim tw As Integer

        Dim hh As Integer = Me.Height - 10
        Dim x As Integer
        Dim w As Integer = Me.Width - 1
        ' Integer division rounds down, so all 31 bars fit: width 215 gives 214 \ 31 = 6, and the
        ' newest bar covers pixels 183 to 187.
        Dim step_x As Integer = w \ DataVal.Length

        For n As Integer = 0 To DataVal.Length - 1
            x = 3 + n * step_x
            ' With height 150, hh is 140. A reading of 50 against maxVisible 100 gives a bar 70
            ' high at y = 140 - 70 + 10 = 80, so its bottom sits at 150.
            y = hh - CInt((DataVal(n) * hh) / maxVisible) + 10
            h = (DataVal(n) * hh) / maxVisible
            g.DrawImage(img, x, y, step_x - 1, h)
        Next

        ' The right-hand caption shows the newest reading, which is the last slot.
        txtH = DataVal(DataVal.Length - 1).ToString & " KiB/s"
        tw = g.MeasureString(txtH, Me.Font).Width

        myTitle = GraphTitle & " " & maxVal.ToString & " KiB/s"
        Dim shadow As New SolidBrush(ShadowC)
        Dim fore As New SolidBrush(Me.ForeColor)
        ' The shadow is drawn one pixel right and down first, so the text drawn afterwards lies on
        ' top of it.
        g.DrawString(myTitle, Me.Font, shadow, 3, 3)
        ' Measuring the text first lets the caption end two pixels from the right edge.
        g.DrawString(txtH, Me.Font, shadow, Me.Width - tw - 2 + 1, 3)

        g.DrawString(myTitle, Me.Font, fore, 2, 2)
        g.DrawString(txtH, Me.Font, fore, Me.Width - tw - 2, 2)
        shadow.Dispose()
        fore.Dispose()

    End Sub
    Private Function GetStringPath _
                       (ByVal s As String, ByVal dpi As Single, ByVal rect As RectangleF, ByVal font As Font, ByVal format As StringFormat) As GraphicsPath
        Dim path As New GraphicsPath()
        ' Convert font size into appropriate coordinates
        Dim emSize As Single = dpi * font.SizeInPoints / 72
        path.AddString _
           (s, _
            font.FontFamily, _
            font.Style, _
            emSize, _
            rect, _
            format)
        Return path
    End Function


    Private Sub OutlineFonts(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Drawing.Graphics = e.Graphics

        Dim path As Drawing.Drawing2D.GraphicsPath = GetStringPath("String String String", _
             g.DpiY, Me.ClientRectangle, Me.Font, StringFormat.GenericTypographic)
        g.DrawPath(Pens.Black, path)
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        Color1 = Color.CornflowerBlue
        Color2 = Color.Black
        ShadowC = Color.Black
        GridC = Color.Silver

        ' Every slot is set to 0, so maxVal keeps its starting value of 1.
        For n As Integer = 0 To DataVal.Length - 1
            DataVal(n) = 0
            If DataVal(n) > maxVal Then
                maxVal = DataVal(n)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Setting this changes the scale of the bars, but nothing is redrawn until the next
    ''' invalidation.
    ''' </summary>
    Public Property MaxVisibleValue As Integer
        Get
            Return maxVisible
        End Get
        Set(value As Integer)
            maxVisible = value
        End Set
    End Property
    Public Property MaxValue As Integer
        Get
            Return maxVal
        End Get
        Set(value As Integer)
            maxVal = value
        End Set
    End Property
    Public Property FillColor2 As Color
        Get
            Return Color2
        End Get
        Set(value As Color)
            Color2 = value
            Invalidate()
        End Set
    End Property

    Public Property FillColor1 As Color
        Get
            Return Color1
        End Get
        Set(value As Color)
            Color1 = value
            Invalidate()
        End Set
    End Property

    Public Property ShadowColor As Color
        Get
            Return ShadowC
        End Get
        Set(value As Color)
            ShadowC = value
            Invalidate()
        End Set
    End Property

    Public Property GridColor As Color
        Get
            Return GridC
        End Get
        Set(value As Color)
            GridC = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The background is painted first because the bars and text are drawn over it.
    ''' </summary>
    Private Sub SCGraph_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        DrawBackground(e.Graphics)
        DrawValues(e.Graphics)
    End Sub

    Private Sub SCGraph_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Grid spacing and bar width both depend on the control's size, so a resize forces a full
        ' repaint.
        Invalidate()
    End Sub

End Class
