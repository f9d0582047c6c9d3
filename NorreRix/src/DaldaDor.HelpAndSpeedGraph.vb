Imports Microsoft.Win32

Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one help window serves every DaldaDor instance. ShowHelp, ShowHelpActivate and
    ''' Check_Activation each replace it once the user has closed it, which disposes it.
    ''' </summary>
    Public Shared hlp As Help


#Region " ****   Help Menu     "
    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ShowHelp()
    End Sub

    Public Sub ShowHelp()
        ' IsDisposed is read directly, so hlp must already hold a Help instance before the first
        ' call.
        If hlp.IsDisposed Then hlp = New Help()
        hlp.Show()
        hlp.wb.Navigate(Application.StartupPath + "\help\Help.htm")
    End Sub

    Public Sub ShowHelpActivate()
        If hlp.IsDisposed Then hlp = New Help()
        hlp.Show()
        hlp.wb.Navigate(Application.StartupPath + "\help\Activate.htm")
    End Sub
    Private Sub picHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelp.Click
        ' Users who are not activated, including an expired demo reset to 0, get the activation
        ' page instead of the general help.
        If Activation = 0 Then
            ShowHelpActivate()
        Else
            ShowHelp()
        End If
    End Sub
    Private Sub VewCurrentSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VewCurrentSettingsToolStripMenuItem.Click
        AnalyzeCurrentSettings()
    End Sub


    Private Sub btRWINTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRWINTool.Click, btWizRWIN.Click
        ' The main form stays hidden while the modal RWIN tool is open. The tool is disposed
        ' before the main form is shown again.
        Hide()
        Dim fr As New FindRWIN
        fr.ShowDialog()
        fr.Dispose()
        Show()
    End Sub


    Private Sub btWizAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWizAnalyze.Click
        AnalyzeCurrentSettings()
    End Sub

    Private Sub AboutDaldaDorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutDaldaDorToolStripMenuItem.Click

        ' The About box closes through its OK button's DialogResult, then is disposed before the
        ' main form returns.
        Me.Hide()
        Dim frmAbout As New About
        frmAbout.ShowDialog()
        frmAbout.Dispose()
        Me.Show()

    End Sub
    Private Sub RunWizardAtStartupToolStripMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunWizardAtStartupToolStripMenuItem.CheckedChanged
        If RunWizardAtStartupToolStripMenuItem.Checked Then
            RunWizardAtStartupToolStripMenuItem.Image = My.Resources.checkbox_1
        Else
            RunWizardAtStartupToolStripMenuItem.Image = My.Resources.checkbox_0
        End If
        ' Check_Activation reads this flag at the end of a normal load to decide whether to start
        ' the wizard.
        RunWizardAtStartUp = RunWizardAtStartupToolStripMenuItem.Checked
    End Sub

    Private Sub RunWizardAtStartupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub CheckForToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/download.htm")
    End Sub
    Private Sub PurchaseActivationKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseActivationKeyToolStripMenuItem.Click
        System.Diagnostics.Process.Start(OrderURL)
    End Sub
    Private Sub ActivateFullVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateFullVersionToolStripMenuItem.Click
        Dim uact As New Unlock
        uact.CenterMe()
        uact.ShowDialog()
        uact.Dispose()
    End Sub
#End Region

