''' <summary>
''' Shows a progress dialog whose title, message and status are set at construction, with SetStatus
''' repainting at once. MoveIn slides it from off the left edge to centered on DaldaDor, CenterMe
''' jumps there directly, MoveOut slides it right past the working-area width, and FadeOut steps
''' opacity down to zero.
''' </summary>
Public Class MsgOptimizing

#Region "Public Sub"

    Public Sub New(Optional ByVal Title As String = "Optimizing connection...", Optional ByVal Message As String = "Computing optimal settings based on mode.", Optional ByVal Status As String = "")
        InitializeComponent()

        Me.Title.Text = Title
        Me.Message.Text = Message
        Me.Status.Text = Status
    End Sub

    Public Sub SetStatus(ByVal Status As String)
        Me.Status.Text = Status
        ' Refresh repaints now instead of waiting for the message loop, so new text shows while
        ' the caller keeps the thread busy.
        Me.Refresh()
    End Sub

    Public Sub MoveOut()
        Dim Counter As Integer
        For Counter = Me.Left To My.Computer.Screen.WorkingArea.Width Step 15
            Me.Location = New Point(Counter, Me.Top)
        Next
    End Sub

    Public Sub MoveIn()
        Dim wDif As Integer
        Dim hDif As Integer
        Dim Counter As Integer
        wDif = DaldaDor.Width - Me.Width
        hDif = DaldaDor.Height - Me.Height
        ' Steps of 15 can stop short of center: from -300 toward 73 the last position is 60.
        For Counter = (0 - Me.Width) To (DaldaDor.Left + (wDif / 2)) Step 15
            Me.Location = New Point(Counter, (DaldaDor.Top + (hDif / 2)))
        Next
    End Sub

    Public Sub CenterMe()
        Dim wDif As Integer
        Dim hDif As Integer
        wDif = DaldaDor.Width - Me.Width
        hDif = DaldaDor.Height - Me.Height
        Me.Location = New Point((DaldaDor.Left + (wDif / 2)), (DaldaDor.Top + (hDif / 2)))
    End Sub

    Public Sub FadeOut()
        Dim StartOpacity As Integer = CInt(Me.Opacity * 100)
        Dim Counter As Integer
        ' Starting at opacity 1.0, this makes 100 steps ending at 0.
        For Counter = 1 To StartOpacity
            Me.Opacity = ((StartOpacity - Counter) / 100)
            Application.DoEvents()
        Next
    End Sub
#End Region
End Class
