<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Unlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Unlock))
        Me.Box = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.Title = New System.Windows.Forms.Label
        Me.picture = New System.Windows.Forms.PictureBox
        Me.Message = New System.Windows.Forms.Label
        Me.btRegister = New NorreRix.MyButton
        Me.btActivationExit = New NorreRix.MyButton
        Me.btActivationOK = New NorreRix.MyButton
        Me.Box.SuspendLayout()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Box
        '
        Me.Box.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Box.Controls.Add(Me.Label6)
        Me.Box.Controls.Add(Me.Label5)
        Me.Box.Controls.Add(Me.txtEmail)
        Me.Box.Controls.Add(Me.txtKey)
        Me.Box.Controls.Add(Me.Title)
        Me.Box.Controls.Add(Me.picture)
        Me.Box.Controls.Add(Me.Message)
        Me.Box.Location = New System.Drawing.Point(0, -6)
        Me.Box.Name = "Box"
        Me.Box.Size = New System.Drawing.Size(354, 142)
        Me.Box.TabIndex = 4
        Me.Box.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(64, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Activation Key"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(64, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(143, 83)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(174, 21)
        Me.txtEmail.TabIndex = 10
        Me.txtEmail.Text = "registered@mail.com"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKey
        '
        Me.txtKey.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey.Location = New System.Drawing.Point(143, 106)
        Me.txtKey.MaxLength = 19
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(174, 21)
        Me.txtKey.TabIndex = 11
        Me.txtKey.Text = "D65A-F34C-AB58-5430"
        Me.txtKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(63, 14)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(279, 22)
        Me.Title.TabIndex = 4
        Me.Title.Text = "Enter Activation Key"
        '
        'picture
        '
        Me.picture.Image = CType(resources.GetObject("picture.Image"), System.Drawing.Image)
        Me.picture.Location = New System.Drawing.Point(6, 13)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(32, 32)
        Me.picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picture.TabIndex = 0
        Me.picture.TabStop = False
        '
        'Message
        '
        Me.Message.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Message.Location = New System.Drawing.Point(63, 36)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(279, 40)
        Me.Message.TabIndex = 1
        Me.Message.Text = "After registration you have received an email containing your activation key. Ple" & _
            "ase enter your activation key:"
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btRegister
        '
        Me.btRegister.BorderColor = System.Drawing.Color.Orange
        Me.btRegister.FillColor = System.Drawing.Color.Yellow
        Me.btRegister.FillColor2 = System.Drawing.Color.DarkOrange
        Me.btRegister.Flashing = False
        Me.btRegister.FlatAppearance.BorderSize = 0
        Me.btRegister.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRegister.ForeColor = System.Drawing.Color.Black
        Me.btRegister.Image = My.Resources.Resources.unlock32blue
        Me.btRegister.Location = New System.Drawing.Point(2, 139)
        Me.btRegister.Name = "btRegister"
        Me.btRegister.ShadowColor = System.Drawing.Color.White
        Me.btRegister.Size = New System.Drawing.Size(140, 41)
        Me.btRegister.TabIndex = 35
        Me.btRegister.Text = "Purchase Online"
        Me.btRegister.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRegister.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btRegister.UseVisualStyleBackColor = False
        '
        'btActivationExit
        '
        Me.btActivationExit.BackColor = System.Drawing.SystemColors.Control
        Me.btActivationExit.BorderColor = System.Drawing.Color.Blue
        Me.btActivationExit.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btActivationExit.FillColor2 = System.Drawing.Color.Black
        Me.btActivationExit.Flashing = False
        Me.btActivationExit.FlatAppearance.BorderSize = 0
        Me.btActivationExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btActivationExit.ForeColor = System.Drawing.Color.White
        Me.btActivationExit.Image = CType(resources.GetObject("btActivationExit.Image"), System.Drawing.Image)
        Me.btActivationExit.Location = New System.Drawing.Point(259, 143)
        Me.btActivationExit.Name = "btActivationExit"
        Me.btActivationExit.ShadowColor = System.Drawing.Color.Black
        Me.btActivationExit.Size = New System.Drawing.Size(90, 35)
        Me.btActivationExit.TabIndex = 10
        Me.btActivationExit.Text = "Exit"
        Me.btActivationExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btActivationExit.UseVisualStyleBackColor = False
        '
        'btActivationOK
        '
        Me.btActivationOK.BackColor = System.Drawing.SystemColors.Control
        Me.btActivationOK.BorderColor = System.Drawing.Color.Blue
        Me.btActivationOK.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btActivationOK.FillColor2 = System.Drawing.Color.Black
        Me.btActivationOK.Flashing = False
        Me.btActivationOK.FlatAppearance.BorderSize = 0
        Me.btActivationOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btActivationOK.ForeColor = System.Drawing.Color.White
        Me.btActivationOK.Image = CType(resources.GetObject("btActivationOK.Image"), System.Drawing.Image)
        Me.btActivationOK.Location = New System.Drawing.Point(163, 143)
        Me.btActivationOK.Name = "btActivationOK"
        Me.btActivationOK.ShadowColor = System.Drawing.Color.Black
        Me.btActivationOK.Size = New System.Drawing.Size(90, 35)
        Me.btActivationOK.TabIndex = 9
        Me.btActivationOK.Text = "OK"
        Me.btActivationOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btActivationOK.UseVisualStyleBackColor = False
        '
        'Unlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 183)
        Me.ControlBox = False
        Me.Controls.Add(Me.btRegister)
        Me.Controls.Add(Me.btActivationExit)
        Me.Controls.Add(Me.btActivationOK)
        Me.Controls.Add(Me.Box)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Unlock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.Box.ResumeLayout(False)
        Me.Box.PerformLayout()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents Box As System.Windows.Forms.GroupBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents btActivationOK As NorreRix.MyButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btActivationExit As NorreRix.MyButton
    Friend WithEvents btRegister As NorreRix.MyButton
End Class