#Region "    New Perf Meter"
    Private Sub btActivationExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btActivationExit.Click
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Filled by Check_Activation from the decrypted registry record. Check_Activation_Online posts
    ''' email, and the old server check also posts key.
    ''' </summary>
    Public Shared email As String
    Public Shared key As String
    ''' <summary>
    ''' Checks run in this order: email format, network (only when online activation is used), demo
    ''' key, the blocked-user case, DigitalRiver keys, then genCode with the blacklist. Each
    ''' accepted path writes the record with Do_Activate, then calls Check_Activation so the UI
    ''' state comes from what was stored.
    ''' </summary>
    Private Sub btActivationOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btActivationOK.Click


        ' Trim(" ") removes only spaces, not tabs or line breaks.
        txtEmail.Text = txtEmail.Text.Trim(" ")
        txtKey.Text = txtKey.Text.Trim(" ")

        If Not IsValidEmail(txtEmail.Text) Then
            Dim derr As New MsgError("ACTIVATION FAILED", "Invalid activation information. Please enter the required data exactly as it appears in your registration email.")
            derr.ShowDialog()
            Exit Sub
        End If

        If UseActivationOnline And Not My.Computer.Network.IsAvailable() Then
            Dim derr As New MsgError("ACTIVATION FAILED", "Network connection not available. Please make sure you are connected to internet.")
            derr.ShowDialog()
            Exit Sub
        End If


        ' The demo key is accepted with any valid email.
        If txtKey.Text = DEMO_KEY Then
            Do_Activate(1, txtEmail.Text, txtKey.Text)
            Check_Activation()
            Exit Sub
        End If

        ' This exact email prefix and key are rejected with the same message as a wrong key, after
        ' writing 21 to LastSelectedConnectionType and setting is21. A genuine full activation
        ' below writes 1 and clears is21.
        If txtEmail.Text.StartsWith("blocked-user") And txtKey.Text = "97B8-C6C4-95D5-EFFA" Then
            My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedConnectionType", 21.0, RegistryValueKind.DWord)
            is21 = True
            Dim derr As New MsgError("ACTIVATION FAILED", "Invalid activation information. Please enter the required data exactly as it appears in your registration email.")
            derr.ShowDialog()
            Exit Sub
        End If

        ' A DigitalRiver key is accepted for any valid email, without genCode or the blacklist.
        If DigitalRiver Then
            For i As Integer = 0 To DRK.Length - 1
                If txtKey.Text = Decipher("DIGITALRIVER", DRK(i)) Then
                    Do_Activate(2, txtEmail.Text, txtKey.Text)
                    Check_Activation()
                    Exit Sub
                End If
            Next
        End If

        If txtKey.Text = genCode(txtEmail.Text) And CheckBlackList(txtEmail.Text) = False Then
            My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedConnectionType", 1.0, RegistryValueKind.DWord)
            is21 = False
            Do_Activate(2, txtEmail.Text, txtKey.Text)
            Check_Activation()
        Else
            Dim derr As New MsgError("ACTIVATION FAILED", "Invalid activation information. Please enter the required data exactly as it appears in your registration email.")
            derr.ShowDialog()
        End If

    End Sub

    Private Sub statusLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles statusLabel.Click
        ' Only demo users (Activation = 1) get the Unlock form from the status label; for full
        ' users the label is not a link.
        If Activation = 1 Then
            Dim ufullversion As New Unlock()
            ufullversion.CenterMe()
            ufullversion.ShowDialog()
            ufullversion.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Both branches fill in the demo key in green, and setting Text raises txtKey_TextChanged,
    ''' which enables the OK button. Only the branch without DigitalRiver also flashes it.
    ''' </summary>
    Private Sub lnkGetDemoKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetDemoKey.LinkClicked
        If DigitalRiver Then
            txtKey.Text = DEMO_KEY
            txtKey.ForeColor = Color.Green
        Else
            txtKey.Text = DEMO_KEY
            txtKey.ForeColor = Color.Green
            btActivationOK.Flashing = True
        End If
    End Sub
    Private Sub lnkPurchaseKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPurchaseKey.LinkClicked
        System.Diagnostics.Process.Start(OrderURL)
    End Sub

    ' Get the Software Passport buy URL from the registry

    Public Function regGetBuyURL(ByVal publisher As String, ByVal appName As String, ByVal appVer As String) As String
        Dim strBuyUrl As String = Nothing
        Dim appKeyName As String

        ' For publisher P, app A and version V, the key path is SOFTWARE\Digital
        ' River\SoftwarePassport\P\A\V.
        Dim ary As String() = New String(5) {"SOFTWARE\Digital River\SoftwarePassport\", publisher, "\", appName, "\", appVer}

        ' Look in HKLM tree first
        appKeyName = String.Concat(ary)
        ' HKLM is tried first, and HKCU only when no URL came from HKLM. The result is "" when the
        ' HKCU key is absent.
        If My.Computer.Registry.LocalMachine.OpenSubKey(appKeyName, False) IsNot Nothing Then
            strBuyUrl = CStr(My.Computer.Registry.LocalMachine.OpenSubKey(appKeyName, False).GetValue("BuyURL"))
        End If
        If strBuyUrl Is Nothing Then
            If My.Computer.Registry.CurrentUser.OpenSubKey(appKeyName, False) IsNot Nothing Then
                strBuyUrl = CStr(My.Computer.Registry.CurrentUser.OpenSubKey(appKeyName, False).GetValue("BuyURL"))
            Else
                strBuyUrl = ""
            End If
        End If

        Return strBuyUrl
    End Function

    Private Sub btAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnalyze.Click
        AnalyzeCurrentSettings()
    End Sub

    Private Sub txtKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKey.TextChanged
        btActivationOK.Enabled = True
    End Sub


    Private Sub lbInfo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbInfo.TextChanged
        MyPanelInfo.Title = lbInfo.Text
    End Sub

    ''' <summary>
    ''' Picks the Network Interface performance-counter instance with the highest raw Bytes
    ''' Received/sec sample, skipping the instance named as the loopback. It returns "" when there
    ''' are no instances or on any error, so callers test for "".
    ''' </summary>
    Private Function GetNameOfActiveInterface() As String
        Dim value As String = ""
        Try
            Dim pcg As New Diagnostics.PerformanceCounterCategory("Network Interface")
            Dim pc As Diagnostics.PerformanceCounter
            Dim nn As String
            ' Starting at -1 lets an instance whose sample is 0 still be chosen.
            Dim v1 As Long = -1
            Dim v As Long = 0

            For Each nn In pcg.GetInstanceNames()
                If nn = "MS TCP Loopback interface" Then
                Else
                    pc = New Diagnostics.PerformanceCounter("Network Interface", "Bytes Received/sec", nn)
                    ' Each counter is disposed right after its single sample is read.
                    v = pc.NextSample.RawValue
                    pc.Dispose()
                    If v > v1 Then
                        v1 = v
                        value = nn
                    End If
                End If
            Next
        Catch ex1 As Exception
        End Try
        Return value
    End Function


    ''' <summary>
    ''' The button text doubles as the test state. "Stop Test" ends a run and computes the results.
    ''' Any other text starts a new run after the user has begun a download.
    ''' </summary>
    Private Sub btTestSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTestSpeed.Click
        Dim NameINet As String
        NameINet = GetNameOfActiveInterface()
        If NameINet = "" Then
            Exit Sub
        End If

        ' If no interface was found, the method already returned and the button text did not
        ' change.
        If btTestSpeed.Text = "Stop Test" Then
            t1 = DateTime.Now
            v1 = graphPC.NextSample.RawValue
            btTestSpeed.Text = "Run New Test"
            graphTimer.Enabled = False

            Dim td As TimeSpan = t1 - t0
            ' Average = (v1 - v0) / seconds / 1000 * kSpeed. With kSpeed 1, 5,000,000 more bytes
            ' over 10 seconds gives 500.
            lbDLSpeedAverage.Text = CInt(((v1 - v0) / td.TotalSeconds / 1000 * kSpeed)).ToString & " KiB/s"
            lbDLSpeedMax.Text = ScGraph1.MaxValue.ToString() & " KiB/s"
            lbDLSpeedDuration.Text = String.Format("{0:0.00} sec", td.TotalSeconds)
        Else
            Dim msg As New MsgInfo("Start a download now, then click OK.", "Please start downloading a large file using your browser, ftp client or other internet utility. This download activity will be monitored and used as calculation base for this test.")
            msg.CenterMe()
            msg.ShowDialog()


            lbDLSpeedAverage.Text = "0 KiB/s"
            lbDLSpeedMax.Text = "0 KiB/s"
            lbDLSpeedDuration.Text = "0 sec"
            btTestSpeed.Text = "Stop Test"

            ScGraph1.MaxValue = 1
            ScGraph1.MaxVisibleValue = 1

            ' Pushing 61 zeros clears the graph before the new run.
            For I As Integer = 0 To 60
                ScGraph1.NewValue(0)
            Next

            graphPC.InstanceName = NameINet
            t0 = DateTime.Now
            ' The instance name must be set before the first sample; t0 and v0 are the baseline
            ' for the average worked out on Stop.
            v0 = graphPC.NextSample.RawValue
            graphTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts the live graph on the busiest interface at load. It leaves the button text alone, so
    ''' the first click still begins a proper test with its own baseline.
    ''' </summary>
    Private Sub AutoStart_SpeedTest()
        Dim NameINet As String
        NameINet = GetNameOfActiveInterface()
        If NameINet = "" Then
            Exit Sub
        End If

        graphPC.InstanceName = NameINet
        graphTimer.Enabled = True

    End Sub

    Private Sub graphTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles graphTimer.Tick
        ' NextValue gives a per-second rate from the previous sample, and the first call after
        ' setting the instance returns 0. The rate is divided by 1000 and scaled by kSpeed.
        v = CInt(graphPC.NextValue() / 1000.0F * kSpeed)
        ScGraph1.NewValue(v)
    End Sub
    Private Sub demoTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles demoTimer.Tick
        ' Random demo numbers between 5 and 105; kb2 starts at 1.3 times kb.
        kb = 100 * Rnd(100) + 5
        kb2 = kb * 1.3
        If kb2 < ScGraphDemo1.MaxValue Then
            ' When kb2 would fall below graph 1's maximum, it is redrawn at random between half of
            ' graph 1's maximum and graph 2's maximum.
            kb2 = (ScGraphDemo2.MaxValue - ScGraphDemo1.MaxValue / 2) * Rnd() + ScGraphDemo1.MaxValue / 2
        End If

        ' Graph 1 gets a value only every other tick. Both graphs share the larger visible
        ' maximum, so their heights stay comparable.
        flagdemo = Not flagdemo
        If ScGraphDemo1.MaxVisibleValue >= ScGraphDemo2.MaxVisibleValue Then
            ScGraphDemo2.MaxVisibleValue = ScGraphDemo1.MaxVisibleValue
        Else
            ScGraphDemo1.MaxVisibleValue = ScGraphDemo2.MaxVisibleValue
        End If
        If flagdemo Then ScGraphDemo1.NewValue(kb)
        ScGraphDemo2.NewValue(kb2)
    End Sub

    Private Sub MyPictureBoxFlash1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyPictureBoxFlash1.Click
        groupTestSpeed.Visible = False
        grupInfo.Visible = True
    End Sub

    Private Sub MyPictureBoxFlash2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyPictureBoxFlash2.Click
        groupTestSpeed.Visible = True
        grupInfo.Visible = False
    End Sub


    ''' <summary>
    ''' Each tick retries the online check. Check_Activation_Online turns this timer off after a
    ''' definite answer of 1 or 2.
    ''' </summary>
    Private Sub activTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activTimer.Tick
        Check_Activation_Online()
    End Sub
#End Region

    ''' <summary>
    ''' Compared by Check_Activation and btActivationOK_Click, and placed in the key box by
    ''' lnkGetDemoKey_LinkClicked. It must be set before any of these run.
    ''' </summary>
    Public Shared DEMO_KEY As String
End Class
