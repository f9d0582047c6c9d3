''' <summary>
''' Handles unhandled UI-thread exceptions by turning the exception into a report shown in
''' ThreadExceptionDialog, and exits the application when the user picks Abort. If showing the
''' dialog throws, a fatal MsgError notice is tried before exiting.
''' </summary>
Public Class ThreadExceptionHandler
    Public Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            ' Exit the program if the user clicks Abort.
            Dim result As DialogResult = ShowThreadExceptionDialog(e.Exception)
            If result = DialogResult.Abort Then
                Application.Exit()
            End If
        Catch
            Try
                Dim msg As New MsgError("Fatal Error", "Application will be terminated")
                msg.ShowDialog()
            Finally
                ' In Finally so the application exits even when the fallback message box itself
                ' fails.
                Application.Exit()
            End Try
        End Try
    End Sub

    ' Creates the error message and displays it.
    Private Function ShowThreadExceptionDialog(ByVal ex As Exception) As DialogResult
        Dim errorMsg As String = "Unhandled Exception:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.GetType().ToString() & vbCrLf & vbCrLf & "Stack Trace:" & vbCrLf & ex.StackTrace

        Dim tex As ThreadExceptionDialog = New ThreadExceptionDialog(errorMsg)
        tex.ShowDialog()
        ' ShowDialog blocks until the form closes, so this is Retry or Abort, or Cancel if closed
        ' another way.
        Return tex.DialogResult
    End Function
End Class
