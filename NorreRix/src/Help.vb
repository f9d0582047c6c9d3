''' <summary>
''' Help window: wb shows help\Help.htm or help\Activate.htm from the program folder.
''' </summary>
Public Class Help
    Inherits System.Windows.Forms.Form

    Friend WithEvents wb As System.Windows.Forms.WebBrowser

    Public Sub New()
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.Name = "wb"
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.wb)
        Me.Name = "Help"
        Me.Text = "DaldaDor Help"
    End Sub
End Class
