''' <summary>
''' Closes the window on OK, opens the ordering address from DaldaDor.OrderURL through the shell on
''' Register, and once shown scrolls list view lv so the item keyed "TOP" is first, ignoring any
''' failure.
''' </summary>
Public Class Report

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Me.Close()
    End Sub


    Private Sub btRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRegister.Click
        System.Diagnostics.Process.Start(My.Forms.DaldaDor.OrderURL)
    End Sub


    Private Sub Report_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            If Not lv.Items("TOP") Is Nothing Then
                lv.TopItem = lv.Items("TOP")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
