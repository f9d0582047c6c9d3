Imports NorreRix

Public Class SettingsTests
    ''' <summary>
    ''' Turns each list row into one string: the trimmed first column, plus "=" and the second
    ''' column when the row has one. Header rows have a single column and read as bare text such as
    ''' "GLOBAL SETTINGS", while a setting reads "DefaultTTL=64".
    ''' </summary>
    Private Function Rows(ByVal f As DaldaDor) As List(Of String)
        Return f.lvSettings.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Trim & If(i.SubItems.Count > 1, "=" & i.SubItems(1).Text, "")).ToList
    End Function

    <Fact>
    Sub MissingKeyReadsMinusTwoAndMissingValueMinusOne()
        ' GlobalSettings is read straight from the registry without a form, so this test needs no
        ' UI.Run.
        ClearRegistry()
        Registry.SetValue(Tcpip, "DefaultTTL", 64)
        Dim s As New GlobalSettings
        Assert.Equal(64.0, s.DefaultTTL.GetValue)
        ' As the test name states, -1 marks a value missing under an existing key and -2 a missing
        ' key. SackOpts reads -1 here, while ProtocolMTU and LANBrowsing read -2.
        Assert.Equal(-1.0, s.SackOpts.GetValue)
        Assert.Equal(-2.0, s.ProtocolMTU.GetValue)
        Assert.Equal(-2.0, s.LANBrowsing.GetValue)
    End Sub

    <Fact>
    Sub AnalyzeListsAdaptersInRunsOfThreeThenTheGlobalSettings()
        UI.Run(Sub()
                   ClearRegistry()
                   Registry.SetValue(Tcpip, "DefaultTTL", 64)
                   Dim f = StartTrial()
                   ' The adapter count depends on the machine, so every expected count below is
                   ' worked out from n.
                   Dim n As Integer = f.currentSet.AdaptersNumber
                   Dim listed = Rows(f)
                   ' The list holds one adapters header plus four rows per adapter (the device
                   ' line and its three settings), then the global header and 31 settings. For
                   ' example, n = 2 gives 1 + 8 + 1 + 31 = 41, and n = 0 gives 0 + 1 + 31 = 32
                   ' with no adapters header.
                   Assert.Equal(If(n > 0, 1 + 4 * n, 0) + 1 + 31, listed.Count)
                   If n > 0 Then
                       Assert.Equal("ADAPTERS SETTINGS", listed(0))
                       Assert.Equal(f.currentSet.NetworkAdapters(0).DeviceName & "=details", listed(1))
                       ' The adapter's MTU row shows " - " in its value column here.
                       Assert.Equal("MTU Adapter= - ", listed(2))
                   End If
                   ' The global header follows the 1 + 4n adapter rows; for example, n = 2 puts it
                   ' at index 9.
                   Assert.Equal("GLOBAL SETTINGS", listed(4 * n + If(n > 0, 1, 0)))
                   Assert.Contains("DefaultTTL=64", listed)
                   ' A TTL of 64 selects the second TTL option.
                   Assert.True(f.rbTTL2.Checked)
                   Assert.Equal("Current settings analyzed.", f.lbInfo.Text)

                   ' Dial-Up shows the global settings alone; one adapter shows its own run of three.
                   f.comboAdapters.SelectedIndex = 1
                   ' The header changes to "ALL SETTINGS", and the list has 1 + 31 = 32 rows.
                   Assert.Equal("ALL SETTINGS", Rows(f)(0))
                   Assert.Equal(32, Rows(f).Count)
                   If n > 0 Then
                       ' Index 2 is the first adapter: its header, its four rows, the global
                       ' header and 31 settings make 37.
                       f.comboAdapters.SelectedIndex = 2
                       Assert.Equal(1 + 4 + 1 + 31, Rows(f).Count)
                       Dim device As ListViewItem = f.lvSettings.Items(1)
                       ' The pointer is placed 5 px past col1's width and 2 px into the device
                       ' row, which puts it over that row's second column. That turns the form's
                       ' cursor to Hand, and MouseLeave sets it back to Default.
                       Fire(f.lvSettings, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, f.col1.Width + 5, device.Bounds.Y + 2, 0))
                       Assert.Equal(Cursors.Hand, f.Cursor)
                       Fire(f.lvSettings, "MouseLeave", EventArgs.Empty)
                       Assert.Equal(Cursors.Default, f.Cursor)
                   End If
               End Sub)
    End Sub

    ''' <summary>
    ''' LAN / Cable with PPPoE at 50000 Kbps picks mode 5: MTU 1492, window 1452 * 176.
    ''' </summary>
    Private Function Optimized() As DaldaDor
        Dim f = StartTrial()
        ' Index 1 is the LAN / Cable entry named in the summary, and the bandwidth item is matched
        ' by its string text.
        f.cbConnection.SelectedIndex = 1
        f.ckPPPoE.Checked = True
        f.ckBandwidth.Checked = True
        f.cbBandwidth.SelectedItem = "50000"
        Answering(Sub() f.btOptimize.PerformClick())
        Return f
    End Function

    <Fact>
    Sub OptimizeComputesTheSettingsForConnectionBandwidthAndPPPoE()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = Optimized()
                   ' Mode 5 follows from the connection, PPPoE and bandwidth choices made in
                   ' Optimized.
                   Assert.True(f.rbOpt5.Checked)
                   ' 1452 * 176 = 255552 bytes. A window above 65535 needs TCP window scaling,
                   ' which is the Tcp1323Opts value of 1 checked next.
                   Assert.Equal(1452.0 * 176, f.viewSet.TcpWindowSize.GetValue)
                   Assert.Equal(1.0, f.viewSet.Tcp1323Opts.GetValue)
                   Assert.Equal(1492.0, f.viewSet.ProtocolMTU.GetValue)
                   ' Every adapter gets the same 1492, so the loop holds for any adapter count,
                   ' including none.
                   For i As Integer = 0 To f.viewSet.AdaptersNumber - 1
                       Assert.Equal(1492.0, f.viewSet.NetworkAdapters(i).AdapterSettings.MTU.GetValue)
                   Next
                   ' Optimize changes viewSet only, so Apply is left enabled to write the changes.
                   Assert.True(f.btApplyChanges.Enabled)
                   Assert.Equal("Click Apply Changes!", f.lbInfo.Text)

                   ' Dial-up takes MTU 576 and has no PPPoE.
                   f.cbConnection.SelectedIndex = 0
                   Assert.False(f.ckPPPoE.Enabled)
                   Answering(Sub() f.btOptimize.PerformClick())
                   ' ckPPPoE is still checked from Optimized, only disabled, yet Optimize gives
                   ' 576.
                   Assert.Equal(576.0, f.viewSet.ProtocolMTU.GetValue)
               End Sub)
    End Sub

    <Fact>
    Sub ApplyReportsThenWritesTheDemoPartAndAsksForARestart()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = Optimized()
                   ' Collects the names of report rows whose last column says the value was
                   ' withheld. Reading the last subitem works whatever the row's column count.
                   Dim notSaved As New List(Of String)
                   Answering(Sub() f.btApplyChanges.PerformClick(),
                             Function(box As Form)
                                 If Not TypeOf box Is Report Then Return False
                                 For Each row As ListViewItem In CType(box, Report).lv.Items
                                     If row.SubItems(row.SubItems.Count - 1).Text = "NOT SAVED IN DEMO VERSION" Then notSaved.Add(row.Text.Trim)
                                 Next
                                 ' Clicking OK closes the report, which lets the apply continue to
                                 ' the restart message asserted next.
                                 CType(box, Report).btOK.PerformClick()
                                 Return True
                             End Function)
                   Assert.Equal({"Report: DEMO VERSION LIMITATION", "MsgInfo: Settings applied. Restart is required."}, Seen)
                   ' The first seven global settings are written; the rest, marked red, are not.
                   Assert.Equal(1452 * 176, Registry.GetValue(Tcpip, "TcpWindowSize", Nothing))
                   ' KeepAliveTime is among the written values. DefaultTTL is among the withheld
                   ' ones, so after ClearRegistry it stays absent.
                   Assert.Equal(600000, Registry.GetValue(Tcpip, "KeepAliveTime", Nothing))
                   Assert.Null(Registry.GetValue(Tcpip, "DefaultTTL", Nothing))
                   Assert.Contains("DefaultTTL", notSaved)
                   Assert.DoesNotContain("KeepAliveTime", notSaved)
                   If f.currentSet.AdaptersNumber > 0 Then
                       Dim id As String = f.currentSet.NetworkAdapters(0).NetCfgId
                       ' The adapter MTU is written under Interfaces\ followed by the adapter's
                       ' NetCfgId, while NonBestEffortLimit Adapter is withheld. The demo
                       ' therefore writes only part of the adapter group as well.
                       Assert.Equal(1492, Registry.GetValue(Tcpip & "\Interfaces\" & id, "MTU", Nothing))
                       Assert.Contains("NonBestEffortLimit Adapter", notSaved)
                   End If
                   ' After applying, currentSet carries the applied window size too, not just
                   ' viewSet.
                   Assert.Equal(1452.0 * 176, f.currentSet.TcpWindowSize.GetValue)
                   Assert.Equal("Exit. Remember to reboot!", f.lbInfo.Text)
               End Sub)
    End Sub

    <Fact>
    Sub NetworkSettingsTabChecksAndSendsItsValues()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   f.txtTTL.Text = ""
                   ' Empty TTL text is refused and the box is reset to 128.
                   Answering(Sub() Fire(f.txtTTL, "Validating", New ComponentModel.CancelEventArgs))
                   Assert.Equal({"MsgError: ERROR: Empty value!"}, Seen)
                   Assert.Equal("128", f.txtTTL.Text)
                   f.txtRWIN.Text = "12abc"
                   ' Non-numeric text is treated as empty, and RWIN is reset to 17520.
                   Answering(Sub() Fire(f.txtRWIN, "Validating", New ComponentModel.CancelEventArgs))
                   Assert.Equal({"MsgError: ERROR: Empty value!"}, Seen)
                   Assert.Equal("17520", f.txtRWIN.Text)

                   ' The custom MTU option is checked first; choosing Auto later disables txtMTU.
                   f.rbMTUCustom.Checked = True
                   f.txtMTU.Text = "2000"
                   Answering(Sub() Fire(f.txtMTU, "Validating", New ComponentModel.CancelEventArgs))
                   Assert.Equal({"MsgError: ERROR: Value out of range!"}, Seen)
                   ' 2000 is out of range and is replaced with 1500.
                   Assert.Equal("1500", f.txtMTU.Text)
                   Dim letter As New KeyPressEventArgs("x"c)
                   Fire(f.txtMTU, "KeyPress", letter)
                   ' Handled = True means the typed letter is discarded.
                   Assert.True(letter.Handled)
                   f.txtMTU.Text = "1400"
                   Fire(f.txtMTU, "Validated", EventArgs.Empty)
                   ' MSS is MTU minus 40, so 1400 gives 1360, and that value goes into both the
                   ' box and TcpRecvSegmentSize.
                   Assert.Equal("1360", f.txtMSS.Text)
                   Assert.Equal(1360.0, f.viewSet.TcpRecvSegmentSize.GetValue)
                   Assert.Equal(1400.0, f.viewSet.InternetMTU.GetValue)
                   ' Focus moves to the button first, as with a click.
                   f.rbMTUAuto.Select()
                   ' Auto disables the box and sets InternetMTU to -1, the same value a missing
                   ' registry value reads as.
                   f.rbMTUAuto.Checked = True
                   Assert.False(f.txtMTU.Enabled)
                   Assert.Equal(-1.0, f.viewSet.InternetMTU.GetValue)

                   f.rbRWINVal.Checked = True
                   f.cbRWINVal.SelectedItem = "64240"
                   ' A fixed RWIN choice updates GlobalMaxTcpWindowSize as soon as it is selected,
                   ' without a Validated event.
                   Assert.Equal(64240.0, f.viewSet.GlobalMaxTcpWindowSize.GetValue)
                   f.ckSACK.Checked = True
                   f.ckTCP1323WS.Checked = True
                   f.ckTCP1323Timestamps.Checked = True
                   f.numMaxDupAck.Value = 3
                   f.ckBHD.Checked = True
                   Assert.Equal(1.0, f.viewSet.SackOpts.GetValue)
                   ' With both 1323 options checked the value is 3, scaling plus timestamps, where
                   ' scaling alone gave 1 above.
                   Assert.Equal(3.0, f.viewSet.Tcp1323Opts.GetValue)
                   Assert.Equal(3.0, f.viewSet.TcpMaxDupAcks.GetValue)
                   Assert.Equal(1.0, f.viewSet.EnablePMTUBHDetect.GetValue)
                   f.rbSKACustom.Checked = True
                   f.txtSessionKeepAlive.Text = "60000"
                   ' Custom keep-alive text reaches viewSet only on Validated, so that event is
                   ' fired by hand.
                   Fire(f.txtSessionKeepAlive, "Validated", EventArgs.Empty)
                   Assert.Equal(60000.0, f.viewSet.SessionKeepAlive.GetValue)
                   ' Any of these edits enables Apply.
                   Assert.True(f.btApplyChanges.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub ExtraSettingsTabEditsOnlyWhenEditIsChecked()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   f.ckEdit.Checked = False
                   ' Two different boxes are checked to show that ckEdit gates the edit boxes in
                   ' both states.
                   Assert.False(f.txtMCPS.Enabled)
                   f.ckEdit.Checked = True
                   Assert.True(f.txtNetFailureCacheTime.Enabled)
                   Dim letter As New KeyPressEventArgs("a"c)
                   Fire(f.txtMCPS, "KeyPress", letter)
                   ' txtMCPS discards letters just as txtMTU does.
                   Assert.True(letter.Handled)
                   f.txtMCPS.Text = "10"
                   Fire(f.txtMCPS, "Validated", EventArgs.Empty)
                   Assert.Equal(10.0, f.viewSet.MaxConnectionsPerServer.GetValue)
                   f.txtPriorityD.Text = ""
                   Fire(f.txtPriorityD, "Validated", EventArgs.Empty)
                   ' Empty text becomes -1.
                   Assert.Equal(-1.0, f.viewSet.DnsPriority.GetValue)
                   f.ckLANBrowseSpeed.Checked = False
                   ' Unchecking ckLANBrowseSpeed stores 1, so the stored value is the opposite of
                   ' the box's state.
                   Assert.Equal(1.0, f.viewSet.LANBrowsing.GetValue)
                   f.ckDisableUserTOSSetting.Checked = True
                   Assert.Equal(1.0, f.viewSet.DisableUserTOSSetting.GetValue)
               End Sub)
    End Sub

    <Fact>
    Sub SettingsMenuSavesLoadsReloadsAndRestores()
        UI.Run(Sub()
                   ClearRegistry()
                   Registry.SetValue(Tcpip, "DefaultTTL", 64)
                   Dim f = StartTrial()
                   Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "saved.scs")
                   ' The file is deleted first so the later reads see this run's save, not a file
                   ' left by an earlier run.
                   IO.File.Delete(file)
                   f.viewSet.MaxConnectionsPerServer.SetValue(8)
                   ' With the first adapter chosen, the MTU box shows that adapter's own MTU.
                   f.comboAdapters.SelectedIndex = 2
                   ' mtu is the adapter's own setting object, so calling SetValue on it changes
                   ' viewSet directly.
                   Dim mtu As RegSet = f.viewSet.NetworkAdapters(0).AdapterSettings.MTU
                   mtu.SetValue(1400)
                   ' FileAnswer(file) answers the file dialog with this path.
                   Answering(Sub() f.SaveCurrentSettingsToolStripMenuItem.PerformClick(), FileAnswer(file))
                   Assert.Contains("MaxConnectionsPerServer = 8", IO.File.ReadAllText(file))
                   ' Setting 1500 after the save means the load below has to bring 1400 back from
                   ' the file.
                   mtu.SetValue(1500)

                   ' Restoring Windows defaults sets the settings to -1, the missing-value marker,
                   ' and enables Apply.
                   f.RestoreWindowsDefaultToolStripMenuItem.PerformClick()
                   Assert.Equal(-1.0, f.viewSet.MaxConnectionsPerServer.GetValue)
                   Assert.Equal(-1.0, f.viewSet.SizReqBuf.GetValue)
                   Assert.True(f.btApplyChanges.Enabled)

                   Answering(Sub() f.LoadSettingsToolStripMenuItem.PerformClick(), FileAnswer(file))
                   Assert.Equal(8.0, f.viewSet.MaxConnectionsPerServer.GetValue)
                   Assert.Equal(64.0, f.viewSet.DefaultTTL.GetValue)
                   Assert.Equal(1400.0, f.viewSet.NetworkAdapters(0).AdapterSettings.MTU.GetValue)

                   ' Reload reads the registry again, where MaxConnectionsPerServer was never
                   ' written, so it returns to -1.
                   f.ReloadCurrentSettingsToolStripMenuItem.PerformClick()
                   Assert.Equal(-1.0, f.viewSet.MaxConnectionsPerServer.GetValue)

                   f.viewSet.DefaultTTL.SetValue(32)
                   ' The backup taken at the first trial start brings back 64, replacing the 32.
                   f.RestoreOriginalSettingsToolStripMenuItem.PerformClick()
                   Assert.Equal(64.0, f.viewSet.DefaultTTL.GetValue)
               End Sub)
    End Sub
End Class
