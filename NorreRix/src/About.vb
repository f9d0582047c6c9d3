''' <summary>
''' Title, version and copyright from My.Application.Info, and an OK button.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Friend WithEvents btOK As System.Windows.Forms.Button

    Public Sub New()
        Me.lbInfo = New System.Windows.Forms.Label
        Me.btOK = New System.Windows.Forms.Button
        Me.lbInfo.Location = New System.Drawing.Point(12, 12)
        Me.lbInfo.Size = New System.Drawing.Size(296, 60)
        Me.lbInfo.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & My.Application.Info.Copyright
        Me.btOK.Location = New System.Drawing.Point(118, 80)
        Me.btOK.Text = "OK"
        ' With DialogResult set to OK, a click closes the form when it is shown with ShowDialog,
        ' as AboutDaldaDorToolStripMenuItem_Click does. AcceptButton lets the Enter key do the
        ' same.
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.btOK
        Me.ClientSize = New System.Drawing.Size(320, 115)
        Me.Controls.Add(Me.lbInfo)
        Me.Controls.Add(Me.btOK)
        ' The border is fixed and there are no maximize or minimize boxes, so the 320 by 115
        ' client area keeps the label and button positions set above.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About " & My.Application.Info.Title
    End Sub
End Class
