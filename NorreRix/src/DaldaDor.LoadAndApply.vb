' Loads, edits, optimizes and writes this program's network settings for the main form. Two
' GlobalSettings objects are kept: currentSet is the baseline built by a fresh GlobalSettings, and
' viewSet is a clone that optimization, file loading and the list view work on, so the report can
' show old values next to new ones. Startup fills the adapter combo from currentSet and restores
' the last UI choices. Optimize replaces viewSet with a clone of the computed set, and Apply
' writes viewSet out through Save_Settings and then rebuilds both sets. Combo positions are shared
' across methods: 0 is all adapters, 1 the dial-up modem, and 2 onward map to
' NetworkAdapters(index - 2).
Imports System.Threading
Imports System.IO

Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

#Region "PRIVATE & PUBLIC VARIABLES"


#End Region

#Region "SUBS LOAD STARTUP SETTINGS, FILL & DISPLAY SETTINGS"
    ''' <summary>
    ''' Runs once when the form loads, and the order matters: currentSet must exist before
    ''' FillComboAdapters reads its adapter list, and the combo must be filled before
    ''' Display_Defaults checks LastSelectedAdapter against its item count.
    ''' </summary>
    Private Sub DaldaDor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ProgramRegistryKey = "HKEY_CURRENT_USER\Software\GARNOVO Software\SCXP"
        DEMO_KEY = "DEMO-KEY0-1234-0107"
        Bandwidths_DialUp = New String() {"28.8", "33.6", "56", "128", "256"}
        Bandwidths_LANCable = New String() {"256", "512", "768", "1024", "1500", "2000", "3000", "4000", "5000", "7000", "10000", "15000", "20000", "35000", "50000", "75000", "100000"}
        ' This shares the same array object rather than a copy, so the LAN and high-speed
        ' connection types offer identical bandwidth choices.
        Bandwidths_HighSpeed = Bandwidths_LANCable
        ' The graph's bytes per second are divided by 1000, so this turns them into KiB/s.
        kSpeed = 1000 / 1024
        OrderURL = "http://www.vendor.example/order.htm"
        hlp = New Help

        Application_Settings_Load()
        currentSet = New GlobalSettings
        ' Edits go to this clone, so currentSet stays as the baseline that Show_Settings_in_Report
        ' prints in its current-value column.
        viewSet = CType(currentSet.Clone, GlobalSettings)
        FillComboAdapters()
        ' Setting the combo's SelectedIndex inside Display_Defaults raises SelectedIndexChanged
        ' when the index changes, which runs UpdateUI for the restored adapter.
        Display_Defaults()
        AudioEfectsToolStripMenuItem.Checked = AudioEnabled
        RunWizardAtStartupToolStripMenuItem.Checked = RunWizardAtStartUp
    End Sub

    ''' <summary>
    ''' Rereads the registry into currentSet and shows it; viewSet gets a clone to edit.
    ''' </summary>
    Public Sub AnalyzeCurrentSettings()
        currentSet = New GlobalSettings
        viewSet = CType(currentSet.Clone, GlobalSettings)
        ' UpdateUI redraws from the new viewSet, so any unapplied optimization or loaded file
        ' values are dropped from the view.
        UpdateUI()
        lbInfo.Text = "Current settings analyzed."
    End Sub

    ''' <summary>
    ''' Reads a text file of "Name = value" lines into viewSet only, so loaded values show as
    ''' pending changes until Apply. Lines before any section, and lines after a "[General
    ''' Settings]" line, go to the global settings. A line starting with "{" switches to the adapter
    ''' whose NetCfgId equals that whole line. Names that match no setting are ignored.
    ''' </summary>
    Private Sub Load_Settings_From_File(ByVal FileNameFullPath As String)
        Dim IsGeneralSetting As Boolean
        Dim lineCurrent As String
        Dim iAdapt As Integer
        Dim iEquals, i, ii As Integer
        Dim VarName, VarValue As String
        Dim sr As StreamReader
        Dim Line As String

        Try
            IsGeneralSetting = True
            ' Starting at -1 means the first adapter block with an unknown id falls back to
            ' position 0; each later unknown id takes the slot after the previous block's adapter.
            iAdapt = -1
            sr = New StreamReader(FileNameFullPath)

            Do
                Line = sr.ReadLine
                If Line Is Nothing Then Exit Do
                If Line.StartsWith("[General Settings]") Then
                    IsGeneralSetting = True
                ElseIf Line.StartsWith("{") Then
                    IsGeneralSetting = False
                    lineCurrent = Line
                    iAdapt = iAdapt + 1
                    ' A matching NetCfgId among viewSet's adapters overrides the positional guess
                    ' made just above.
                    For i = 0 To Me.viewSet.AdaptersNumber - 1
                        If Me.viewSet.NetworkAdapters(i).NetCfgId = lineCurrent Then
                            iAdapt = i
                            Exit For
                        End If
                    Next
                ElseIf (Line.Trim <> "") And (Line.Contains(" = ")) Then
                    ' The value starts three characters after the first " = ", so "Name = 42"
                    ' gives the name "Name" and the value "42". CDbl must be able to parse the
                    ' value, or the Catch below ends the load.
                    iEquals = Line.IndexOf(" = ")
                    VarName = Line.Substring(0, iEquals)
                    VarValue = Line.Substring(iEquals + 3)
                    If IsGeneralSetting Then
                        ' Only the first global setting whose name matches exactly takes the
                        ' value; the rest of the list is skipped.
                        For ii = 0 To Me.viewSet.Return_Settings.Count - 1
                            If CType(Me.viewSet.Return_Settings(ii), RegSet).GetName = VarName Then
                                CType(Me.viewSet.Return_Settings(ii), RegSet).SetValue(CDbl(VarValue))
                                Exit For
                            End If
                        Next
                    Else
                        If Me.viewSet.NetworkAdapters IsNot Nothing Then
                            For ii = 0 To Me.viewSet.NetworkAdapters(iAdapt).AdapterSettings.Return_Settings.Count - 1
                                If CType(Me.viewSet.NetworkAdapters(iAdapt).AdapterSettings.Return_Settings(ii), RegSet).GetName = VarName Then
                                    CType(Me.viewSet.NetworkAdapters(iAdapt).AdapterSettings.Return_Settings(ii), RegSet).SetValue(CDbl(VarValue))
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If
            Loop While Line IsNot Nothing

            sr.Close()

        Catch ex As Exception
            ' Any exception, including a missing file or a non-numeric value, ends reading.
            ' Settings already written into viewSet stay there, and no error is shown.
            If sr IsNot Nothing Then sr.Close()
        End Try
    End Sub



    ''' <summary>
    ''' The two fixed entries take indexes 0 and 1, so adapter i lands at index i + 2, which is the
    ''' offset the list and report methods subtract. Filling stops at the first adapter or name that
    ''' is Nothing, and any exception is ignored, leaving the entries added so far.
    ''' </summary>
    Private Sub FillComboAdapters()
        Me.comboAdapters.Items.Add("All Network Adapters")
        Me.comboAdapters.Items.Add("Dial-Up Modem")

        ' With no adapter array, the combo holds only the two fixed entries.
        If Me.currentSet.NetworkAdapters Is Nothing Then Exit Sub

        Try
            For i As Integer = 0 To Me.currentSet.NetworkAdapters.Length - 1
                If Me.currentSet.NetworkAdapters(i) Is Nothing Then Exit Sub
                If Me.currentSet.NetworkAdapters(i).AdapterName Is Nothing Then Exit Sub
                Me.comboAdapters.Items.Add(Me.currentSet.NetworkAdapters(i).AdapterName)
            Next i
        Catch
        End Try
    End Sub

    Private Sub Display_Defaults()
        ' A remembered index beyond the current entries falls back to "All Network Adapters"; for
        ' example, 4 with only three items becomes 0.
        If Me.LastSelectedAdapter > Me.comboAdapters.Items.Count - 1 Then
            Me.LastSelectedAdapter = 0
        End If

        Me.comboAdapters.SelectedIndex = Me.LastSelectedAdapter

        If AudioEnabled = True Then
            Me.AudioEfectsToolStripMenuItem.Text = "Audio Notify is On"
            Me.AudioEfectsToolStripMenuItem.Image = My.Resources.Audio
        Else
            Me.AudioEfectsToolStripMenuItem.Text = "Audio Notify is Off"
            Me.AudioEfectsToolStripMenuItem.Image = My.Resources.AudioOff
        End If
        ' The corner picture mirrors the audio menu item's current icon.
        Me.picCorner.Image = Me.AudioEfectsToolStripMenuItem.Image

        cbConnection.SelectedIndex = LastSelectedConnectionType
        cbBandwidth.Items.Clear()
        ' This reads back the index just set. Any index other than 0 or 1 uses the high-speed
        ' list, which is the LAN array, together with the third remembered bandwidth index.
        Select Case cbConnection.SelectedIndex
            Case 0
                cbBandwidth.Items.AddRange(Bandwidths_DialUp)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth1
            Case 1
                cbBandwidth.Items.AddRange(Bandwidths_LANCable)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth2
            Case 2
                cbBandwidth.Items.AddRange(Bandwidths_HighSpeed)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth3
            Case Else
                cbBandwidth.Items.AddRange(Bandwidths_HighSpeed)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth3
        End Select
        ckPPPoE.Checked = RunningPPPoE
        ckBandwidth.Checked = BandwidthKnown

        ' An OptimizationMode outside 0 to 5 leaves all option buttons unchanged.
        Select Case OptimizationMode
            Case 0
                rbOptAuto.Checked = True
            Case 1
                rbOpt1.Checked = True
            Case 2
                rbOpt2.Checked = True
            Case 3
                rbOpt3.Checked = True
            Case 4
                rbOpt4.Checked = True
            Case 5
                rbOpt5.Checked = True
        End Select
    End Sub

#End Region

#Region "EXIT & SAVE SUBS"

    'cancels the optimization and the application settings, exits the program
    Private Sub btExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExit.Click, ExitToolStripMenuItem.Click
        ExitProgram()
    End Sub

    ''' <summary>
    ''' Confirmation is asked when viewSet and currentSet are different objects; the check compares
    ''' references, not setting values.
    ''' </summary>
    Public Sub ExitProgram()
        Dim result As DialogResult
        If Me.viewSet IsNot Me.currentSet Then
            PlaySound("alert.wav")
            result = MessageBox.Show("DaldaDor settings have been modified, but not saved with 'Apply Changes' button." + ChrW(13) + ChrW(10) + "Are you sure you want to exit without saving?", "Exit without saving new settings?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        End If
        ' result keeps its default when no question was asked, so only an explicit No cancels.
        ' Otherwise the application settings are saved before the program quits.
        If result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Application_Settings_Save()
        Application.Exit()
    End Sub


    'saves the optimal settings to Registry/files
    Private Sub btApplyChanges_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btApplyChanges.Click

        ' Both checks show the same message and stop before anything is written: online activation
        ' needs a network, and an enabled activTimer also blocks applying.
        If Me.UseActivationOnline = True And My.Computer.Network.IsAvailable = False Then
            Dim msg1 As New MsgError("Network connection not available", _
                              "Network connection not available. Please make sure you are connected to internet.")
            msg1.ShowDialog()
            Exit Sub
        End If

        If Me.activTimer.Enabled Then
            Dim msg2 As New MsgError("Network connection not available", _
                                        "Network connection not available. Please make sure you are connected to internet.")
            msg2.ShowDialog()
            Exit Sub
        End If

        Me.btApplyChanges.Flashing = False
        Me.lbInfo.Text = "Applying Changes..."
        ' Repainting now matters because the work that follows runs on the UI thread and would
        ' otherwise delay the status text.
        Me.Refresh()

        ' This shows the report dialog and writes the settings, and it returns only after the
        ' report is closed.
        Save_Settings()

        Me.pBar.FillColor1 = Color.Yellow
        Me.pBar.FillColor2 = Color.DarkOrange
        Me.pBar.Value = 0
        Me.pBar.Refresh()
        ' The bar fills in 101 steps of 5 ms, about half a second. It is display only, since
        ' writing already finished in Save_Settings.
        For i As Integer = 0 To 100
            Me.pBar.Value = i
            Me.pBar.Refresh()
            Thread.Sleep(5)
        Next

        ' The baseline is rebuilt after writing and cloned again, so viewSet and currentSet start
        ' with equal values but are separate objects.
        Me.currentSet = New GlobalSettings
        Me.viewSet = CType(Me.currentSet.Clone, GlobalSettings)

        UpdateUI()
        Me.lbInfo.Text = "Exit. Remember to reboot!"
        Me.pBar.Value = 0
        Me.Refresh()

        Dim msg As New MsgInfo("Settings applied. Restart is required.", _
                             "DaldaDor has saved your new settings." + ChrW(13) + ChrW(10) + _
                             "Please don't forget to Restart Windows in order" + ChrW(13) + ChrW(10) + _
                             "for new settings to take effect!")
        msg.picture.Image = My.Resources.optimize48tools
        msg.CenterMe()
        PlaySound("loaded.wav")
        msg.ShowDialog()
        msg.Dispose()
        ' The exit button flashes to lead the user out, because the new settings need a restart.
        btExit.Flashing = True

    End Sub

#End Region

#Region "GENERATE OPTIMAL SETTINGS & SAVE THEM TO FILES"

    'begins the optimization process
    Private Sub btOptimize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btOptimize.Click

        btOptimize.Flashing = False
        pBar.Value = 0
        ' Only the checked option sets the mode; if none is checked, the previous OptimizationMode
        ' is kept.
        If rbOptAuto.Checked Then OptimizationMode = 0
        If rbOpt1.Checked Then OptimizationMode = 1
        If rbOpt2.Checked Then OptimizationMode = 2
        If rbOpt3.Checked Then OptimizationMode = 3
        If rbOpt4.Checked Then OptimizationMode = 4
        If rbOpt5.Checked Then OptimizationMode = 5


        Dim msgWait As New MsgOptimizing("Optimizing connection...", _
                                         "Calculating optimal network settings using mode " + Me.OptimizationMode.ToString + ".", _
                                         "Saving Extra Settings...")

        msgWait.CenterMe()
        ' Show is modeless, so this method keeps running while the dialog is up; Refresh paints
        ' the dialog before the blocking work starts.
        msgWait.Show()
        msgWait.Refresh()

        Me.PlaySound("done.wav")
        ' viewSet gets a clone so that later edits in the view don't alter optimalSet.
        optimalSet = S_Optimize(OptimizationMode)
        Me.viewSet = CType(optimalSet.Clone, GlobalSettings)

        Me.pBar.FillColor1 = Color.Yellow
        Me.pBar.FillColor2 = Color.DarkOrange

        'optimization of others settings & network adapters
        Dim index1 As Integer = Me.TabControl.SelectedIndex
        Dim index2 As Integer
        Dim allSettings As New ArrayList

        allSettings = Me.viewSet.Return_Settings_All()
        ' CType rounds half to even, so 15 settings give 7.5 and a midpoint of 8, while 13 give
        ' 6.5 and a midpoint of 6. The first part of the walk shows tab 2 and the rest shows tab
        ' 1.
        index2 = CType(allSettings.Count / 2, Integer)

        ' This loop changes no setting, because S_Optimize already computed the values. It only
        ' steps through them to show each one, sleeping 25 ms per setting, so 40 settings take
        ' about one second.
        For i As Integer = 0 To allSettings.Count - 1
            Dim SettingName As String = CStr(allSettings(i).GetName())
            Dim SettingValue As String = allSettings(i).GetValue().ToString

            If allSettings(i).GetValue() < 0 Then SettingValue = "-"

            If i = 0 Then
                Me.TabControl.SelectedIndex = 2
                Me.lbInfo.Text = "Optimizing Extra Settings..."
                Me.Refresh()
            End If
            If i = index2 Then
                Me.TabControl.SelectedIndex = 1
                Me.lbInfo.Text = "Optimizing Network Settings..."
                Me.Refresh()
            End If

            ' The percentage is taken before each step, so with 40 settings the last pass gives
            ' 97.5, rounded to 98, and the bar never reaches 100 here.
            pBar.Value = CType(i * 100 / allSettings.Count, Integer)

            msgWait.Progress.Value = CType(i * 100 / allSettings.Count, Integer)
            msgWait.SetStatus(SettingName + ": " + SettingValue)
            Me.lbInfo.Text = SettingName + ": " + SettingValue
            Me.lbInfo.Refresh()
            Me.pBar.Refresh()
            Thread.Sleep(25)
        Next

        ' Returns to the first tab once the walk ends.
        Me.TabControl.SelectedIndex = 0

        Me.PlaySound("optimized.wav")

        Me.lbInfo.Text = "Optimized!"
        Me.pBar.Value = 0
        msgWait.Close()
        Me.Refresh()

        UpdateUI()
        Me.Refresh()

        ' The user is prompted to click Apply only when that button is enabled.
        If btApplyChanges.Enabled Then
            btApplyChanges.Flashing = True
            Me.lbInfo.Text = "Click Apply Changes!"
        End If
    End Sub


#End Region

 
#Region "ADAPTER SELECTION & DISPLAY SELECTED ADAPTER TO LISTVIEW SUBS"
    ''' <summary>
    ''' Shows the report dialog modally, then writes viewSet; writing happens after the dialog
    ''' closes, whatever the user does in it. An Activation value of 2 counts as the full version
    ''' and any other value as demo. That choice selects the report layout and decides whether the
    ''' limited Save_Settings_Demo calls are used.
    ''' </summary>
    Private Sub Save_Settings()

        If Me.Activation <> 2 Then
            PlaySound("alert.wav")
            Dim msg As New Report
            msg.Title.Text = "DEMO VERSION LIMITATION"
            msg.Message.Text = "In demo version the optimization is limited. The settings marked in red are not saved in evaluation mode. Register today to enable Full Optimization features!"
            msg.imgReg.Visible = True
            msg.lbReg.Visible = True
            msg.imgReg2.Visible = True
            msg.lbReg2.Visible = True
            msg.btRegister.Visible = True
            Show_Settings_in_Report(msg, False)
            msg.ShowDialog()
            msg.Dispose()
            Me.Refresh()
        Else
            PlaySound("optimized.wav")
            Dim msg As New Report
            msg.imgReg.Visible = False
            msg.lbReg.Visible = False
            msg.imgReg2.Visible = False
            msg.lbReg2.Visible = False
            msg.btRegister.Visible = False
            Show_Settings_in_Report(msg, True)
            msg.ShowDialog()
            msg.Dispose()
            Me.Refresh()
        End If


        ' The demo saves the first 7 global settings and the first 2 of each adapter, the rows that
        ' Show_Settings_in_Report leaves unmarked (global index > 6 and adapter index Mod 3 = 2
        ' are red).
        If Me.Activation = 2 Then
            viewSet.Save_Settings()
        Else
            viewSet.Save_Settings_Demo(7)
        End If


        ' Every adapter in viewSet is written, even though the report listed only the adapter
        ' chosen in the combo.
        If viewSet.NetworkAdapters Is Nothing = False Then

            For i As Integer = 0 To viewSet.NetworkAdapters.Length - 1
                If Me.Activation = 2 Then
                    viewSet.NetworkAdapters(i).AdapterSettings.Save_Settings()
                Else
                    viewSet.NetworkAdapters(i).AdapterSettings.Save_Settings_Demo(2)
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Writes all of viewSet, the globals and every adapter, with the full Save_Settings and
    ''' without the demo limit that Save_Settings applies.
    ''' </summary>
    Private Sub Save_Settings_Restore_Original()

        viewSet.Save_Settings()

        If Me.viewSet.NetworkAdapters Is Nothing = False Then

            For i As Integer = 0 To Me.viewSet.NetworkAdapters.Length - 1
                Me.viewSet.NetworkAdapters(i).AdapterSettings.Save_Settings()
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Remembers the choice in LastSelectedAdapter, which Display_Defaults restores, then redraws
    ''' for the new selection.
    ''' </summary>
    Private Sub comboAdapters_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboAdapters.SelectedIndexChanged
        'the adapters have been changed
        Me.LastSelectedAdapter = Me.comboAdapters.SelectedIndex
        UpdateUI()
    End Sub

    ''' <summary>
    ''' Rebuilds lvSettings from viewSet. Index 0 shows the flat list of all adapters' settings,
    ''' index 1 shows none, and index 2 onward shows the settings of NetworkAdapters(index - 2). The
    ''' global settings follow under their own header, titled "ALL SETTINGS" when no adapter list
    ''' was shown.
    ''' </summary>
    Private Sub Show_Settings_in_ListView()
        Me.lvSettings.Items.Clear()

        Dim SettingsToShow As ArrayList = Nothing
        Dim NameCategory As String

        If Me.comboAdapters.SelectedIndex = 0 Then _
        SettingsToShow = Me.viewSet.Return_Settings_Adapters

        If Me.comboAdapters.SelectedIndex = 1 Then _
        SettingsToShow = Nothing

        If Me.comboAdapters.SelectedIndex > 1 Then
            Dim i As Integer = Me.comboAdapters.SelectedIndex - 2
            SettingsToShow = Me.viewSet.Return_Settings_Adapter(Me.viewSet.NetworkAdapters(i))
        End If

        If SettingsToShow IsNot Nothing Then
            For index As Integer = 0 To SettingsToShow.Count - 1
                Dim settingItem As ListViewItem

                If index = 0 Then
                    Dim itemHeader As New ListViewItem
                    itemHeader.BackColor = Color.CornflowerBlue
                    itemHeader.Text = "ADAPTERS SETTINGS"
                    itemHeader.Font = New System.Drawing.Font(Me.lvSettings.Font, FontStyle.Bold)
                    Me.lvSettings.Items.Add(itemHeader)
                End If

                ' Adapter settings come in groups of three, so every third entry starts a new
                ' device row; in the all-adapters list, entry 6 belongs to device CInt(6 / 3) = 2.
                ' The division is exact because it only runs on multiples of three.
                If (index Mod 3) = 0 Then
                    Dim itemDevice As New ListViewItem
                    Dim itemName As New ListViewItem
                    Dim itemValue As New ListViewItem
                    Dim indexDevice As Integer

                    If Me.comboAdapters.SelectedIndex > 1 Then
                        indexDevice = Me.comboAdapters.SelectedIndex - 2
                    Else
                        indexDevice = CInt(index / 3)
                    End If

                    itemDevice.BackColor = Color.Beige
                    itemDevice.Text = Me.viewSet.NetworkAdapters(indexDevice).DeviceName
                    itemDevice.SubItems.Add("details")
                    itemDevice.SubItems.Add("Adapter Name: " + Me.viewSet.NetworkAdapters(indexDevice).AdapterName)
                    itemDevice.SubItems.Add("Device Name : " + Me.viewSet.NetworkAdapters(indexDevice).DeviceName)
                    itemDevice.SubItems.Add("IP Address  : " + Me.viewSet.NetworkAdapters(indexDevice).IPAddress)
                    itemDevice.SubItems.Add("Speed Rate  : " + Me.viewSet.NetworkAdapters(indexDevice).SpeedRate)
                    itemDevice.Font = New System.Drawing.Font(Me.lvSettings.Font, FontStyle.Bold)
                    Me.lvSettings.Items.Add(itemDevice)
                End If

                settingItem = New ListViewItem
                settingItem.BackColor = Color.Beige
                settingItem.Text = CStr("   " + (SettingsToShow(index).GetName()))

                Dim valueCurrent As Double = CType(SettingsToShow(index).GetValue, Double)
                ' A value of -1, or of -2 and below, shows as a dash, and zero and above show as
                ' the number. A value such as -0.5 adds no value cell.
                If valueCurrent <= -2 Then settingItem.SubItems.Add(" - ")
                If valueCurrent = -1 Then settingItem.SubItems.Add(" - ")
                If valueCurrent >= 0 Then settingItem.SubItems.Add(CStr(valueCurrent))

                Me.lvSettings.Items.Add(settingItem)
            Next
        End If

        NameCategory = "GLOBAL SETTINGS"
        If SettingsToShow Is Nothing Then NameCategory = "ALL SETTINGS"
        SettingsToShow = Me.viewSet.Return_Settings

        For index As Integer = 0 To SettingsToShow.Count - 1
            If index = 0 Then
                Dim itemHeader As New ListViewItem
                itemHeader.BackColor = Color.CornflowerBlue
                itemHeader.Text = NameCategory
                itemHeader.Font = New System.Drawing.Font(Me.lvSettings.Font, FontStyle.Bold)
                Me.lvSettings.Items.Add(itemHeader)
            End If

            Dim settingItem As New ListViewItem
            settingItem.Text = CStr(SettingsToShow(index).GetName())
            Dim valueCurrent As Double = CType(SettingsToShow(index).GetValue, Double)
            If valueCurrent <= -2 Then settingItem.SubItems.Add(" - ")
            If valueCurrent = -1 Then settingItem.SubItems.Add(" - ")
            If valueCurrent >= 0 Then settingItem.SubItems.Add(CStr(valueCurrent))

            Me.lvSettings.Items.Add(settingItem)
        Next
        Me.grupInfo.Visible = True
        ' Switches the visible group from the speed test to the settings info.
        Me.groupTestSpeed.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the report's list with two value columns per setting, the current one from currentSet
    ''' and the new one from viewSet, paired by position. Both sets must therefore list the same
    ''' settings in the same order. With isFullVersion False, rows the demo save skips are drawn red
    ''' with a note, and the rest are marked as saved.
    ''' </summary>
    Private Sub Show_Settings_in_Report(ByVal m As Report, ByVal isFullVersion As Boolean)
        m.lv.Items.Clear()

        Dim SettingsToShow As ArrayList = Nothing
        Dim SettingsFromHDD As ArrayList = Nothing
        Dim NameCategory As String

        If Me.comboAdapters.SelectedIndex = 0 Then
            SettingsToShow = Me.viewSet.Return_Settings_Adapters
            SettingsFromHDD = Me.currentSet.Return_Settings_Adapters
        End If

        If Me.comboAdapters.SelectedIndex = 1 Then
            SettingsToShow = Nothing
            SettingsFromHDD = Nothing
        End If

        If Me.comboAdapters.SelectedIndex > 1 Then
            Dim i As Integer = Me.comboAdapters.SelectedIndex - 2
            SettingsToShow = Me.viewSet.Return_Settings_Adapter(Me.viewSet.NetworkAdapters(i))
            SettingsFromHDD = Me.currentSet.Return_Settings_Adapter(Me.currentSet.NetworkAdapters(i))
        End If


        If SettingsToShow IsNot Nothing Then
            For index As Integer = 0 To SettingsToShow.Count - 1
                Dim settingItem As ListViewItem

                If index = 0 Then
                    Dim itemHeader As New ListViewItem

                    itemHeader.ImageIndex = 2
                    itemHeader.BackColor = Color.CornflowerBlue
                    itemHeader.Text = "ADAPTERS SETTINGS"

                    itemHeader.Font = New System.Drawing.Font(m.lv.Font, FontStyle.Bold)

                    m.lv.Items.Add(itemHeader)
                End If

                If (index Mod 3) = 0 Then
                    Dim itemDevice As New ListViewItem
                    Dim itemName As New ListViewItem
                    Dim itemValue As New ListViewItem
                    Dim indexDevice As Integer

                    If Me.comboAdapters.SelectedIndex > 1 Then
                        indexDevice = Me.comboAdapters.SelectedIndex - 2
                    Else
                        indexDevice = CInt(index / 3)
                    End If


                    itemDevice.BackColor = Color.Beige
                    itemDevice.Text = Me.viewSet.NetworkAdapters(indexDevice).DeviceName
                    itemDevice.Font = New System.Drawing.Font(m.lv.Font, FontStyle.Bold)

                    m.lv.Items.Add(itemDevice)
                End If

                settingItem = New ListViewItem
                settingItem.BackColor = Color.Beige
                settingItem.Text = CStr("   " + (SettingsToShow(index).GetName()))

                Dim valueCurrent As Double = CType(SettingsFromHDD(index).GetValue, Double)
                Dim valueNew As Double = CType(SettingsToShow(index).GetValue, Double)

                If valueCurrent <= -2 Then settingItem.SubItems.Add(" - ")
                If valueCurrent = -1 Then settingItem.SubItems.Add(" - ")
                If valueCurrent >= 0 Then settingItem.SubItems.Add(CStr(valueCurrent))

                If valueNew <= -2 Then settingItem.SubItems.Add(" - ")
                If valueNew = -1 Then settingItem.SubItems.Add(" - ")
                If valueNew >= 0 Then settingItem.SubItems.Add(CStr(valueNew))

                ' Within each group of three adapter settings, the third one, at index 2, 5, 8 and
                ' so on, is the row marked.
                If ((index Mod 3) = 2) And (isFullVersion = False) Then
                    settingItem.ImageIndex = 1
                    settingItem.ForeColor = Color.Red
                    settingItem.SubItems.Add("NOT SAVED IN DEMO VERSION")
                Else
                    settingItem.ImageIndex = 0
                    settingItem.SubItems.Add("SAVED")
                End If


                m.lv.Items.Add(settingItem)

            Next
        End If


        NameCategory = "GLOBAL SETTINGS"
        If SettingsToShow Is Nothing Then NameCategory = "ALL SETTINGS"
        SettingsToShow = Me.viewSet.Return_Settings
        SettingsFromHDD = Me.currentSet.Return_Settings

        For index As Integer = 0 To SettingsToShow.Count - 1
            If index = 0 Then
                Dim itemHeader As New ListViewItem
                ' The header gets the Name key "TOP" only in demo mode.
                If isFullVersion = False Then itemHeader.Name = "TOP"

                itemHeader.ImageIndex = 2
                itemHeader.BackColor = Color.CornflowerBlue
                itemHeader.Text = NameCategory

                itemHeader.Font = New System.Drawing.Font(m.lv.Font, FontStyle.Bold)

                m.lv.Items.Add(itemHeader)
            End If

            Dim settingItem As New ListViewItem
            settingItem.Text = CStr(SettingsToShow(index).GetName())

            Dim valueNew As Double = CType(SettingsToShow(index).GetValue, Double)
            Dim valueCurrent As Double = CType(SettingsFromHDD(index).GetValue, Double)

            If valueCurrent <= -2 Then settingItem.SubItems.Add(" - ")
            If valueCurrent = -1 Then settingItem.SubItems.Add(" - ")
            If valueCurrent >= 0 Then settingItem.SubItems.Add(CStr(valueCurrent))

            If valueNew <= -2 Then settingItem.SubItems.Add(" - ")
            If valueNew = -1 Then settingItem.SubItems.Add(" - ")
            If valueNew >= 0 Then settingItem.SubItems.Add(CStr(valueNew))

            ' In demo mode, global settings from index 7 onward are marked as not saved.
            If (index > 6) And (isFullVersion = False) Then
                settingItem.ImageIndex = 1
                settingItem.ForeColor = Color.Red
                settingItem.SubItems.Add("NOT SAVED IN DEMO VERSION")
            Else
                settingItem.ImageIndex = 0
                settingItem.SubItems.Add("SAVED")
            End If

            m.lv.Items.Add(settingItem)
        Next

    End Sub
#End Region

End Class
