<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wizard))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btCancel = New NorreRix.MyButton
        Me.PanelTop = New System.Windows.Forms.Panel
        Me.lbSubtitle = New System.Windows.Forms.Label
        Me.lbTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbText = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rbLANHighSpeed = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.rbLANCableDSL = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cbAdapters = New System.Windows.Forms.ComboBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtBandWidth = New System.Windows.Forms.TextBox
        Me.ckBWEdit = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbw11 = New System.Windows.Forms.Label
        Me.lbw10 = New System.Windows.Forms.Label
        Me.lbw9 = New System.Windows.Forms.Label
        Me.lbw8 = New System.Windows.Forms.Label
        Me.lbw7 = New System.Windows.Forms.Label
        Me.lbw6 = New System.Windows.Forms.Label
        Me.lbw5 = New System.Windows.Forms.Label
        Me.lbw4 = New System.Windows.Forms.Label
        Me.lbw3 = New System.Windows.Forms.Label
        Me.lbw2 = New System.Windows.Forms.Label
        Me.lbw1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbBW2 = New System.Windows.Forms.RadioButton
        Me.rbBW1 = New System.Windows.Forms.RadioButton
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.rbOpt5 = New System.Windows.Forms.RadioButton
        Me.rbOpt4 = New System.Windows.Forms.RadioButton
        Me.rbOpt3 = New System.Windows.Forms.RadioButton
        Me.rbOpt2 = New System.Windows.Forms.RadioButton
        Me.rbOpt1 = New System.Windows.Forms.RadioButton
        Me.rbOptAuto = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lbFinish = New System.Windows.Forms.Label
        Me.btBack = New NorreRix.MyButton
        Me.btNext = New NorreRix.MyButton
        Me.PanelTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 278)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 2)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btCancel
        '
        Me.btCancel.BorderColor = System.Drawing.Color.Blue
        Me.btCancel.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btCancel.FillColor2 = System.Drawing.Color.Black
        Me.btCancel.Flashing = False
        Me.btCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCancel.ForeColor = System.Drawing.Color.White
        Me.btCancel.Location = New System.Drawing.Point(428, 293)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.ShadowColor = System.Drawing.Color.Black
        Me.btCancel.Size = New System.Drawing.Size(80, 28)
        Me.btCancel.TabIndex = 1
        Me.btCancel.Text = "Cancel"
        Me.btCancel.UseVisualStyleBackColor = True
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
        Me.PanelTop.Size = New System.Drawing.Size(514, 80)
        Me.PanelTop.TabIndex = 2
        '
        'lbSubtitle
        '
        Me.lbSubtitle.Location = New System.Drawing.Point(145, 25)
        Me.lbSubtitle.Name = "lbSubtitle"
        Me.lbSubtitle.Size = New System.Drawing.Size(362, 52)
        Me.lbSubtitle.TabIndex = 4
        Me.lbSubtitle.Text = "Click Next to begin."
        Me.lbSubtitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.Location = New System.Drawing.Point(145, 11)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(59, 13)
        Me.lbTitle.TabIndex = 1
        Me.lbTitle.Text = "Welcome"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.NorreRix.My.Resources.Resources.box_sc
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
        Me.GroupBox2.Size = New System.Drawing.Size(514, 2)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbText)
        Me.Panel1.Location = New System.Drawing.Point(148, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 180)
        Me.Panel1.TabIndex = 5
        '
        'lbText
        '
        Me.lbText.Location = New System.Drawing.Point(0, 0)
        Me.lbText.Name = "lbText"
        Me.lbText.Size = New System.Drawing.Size(339, 182)
        Me.lbText.TabIndex = 5
        Me.lbText.Text = resources.GetString("lbText.Text")
        Me.lbText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rb2)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.rb3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.rb1)
        Me.Panel2.Location = New System.Drawing.Point(148, 90)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(360, 180)
        Me.Panel2.TabIndex = 7
        '
        'rb2
        '
        Me.rb2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2.Location = New System.Drawing.Point(0, 53)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(276, 34)
        Me.rb2.TabIndex = 0
        Me.rb2.Text = "Using a broadband connection that requires a username and a password (PPPoE)"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(341, 41)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "This is a high-speed connection using either a cable modem, DSL or LAN connection" & _
            ". It is always active and doesn't require you to sign in."
        '
        'rb3
        '
        Me.rb3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3.Location = New System.Drawing.Point(0, 118)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(296, 20)
        Me.rb3.TabIndex = 0
        Me.rb3.Text = "Using a broadband connection that is always on"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(341, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "This is a high-speed connection using either a DSL or cable modem. Your ISP may r" & _
            "efer to this type of connection as PPPoE."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(338, 28)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "This type of connection uses a modem and a regular or ISDN phone line."
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Checked = True
        Me.rb1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1.Location = New System.Drawing.Point(0, 3)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(154, 17)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "Using a dial-up modem"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbLANHighSpeed)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.rbLANCableDSL)
        Me.Panel3.Location = New System.Drawing.Point(148, 90)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(360, 180)
        Me.Panel3.TabIndex = 8
        '
        'rbLANHighSpeed
        '
        Me.rbLANHighSpeed.AutoSize = True
        Me.rbLANHighSpeed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLANHighSpeed.Location = New System.Drawing.Point(3, 89)
        Me.rbLANHighSpeed.Name = "rbLANHighSpeed"
        Me.rbLANHighSpeed.Size = New System.Drawing.Size(179, 17)
        Me.rbLANHighSpeed.TabIndex = 4
        Me.rbLANHighSpeed.Text = "High-speed LAN / Fiber / T1"
        Me.rbLANHighSpeed.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(319, 41)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "This is a high-speed connection with download bandwith up to 100Mbps."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(338, 28)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "This type of connection usually has medium download bandwidth."
        '
        'rbLANCableDSL
        '
        Me.rbLANCableDSL.AutoSize = True
        Me.rbLANCableDSL.Checked = True
        Me.rbLANCableDSL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLANCableDSL.Location = New System.Drawing.Point(3, 39)
        Me.rbLANCableDSL.Name = "rbLANCableDSL"
        Me.rbLANCableDSL.Size = New System.Drawing.Size(194, 17)
        Me.rbLANCableDSL.TabIndex = 3
        Me.rbLANCableDSL.TabStop = True
        Me.rbLANCableDSL.Text = "LAN / Cable / xDSL connection"
        Me.rbLANCableDSL.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cbAdapters)
        Me.Panel4.Location = New System.Drawing.Point(148, 90)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(360, 180)
        Me.Panel4.TabIndex = 9
        '
        'cbAdapters
        '
        Me.cbAdapters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdapters.FormattingEnabled = True
        Me.cbAdapters.Location = New System.Drawing.Point(3, 82)
        Me.cbAdapters.Name = "cbAdapters"
        Me.cbAdapters.Size = New System.Drawing.Size(277, 21)
        Me.cbAdapters.TabIndex = 19
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtBandWidth)
        Me.Panel5.Controls.Add(Me.ckBWEdit)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.lbw11)
        Me.Panel5.Controls.Add(Me.lbw10)
        Me.Panel5.Controls.Add(Me.lbw9)
        Me.Panel5.Controls.Add(Me.lbw8)
        Me.Panel5.Controls.Add(Me.lbw7)
        Me.Panel5.Controls.Add(Me.lbw6)
        Me.Panel5.Controls.Add(Me.lbw5)
        Me.Panel5.Controls.Add(Me.lbw4)
        Me.Panel5.Controls.Add(Me.lbw3)
        Me.Panel5.Controls.Add(Me.lbw2)
        Me.Panel5.Controls.Add(Me.lbw1)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.rbBW2)
        Me.Panel5.Controls.Add(Me.rbBW1)
        Me.Panel5.Controls.Add(Me.TrackBar1)
        Me.Panel5.Location = New System.Drawing.Point(148, 90)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(360, 180)
        Me.Panel5.TabIndex = 10
        '
        'txtBandWidth
        '
        Me.txtBandWidth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandWidth.Location = New System.Drawing.Point(195, 59)
        Me.txtBandWidth.MaxLength = 7
        Me.txtBandWidth.Name = "txtBandWidth"
        Me.txtBandWidth.ReadOnly = True
        Me.txtBandWidth.Size = New System.Drawing.Size(60, 21)
        Me.txtBandWidth.TabIndex = 1
        Me.txtBandWidth.Text = "56"
        Me.txtBandWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ckBWEdit
        '
        Me.ckBWEdit.AutoSize = True
        Me.ckBWEdit.Location = New System.Drawing.Point(195, 159)
        Me.ckBWEdit.Name = "ckBWEdit"
        Me.ckBWEdit.Size = New System.Drawing.Size(161, 17)
        Me.ckBWEdit.TabIndex = 4
        Me.ckBWEdit.Text = "Adjust the value (if needed)"
        Me.ckBWEdit.UseVisualStyleBackColor = True
        Me.ckBWEdit.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(344, 30)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Select the maximum bandwidth in Kbps (Kilobits/s) for your connection"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(344, 30)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Select this option if you don't know the maximum available bandwidth or the downl" & _
            "oad speed advertised by your internet provider."
        '
        'lbw11
        '
        Me.lbw11.AutoSize = True
        Me.lbw11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw11.Location = New System.Drawing.Point(321, 113)
        Me.lbw11.Name = "lbw11"
        Me.lbw11.Size = New System.Drawing.Size(39, 13)
        Me.lbw11.TabIndex = 3
        Me.lbw11.Text = "100Mb"
        '
        'lbw10
        '
        Me.lbw10.AutoSize = True
        Me.lbw10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw10.Location = New System.Drawing.Point(291, 113)
        Me.lbw10.Name = "lbw10"
        Me.lbw10.Size = New System.Drawing.Size(33, 13)
        Me.lbw10.TabIndex = 3
        Me.lbw10.Text = "50Mb"
        '
        'lbw9
        '
        Me.lbw9.AutoSize = True
        Me.lbw9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw9.Location = New System.Drawing.Point(261, 113)
        Me.lbw9.Name = "lbw9"
        Me.lbw9.Size = New System.Drawing.Size(33, 13)
        Me.lbw9.TabIndex = 3
        Me.lbw9.Text = "20Mb"
        '
        'lbw8
        '
        Me.lbw8.AutoSize = True
        Me.lbw8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw8.Location = New System.Drawing.Point(229, 113)
        Me.lbw8.Name = "lbw8"
        Me.lbw8.Size = New System.Drawing.Size(33, 13)
        Me.lbw8.TabIndex = 3
        Me.lbw8.Text = "10Mb"
        '
        'lbw7
        '
        Me.lbw7.AutoSize = True
        Me.lbw7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw7.Location = New System.Drawing.Point(201, 113)
        Me.lbw7.Name = "lbw7"
        Me.lbw7.Size = New System.Drawing.Size(27, 13)
        Me.lbw7.TabIndex = 3
        Me.lbw7.Text = "5Mb"
        '
        'lbw6
        '
        Me.lbw6.AutoSize = True
        Me.lbw6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw6.Location = New System.Drawing.Point(169, 113)
        Me.lbw6.Name = "lbw6"
        Me.lbw6.Size = New System.Drawing.Size(27, 13)
        Me.lbw6.TabIndex = 3
        Me.lbw6.Text = "3Mb"
        '
        'lbw5
        '
        Me.lbw5.AutoSize = True
        Me.lbw5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw5.Location = New System.Drawing.Point(134, 113)
        Me.lbw5.Name = "lbw5"
        Me.lbw5.Size = New System.Drawing.Size(37, 13)
        Me.lbw5.TabIndex = 3
        Me.lbw5.Text = "1.5Mb"
        '
        'lbw4
        '
        Me.lbw4.AutoSize = True
        Me.lbw4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw4.Location = New System.Drawing.Point(104, 113)
        Me.lbw4.Name = "lbw4"
        Me.lbw4.Size = New System.Drawing.Size(31, 13)
        Me.lbw4.TabIndex = 3
        Me.lbw4.Text = "768K"
        '
        'lbw3
        '
        Me.lbw3.AutoSize = True
        Me.lbw3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw3.Location = New System.Drawing.Point(72, 113)
        Me.lbw3.Name = "lbw3"
        Me.lbw3.Size = New System.Drawing.Size(31, 13)
        Me.lbw3.TabIndex = 3
        Me.lbw3.Text = "256K"
        '
        'lbw2
        '
        Me.lbw2.AutoSize = True
        Me.lbw2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw2.Location = New System.Drawing.Point(43, 113)
        Me.lbw2.Name = "lbw2"
        Me.lbw2.Size = New System.Drawing.Size(25, 13)
        Me.lbw2.TabIndex = 3
        Me.lbw2.Text = "56K"
        '
        'lbw1
        '
        Me.lbw1.AutoSize = True
        Me.lbw1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbw1.Location = New System.Drawing.Point(12, 113)
        Me.lbw1.Name = "lbw1"
        Me.lbw1.Size = New System.Drawing.Size(25, 13)
        Me.lbw1.TabIndex = 3
        Me.lbw1.Text = "28K"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(256, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Kbps."
        '
        'rbBW2
        '
        Me.rbBW2.AutoSize = True
        Me.rbBW2.Checked = True
        Me.rbBW2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBW2.Location = New System.Drawing.Point(0, 61)
        Me.rbBW2.Name = "rbBW2"
        Me.rbBW2.Size = New System.Drawing.Size(193, 17)
        Me.rbBW2.TabIndex = 2
        Me.rbBW2.TabStop = True
        Me.rbBW2.Text = "Maximum available bandwith:"
        Me.rbBW2.UseVisualStyleBackColor = True
        '
        'rbBW1
        '
        Me.rbBW1.AutoSize = True
        Me.rbBW1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBW1.Location = New System.Drawing.Point(0, 6)
        Me.rbBW1.Name = "rbBW1"
        Me.rbBW1.Size = New System.Drawing.Size(180, 17)
        Me.rbBW1.TabIndex = 2
        Me.rbBW1.Text = "I don't know. Skip this step."
        Me.rbBW1.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 2
        Me.TrackBar1.Location = New System.Drawing.Point(11, 127)
        Me.TrackBar1.Maximum = 21
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(341, 42)
        Me.TrackBar1.TabIndex = 0
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar1.Value = 3
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rbOpt5)
        Me.Panel6.Controls.Add(Me.rbOpt4)
        Me.Panel6.Controls.Add(Me.rbOpt3)
        Me.Panel6.Controls.Add(Me.rbOpt2)
        Me.Panel6.Controls.Add(Me.rbOpt1)
        Me.Panel6.Controls.Add(Me.rbOptAuto)
        Me.Panel6.Location = New System.Drawing.Point(148, 90)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(360, 180)
        Me.Panel6.TabIndex = 11
        '
        'rbOpt5
        '
        Me.rbOpt5.AutoSize = True
        Me.rbOpt5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt5.Location = New System.Drawing.Point(0, 138)
        Me.rbOpt5.Name = "rbOpt5"
        Me.rbOpt5.Size = New System.Drawing.Size(141, 17)
        Me.rbOpt5.TabIndex = 27
        Me.rbOpt5.Text = "Optimization Mode 5"
        Me.rbOpt5.UseVisualStyleBackColor = True
        '
        'rbOpt4
        '
        Me.rbOpt4.AutoSize = True
        Me.rbOpt4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt4.Location = New System.Drawing.Point(0, 114)
        Me.rbOpt4.Name = "rbOpt4"
        Me.rbOpt4.Size = New System.Drawing.Size(141, 17)
        Me.rbOpt4.TabIndex = 28
        Me.rbOpt4.Text = "Optimization Mode 4"
        Me.rbOpt4.UseVisualStyleBackColor = True
        '
        'rbOpt3
        '
        Me.rbOpt3.AutoSize = True
        Me.rbOpt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt3.Location = New System.Drawing.Point(0, 90)
        Me.rbOpt3.Name = "rbOpt3"
        Me.rbOpt3.Size = New System.Drawing.Size(141, 17)
        Me.rbOpt3.TabIndex = 26
        Me.rbOpt3.Text = "Optimization Mode 3"
        Me.rbOpt3.UseVisualStyleBackColor = True
        '
        'rbOpt2
        '
        Me.rbOpt2.AutoSize = True
        Me.rbOpt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt2.Location = New System.Drawing.Point(0, 66)
        Me.rbOpt2.Name = "rbOpt2"
        Me.rbOpt2.Size = New System.Drawing.Size(141, 17)
        Me.rbOpt2.TabIndex = 24
        Me.rbOpt2.Text = "Optimization Mode 2"
        Me.rbOpt2.UseVisualStyleBackColor = True
        '
        'rbOpt1
        '
        Me.rbOpt1.AutoSize = True
        Me.rbOpt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt1.Location = New System.Drawing.Point(0, 42)
        Me.rbOpt1.Name = "rbOpt1"
        Me.rbOpt1.Size = New System.Drawing.Size(141, 17)
        Me.rbOpt1.TabIndex = 25
        Me.rbOpt1.Text = "Optimization Mode 1"
        Me.rbOpt1.UseVisualStyleBackColor = True
        '
        'rbOptAuto
        '
        Me.rbOptAuto.AutoSize = True
        Me.rbOptAuto.Checked = True
        Me.rbOptAuto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOptAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOptAuto.Location = New System.Drawing.Point(0, 18)
        Me.rbOptAuto.Name = "rbOptAuto"
        Me.rbOptAuto.Size = New System.Drawing.Size(84, 17)
        Me.rbOptAuto.TabIndex = 29
        Me.rbOptAuto.TabStop = True
        Me.rbOptAuto.Text = "Automatic"
        Me.rbOptAuto.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lbFinish)
        Me.Panel7.Location = New System.Drawing.Point(148, 90)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(359, 180)
        Me.Panel7.TabIndex = 12
        '
        'lbFinish
        '
        Me.lbFinish.Location = New System.Drawing.Point(0, 0)
        Me.lbFinish.Name = "lbFinish"
        Me.lbFinish.Size = New System.Drawing.Size(356, 176)
        Me.lbFinish.TabIndex = 6
        Me.lbFinish.Text = resources.GetString("lbFinish.Text")
        Me.lbFinish.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btBack
        '
        Me.btBack.BorderColor = System.Drawing.Color.Blue
        Me.btBack.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btBack.FillColor2 = System.Drawing.Color.Black
        Me.btBack.Flashing = False
        Me.btBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBack.ForeColor = System.Drawing.Color.White
        Me.btBack.Location = New System.Drawing.Point(232, 293)
        Me.btBack.Name = "btBack"
        Me.btBack.ShadowColor = System.Drawing.Color.Black
        Me.btBack.Size = New System.Drawing.Size(80, 28)
        Me.btBack.TabIndex = 1
        Me.btBack.Text = "<  Back"
        Me.btBack.UseVisualStyleBackColor = True
        '
        'btNext
        '
        Me.btNext.BorderColor = System.Drawing.Color.Blue
        Me.btNext.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btNext.FillColor2 = System.Drawing.Color.Black
        Me.btNext.Flashing = False
        Me.btNext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNext.ForeColor = System.Drawing.Color.White
        Me.btNext.Location = New System.Drawing.Point(315, 293)
        Me.btNext.Name = "btNext"
        Me.btNext.ShadowColor = System.Drawing.Color.Black
        Me.btNext.Size = New System.Drawing.Size(80, 28)
        Me.btNext.TabIndex = 1
        Me.btNext.Text = "Next  >"
        Me.btNext.UseVisualStyleBackColor = True
        '
        'Wizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(514, 333)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btBack)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaldaDor Wizard"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btNext As NorreRix.MyButton
    Friend WithEvents btBack As NorreRix.MyButton
    Friend WithEvents btCancel As NorreRix.MyButton
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbSubtitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbText As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbAdapters As System.Windows.Forms.ComboBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents txtBandWidth As System.Windows.Forms.TextBox
    Friend WithEvents rbBW2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBW1 As System.Windows.Forms.RadioButton
    Friend WithEvents ckBWEdit As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents rbOpt5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOptAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lbFinish As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbLANHighSpeed As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbLANCableDSL As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbw1 As System.Windows.Forms.Label
    Friend WithEvents lbw2 As System.Windows.Forms.Label
    Friend WithEvents lbw11 As System.Windows.Forms.Label
    Friend WithEvents lbw10 As System.Windows.Forms.Label
    Friend WithEvents lbw9 As System.Windows.Forms.Label
    Friend WithEvents lbw8 As System.Windows.Forms.Label
    Friend WithEvents lbw7 As System.Windows.Forms.Label
    Friend WithEvents lbw6 As System.Windows.Forms.Label
    Friend WithEvents lbw5 As System.Windows.Forms.Label
    Friend WithEvents lbw4 As System.Windows.Forms.Label
    Friend WithEvents lbw3 As System.Windows.Forms.Label
End Class
