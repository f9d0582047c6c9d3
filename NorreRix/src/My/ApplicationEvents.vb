Namespace My

    ' Startup: raised when the application starts, before the startup form is created.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' An unhandled error on the UI thread opens ThreadExceptionDialog.
            Dim handler As New ThreadExceptionHandler
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf handler.Application_ThreadException
        End Sub
    End Class
End Namespace
