' Declares the designer half of a Windows Forms window: the control fields the layout code wires
' up, one Win32 import, and plain fields holding the window's working state. The controls include
' a menu strip with settings, view and help items, a tab control with four pages, a status strip,
' grouped text boxes, check boxes and combo boxes for network parameters, custom NorreRix
' controls, a performance counter and three timers. Every control field is Friend WithEvents, so
' any method of the class can bind to its events with a Handles clause instead of calling
' AddHandler. The state fields have no initializers, so each starts at its type's default value
' until code in the class assigns it.
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the ANSI entry point GetVolumeInformationA in kernel32. Under Declare Ansi, ByVal
    ''' String arguments are passed as writable buffers, so the volume name and file system name
    ''' strings must already hold at least as many characters as their size arguments state, or the
    ''' API writes past the text it was given. The volume serial number comes back through the ByRef
    ''' lpVolumeSerialNumber argument. A return value of zero means the call failed, and the ByRef
    ''' outputs should then not be relied on.
    ''' </summary>
    Private Declare Ansi Function GetVolumeInformation Lib "kernel32.dll" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Short, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer

    ''' <summary>
    ''' Container that the Windows Forms designer pattern uses to own non-visual components such as
    ''' timers and tooltips, so that they are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The four tab pages are named TabPage1 to TabPage4, but they are declared out of order. Their
    ''' position on screen comes from the order in which they are added to TabPages, not from these
    ''' names or this declaration order.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreWindowsDefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreOriginalSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VewCurrentSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PurchaseActivationKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateFullVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutDaldaDorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents statusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbCopyright As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btExit As NorreRix.MyButton
    Friend WithEvents btApplyChanges As NorreRix.MyButton
    ''' <summary>
    ''' A single ToolTip component serves every control on the form. Each control's hint text is
    ''' attached to it separately through SetToolTip.
    ''' </summary>
    Friend WithEvents Tip As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pBar As NorreRix.scProgressBar
    Friend WithEvents comboAdapters As System.Windows.Forms.ComboBox
    Friend WithEvents lnkUnlock As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Friend WithEvents groupStep1 As NorreRix.MyGroupBox
    Friend WithEvents cbConnection As System.Windows.Forms.ComboBox
    Friend WithEvents groupStep2 As NorreRix.MyGroupBox
    Friend WithEvents rbOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbOptAuto As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The MTU value is entered as free text. Its Text must be parsed into a number before use,
    ''' because nothing in the TextBox type stops non-numeric input.
    ''' </summary>
    Friend WithEvents txtMTU As System.Windows.Forms.TextBox
    Friend WithEvents rbMTUCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rbMTUAuto As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMCPS10 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMCPS As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPriorityH As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPriorityL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ckLANBrowseSpeed As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNetFailureCacheTime As System.Windows.Forms.TextBox
    Friend WithEvents txtNegativeSOACacheTime As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMaxNegativeCacheTtl As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNonBestEffortLimit As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultTOSVal As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBcastCT As System.Windows.Forms.TextBox
    Friend WithEvents txtBcastQT As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBcastNQC As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPriorityN As System.Windows.Forms.TextBox
    Friend WithEvents txtPriorityD As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AudioEfectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvSettings As System.Windows.Forms.ListView
    Friend WithEvents col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents groupStep3 As NorreRix.MyGroupBox
    Friend WithEvents ckPPPoE As System.Windows.Forms.CheckBox
    Friend WithEvents cbRWINVal As System.Windows.Forms.ComboBox
    Friend WithEvents picConnType As System.Windows.Forms.PictureBox
    Friend WithEvents picOptimization As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown exposes Value as a Decimal and clamps it to its Minimum and Maximum
    ''' properties. Code that needs an Integer must convert the value explicitly.
    ''' </summary>
    Friend WithEvents numMaxDupAck As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckDisableUserTOSSetting As System.Windows.Forms.CheckBox
    Friend WithEvents ckEdit As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindMTU As System.Windows.Forms.Button
    Friend WithEvents picTopLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btRWINTool As System.Windows.Forms.Button
    Friend WithEvents picCorner As System.Windows.Forms.PictureBox
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents btWizardDaldaDor As System.Windows.Forms.Button
    Friend WithEvents btWizRWIN As System.Windows.Forms.Button
    Friend WithEvents btWizFindMTU As System.Windows.Forms.Button
    Friend WithEvents lbWizRWIN As System.Windows.Forms.Label
    Friend WithEvents lbWizFindMTU As System.Windows.Forms.Label
    Friend WithEvents lbWizardDaldaDor As System.Windows.Forms.Label
    Friend WithEvents btStartWizard As NorreRix.MyButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btWizAnalyze As System.Windows.Forms.Button
    Friend WithEvents FindBestMTUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaldaDorWizardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunWizardAtStartupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoxActivation As NorreRix.MyGroupBox
    Friend WithEvents lnkPurchaseKey As System.Windows.Forms.LinkLabel
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btActivationOK As NorreRix.MyButton
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents btActivationExit As NorreRix.MyButton
    Friend WithEvents lnkGetDemoKey As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents btAnalyze As NorreRix.MyButton
    Friend WithEvents ScGraph1 As NorreRix.scGraph
    Friend WithEvents MyPanelInfo As NorreRix.MyPanel
    Friend WithEvents groupTestSpeed As NorreRix.MyGroupBox
    Friend WithEvents btTestSpeed As NorreRix.MyButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbDLSpeedDuration As System.Windows.Forms.Label
    Friend WithEvents lbDLSpeedMax As System.Windows.Forms.Label
    Friend WithEvents lbDLSpeedAverage As System.Windows.Forms.Label
    ''' <summary>
    ''' A PerformanceCounter reads a Windows performance counter. For rate-type counters, the first
    ''' NextValue call returns 0, because a rate needs two samples before it can be computed.
    ''' </summary>
    Friend WithEvents graphPC As System.Diagnostics.PerformanceCounter
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update controls
    ''' directly without Invoke. A long handler stalls the window and delays the next tick. The same
    ''' holds for demoTimer and activTimer below.
    ''' </summary>
    Friend WithEvents graphTimer As System.Windows.Forms.Timer
    Friend WithEvents demoTimer As System.Windows.Forms.Timer
    Friend WithEvents MyGroupBoxDemo As NorreRix.MyGroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ScGraphDemo1 As NorreRix.scGraph
    Friend WithEvents ScGraphDemo2 As NorreRix.scGraph
    Friend WithEvents MyPictureBoxFlash1 As NorreRix.MyPictureBoxFlash
    Friend WithEvents MyPictureBoxFlash2 As NorreRix.MyPictureBoxFlash
    Friend WithEvents activTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' These Public fields can be read and written by any code that holds a reference to the form.
    ''' The Booleans start as False, and DRK and OrderURL start as Nothing until they are assigned.
    ''' </summary>
    Public is21 As Boolean
    Public DigitalRiver As Boolean
    Public DRK() As String
    Public UseActivationOnline As Boolean
    Public OrderURL As String

    'CONFIGURATIONS
    Public currentSet As GlobalSettings
    ''' <summary>
    ''' Together with currentSet, these are four separate GlobalSettings fields. Until they are
    ''' assigned, each holds the default value of that type.
    ''' </summary>
    Public optimalSet As GlobalSettings
    Public viewSet As GlobalSettings
    Public originalSet As GlobalSettings
    Private Activation As Integer
    Private AudioEnabled As Boolean
    Private RunWizardAtStartUp As Boolean
    ''' <summary>
    ''' Because these Integer fields have no initializer, they all start at 0. Code that reads them
    ''' before they are assigned gets 0, not a marker meaning "nothing selected".
    ''' </summary>
    Private LastSelectedAdapter As Integer
    Private LastSelectedConnectionType As Integer
    Private LastSelectedBandwidth1 As Integer
    Private LastSelectedBandwidth2 As Integer
    Private LastSelectedBandwidth3 As Integer
    Private RunningPPPoE As Boolean
    Private BandwidthKnown As Boolean
    Private OptimizationMode As Integer

    ''' <summary>
    ''' Declared as Long (64-bit), so these fields can hold values beyond the Integer range without
    ''' overflowing.
    ''' </summary>
    Private LastSetT As Long
    Private LastSetI As Long
    Private daysLeft As Integer
    ''' <summary>
    ''' In VB.NET, a declaration such as "t0, t1 As DateTime" gives every listed name that type, so
    ''' both fields are DateTime. The same rule makes v0 and v1 both Long, and v, kb and kb2 all
    ''' Integer. Subtracting one DateTime from another yields a TimeSpan.
    ''' </summary>
    Private t0, t1 As DateTime
    Private v0, v1 As Long
    ''' <summary>
    ''' As a Double, dividing by a zero elapsed time produces Infinity or NaN rather than throwing
    ''' an exception, so a zero divisor has to be checked for explicitly.
    ''' </summary>
    Private kSpeed As Double
    ''' <summary>
    ''' Integer arithmetic on these fields throws OverflowException once a result passes
    ''' 2,147,483,647, unless integer overflow checks are disabled for the project.
    ''' </summary>
    Private v, kb, kb2 As Integer
    Private flagdemo As Boolean

    ''' <summary>
    ''' These string arrays are Nothing until they are assigned. Reading Length from one of them, or
    ''' iterating over it, before that point throws a NullReferenceException.
    ''' </summary>
    Public Bandwidths_DialUp() As String
    Public Bandwidths_LANCable() As String
    Public Bandwidths_HighSpeed() As String

    ''' <summary>
    ''' A compile-time constant whose value, 440, is substituted at each place it is used. Changing
    ''' it changes every use of PANEL_HEIGHT after recompiling.
    ''' </summary>
    Const PANEL_HEIGHT As Integer = 440
End Class
