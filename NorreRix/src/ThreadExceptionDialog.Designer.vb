<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThreadExceptionDialog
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
        Me.Retry_Button = New System.Windows.Forms.Button
        Me.Abort_Button = New System.Windows.Forms.Button
        Me.Box = New System.Windows.Forms.GroupBox
        Me.Message = New System.Windows.Forms.Label
        Me.Title = New System.Windows.Forms.Label
        Me.picture = New System.Windows.Forms.PictureBox
        Me.txtExceptionMessage = New System.Windows.Forms.TextBox
        Me.Box.SuspendLayout()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Retry_Button
        '
        Me.Retry_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Retry_Button.BackColor = System.Drawing.Color.Red
        Me.Retry_Button.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Retry_Button.ForeColor = System.Drawing.Color.White
        Me.Retry_Button.Location = New System.Drawing.Point(253, 446)
        Me.Retry_Button.Name = "Retry_Button"
        Me.Retry_Button.Size = New System.Drawing.Size(85, 30)
        Me.Retry_Button.TabIndex = 0
        Me.Retry_Button.Text = "Continue"
        Me.Retry_Button.UseVisualStyleBackColor = False
        '
        'Abort_Button
        '
        Me.Abort_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Abort_Button.BackColor = System.Drawing.Color.Red
        Me.Abort_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Abort_Button.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Abort_Button.ForeColor = System.Drawing.Color.White
        Me.Abort_Button.Location = New System.Drawing.Point(162, 446)
        Me.Abort_Button.Name = "Abort_Button"
        Me.Abort_Button.Size = New System.Drawing.Size(85, 30)
        Me.Abort_Button.TabIndex = 1
        Me.Abort_Button.Text = "Abort"
        Me.Abort_Button.UseVisualStyleBackColor = False
        '
        'Box
        '
        Me.Box.BackColor = System.Drawing.Color.Red
        Me.Box.Controls.Add(Me.Message)
        Me.Box.Controls.Add(Me.Title)
        Me.Box.Controls.Add(Me.picture)
        Me.Box.Location = New System.Drawing.Point(0, -6)
        Me.Box.Name = "Box"
        Me.Box.Size = New System.Drawing.Size(495, 87)
        Me.Box.TabIndex = 5
        Me.Box.TabStop = False
        '
        'Message
        '
        Me.Message.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Message.ForeColor = System.Drawing.Color.Black
        Me.Message.Location = New System.Drawing.Point(67, 30)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(422, 51)
        Me.Message.TabIndex = 1
        Me.Message.Text = "An unhandled exception has been encountered during application execution. If this" & _
            " problem persists please contact support and provide the bellow information:"
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Black
        Me.Title.Location = New System.Drawing.Point(67, 14)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(284, 16)
        Me.Title.TabIndex = 4
        Me.Title.Text = "Application Error"
        '
        'picture
        '
        Me.picture.Image = My.Resources.Resources.exit_icon
        Me.picture.Location = New System.Drawing.Point(6, 13)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(48, 48)
        Me.picture.TabIndex = 0
        Me.picture.TabStop = False
        '
        'txtExceptionMessage
        '
        Me.txtExceptionMessage.BackColor = System.Drawing.SystemColors.Control
        Me.txtExceptionMessage.Location = New System.Drawing.Point(0, 82)
        Me.txtExceptionMessage.Multiline = True
        Me.txtExceptionMessage.Name = "txtExceptionMessage"
        Me.txtExceptionMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExceptionMessage.Size = New System.Drawing.Size(493, 358)
        Me.txtExceptionMessage.TabIndex = 6
        '
        'ThreadExceptionDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 484)
        Me.ControlBox = False
        Me.Controls.Add(Me.Box)
        Me.Controls.Add(Me.txtExceptionMessage)
        Me.Controls.Add(Me.Retry_Button)
        Me.Controls.Add(Me.Abort_Button)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ThreadExceptionDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Box.ResumeLayout(False)
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Retry_Button As System.Windows.Forms.Button
    Friend WithEvents Abort_Button As System.Windows.Forms.Button
    Friend WithEvents Box As System.Windows.Forms.GroupBox
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents txtExceptionMessage As System.Windows.Forms.TextBox
End Class
