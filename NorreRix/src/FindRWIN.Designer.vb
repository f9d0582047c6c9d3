<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindRWIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FindRWIN))
        Me.btRWIN = New System.Windows.Forms.Button()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.lbSubtitle = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.progress = New System.Windows.Forms.ProgressBar()
        Me.PanelRTT = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.cbTestHost = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstOutput = New System.Windows.Forms.ListBox()
        Me.btRTT = New System.Windows.Forms.Button()
        Me.PanelTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRTT.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btRWIN
        '
        Me.btRWIN.Location = New System.Drawing.Point(287, 242)
        Me.btRWIN.Name = "btRWIN"
        Me.btRWIN.Size = New System.Drawing.Size(115, 36)
        Me.btRWIN.TabIndex = 3
        Me.btRWIN.Text = "Calculate RWIN"
        Me.btRWIN.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btRWIN.UseVisualStyleBackColor = True
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.White
        Me.PanelTop.Controls.Add(Me.lbSubtitle)
        Me.PanelTop.Controls.Add(Me.lbTitle)
        Me.PanelTop.Controls.Add(Me.PictureBox1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(410, 80)
        Me.PanelTop.TabIndex = 4
        '
        'lbSubtitle
        '
        Me.lbSubtitle.Location = New System.Drawing.Point(131, 25)
        Me.lbSubtitle.Name = "lbSubtitle"
        Me.lbSubtitle.Size = New System.Drawing.Size(275, 52)
        Me.lbSubtitle.TabIndex = 4
        Me.lbSubtitle.Text = "You must be connected to internet to use this tool."
        Me.lbSubtitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.Location = New System.Drawing.Point(131, 12)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(87, 13)
        Me.lbTitle.TabIndex = 1
        Me.lbTitle.Text = "RWIN Chooser"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.box_sc
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(117, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(410, 2)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(8, 242)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(115, 36)
        Me.btCancel.TabIndex = 3
        Me.btCancel.Text = "Cancel"
        Me.btCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'progress
        '
        Me.progress.Location = New System.Drawing.Point(8, 219)
        Me.progress.Name = "progress"
        Me.progress.Size = New System.Drawing.Size(393, 15)
        Me.progress.TabIndex = 6
        '
        'PanelRTT
        '
        Me.PanelRTT.BackColor = System.Drawing.Color.CornflowerBlue
        Me.PanelRTT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRTT.Controls.Add(Me.PictureBox2)
        Me.PanelRTT.Controls.Add(Me.txtTimeout)
        Me.PanelRTT.Controls.Add(Me.cbTestHost)
        Me.PanelRTT.Controls.Add(Me.Label2)
        Me.PanelRTT.Controls.Add(Me.Label1)
        Me.PanelRTT.Controls.Add(Me.lstOutput)
        Me.PanelRTT.Controls.Add(Me.btRTT)
        Me.PanelRTT.Location = New System.Drawing.Point(404, 86)
        Me.PanelRTT.Name = "PanelRTT"
        Me.PanelRTT.Size = New System.Drawing.Size(402, 128)
        Me.PanelRTT.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 124)
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(356, 10)
        Me.txtTimeout.MaxLength = 4
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(40, 20)
        Me.txtTimeout.TabIndex = 13
        Me.txtTimeout.Text = "120"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbTestHost
        '
        Me.cbTestHost.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTestHost.FormattingEnabled = True
        Me.cbTestHost.Items.AddRange(New Object() {"www.google.com", "www.yahoo.com"})
        Me.cbTestHost.Location = New System.Drawing.Point(91, 10)
        Me.cbTestHost.Name = "cbTestHost"
        Me.cbTestHost.Size = New System.Drawing.Size(172, 21)
        Me.cbTestHost.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(269, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Timeout (ms)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Test Host"
        '
        'lstOutput
        '
        Me.lstOutput.FormattingEnabled = True
        Me.lstOutput.Location = New System.Drawing.Point(26, 36)
        Me.lstOutput.Name = "lstOutput"
        Me.lstOutput.Size = New System.Drawing.Size(370, 43)
        Me.lstOutput.TabIndex = 10
        '
        'btRTT
        '
        Me.btRTT.Location = New System.Drawing.Point(279, 85)
        Me.btRTT.Name = "btRTT"
        Me.btRTT.Size = New System.Drawing.Size(115, 36)
        Me.btRTT.TabIndex = 3
        Me.btRTT.Text = "Round Trip Time"
        Me.btRTT.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btRTT.UseVisualStyleBackColor = True
        '
        'FindRWIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 288)
        Me.Controls.Add(Me.PanelRTT)
        Me.Controls.Add(Me.progress)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btRWIN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FindRWIN"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaldaDor Tool - RWIN Chooser"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRTT.ResumeLayout(False)
        Me.PanelRTT.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btRWIN As System.Windows.Forms.Button
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents lbSubtitle As System.Windows.Forms.Label
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents progress As System.Windows.Forms.ProgressBar
    Friend WithEvents PanelRTT As System.Windows.Forms.Panel
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents cbTestHost As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstOutput As System.Windows.Forms.ListBox
    Friend WithEvents btRTT As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
