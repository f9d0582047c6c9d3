Partial Class DaldaDor
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents txtRWIN As System.Windows.Forms.TextBox
    Friend WithEvents rbRWINCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbRWINDefault As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTTLCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbTTL3 As System.Windows.Forms.RadioButton
    Friend WithEvents txtTTL As System.Windows.Forms.TextBox
    Friend WithEvents rbTTL2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTTL1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMSS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ckBHD As System.Windows.Forms.CheckBox
    Friend WithEvents ckAD As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ckSACK As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ckTCP1323WS As System.Windows.Forms.CheckBox
    Friend WithEvents ckTCP1323Timestamps As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKeepAliveTime As System.Windows.Forms.TextBox
    Friend WithEvents rbKATCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbKATDefault As System.Windows.Forms.RadioButton
    Friend WithEvents grupInfo As NorreRix.MyGroupBox
    Friend WithEvents rbOpt5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents btOptimize As NorreRix.MyButton
    Friend WithEvents lnkLock As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkWizard As System.Windows.Forms.LinkLabel
    Friend WithEvents rbRWINVal As System.Windows.Forms.RadioButton
    Friend WithEvents cbMTUVal As System.Windows.Forms.ComboBox
    Friend WithEvents rbMTUVal As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSessionKeepAlive As System.Windows.Forms.TextBox
    Friend WithEvents rbSKACustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbSKADefault As System.Windows.Forms.RadioButton
    Friend WithEvents cbBandwidth As System.Windows.Forms.ComboBox
    Friend WithEvents ckBandwidth As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents groupPicConnection As System.Windows.Forms.GroupBox
    Friend WithEvents picConnection As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSizReqBuf As System.Windows.Forms.TextBox
    Friend WithEvents lbLANBuffer As System.Windows.Forms.Label
#End Region
End Class
