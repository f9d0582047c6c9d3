Imports System.Drawing.Drawing2D

''' <summary>
''' Progress bar drawn like scGraph: Value percent of the width is filled with a gradient from
''' FillColor1 to FillColor2, with BackColor behind.
''' </summary>
Public Class scProgressBar
    Inherits UserControl

    ''' <summary>
    ''' Any integer is stored as given. Paint turns it into a fill width, so a value of 0 or below
    ''' draws only the border.
    ''' </summary>
    Private myValue As Integer = 0
    Private Color1 As Color = Color.LimeGreen
    Private Color2 As Color = Color.DarkGreen

    Public Sub New()
        ' Every setter calls Invalidate, which repaints the whole control, and double buffering
        ' keeps those frequent repaints from flickering.
        Me.DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' 0 to 100.
    ''' </summary>
    Public Property Value As Integer
        Get
            Return myValue
        End Get
        Set(value As Integer)
            myValue = value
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

    Public Property FillColor2 As Color
        Get
            Return Color2
        End Get
        Set(value As Color)
            Color2 = value
            Invalidate()
        End Set
    End Property

    Private Sub scProgressBar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Two pixels are taken off the width to leave room for the one-pixel border on each side.
        ' For example, Width 202 and Value 50 give CInt(200 * 50 / 100) = 100 filled pixels,
        ' starting at x = 1.
        Dim w As Integer = CInt((Me.Width - 2) * myValue / 100)
        If w > 0 Then
            ' The gradient rectangle covers the whole control, not just the filled part, so the
            ' colours stay in place as Value grows. An angle of 90 runs the gradient from
            ' FillColor1 at the top to FillColor2 at the bottom.
            Dim lgb As New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), Color1, Color2, 90)
            e.Graphics.FillRectangle(lgb, 1, 1, w, Me.Height - 2)
        End If
        ' The border is drawn after the fill so it overlaps the fill's edge. Subtracting 1 from
        ' the width and height keeps the one-pixel pen inside the client area.
        e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Me.Width - 1, Me.Height - 1)
    End Sub
End Class
