Imports System
Imports System.Windows
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Threading.Thread
Imports System.Collections.Generic
Imports System.Resources
Imports System.Runtime.InteropServices

Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports NorreRix.AdaptersInfo
Imports NorreRix.SystemUtils
Imports NorreRix.DaldaDor.Global_Variables
Imports System.Text.RegularExpressions

Partial Class DaldaDor
    Inherits System.Windows.Forms.Form


#Region "ACTIVATION"

    ''' <summary>
    ''' Builds a key of four groups of hex digits from the email alone, with no other input, so one
    ''' email always gives the same key. Check_Activation and btActivationOK_Click both compare a
    ''' typed or stored key with this result as exact strings.
    ''' </summary>
    Function genCode(ByVal email As String) As String
        Dim result As String
        Dim qwe As Integer
        result = ""
        For i = 0 To 15
            ' For each position i from 0 to 15, qwe is i squared plus 2i plus the email length.
            ' For a 10-character email at i = 3, qwe = 9 + 6 + 10 = 25.
            qwe = CInt(i ^ 2 + 2 * i + email.Length)
            If i <= (email.Length - 1) Then
                ' Where the email has a character at position i, that character's code is added to
                ' qwe before it becomes hex. Past the end of the email, qwe alone is used, so the
                ' 25 above becomes "19".
                result = result + Hex(Asc(email.Substring(i, 1)) + qwe)
            Else
                result = result + Hex(qwe)
            End If
        Next
        ' Hex gives no leading zeros, so each piece has one or more digits. The sixteen pieces
        ' together always have at least 16 characters, even for an empty email, so these Substring
        ' calls stay in range. Only the first 16 characters are kept. Hex returns uppercase
        ' letters, so a key typed in lowercase never matches.
        result = result.Substring(0, 4) + "-" + result.Substring(4, 4) + "-" + result.Substring(8, 4) + "-" + result.Substring(12, 4)
        Return result
    End Function

    ''' <summary>
    ''' Returns True only when the trimmed email equals a list entry exactly, including letter case.
    ''' It returns False when nothing matches.
    ''' </summary>
    Friend Function CheckBlackList(ByVal email As String) As Boolean
        Dim blacklist() As String = {"blocked.buyer@checkout.example"}
        CheckBlackList = False
        ' Only the incoming email is trimmed. The list entries are compared as written.
        email = email.Trim
        For Each substring As String In blacklist
            If substring = email Then
                CheckBlackList = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Writes the activation record to the 2nd registry value: email and key joined by a colon,
    ''' passed through Cipher with the mode word DEMO or FULL as its first argument.
    ''' Check_Activation later runs Decipher with both words to tell which mode was stored. Any
    ''' ActivationType other than 1 or 2 writes nothing and posts an empty status.
    ''' </summary>
    Public Sub Do_Activate(ByVal ActivationType As Integer, ByVal email As String, ByVal key As String)
        Dim OfflineString As String = ""
        Dim progStatus As String = ""
        If ActivationType = 1 Then
            'trial mode
            progStatus = "DEMO"
            OfflineString = Cipher("DEMO", email + ":" + key)
            My.Computer.Registry.SetValue(ProgramRegistryKey, "2nd", OfflineString, RegistryValueKind.String)
            ' LastSetI is written only the first time a trial is activated. When it already exists
            ' the method returns here, so entering the demo key again never restarts the trial
            ' clock, and the online post below is skipped as well.
            If Not My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetI", Nothing) Is Nothing Then Return
            ' Ticks are stored so that Check_Activation can rebuild the start moment with New
            ' DateTime(LastSetI) and count trial days from it.
            LastSetI = Date.Now.Ticks
            My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSetI", LastSetI)
        End If
        If ActivationType = 2 Then
            'full version
            progStatus = "FULL"
            OfflineString = Cipher("FULL", email + ":" + key)
            My.Computer.Registry.SetValue(ProgramRegistryKey, "2nd", OfflineString, RegistryValueKind.String)
        End If

        '' Try to send activation info online
        Dim postString As String, response As String
        ' Any failure while building or sending the post is swallowed. The registry record is
        ' already written by then, so the local activation stands whether or not the server is
        ' reached.
        Try
            postString = "status=" + progStatus & _
                "&user=" + My.User.Name.ToString & " " + email & _
                "&serial=" + GetVolumeSerial("C") & " ****" + key.Substring(15) & _
                "&ver=v.6.5"
            response = GetPage("http://www.vendor.example/manager_dl.htm", "", 15000, postString)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a local part of word characters, hyphens and dots, then either a bracketed
    ''' dotted-number host or dotted word labels. It must end in 2 to 4 letters or 1 to 3 digits,
    ''' with an optional closing bracket. Check_Activation relies on this test to decide whether
    ''' decrypting with DEMO or FULL produced an email.
    ''' </summary>
    Public Function IsValidEmail(ByVal strIn As String) As Boolean
        Return Regex.IsMatch(strIn, "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")
    End Function

    ''' <summary>
    ''' Finds a line of the form Name, a colon and one or more spaces, and returns the rest of that
    ''' line trimmed. Multiline makes $ match at every line end, so "STATUS: CANCELED" then a new
    ''' line then "INFO: x" gives "CANCELED" for STATUS. Name goes into the pattern as is, so regex
    ''' characters in it act as regex.
    ''' </summary>
    Public Function getVal(ByVal Name As String, ByVal Source As String) As String
        Dim equals As New System.Text.RegularExpressions.Regex(Name + ": +(.*?)$", RegexOptions.Multiline)
        Dim match As System.Text.RegularExpressions.Match = equals.Match(Source)
        ' Trim also strips a trailing carriage return that the lazy group captures before $ when
        ' lines end in CR LF.
        If match.Success Then Return match.Groups(1).Value.Trim()
        Return Nothing
    End Function

    ''' <summary>
    ''' Only a full activation (Activation = 2) is checked. activTimer is the retry path: it stays
    ''' enabled after a network outage, an exception, or any answer other than 1 or 2, and each tick
    ''' calls this method again. Answers 1 and 2 stop it.
    ''' </summary>
    Public Sub Check_Activation_Online()
        If Activation <> 2 Then Return
        If My.Computer.Network.IsAvailable = True Then
            Try
                Dim postData As String = "email=" + email.Trim + "&user=ttt"
                Dim result As String = GetPage("http://www.vendor.example/manager_activate.htm", "", 15000, postData)
                ' Answer 1 replaces the full record with a demo record and asks the application to
                ' exit. Because Do_Activate returns early when LastSetI already exists, trial days
                ' then count from any earlier trial start rather than from now.
                If result = "1" Then
                    '' activations stopped to give us time for the next release
                    Activation = 1               ' full version will be downgraded to demo
                    Do_Activate(1, email, DEMO_KEY)
                    ' Application.Exit does not end this method. The check below still runs and
                    ' disables activTimer.
                    Application.Exit()           ' and signal to quit this application
                End If
                If result = "1" Or result = "2" Then
                    '' result 1 means that in the new serial versions there is not such a user
                    '' result 2 means we have a definit answer.
                    activTimer.Enabled = False
                Else
                    activTimer.Enabled = True
                End If
            Catch ex As Exception
                activTimer.Enabled = True
            End Try
        Else
            '' network is down
            activTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Posts drive C's serial number, the email and the key, then reads the STATUS and INFO lines
    ''' of the reply with getVal. Only a CANCELED status on a full activation leads to a downgrade
    ''' to demo and an exit. Any error is ignored, and a reply with no STATUS line changes nothing.
    ''' </summary>
    Public Sub Check_Activation_Online_Old()
        If Activation = 0 Then Return
        Try
            If My.Computer.Network.IsAvailable = True Then
                Dim url As String, postData As String, serverResponse As String
                url = "http://www.vendor.example/admin/scxp.php"
                Dim s_di As String, driveus As String = "C" : s_di = GetSerialNumber(driveus)
                postData = "cmd=checkActivation&mid=" + s_di.Trim + "&email=" + email.Trim + "&key=" + key.Trim
                serverResponse = GetPage(url, "", 15000, postData)
                Dim status_ As String = getVal("STATUS", serverResponse)
                Dim info_ As String = getVal("INFO", serverResponse)
                ' getVal returns Nothing when STATUS is absent. In VB a string compare of Nothing
                ' with "CANCELED" is False, so the downgrade is skipped.
                If Activation = 2 And status_ = "CANCELED" Then
                    Activation = 1
                    Do_Activate(1, email, DEMO_KEY)
                    Application.Exit() '' and signal to quit this application
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds Activation (0 not activated, 1 demo, 2 full) from the 2nd registry value,
    ''' optionally confirms it online, then sets up the UI for that state. Not-activated and expired
    ''' states return early. Only a live demo or a full license reaches the normal load steps at the
    ''' end.
    ''' </summary>
    Public Sub Check_Activation()
        ' A missing 2nd value means the program was never activated.
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "2nd", Nothing) Is Nothing Then
            Activation = 0
        Else
            Dim FOS As String = CStr(My.Computer.Registry.GetValue(ProgramRegistryKey, "2nd", ""))
            ' The stored text is decrypted with both mode words, and whichever gives a valid email
            ' before the colon is taken. Split(":")(1) needs a colon after the email. Both
            ' branches can pass, and the FULL branch runs second, so its email and key win.
            If (IsValidEmail(Decipher("DEMO", FOS).Split(":")(0))) Then
                email = Decipher("DEMO", FOS).Split(":")(0)
                key = Decipher("DEMO", FOS).Split(":")(1)
                ' A demo record counts only when its key equals DEMO_KEY. Otherwise Activation
                ' keeps whatever value it had before this call.
                If key = DEMO_KEY Then
                    Activation = 1
                End If
            End If
            If (IsValidEmail(Decipher("FULL", FOS).Split(":")(0))) Then
                email = Decipher("FULL", FOS).Split(":")(0)
                key = Decipher("FULL", FOS).Split(":")(1)
                ' A full record is accepted when its key equals genCode of the email. When
                ' DigitalRiver is set, it is also accepted if the key equals any DRK entry
                ' decrypted with DIGITALRIVER.
                If genCode(email) = key Then Activation = 2
                If DigitalRiver = True Then
                    For i = 0 To DRK.Length - 1
                        If Decipher("DIGITALRIVER", DRK(i)) = key Then
                            Activation = 2
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        ' The online check can set Activation to 1 and call Application.Exit before the UI below
        ' is set up.
        If UseActivationOnline = True Then
            Check_Activation_Online()
        End If


        ' The demo graph timer is stopped first. Only the not-activated and expired branches turn
        ' it back on.
        demoTimer.Enabled = False

        ' Not activated: shows the activation box and the animated demo graphs, and calls the
        ' demo-key link handler to prefill the key. It also opens the help window at the top-left
        ' corner, then returns before the normal load so no optimization features start.
        If Activation = 0 Then
            BoxActivation.Visible = True
            MyGroupBoxDemo.Visible = True
            demoTimer.Enabled = True
            StatusString = "NOT ACTIVATED"
            statusLabel.Text = StatusString
            lnkGetDemoKey_LinkClicked(Nothing, Nothing)
            ' hlp is Shared and is rebuilt only when it has been disposed, for example when the
            ' user closed it. IsDisposed is read on hlp directly, so hlp must already be assigned
            ' when this runs.
            If hlp.IsDisposed Then hlp = New Help
            hlp.Show()
            hlp.wb.Navigate(Application.StartupPath + "\help\Help.htm")
            hlp.Location = New Drawing.Point(0, 0)
            Me.Select()
            Return
        ElseIf Activation = 1 Then
            ' The trial lasts ten days from LastSetI, and Days counts whole days, truncated. A
            ' trial started 3 days and 5 hours ago gives 10 - 3 = 7 days left.
            daysLeft = 10 - DateTime.Now.Subtract(New DateTime(LastSetI)).Days
            Dim secondsLeft As Double = Date.Now.Subtract(New DateTime(LastSetT)).TotalSeconds
            ' If the clock reads 2 days before LastSetI, Days is -2 and daysLeft is 12, which
            ' fails the "< 11" test. secondsLeft must also be positive, meaning the clock is after
            ' LastSetT.
            If daysLeft > 0 And daysLeft < 11 And secondsLeft > 0 Then
                StatusString = "Trial Version. Click here to enable Full Optimization features!"
                statusLabel.Text = StatusString
            Else
                StatusString = "Demo Expired! Please register to enable Full Optimization features."
                statusLabel.Text = StatusString
                lnkGetDemoKey.Visible = False
                ' An expired demo is treated as not activated from here on, so picHelp_Click shows
                ' the activation help.
                Activation = 0
                picHelp.Visible = False
                BoxActivation.Visible = True
                MyGroupBoxDemo.Visible = True
                demoTimer.Enabled = True
                ' The machine goes back to the first-run settings, then currentSet is rebuilt and
                ' viewSet taken from its Clone before UpdateUI redraws. Any failure in these steps
                ' skips the rest, including the message box.
                Try
                    Restore_Original_Settings()
                    Save_Settings_Restore_Original()
                    currentSet = New GlobalSettings
                    viewSet = currentSet.Clone
                    UpdateUI()
                    Dim msgBoxDemo As New MsgInfo("DEMO EXPIRED. Original Settings Restored.", "The original settings (saved at first run) have been restored on your system.")
                    msgBoxDemo.CenterMe()                         'Makes the form load in the center of the screen
                    Refresh()
                    msgBoxDemo.ShowDialog()
                    msgBoxDemo.Dispose()
                Catch ex As Exception

                End Try
                ' Exit Sub skips the normal load, leaving the expired demo on the activation
                ' screen.
                Exit Sub
            End If
            ' The status label becomes a link. statusLabel_Click opens the Unlock form only while
            ' Activation is 1.
            statusLabel.IsLink = True            ' demo version
        ElseIf Activation = 2 Then
            StatusString = "FULL VERSION (Licensed to " + LCase(email) + ")"
            statusLabel.Image = My.Resources.windows16
            statusLabel.Text = StatusString
            statusLabel.IsLink = False
            ' With a full license the Register item reads About, which matches
            ' RegisterToolStripMenuItem_Click sending full-version users to the About box.
            RegisterToolStripMenuItem.Text = "About"
            PurchaseActivationKeyToolStripMenuItem.Visible = False
            ActivateFullVersionToolStripMenuItem.Text = "Full Version Activated"
            ActivateFullVersionToolStripMenuItem.Enabled = False
        End If

        ' Reached only for a live demo or a full license. It hides the activation panels and stops
        ' the demo graphs before the normal load.
        picHelp.Visible = True
        BoxActivation.Visible = False
        MyGroupBoxDemo.Visible = False
        demoTimer.Enabled = False

        ''''''''''''''''' NORMAL LOAD
        Check_First_Run()
        StartUp_Effects()
        AnalyzeCurrentSettings()

        ' SpeedTest GUI
        AutoStart_SpeedTest()

        ' RunWizardAtStartUp mirrors the Run Wizard At Startup menu check, set in
        ' RunWizardAtStartupToolStripMenuItem_CheckedChanged.
        If RunWizardAtStartUp Then Run_Wizard()

    End Sub

    ''' <summary>
    ''' Sets Panel1 to 77 in one assignment, unlike lnkUnlock_LinkClicked, which shrinks it 3 pixels
    ''' per repaint. It then shows the info panels.
    ''' </summary>
    Private Sub StartUp_Effects()
        While Panel1.Height > 77
            Panel1.Height = 77
            Refresh()
        End While
        Me.MyPanelInfo.Visible = True
        Me.lbInfo.Visible = True
        Me.grupInfo.Visible = True
    End Sub

    ''' <summary>
    ''' Animates Panel1 closed and re-enables the Optimize and Exit buttons that lnkLock_LinkClicked
    ''' disabled. The loop runs on the UI thread, so the form takes no input until it ends.
    ''' </summary>
    Private Sub lnkUnlock_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUnlock.LinkClicked
        lnkUnlock.Visible = False
        Cursor = Cursors.WaitCursor
        While Panel1.Height > 77
            ' Steps of 3 can pass 77. From 80 the panel stops at 77, but from 79 it ends at 76.
            Panel1.Height = Panel1.Height - 3
            Refresh()
        End While
        lbInfo.Visible = True
        Cursor = Cursors.Default
        btOptimize.Enabled = True
        btExit.Enabled = True
    End Sub

    ''' <summary>
    ''' The reverse of lnkUnlock_LinkClicked: it hides the info label, disables Optimize and Exit,
    ''' then grows Panel1 until it reaches PANEL_HEIGHT.
    ''' </summary>
    Private Sub lnkLock_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLock.LinkClicked
        lbInfo.Visible = False
        btOptimize.Enabled = False
        btExit.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Steps of 3 can end up to 2 pixels past PANEL_HEIGHT.
        While Panel1.Height < PANEL_HEIGHT
            Panel1.Height = Panel1.Height + 3
            Refresh()
        End While
        lnkUnlock.Visible = True
        Cursor = Cursors.Default
    End Sub

