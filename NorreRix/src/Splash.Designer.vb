<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picture = New System.Windows.Forms.PictureBox()
        Me.Box = New System.Windows.Forms.GroupBox()
        Me.Version = New System.Windows.Forms.Label()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Box.SuspendLayout()
        Me.SuspendLayout()
        '
        'picture
        '
        Me.picture.Image = My.Resources.Resources.daldador_logo200
        Me.picture.Location = New System.Drawing.Point(4, 11)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(330, 85)
        Me.picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picture.TabIndex = 0
        Me.picture.TabStop = False
        '
        'Box
        '
        Me.Box.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Box.Controls.Add(Me.picture)
        Me.Box.Location = New System.Drawing.Point(0, -6)
        Me.Box.Name = "Box"
        Me.Box.Size = New System.Drawing.Size(339, 101)
        Me.Box.TabIndex = 4
        Me.Box.TabStop = False
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Version.Location = New System.Drawing.Point(4, 100)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(330, 20)
        Me.Version.TabIndex = 5
        Me.Version.Text = "Version {0}.{1:0}"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Box)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Splash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Box.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents Box As System.Windows.Forms.GroupBox
    Friend WithEvents Version As System.Windows.Forms.Label
End Class
