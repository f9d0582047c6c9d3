''' <summary>
''' The error twin of MsgInfo: same title, message, OK button and dragging, with the error picture.
''' </summary>
Public Class MsgError
    Inherits MsgInfo

    Public Sub New(ByVal Title As String, ByVal Message As String)
        MyBase.New(Title, Message)
        Me.picture.Image = My.Resources.error24
    End Sub
End Class