#End Region ' ACTIVATION

#Region "WIZARD"

    Private Sub lnkWizard_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWizard.LinkClicked
        Run_Wizard()
    End Sub

    Private Sub btWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWizardDaldaDor.Click, btStartWizard.Click, DaldaDorWizardToolStripMenuItem.Click
        Run_Wizard()
    End Sub

    ''' <summary>
    ''' The main form is hidden for as long as the modal wizard is open, then shown and repainted.
    ''' The up and down sounds bracket the wizard.
    ''' </summary>
    Private Sub Run_Wizard()
        PlaySound("up.wav")
        Dim Wiz As New Wizard
        Hide()
        Wiz.ShowDialog()
        Show()
        Refresh()
        PlaySound("down.wav")
    End Sub

#End Region ' WIZARD

    ''' <summary>
    ''' Plays a file from the sounds folder under the startup path. Background mode returns at once.
    ''' A missing or unplayable file is ignored, and nothing plays while AudioEnabled is False.
    ''' </summary>
    Public Sub PlaySound(ByVal WavFileName As String)
        If AudioEnabled = True Then
            Try
                My.Computer.Audio.Play(Application.StartupPath + "\sounds\" + WavFileName, AudioPlayMode.Background)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The menu item's check state is the one source of AudioEnabled. picCorner copies whichever
    ''' icon the branch above chose.
    ''' </summary>
    Private Sub AudioEfectsToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AudioEfectsToolStripMenuItem.CheckedChanged
        If AudioEfectsToolStripMenuItem.Checked Then       ' Audio On
            AudioEfectsToolStripMenuItem.Text = "Audio Notify is On"
            AudioEfectsToolStripMenuItem.Image = My.Resources.Audio
            Tip.SetToolTip(picCorner, "Audio Notify On")
        Else                                              ' Audio Off
            AudioEfectsToolStripMenuItem.Text = "Audio Notify is Off"
            AudioEfectsToolStripMenuItem.Image = My.Resources.AudioOff
            Tip.SetToolTip(picCorner, "Audio Notify Off")
        End If
        picCorner.Image = AudioEfectsToolStripMenuItem.Image
        AudioEnabled = AudioEfectsToolStripMenuItem.Checked      ' show sound icon on the right
    End Sub

    ''' <summary>
    ''' Full version (Activation = 2) opens the About box. Demo and not-activated states open
    ''' OrderURL instead.
    ''' </summary>
    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click
        If Activation = 2 Then                           ' if full version
            AboutDaldaDorToolStripMenuItem_Click(sender, e)
        Else                                                ' demo version
            GoToRegistrationPage()
        End If
    End Sub

    Friend Sub GoToRegistrationPage()
        Process.Start(OrderURL)
    End Sub


    ''' <summary>
    ''' The connection type index picks a bandwidth list and restores the index last chosen for it:
    ''' 0 dial-up, 1 LAN/Cable, 2 high-speed. The index is also kept in LastSelectedConnectionType.
    ''' PPPoE is forced off and disabled only for dial-up.
    ''' </summary>
    Private Sub cbConnection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConnection.SelectedIndexChanged
        LastSelectedConnectionType = cbConnection.SelectedIndex
        Select Case cbConnection.SelectedIndex
            Case 0
                picConnection.Image = My.Resources.conn_modem_shadow
                picConnType.Image = My.Resources.conn_modem_shadow
                groupPicConnection.Text = "Dial-Up"
                ckPPPoE.Checked = False            ' Dial Up Selected
                ckPPPoE.Enabled = False            ' Don't permit PPPoE (Not applicable)
                ' Setting ckBandwidth.Checked raises ckBandwidth_CheckedChanged only if the value
                ' changes. At that point cbBandwidth still holds the previous list.
                ckBandwidth.Checked = BandwidthKnown
                cbBandwidth.Items.Clear()
                cbBandwidth.Items.AddRange(Bandwidths_DialUp)
                ' The saved index must be -1 or lie within the new list, or the assignment throws.
                cbBandwidth.SelectedIndex = LastSelectedBandwidth1
            Case 1
                picConnection.Image = My.Resources.conn_broadband_shadow
                picConnType.Image = My.Resources.conn_broadband_shadow
                groupPicConnection.Text = "LAN/Cable"
                ckPPPoE.Enabled = True
                ckBandwidth.Checked = BandwidthKnown
                cbBandwidth.Items.Clear()
                cbBandwidth.Items.AddRange(Bandwidths_LANCable)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth2
            Case 2
                picConnection.Image = My.Resources.conn_lan_highspeed_shadow
                picConnType.Image = My.Resources.conn_lan_highspeed_shadow
                groupPicConnection.Text = "High-Speed"
                ckPPPoE.Enabled = True
                ckBandwidth.Checked = BandwidthKnown
                cbBandwidth.Items.Clear()
                cbBandwidth.Items.AddRange(Bandwidths_HighSpeed)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth3
            ' Any other index, including -1, uses the high-speed list with the index saved for
            ' LAN/Cable.
            Case Else
                picConnection.Image = My.Resources.conn_lan_highspeed_shadow
                picConnType.Image = My.Resources.conn_broadband_shadow
                groupPicConnection.Text = "Connection"
                ckPPPoE.Enabled = True
                ckBandwidth.Checked = BandwidthKnown
                cbBandwidth.Items.Clear()
                cbBandwidth.Items.AddRange(Bandwidths_HighSpeed)
                cbBandwidth.SelectedIndex = LastSelectedBandwidth2
        End Select
    End Sub

#Region "ADVANCED CONFIGURATION"

#Region "TCP/IP GROUP"

    ''' <summary>
    ''' The handler fires for both the radio button being unchecked and the one being checked, so it
    ''' runs twice per change; the last run reflects the new choice. The presets map to 32, 64 and
    ''' 128. Custom starts at 128, focuses the box and selects its text for typing over.
    ''' </summary>
    Private Sub rbTTL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbTTLCustom.CheckedChanged, rbTTL3.CheckedChanged, rbTTL2.CheckedChanged, rbTTL1.CheckedChanged
        txtTTL.Enabled = rbTTLCustom.Checked
        Dim NewValue As Double
        If rbTTL1.Checked Then NewValue = 32
        If rbTTL2.Checked Then NewValue = 64
        If rbTTL3.Checked Then NewValue = 128
        If rbTTLCustom.Checked Then
            NewValue = 128    ' DEFAULT_TTL
            txtTTL.Select()
            txtTTL.Select(0, txtTTL.Text.Length)
        End If
        ' With no button checked, NewValue stays 0. The box is cleared but 0 is still passed on
        ' below.
        If NewValue > 0 Then txtTTL.Text = CStr(NewValue) Else txtTTL.Text = ""

        ' Update_viewSet("TTL", …) records the new TTL, so it runs even when the box was just
        ' cleared.
        Update_viewSet("TTL", NewValue)
    End Sub

    ''' <summary>
    ''' Validated is raised only when NumericValue_Validating did not cancel, so the text here is
    ''' numeric or empty. Empty text leaves the stored TTL unchanged.
    ''' </summary>
    Private Sub txtTTL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTTL.Validated
        If txtTTL.Text = "" Then Return
        Dim newval As Double = CDbl(txtTTL.Text)
        Update_viewSet("TTL", newval)
    End Sub

#Region "XP"

    ''' <summary>
    ''' One check box enables or disables all the XP-only advanced fields together.
    ''' </summary>
    Private Sub ckEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckEdit.CheckedChanged
        Dim IsEnabled As Boolean = ckEdit.Checked  ' Dumb but short
        txtMCPS.Enabled = IsEnabled
        txtMCPS10.Enabled = IsEnabled
        txtDefaultTOSVal.Enabled = IsEnabled
        txtNonBestEffortLimit.Enabled = IsEnabled
        txtSizReqBuf.Enabled = IsEnabled
        txtPriorityL.Enabled = IsEnabled
        txtPriorityH.Enabled = IsEnabled
        txtPriorityD.Enabled = IsEnabled
        txtPriorityN.Enabled = IsEnabled
        txtBcastNQC.Enabled = IsEnabled
        txtBcastQT.Enabled = IsEnabled
        txtBcastCT.Enabled = IsEnabled
        txtMaxNegativeCacheTtl.Enabled = IsEnabled
        txtNegativeSOACacheTime.Enabled = IsEnabled
        txtNetFailureCacheTime.Enabled = IsEnabled
    End Sub

#End Region

    ''' <summary>
    ''' Rejects any key that is neither a digit nor a control key such as Backspace. Pasted text is
    ''' not filtered here, so NumericValue_Validating checks the final text.
    ''' </summary>
    Private Sub GlobalSettings_OnlyNumbers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRWIN.KeyPress, txtTTL.KeyPress, txtKeepAliveTime.KeyPress, txtSessionKeepAlive.KeyPress, txtMTU.KeyPress
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Chooses a range and default by control name, then keeps focus in the box (e.Cancel) until
    ''' its text is in range. Non-numeric text goes back to the default. Out-of-range text is
    ''' clamped to the bound it crossed: an MTU of 60 shows a message and becomes 88. Names not
    ''' listed get 1 to 500000 with default 1.
    ''' </summary>
    Private Sub NumericValue_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRWIN.Validating, txtTTL.Validating, txtKeepAliveTime.Validating, txtSessionKeepAlive.Validating, txtMTU.Validating
        '' BASED ON PREVIOUS CTRLTYPE, MINIMUM no, MAXIMUM no, DEFAULT
        Dim theName As String = CType(sender, System.Windows.Forms.TextBox).Name
        Dim minimum, maximum, defaultVal As Double
        Dim ctrlType As String = ""
        minimum = 1
        maximum = 255
        defaultVal = 1
        Dim typedVal As Double
        Select Case theName
            Case "txtTTL"
                ctrlType = "TTL"
                minimum = 1
                maximum = 255
                defaultVal = 128
            Case "txtMTU"
                ctrlType = "MTU"
                minimum = 88
                maximum = 1500
                defaultVal = 1500
            Case "txtRWIN"
                ctrlType = "RWIN"
                minimum = 2144
                maximum = 1073741823       ' 1 Gb is maximum
                defaultVal = 17520
            Case "txtKeepAliveTime"
                ctrlType = "KeepAliveTime"
                minimum = 1
                maximum = 4294967295       ' just to be realistic
                defaultVal = 7200000       ' 2 Hours
            Case "txtSessionKeepAlive"
                ctrlType = "SessionKeepAlive"
                minimum = 1
                maximum = 4294967295       ' just to be realistic
                defaultVal = 3600000       ' 1 Hour
            Case Else
                ctrlType = "typed"
                minimum = 1
                maximum = 500000
                defaultVal = minimum
        End Select
        ' Empty or non-numeric text gets the default back.
        If Not IsNumeric(sender.Text) Then
            ' ctrlType is joined to "value" with no space between them.
            Dim msg As New MsgError("ERROR: Empty value!", ctrlType + "value cannot be empty. Please type a numeric value.")
            msg.ShowDialog()
            e.Cancel = True
            sender.Text = CStr(defaultVal)
            sender.Select()
            Return
        Else
            ' IsNumeric passed, so the implicit String to Double conversion succeeds.
            typedVal = CType(sender, System.Windows.Forms.TextBox).Text
            ' The two range checks run one after the other; a value can fail only one of them
            ' because minimum is below maximum.
            If typedVal < minimum Then
                Dim msg As New MsgError("ERROR: Value out of range!", "The " + ctrlType + " value = " + typedVal.ToString + " is out of expected range:" & vbCrLf & "minimum " + minimum.ToString + " - maximum " + maximum.ToString + "")
                msg.ShowDialog()
                e.Cancel = True
                sender.Text = CStr(minimum)
                sender.Select()
            End If
            If typedVal > maximum Then
                Dim msg As New MsgError("ERROR: Value out of range!", "The " + ctrlType + " value = " + typedVal.ToString + " is out of expected range:" & vbCrLf & "minimum " + minimum.ToString + " - maximum " + maximum.ToString + "")
                msg.ShowDialog()
                e.Cancel = True
                sender.Text = CStr(maximum)
                sender.Select()
            End If
        End If
    End Sub

    Private Sub btnFindMTU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindMTU.Click, btWizFindMTU.Click, FindBestMTUToolStripMenuItem.Click
        Hide()
        Dim ftm As New FindRWIN
        ftm.ShowDialog()
        ftm.Dispose()
        Show()
    End Sub

#End Region

#Region "FILE"

    ''' <summary>
    ''' Cancelling the dialog leaves FileName empty, so nothing loads, but UpdateUI and the Apply
    ''' flash still run.
    ''' </summary>
    Private Sub LoadSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadSettingsToolStripMenuItem.Click
        Dim op As New OpenFileDialog
        op.Filter = "DaldaDor Settings Files (*.scs)|*.scs"
        op.InitialDirectory = Application.StartupPath
        op.ShowDialog()
        ' The flash starts only while Apply is enabled.
        If Not op.FileName = "" Then Load_Settings_From_File(op.FileName)
        op.Dispose()
        UpdateUI()
        If btApplyChanges.Enabled Then btApplyChanges.Flashing = True
    End Sub

    Private Sub RestoreOriginalSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreOriginalSettingsToolStripMenuItem.Click
        Restore_Original_Settings()
    End Sub

    ''' <summary>
    ''' Loads OriginalSettings.scs from the startup folder. Any exception, such as a missing file,
    ''' returns before UpdateUI and leaves the screen as it was. The demo-expiry path in
    ''' Check_Activation also relies on this method.
    ''' </summary>
    Private Sub Restore_Original_Settings()
        Try
            Load_Settings_From_File(Application.StartupPath + "\OriginalSettings.scs")
        Catch
            Return
        End Try
        UpdateUI()
        If btApplyChanges.Enabled Then btApplyChanges.Flashing = True
    End Sub

    Private Sub RestoreWindowsDefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreWindowsDefaultToolStripMenuItem.Click
        ' Only viewSet is replaced; currentSet keeps its value.
        viewSet = S_WindowsDefaults()
        UpdateUI()
        If btApplyChanges.Enabled Then btApplyChanges.Flashing = True
    End Sub

    ''' <summary>
    ''' Saves viewSet, meaning what is shown on screen, which may differ from currentSet. Cancelling
    ''' leaves FileName empty and nothing is written.
    ''' </summary>
    Private Sub SaveCurrentSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentSettingsToolStripMenuItem.Click
        Dim sa As New SaveFileDialog
        sa.AddExtension = True
        sa.Filter = "DaldaDor Settings Files (*.scs)|*.scs"
        sa.InitialDirectory = Application.StartupPath
        sa.ShowDialog()
        If Not sa.FileName = "" Then Save_Settings_To_File(sa.FileName, viewSet, True, Nothing)
        sa.Dispose()
    End Sub

    Private Sub ReloadCurrentSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadCurrentSettingsToolStripMenuItem.Click
        '' VERY IMPORTANT  otherwise false positives would be found
        currentSet = New GlobalSettings
        ' Two separate New calls give viewSet its own instance. Edits to the view then do not
        ' reach currentSet.
        viewSet = New GlobalSettings
        UpdateUI()
    End Sub

#End Region

    ''' <summary>
    ''' Maps the chosen bandwidth to one of the optimization radio buttons for the current
    ''' connection type. On LAN/Cable, 1500 selects rbOpt2, 256 or less selects Auto, and anything
    ''' over 100000 changes nothing. On dial-up, only 28.8, 33.6 and 56 select a button. Other
    ''' connection indexes change nothing.
    ''' </summary>
    Private Sub ckBandwidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBandwidth.CheckedChanged
        BandwidthKnown = ckBandwidth.Checked     ' Update Bandwidth Known value
        cbBandwidth.Enabled = ckBandwidth.Checked     ' Update Combobox
        Dim currentValue As Double = 56  ' To avoid Null value
        ' CDbl of a null SelectedItem gives 0 without throwing, so 56 remains only when the item
        ' text is not numeric.
        Try : currentValue = CDbl(cbBandwidth.SelectedItem) : Catch ex As Exception : End Try
        ' Unchecking the box always falls back to rbOptAuto for types 0 to 2.
        Select Case cbConnection.SelectedIndex
            Case 0
                If ckBandwidth.Checked Then
                    If currentValue = 28.8 Then rbOpt1.Checked = True
                    If currentValue = 33.6 Then rbOpt2.Checked = True
                    If currentValue = 56 Then rbOpt3.Checked = True
                Else
                    rbOptAuto.Checked = True
                End If
            Case 1
                If ckBandwidth.Checked Then
                    ' The ranges do not overlap, so at most one button is checked per call.
                    If currentValue <= 256 Then rbOptAuto.Checked = True
                    If currentValue > 256 And currentValue <= 1024 Then rbOpt1.Checked = True
                    If currentValue > 1024 And currentValue <= 1500 Then rbOpt2.Checked = True
                    If currentValue > 1500 And currentValue <= 10000 Then rbOpt3.Checked = True
                    If currentValue > 10000 And currentValue <= 50000 Then rbOpt4.Checked = True
                    If currentValue > 50000 And currentValue <= 100000 Then rbOpt5.Checked = True
                Else
                    rbOptAuto.Checked = True
                End If
            Case 2
                If ckBandwidth.Checked Then
                    If currentValue <= 256 Then rbOptAuto.Checked = True
                    If currentValue > 256 And currentValue <= 1024 Then rbOpt1.Checked = True
                    If currentValue > 1024 And currentValue <= 1500 Then rbOpt2.Checked = True
                    If currentValue > 1500 And currentValue <= 10000 Then rbOpt3.Checked = True
                    If currentValue > 10000 And currentValue <= 50000 Then rbOpt4.Checked = True
                    If currentValue > 50000 And currentValue <= 100000 Then rbOpt5.Checked = True
                Else
                    rbOptAuto.Checked = True
                End If
        End Select

    End Sub

#End Region

End Class
