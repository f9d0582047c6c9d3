' Picture box that alternates between two images on a Windows Forms timer. Turning FlashPicture on
' starts the timer so each tick swaps the shown image; turning it off stops the timer and shows
' FlashImage1.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Public Class MyPictureBoxFlash
    Inherits PictureBox

    Private img1 As Image
    Private img2 As Image
    Private timerFlash As Timer
    Private interval As Integer = 100
    Private flash As Boolean = False

    Public Sub New()
        timerFlash = New Timer
        timerFlash.Interval = interval
        timerFlash.Enabled = False
        AddHandler timerFlash.Tick, AddressOf OnTimer
    End Sub

    Public Property FlashImage1() As Image
        Get
            Return img1
        End Get
        Set(ByVal Value As Image)
            img1 = Value
        End Set
    End Property

    Public Property FlashImage2() As Image
        Get
            Return img2
        End Get
        Set(ByVal Value As Image)
            img2 = Value
        End Set
    End Property

    Public Property FlashInterval() As Integer
        Get
            Return interval
        End Get
        Set(ByVal Value As Integer)
            ' Applied to the timer at once, so a running flash picks up the new rate.
            interval = Value
            timerFlash.Interval = interval
        End Set
    End Property

    Public Property FlashPicture() As Boolean
        Get
            Return timerFlash.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' Stopping shows img1 at once; starting clears flash so the first tick, one interval
            ' later, shows img2.
            If Value = False Then
                Me.Image = img1
            Else
                flash = False
            End If
            timerFlash.Interval = interval
            timerFlash.Enabled = Value
        End Set
    End Property


    Private Sub OnTimer(ByVal sender As Object, ByVal e As EventArgs)
        ' The images alternate img2, img1, img2 and so on; the image setters don't repaint, so new
        ' images appear on the next tick.
        flash = Not flash

        If flash Then
            Me.Image = img2
        Else
            Me.Image = img1
        End If
    End Sub

End Class
