Partial Public Class Splash
    ''' <summary>
    ''' Fills in the version label after the form loads.
    ''' </summary>
    Private Sub Splash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The label's existing text is the format string, so design-time text of "Version {0}.{1}"
        ' with application version 2.5 becomes "Version 2.5".
        Me.Version.Text = String.Format(Me.Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
    End Sub
End Class
