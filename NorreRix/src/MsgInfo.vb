Public Class MsgInfo

    Private xoffset As Integer
    Private yoffset As Integer

#Region "Public Methods"
    ''' <summary>
    ''' Optional arguments replace the designer's sample title and message.
    ''' </summary>
    Public Sub New(Optional ByVal Title As String = "Info", Optional ByVal Message As String = "Info message here.")
        InitializeComponent()

        Me.Title.Text = Title
        Me.Message.Text = Message
    End Sub

    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button.Click
        Me.Close()
    End Sub

    Public Sub CenterMe()
        Dim wDif As Integer
        Dim hDif As Integer
        ' Spare width and height are halved to center this dialog on DaldaDor. The / gives a
        ' Double that is rounded back to Integer: 500 minus 354 leaves 146, so the offset is 73. A
        ' negative spare value puts the dialog left of or above DaldaDor.
        wDif = DaldaDor.Width - Me.Width
        hDif = DaldaDor.Height - Me.Height
        Me.Location = New Point((DaldaDor.Left + (wDif / 2)), (DaldaDor.Top + (hDif / 2)))
    End Sub
#End Region

    ''' <summary>
    ''' The offset is in the pressed control's own coordinates. MouseMove reports from that same
    ''' control, so the difference is the drag distance. The OK button is not listed, so clicking it
    ''' never drags.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, picture.MouseDown, Message.MouseDown, Title.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            xoffset = e.X
            yoffset = e.Y
            Me.Cursor = Cursors.SizeAll
        End If
    End Sub

    Private Sub Form_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, picture.MouseUp, Message.MouseUp, Title.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Form_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, picture.MouseMove, Message.MouseMove, Title.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Location = New Point(Me.Location.X + e.X - xoffset, Me.Location.Y + e.Y - yoffset)
        End If
    End Sub
End Class
