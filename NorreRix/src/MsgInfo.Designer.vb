<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgInfo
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
        Me.Message = New System.Windows.Forms.Label
        Me.picture = New System.Windows.Forms.PictureBox
        Me.Box = New System.Windows.Forms.GroupBox
        Me.Title = New System.Windows.Forms.Label
        Me.Button = New NorreRix.MyButton
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Box.SuspendLayout()
        Me.SuspendLayout()
        '
        'Message
        '
        Me.Message.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Message.Location = New System.Drawing.Point(67, 30)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(284, 60)
        Me.Message.TabIndex = 1
        Me.Message.Text = "This is an important notice, to let you know what's happening."
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picture
        '
        Me.picture.Image = My.Resources.Resources.info_48
        Me.picture.Location = New System.Drawing.Point(6, 13)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(48, 48)
        Me.picture.TabIndex = 0
        Me.picture.TabStop = False
        '
        'Box
        '
        Me.Box.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Box.Controls.Add(Me.Message)
        Me.Box.Controls.Add(Me.Title)
        Me.Box.Controls.Add(Me.picture)
        Me.Box.Location = New System.Drawing.Point(0, -6)
        Me.Box.Name = "Box"
        Me.Box.Size = New System.Drawing.Size(354, 101)
        Me.Box.TabIndex = 4
        Me.Box.TabStop = False
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(67, 14)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(284, 16)
        Me.Title.TabIndex = 4
        Me.Title.Text = "Info"
        '
        'Button
        '
        Me.Button.BackColor = System.Drawing.SystemColors.Control
        Me.Button.BorderColor = System.Drawing.Color.Blue
        Me.Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button.FillColor = System.Drawing.Color.CornflowerBlue
        Me.Button.FillColor2 = System.Drawing.Color.Black
        Me.Button.Flashing = False
        Me.Button.FlatAppearance.BorderSize = 0
        Me.Button.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button.ForeColor = System.Drawing.Color.White
        Me.Button.Location = New System.Drawing.Point(136, 100)
        Me.Button.Name = "Button"
        Me.Button.ShadowColor = System.Drawing.Color.Black
        Me.Button.Size = New System.Drawing.Size(85, 30)
        Me.Button.TabIndex = 7
        Me.Button.Text = "OK"
        Me.Button.UseVisualStyleBackColor = False
        '
        'MsgInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 134)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button)
        Me.Controls.Add(Me.Box)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MsgInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Box.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents Box As System.Windows.Forms.GroupBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Button As NorreRix.MyButton
End Class
