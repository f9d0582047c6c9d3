''' <summary>
''' Modal dialog that shows an exception report in a text box and reports the user's choice as
''' DialogResult Retry or Abort, closing itself after either button.
''' </summary>
Public Class ThreadExceptionDialog
    Public Sub New(ByVal ExceptionMessage As String)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set after InitializeComponent, because the text box exists only once the designer code
        ' has run.
        txtExceptionMessage.Text = ExceptionMessage
    End Sub

    Private Sub Retry_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Retry_Button.Click
        Me.DialogResult = DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub Abort_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Abort_Button.Click
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub
End Class
