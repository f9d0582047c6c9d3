<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report))
        Me.lv = New System.Windows.Forms.ListView()
        Me.col1 = New System.Windows.Forms.ColumnHeader()
        Me.col2 = New System.Windows.Forms.ColumnHeader()
        Me.col3 = New System.Windows.Forms.ColumnHeader()
        Me.col4 = New System.Windows.Forms.ColumnHeader()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Box = New System.Windows.Forms.GroupBox()
        Me.Message = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.Label()
        Me.picture = New System.Windows.Forms.PictureBox()
        Me.lbReg = New System.Windows.Forms.Label()
        Me.imgReg2 = New System.Windows.Forms.PictureBox()
        Me.imgReg = New System.Windows.Forms.PictureBox()
        Me.lbReg2 = New System.Windows.Forms.Label()
        Me.btRegister = New NorreRix.MyButton()
        Me.btOK = New NorreRix.MyButton()
        Me.Box.SuspendLayout()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgReg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgReg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2, Me.col3, Me.col4})
        Me.lv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.Location = New System.Drawing.Point(2, 64)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(536, 362)
        Me.lv.SmallImageList = Me.imgList
        Me.lv.TabIndex = 33
        Me.lv.TabStop = False
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Text = "Property"
        Me.col1.Width = 173
        '
        'col2
        '
        Me.col2.Text = "Old Value"
        Me.col2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col2.Width = 85
        '
        'col3
        '
        Me.col3.Text = "New Value"
        Me.col3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.col3.Width = 85
        '
        'col4
        '
        Me.col4.Text = "Action"
        Me.col4.Width = 170
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "check24.png")
        Me.imgList.Images.SetKeyName(1, "error24.png")
        Me.imgList.Images.SetKeyName(2, "24_blue_play.png")
        '
        'Box
        '
        Me.Box.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Box.Controls.Add(Me.Message)
        Me.Box.Controls.Add(Me.Title)
        Me.Box.Controls.Add(Me.picture)
        Me.Box.Location = New System.Drawing.Point(2, -6)
        Me.Box.Name = "Box"
        Me.Box.Size = New System.Drawing.Size(536, 68)
        Me.Box.TabIndex = 35
        Me.Box.TabStop = False
        '
        'Message
        '
        Me.Message.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Message.Location = New System.Drawing.Point(67, 30)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(459, 35)
        Me.Message.TabIndex = 1
        Me.Message.Text = "The following optimization report shows network parameter values just applied to " & _
            "your system."
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(67, 14)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(459, 16)
        Me.Title.TabIndex = 4
        Me.Title.Text = "SETTINGS SAVED"
        '
        'picture
        '
        Me.picture.Image = My.Resources.Resources.optimize48tools
        Me.picture.Location = New System.Drawing.Point(6, 13)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(48, 48)
        Me.picture.TabIndex = 0
        Me.picture.TabStop = False
        '
        'lbReg
        '
        Me.lbReg.BackColor = System.Drawing.Color.Transparent
        Me.lbReg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbReg.Location = New System.Drawing.Point(24, 431)
        Me.lbReg.Name = "lbReg"
        Me.lbReg.Size = New System.Drawing.Size(509, 20)
        Me.lbReg.TabIndex = 37
        Me.lbReg.Text = "Important! Register Today to speed up your connection using Full Optimization feat" & _
            "ures!"
        Me.lbReg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgReg2
        '
        Me.imgReg2.Image = My.Resources.Resources.error24
        Me.imgReg2.Location = New System.Drawing.Point(2, 459)
        Me.imgReg2.Name = "imgReg2"
        Me.imgReg2.Size = New System.Drawing.Size(16, 16)
        Me.imgReg2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgReg2.TabIndex = 36
        Me.imgReg2.TabStop = False
        '
        'imgReg
        '
        Me.imgReg.Image = My.Resources.Resources.warning16
        Me.imgReg.Location = New System.Drawing.Point(2, 433)
        Me.imgReg.Name = "imgReg"
        Me.imgReg.Size = New System.Drawing.Size(16, 16)
        Me.imgReg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgReg.TabIndex = 36
        Me.imgReg.TabStop = False
        '
        'lbReg2
        '
        Me.lbReg2.BackColor = System.Drawing.Color.Transparent
        Me.lbReg2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReg2.ForeColor = System.Drawing.Color.Red
        Me.lbReg2.Location = New System.Drawing.Point(27, 459)
        Me.lbReg2.Name = "lbReg2"
        Me.lbReg2.Size = New System.Drawing.Size(216, 30)
        Me.lbReg2.TabIndex = 37
        Me.lbReg2.Text = "The settings marked in RED are saved only after Purchasing a Full Activation Key."
        Me.lbReg2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btRegister
        '
        Me.btRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btRegister.BorderColor = System.Drawing.Color.Orange
        Me.btRegister.FillColor = System.Drawing.Color.Yellow
        Me.btRegister.FillColor2 = System.Drawing.Color.DarkOrange
        Me.btRegister.Flashing = False
        Me.btRegister.FlatAppearance.BorderSize = 0
        Me.btRegister.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRegister.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btRegister.Image = My.Resources.Resources.unlock32blue
        Me.btRegister.Location = New System.Drawing.Point(268, 454)
        Me.btRegister.Name = "btRegister"
        Me.btRegister.ShadowColor = System.Drawing.Color.White
        Me.btRegister.Size = New System.Drawing.Size(140, 41)
        Me.btRegister.TabIndex = 38
        Me.btRegister.Text = "Purchase Online"
        Me.btRegister.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRegister.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btRegister.UseVisualStyleBackColor = False
        '
        'btOK
        '
        Me.btOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btOK.BorderColor = System.Drawing.Color.Blue
        Me.btOK.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btOK.FillColor2 = System.Drawing.Color.Black
        Me.btOK.Flashing = False
        Me.btOK.FlatAppearance.BorderSize = 0
        Me.btOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOK.ForeColor = System.Drawing.Color.White
        Me.btOK.Image = CType(resources.GetObject("btOK.Image"), System.Drawing.Image)
        Me.btOK.Location = New System.Drawing.Point(415, 454)
        Me.btOK.Name = "btOK"
        Me.btOK.ShadowColor = System.Drawing.Color.Black
        Me.btOK.Size = New System.Drawing.Size(119, 41)
        Me.btOK.TabIndex = 34
        Me.btOK.Text = "Close Report"
        Me.btOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btOK.UseVisualStyleBackColor = False
        '
        'Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(540, 502)
        Me.Controls.Add(Me.btRegister)
        Me.Controls.Add(Me.lbReg2)
        Me.Controls.Add(Me.lbReg)
        Me.Controls.Add(Me.imgReg2)
        Me.Controls.Add(Me.imgReg)
        Me.Controls.Add(Me.Box)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.lv)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Report"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaldaDor Optimization Report"
        Me.Box.ResumeLayout(False)
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgReg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgReg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btOK As NorreRix.MyButton
    Friend WithEvents Box As System.Windows.Forms.GroupBox
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents imgReg As System.Windows.Forms.PictureBox
    Friend WithEvents lbReg As System.Windows.Forms.Label
    Friend WithEvents btRegister As NorreRix.MyButton
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents imgReg2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbReg2 As System.Windows.Forms.Label
End Class
