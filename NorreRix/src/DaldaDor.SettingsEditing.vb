' Turns edits on the form's network-tuning controls into values on the pending settings object
' viewSet, and keeps related controls in step. Every change handler reduces its control state to
' one Double and hands it to Update_viewSet with a parameter key. That method writes the matching
' setting, spreads MTU, RWIN and NBEL to adapters according to comboAdapters, and enables
' btApplyChanges only while viewSet differs from currentSet. MTU handlers must write txtMTU.Text
' before calling Calculate_MSS, because that function reads its MTU from the text box. The
' bandwidth picker drives the optimization radio buttons, which in turn set OptimizationMode, and
' the list view handlers show a hand cursor and a popup menu over cells reading "details".
Option Strict Off
Option Explicit On 
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Security.AccessControl
Imports System.Security.Principal
Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks an optimization radio button from the selected bandwidth, using ranges that depend on
    ''' the connection type. It also remembers the selected index separately for each connection
    ''' type. Checking a radio button raises rbOptimizationModes_CheckedChanged, which is what
    ''' updates OptimizationMode. Example: DSL with 2000 falls in 1500..4000 and checks rbOpt2, and
    ''' a modem with 64 falls in 56..128 and checks rbOpt3. Values above the top range (over 256 for
    ''' modem, over 100000 for DSL or cable) match no branch, so the current radio button stays as
    ''' it is.
    ''' </summary>
    Private Sub cbBandwidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBandwidth.SelectedIndexChanged
        'automatically selects the appropriate optimization radio button based on the selected bandwidth
        Dim bandw As Double = 56 'default to 56K modem
        ' A failed conversion is swallowed and leaves bandw at 56, so an unreadable entry is
        ' treated as a 56K modem.
        Try
            bandw = CType(cbBandwidth.SelectedItem, Double) 'try to get the bandwidth value
        Catch ex As Exception
            'no problem, just use the default
        End Try

        ' Indexes 0, 1 and 2 of cbConnection are modem, DSL and cable; any other index changes
        ' nothing and records no bandwidth index.
        Select Case cbConnection.SelectedIndex
            Case 0 'modem
                ' Stored per connection type, so each type keeps its own last bandwidth choice.
                LastSelectedBandwidth1 = cbBandwidth.SelectedIndex
                ' With ckBandwidth cleared the bandwidth is ignored and automatic optimization is
                ' chosen.
                If ckBandwidth.Checked Then
                    ' The ranges do not overlap, so at most one of these branches fires; 28.8 or
                    ' less maps to automatic.
                    If bandw <= 28.8 Then
                        rbOptAuto.Checked = True
                    End If
                    If bandw > 28.8 And bandw <= 33.6 Then
                        rbOpt1.Checked = True
                    End If
                    If bandw > 33.6 And bandw <= 56 Then
                        rbOpt2.Checked = True
                    End If
                    If bandw > 56 And bandw <= 128 Then
                        rbOpt3.Checked = True
                    End If
                    If bandw > 128 And bandw <= 256 Then
                        rbOpt4.Checked = True
                    End If
                Else
                    rbOptAuto.Checked = True
                End If
            Case 1 'DSL
                LastSelectedBandwidth2 = cbBandwidth.SelectedIndex
                If ckBandwidth.Checked Then
                    ' DSL ranges use the same units as the combo items; 256 or below maps to
                    ' automatic, so 128 gives rbOptAuto.
                    If bandw <= 256 Then
                        rbOptAuto.Checked = True
                    End If
                    If bandw > 256 And bandw <= 1500 Then
                        rbOpt1.Checked = True
                    End If
                    If bandw > 1500 And bandw <= 4000 Then
                        rbOpt2.Checked = True
                    End If
                    If bandw > 4000 And bandw <= 10000 Then
                        rbOpt3.Checked = True
                    End If
                    If bandw > 10000 And bandw <= 35000 Then
                        rbOpt4.Checked = True
                    End If
                    If bandw > 35000 And bandw <= 100000 Then
                        rbOpt5.Checked = True
                    End If
                Else
                    rbOptAuto.Checked = True
                End If
            ' Cable uses exactly the same thresholds as DSL.
            Case 2 'Cable
                LastSelectedBandwidth3 = cbBandwidth.SelectedIndex
                If ckBandwidth.Checked Then
                    If bandw <= 256 Then
                        rbOptAuto.Checked = True
                    End If
                    If bandw > 256 And bandw <= 1500 Then
                        rbOpt1.Checked = True
                    End If
                    If bandw > 1500 And bandw <= 4000 Then
                        rbOpt2.Checked = True
                    End If
                    If bandw > 4000 And bandw <= 10000 Then
                        rbOpt3.Checked = True
                    End If
                    If bandw > 10000 And bandw <= 35000 Then
                        rbOpt4.Checked = True
                    End If
                    If bandw > 35000 And bandw <= 100000 Then
                        rbOpt5.Checked = True
                    End If
                Else
                    rbOptAuto.Checked = True
                End If
            Case Else
        End Select
    End Sub

    Private Sub ckPPPoE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckPPPoE.CheckedChanged
        RunningPPPoE = ckPPPoE.Checked
    End Sub

    ''' <summary>
    ''' Handles all six radio buttons, so it runs both when one is unchecked and when another is
    ''' checked. Each test is independent and a later one overrides an earlier one. With exactly one
    ''' button checked, OptimizationMode equals that button's number, from 0 for automatic to 5. If
    ''' none is checked, the previous value is kept.
    ''' </summary>
    Private Sub rbOptimizationModes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOpt5.CheckedChanged, rbOpt4.CheckedChanged, rbOpt3.CheckedChanged, rbOpt2.CheckedChanged, rbOpt1.CheckedChanged, rbOptAuto.CheckedChanged

        If rbOptAuto.Checked Then OptimizationMode = 0
        If rbOpt1.Checked Then OptimizationMode = 1
        If rbOpt2.Checked Then OptimizationMode = 2
        If rbOpt3.Checked Then OptimizationMode = 3
        If rbOpt4.Checked Then OptimizationMode = 4
        If rbOpt5.Checked Then OptimizationMode = 5

    End Sub

    ''' <summary>
    ''' Applies an MTU picked from the list. A positive value is copied into txtMTU and the derived
    ''' MSS into txtMSS; anything else clears both boxes. Both values are then pushed to viewSet,
    ''' and in the clearing case MSSVal keeps its default of 0.
    ''' </summary>
    Private Sub cbMTUVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMTUVal.SelectedIndexChanged
        Dim MTUVal As Double
        Dim MSSVal As Double
        MTUVal = CType(cbMTUVal.SelectedItem, Double)
        If MTUVal > 0 Then
            ' Must come before Calculate_MSS, which reads the MTU back from this text box rather
            ' than taking it as an argument. Example: 1500 is written here, then 1460 comes back
            ' as the MSS.
            txtMTU.Text = MTUVal
            MSSVal = Calculate_MSS() 'calculate the MSS
            txtMSS.Text = MSSVal 'just for information
        Else 'we don't change the MTU and MSS
            txtMTU.Text = ""
            txtMSS.Text = ""
        End If
        Update_viewSet("MTU", MTUVal)
        Update_viewSet("MSS", MSSVal)
    End Sub

    ''' <summary>
    ''' Shared by the three MTU mode buttons; it enables the control that belongs to the checked
    ''' mode and recomputes the MTU. Automatic mode sends -1 and list mode uses the selected item.
    ''' Custom mode uses the text box and falls back to 1500 when it is empty or not a number. If
    ''' none of the three is checked, MTUVal stays 0 and the boxes are cleared.
    ''' </summary>
    Private Sub rbMTU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMTUVal.CheckedChanged, rbMTUAuto.CheckedChanged, rbMTUCustom.CheckedChanged
        Dim CustomMTU As Double
        Dim MSSVal As Double
        Dim MTUVal As Double

        cbMTUVal.Enabled = rbMTUVal.Checked
        txtMTU.Enabled = rbMTUCustom.Checked

        If rbMTUAuto.Checked Then
            MTUVal = -1
        End If
        If rbMTUVal.Checked Then
            ' Forcing the first item keeps SelectedItem from being Nothing. This assignment also
            ' raises cbMTUVal_SelectedIndexChanged, so viewSet gets the value from that handler
            ' before this one pushes it again.
            If cbMTUVal.SelectedIndex < 0 Then
                cbMTUVal.SelectedIndex = 0
            End If
            MTUVal = CType(cbMTUVal.SelectedItem, Double)
        End If
        If rbMTUCustom.Checked Then
            If txtMTU.Text = "" Then
                MTUVal = 1500
            Else
                Try
                    ' Text such as "abc" makes the conversion throw, and the catch then uses 1500.
                    CustomMTU = CType(txtMTU.Text, Double)
                    MTUVal = CustomMTU
                Catch ex As Exception
                    MTUVal = 1500
                End Try
            End If
        End If
        ' Same positive-or-clear rule as the list handler; with -1 from automatic mode both boxes
        ' end up empty and an MSS of 0 is sent.
        If MTUVal > 0 Then
            txtMTU.Text = MTUVal
            MSSVal = Calculate_MSS() 'calculate the MSS
            txtMSS.Text = MSSVal 'just for information
        Else 'we don't change the MTU
            txtMTU.Text = ""
            txtMSS.Text = ""
        End If
        Update_viewSet("MTU", MTUVal)
        Update_viewSet("MSS", MSSVal)
    End Sub

    ''' <summary>
    ''' Commits a typed MTU once the text box passes validation. An empty box leaves viewSet
    ''' untouched, so clearing the box by hand keeps the MTU already stored there.
    ''' </summary>
    Private Sub txtMTU_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMTU.Validated
        Dim CustomMTU As Double
        Dim MSSVal As Double
        Dim MTUVal As Double

        If txtMTU.Text = "" Then
            Exit Sub
        End If
        CustomMTU = CType(txtMTU.Text, Double)
        MTUVal = CustomMTU

        ' A zero or negative entry empties both boxes but is still sent to viewSet, together with
        ' an MSS of 0.
        If MTUVal > 0 Then
            txtMTU.Text = MTUVal
            MSSVal = Calculate_MSS() 'calculate the MSS
            txtMSS.Text = MSSVal 'just for information
        Else 'we don't change the MTU
            txtMTU.Text = ""
            txtMSS.Text = ""
        End If
        Update_viewSet("MTU", MTUVal)
        Update_viewSet("MSS", MSSVal)
    End Sub

    ''' <summary>
    ''' RWIN counterpart of rbMTU_CheckedChanged, without an MSS step. Default mode sends -1, and
    ''' list mode forces the first item when nothing is selected. Custom mode falls back to 17520
    ''' for an empty or unreadable box.
    ''' </summary>
    Private Sub rbRWIN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRWINCustom.CheckedChanged, rbRWINDefault.CheckedChanged, rbRWINVal.CheckedChanged
        Dim CustomRWIN As Double
        Dim RWINVal As Double

        cbRWINVal.Enabled = rbRWINVal.Checked
        txtRWIN.Enabled = rbRWINCustom.Checked
        If rbRWINDefault.Checked Then
            RWINVal = -1
        End If
        If rbRWINVal.Checked Then
            ' As with the MTU list, this assignment raises cbRWINVal_SelectedIndexChanged, which
            ' already pushes the value once.
            If cbRWINVal.SelectedIndex < 0 Then
                cbRWINVal.SelectedIndex = 0
            End If
            RWINVal = CType(cbRWINVal.SelectedItem, Double)
        End If
        If rbRWINCustom.Checked Then
            If txtRWIN.Text = "" Then
                RWINVal = 17520
            Else
                Try
                    CustomRWIN = CType(txtRWIN.Text, Double)
                    RWINVal = CustomRWIN
                Catch ex As Exception
                    RWINVal = 17520
                End Try
            End If
        End If
        ' A positive value is mirrored into txtRWIN even in list mode, where that box is disabled,
        ' so the box shows the window size being applied.
        If RWINVal > 0 Then
            txtRWIN.Text = RWINVal
        Else
            txtRWIN.Text = ""
        End If
        Update_viewSet("RWIN", RWINVal)
    End Sub

    ''' <summary>
    ''' A positive list entry is mirrored into txtRWIN and any other value empties it; the value is
    ''' sent to viewSet either way.
    ''' </summary>
    Private Sub cbRWINVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRWINVal.SelectedIndexChanged
        Dim RWINVal As Double
        RWINVal = CType(cbRWINVal.SelectedItem, Double)
        If RWINVal > 0 Then
            txtRWIN.Text = RWINVal
        Else 'we don't change the RWIN
            txtRWIN.Text = ""
        End If
        Update_viewSet("RWIN", RWINVal)
    End Sub

    ''' <summary>
    ''' Same flow as txtMTU_Validated: empty text exits without changing viewSet, and a nonpositive
    ''' entry clears the box but is still sent.
    ''' </summary>
    Private Sub txtRWIN_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRWIN.Validated
        Dim CustomRWIN As Double
        Dim RWINVal As Double
        If txtRWIN.Text = "" Then
            Exit Sub
        End If
        CustomRWIN = CType(txtRWIN.Text, Double)
        RWINVal = CustomRWIN
        If RWINVal > 0 Then
            txtRWIN.Text = RWINVal
        Else
            txtRWIN.Text = ""
        End If
        Update_viewSet("RWIN", RWINVal)
    End Sub

    ''' <summary>
    ''' Derives the MSS from the MTU shown in txtMTU by subtracting 40 bytes, the size of a minimal
    ''' IPv4 header plus a minimal TCP header. Example: 1500 gives 1460, and 576 gives 536. Callers
    ''' set txtMTU.Text first. There is no range check, so an MTU of 30 would give -10.
    ''' </summary>
    Function Calculate_MSS() As Double
        Dim MSSVal As Double
        Dim MTUVal As Double
        MTUVal = CType(txtMTU.Text, Double)

        MSSVal = MTUVal - 40
        Return MSSVal
    End Function

    ''' <summary>
    ''' Central writer for the pending settings: maps a parameter key to one setting on viewSet and
    ''' calls SetValue with the Double. MTU, RWIN and NBEL also reach per-adapter settings through
    ''' comboAdapters. Index 0 means every adapter and index 1 means the global values only. From
    ''' index 2 on, the combo text is matched against AdapterName, and only the first adapter with
    ''' that name is changed. Values such as -1 or 0 that callers use for "not set" are forwarded
    ''' unchanged.
    ''' </summary>
    Sub Update_viewSet(ByVal ParameterName As String, ByVal Value As Double)
        ' When viewSet is Nothing, nothing is written and the Apply button state is not touched
        ' either.
        If viewSet Is Nothing Then
            Exit Sub
        End If
        Dim k, j, t, x, w, s As Int32
        Select Case ParameterName
            Case "MTU"
                ' Both global MTU settings are written whatever adapter is selected, including the
                ' global-only choice.
                viewSet.ProtocolMTU.SetValue(Value) 'MTU for protocol processing
                viewSet.InternetMTU.SetValue(Value) 'set up the Internet MTU
                Select Case comboAdapters.SelectedIndex
                    Case 0 'all adapters selected
                        For k = 0 To viewSet.AdaptersNumber - 1
                            viewSet.NetworkAdapters(k).AdapterSettings.MTU.SetValue(Value) 'set the MTU for this adapter
                        Next k
                    Case 1 'global options selected, do nothing
                    Case Is >= 2
                        For j = 0 To viewSet.AdaptersNumber - 1
                            If comboAdapters.Text = viewSet.NetworkAdapters(j).AdapterName Then
                                viewSet.NetworkAdapters(j).AdapterSettings.MTU.SetValue(Value) 'set the MTU for this adapter
                                Exit For
                            End If
                        Next j
                End Select
            Case "RWIN"
                ' Both global window settings are written before the per-adapter ones.
                viewSet.GlobalMaxTcpWindowSize.SetValue(Value)
                viewSet.TcpWindowSize.SetValue(Value) 'set up the global window size
                Select Case comboAdapters.SelectedIndex
                    Case 0 'all adapters selected
                        For t = 0 To viewSet.AdaptersNumber - 1
                            viewSet.NetworkAdapters(t).AdapterSettings.TcpWindowSizeAdapter.SetValue(Value) 'set the RWIN for this adapter
                        Next t
                    Case 1 'global options selected, do nothing
                    Case Is >= 2
                        For x = 0 To viewSet.AdaptersNumber - 1
                            If comboAdapters.Text = viewSet.NetworkAdapters(x).AdapterName Then
                                viewSet.NetworkAdapters(x).AdapterSettings.TcpWindowSizeAdapter.SetValue(Value) 'set the RWIN for this adapter
                                Exit For
                            End If
                        Next x
                End Select
            Case "TTL"
                viewSet.DefaultTTL.SetValue(Value)
            ' The MSS goes only to the receive segment size; there is no per-adapter MSS.
            Case "MSS"
                viewSet.TcpRecvSegmentSize.SetValue(Value)
            Case "BHD"
                viewSet.EnablePMTUBHDetect.SetValue(Value)
            Case "AD"
                viewSet.EnablePMTUDiscovery.SetValue(Value)
            Case "SACK"
                viewSet.SackOpts.SetValue(Value)
            Case "MaxDupAck"
                viewSet.TcpMaxDupAcks.SetValue(Value)
            Case "TCP1323"
                viewSet.Tcp1323Opts.SetValue(Value)
            Case "KAT"
                viewSet.KeepAliveTime.SetValue(Value)
            Case "SKA"
                viewSet.SessionKeepAlive.SetValue(Value)
            Case "LANBrowse"
                viewSet.LANBrowsing.SetValue(Value)
            Case "MCPS"
                viewSet.MaxConnectionsPerServer.SetValue(Value)
            Case "MCPS10"
                viewSet.MaxConnectionsPer1_0Server.SetValue(Value)
            Case "DisableUserTOS"
                viewSet.DisableUserTOSSetting.SetValue(Value)
            Case "DefaultTOSVal"
                viewSet.DefaultTOSValue.SetValue(Value)
            Case "NBEL"
                viewSet.NonBestEffortLimit.SetValue(Value)
                Select Case comboAdapters.SelectedIndex
                    Case 0 'all adapters selected
                        For w = 0 To viewSet.AdaptersNumber - 1
                            viewSet.NetworkAdapters(w).AdapterSettings.NonBestEffortLimitAdapter.SetValue(Value) 'set the NBEL for this adapter
                        Next w
                    Case 1 'global options selected, do nothing
                    Case Is >= 2
                        For s = 0 To viewSet.AdaptersNumber - 1
                            If comboAdapters.Text = viewSet.NetworkAdapters(s).AdapterName Then
                                viewSet.NetworkAdapters(s).AdapterSettings.NonBestEffortLimitAdapter.SetValue(Value) 'set the NBEL for this adapter
                                Exit For
                            End If
                        Next s
                End Select
            Case "SizReqBuf"
                viewSet.SizReqBuf.SetValue(Value)
            Case "PriorityL"
                viewSet.LocalPriority.SetValue(Value)
            Case "PriorityH"
                viewSet.HostsPriority.SetValue(Value)
            Case "PriorityD"
                viewSet.DnsPriority.SetValue(Value)
            Case "PriorityN"
                viewSet.NetbtPriority.SetValue(Value)
            Case "BcastNQC"
                viewSet.BcastNameQueryCount.SetValue(Value)
            Case "BcastQT"
                viewSet.BcastQueryTimeout.SetValue(Value)
            Case "BcastCT"
                viewSet.CacheTimeout.SetValue(Value)
            Case "MaxNegativeCacheTtl"
                viewSet.MaxNegativeCacheTtl.SetValue(Value)
            Case "NegativeSOACacheTime"
                viewSet.NegativeSOACacheTime.SetValue(Value)
            Case "NetFailureCacheTime"
                viewSet.NetFailureCacheTime.SetValue(Value)
            ' An unknown key only shows a warning; execution still reaches the Apply button check
            ' below.
            Case Else
                MsgBox(ParameterName & " not implemented!", MsgBoxStyle.Exclamation)

        End Select
        ' Uses the = operator defined for the settings type. Apply is enabled exactly when that
        ' comparison reports a difference, so an edit that brings viewSet back to match currentSet
        ' disables it again.
        If viewSet = currentSet Then
            btApplyChanges.Enabled = False
        Else
            btApplyChanges.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The check box maps to 1 when checked and 0 when cleared; the AD and SACK handlers below use
    ''' the same mapping.
    ''' </summary>
    Private Sub ckBHD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBHD.CheckedChanged
        Dim BHD_value As Double
        If ckBHD.Checked = True Then
            BHD_value = 1 'enable BHD
        Else
            BHD_value = 0 'disable BHD
        End If
        Update_viewSet("BHD", BHD_value)
    End Sub

    Private Sub ckAD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAD.CheckedChanged
        Dim AD_value As Double
        If ckAD.Checked = True Then
            AD_value = 1 'enable AD
        Else
            AD_value = 0 'disable AD
        End If
        Update_viewSet("AD", AD_value)
    End Sub

    Private Sub ckSACK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSACK.CheckedChanged
        Dim SACK_value As Double
        If ckSACK.Checked = True Then
            SACK_value = 1 'enable SACK
        Else
            SACK_value = 0 'disable SACK
        End If
        Update_viewSet("SACK", SACK_value)
    End Sub

    ''' <summary>
    ''' The NumericUpDown value is a Decimal and is converted to Double for Update_viewSet.
    ''' </summary>
    Private Sub numMaxDupAck_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMaxDupAck.ValueChanged
        Update_viewSet("MaxDupAck", Convert.ToDouble(numMaxDupAck.Value)) 'get the selected value
    End Sub

    ''' <summary>
    ''' Handles both TCP1323 boxes and packs them into a two-bit value, with window scaling as bit 0
    ''' and timestamps as bit 1. The four tests cover every combination; for example, timestamps
    ''' alone gives 2 and both boxes give 3.
    ''' </summary>
    Private Sub ckTCP1323WS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTCP1323WS.CheckedChanged, ckTCP1323Timestamps.CheckedChanged

        Dim TCP1323_value As Double
        If ckTCP1323WS.Checked = False And ckTCP1323Timestamps.Checked = False Then
            TCP1323_value = 0
        End If
        If ckTCP1323WS.Checked = True And ckTCP1323Timestamps.Checked = False Then
            TCP1323_value = 1
        End If
        If ckTCP1323WS.Checked = False And ckTCP1323Timestamps.Checked = True Then
            TCP1323_value = 2
        End If
        If ckTCP1323WS.Checked = True And ckTCP1323Timestamps.Checked = True Then
            TCP1323_value = 3
        End If
        Update_viewSet("TCP1323", TCP1323_value)
    End Sub

    ''' <summary>
    ''' Both modes start from 7200000 milliseconds, which is two hours. Custom mode also focuses the
    ''' box and selects its whole text, so typing replaces the default. The value is pushed at once,
    ''' and a later typed value is committed by txtKeepAliveTime_Validated. KatVal is 0 only when
    ''' neither button is checked, and then the box is cleared.
    ''' </summary>
    Private Sub rbKAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbKATCustom.CheckedChanged, rbKATDefault.CheckedChanged
        Dim KatVal As Double
        txtKeepAliveTime.Enabled = rbKATCustom.Checked
        If rbKATDefault.Checked Then
            KatVal = 7200000 '2 hours
        End If
        If rbKATCustom.Checked Then
            KatVal = 7200000 '2 hours
            ' Focus comes first, then select-all, so the selection shows in the focused box.
            txtKeepAliveTime.Select()
            txtKeepAliveTime.Select(0, txtKeepAliveTime.Text.Length)
        End If
        If KatVal > 0 Then
            txtKeepAliveTime.Text = KatVal
        Else 'we don't change the KAT
            txtKeepAliveTime.Text = ""
        End If
        Update_viewSet("KAT", KatVal)
    End Sub

    ''' <summary>
    ''' Sends the typed keep-alive time as is, with no positivity check; an empty box exits and
    ''' keeps the value already in viewSet.
    ''' </summary>
    Private Sub txtKeepAliveTime_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKeepAliveTime.Validated
        Dim KatVal As Double
        Dim CustomKat As Double
        If txtKeepAliveTime.Text = "" Then
            Exit Sub
        End If
        CustomKat = CType(txtKeepAliveTime.Text, Double)
        KatVal = CustomKat
        Update_viewSet("KAT", KatVal)
    End Sub

    ''' <summary>
    ''' Same pattern as rbKAT_CheckedChanged, with a starting value of 3600000 milliseconds, one
    ''' hour, for both modes.
    ''' </summary>
    Private Sub rbSKADefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSKACustom.CheckedChanged, rbSKADefault.CheckedChanged
        Dim SkaVal As Double
        txtSessionKeepAlive.Enabled = rbSKACustom.Checked
        If rbSKADefault.Checked Then
            SkaVal = 3600000 '1 hour
        End If
        If rbSKACustom.Checked Then
            SkaVal = 3600000 '1 hour
            txtSessionKeepAlive.Select()
            txtSessionKeepAlive.Select(0, txtSessionKeepAlive.Text.Length)
        End If
        If SkaVal > 0 Then
            txtSessionKeepAlive.Text = SkaVal
        Else 'we don't change the SKA
            txtSessionKeepAlive.Text = ""
        End If
        Update_viewSet("SKA", SkaVal)
    End Sub

    ''' <summary>
    ''' Empty text returns without a change; otherwise the typed value is sent unchanged.
    ''' </summary>
    Private Sub txtSessionKeepAlive_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSessionKeepAlive.Validated
        Dim SkaVal As Double
        Dim CustomSka As Double
        If txtSessionKeepAlive.Text = "" Then
            Exit Sub
        End If
        CustomSka = CType(txtSessionKeepAlive.Text, Double)
        SkaVal = CustomSka
        Update_viewSet("SKA", SkaVal)
    End Sub

    ''' <summary>
    ''' Checked sends 1, and cleared sends -1 rather than 0.
    ''' </summary>
    Private Sub ckDisableUserTOSSetting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckDisableUserTOSSetting.CheckedChanged

        Dim TOS_value As Double
        If ckDisableUserTOSSetting.Checked Then
            TOS_value = 1
        Else
            TOS_value = -1
        End If
        Update_viewSet("DisableUserTOS", TOS_value)

    End Sub

    ''' <summary>
    ''' Inverted mapping: checked sends -2 and cleared sends 1, and these numbers are passed to
    ''' LANBrowsing.SetValue unchanged.
    ''' </summary>
    Private Sub ckLANBrowseSpeed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckLANBrowseSpeed.CheckedChanged

        Dim LANBrowse_value As Double
        If ckLANBrowseSpeed.Checked Then
            LANBrowse_value = -2
        Else
            LANBrowse_value = 1
        End If
        Update_viewSet("LANBrowse", LANBrowse_value)

    End Sub

    ''' <summary>
    ''' Shared filter for the extra-setting boxes. Marking a key handled drops it, so only number
    ''' characters and control keys such as Backspace reach the text. Minus signs and decimal points
    ''' are dropped, which keeps typed entries to non-negative whole numbers.
    ''' </summary>
    Private Sub ExtraSettingsOnlyNumbers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSizReqBuf.KeyPress, txtMCPS.KeyPress, txtMCPS10.KeyPress, txtDefaultTOSVal.KeyPress, txtNonBestEffortLimit.KeyPress, txtPriorityL.KeyPress, txtPriorityH.KeyPress, txtPriorityD.KeyPress, txtPriorityN.KeyPress, txtBcastNQC.KeyPress, txtBcastQT.KeyPress, txtBcastCT.KeyPress, txtMaxNegativeCacheTtl.KeyPress, txtNegativeSOACacheTime.KeyPress, txtNetFailureCacheTime.KeyPress
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The extra-setting Validated handlers below all follow this pattern: an empty box sends -1,
    ''' and otherwise the text is converted and sent under that box's key. Unlike the MTU and
    ''' keep-alive boxes, clearing one of these boxes does reach viewSet.
    ''' </summary>
    Private Sub txtMCPS_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMCPS.Validated

        Dim MCPS_True As Double
        If txtMCPS.Text = "" Then
            MCPS_True = -1
        Else
            MCPS_True = CType(txtMCPS.Text, Double)
        End If
        Update_viewSet("MCPS", MCPS_True)

    End Sub

    Private Sub txtMCPS10_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMCPS10.Validated

        Dim MCPS_True_10 As Double
        If txtMCPS10.Text = "" Then
            MCPS_True_10 = -1
        Else
            MCPS_True_10 = CType(txtMCPS10.Text, Double)
        End If
        Update_viewSet("MCPS10", MCPS_True_10)

    End Sub

    Private Sub txtDefaultTOSVal_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefaultTOSVal.Validated

        Dim TOS_value As Double
        If txtDefaultTOSVal.Text = "" Then
            TOS_value = -1
        Else
            TOS_value = CType(txtDefaultTOSVal.Text, Double)
        End If
        Update_viewSet("DefaultTOSVal", TOS_value)

    End Sub

    ''' <summary>
    ''' This one goes to the NBEL key, so besides the global limit it also reaches the adapters
    ''' chosen in comboAdapters.
    ''' </summary>
    Private Sub txtNonBestEffortLimit_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNonBestEffortLimit.Validated

        Dim NBEL_value As Double
        If txtNonBestEffortLimit.Text = "" Then
            NBEL_value = -1
        Else
            NBEL_value = CType(txtNonBestEffortLimit.Text, Double)
        End If
        Update_viewSet("NBEL", NBEL_value)

    End Sub

    Private Sub txtSizReqBuf_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSizReqBuf.Validated

        Dim SRB_value As Double
        If txtSizReqBuf.Text = "" Then
            SRB_value = -1
        Else
            SRB_value = CType(txtSizReqBuf.Text, Double)
        End If
        Update_viewSet("SizReqBuf", SRB_value)

    End Sub

    ''' <summary>
    ''' The four priority boxes L, H, D and N each feed their own key and differ only in the control
    ''' they read.
    ''' </summary>
    Private Sub txtPriorityL_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriorityL.Validated

        Dim Priority_value As Double
        If txtPriorityL.Text = "" Then
            Priority_value = -1
        Else
            Priority_value = CType(txtPriorityL.Text, Double)
        End If
        Update_viewSet("PriorityL", Priority_value)

    End Sub

    Private Sub txtPriorityH_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriorityH.Validated

        Dim Priority_value As Double
        If txtPriorityH.Text = "" Then
            Priority_value = -1
        Else
            Priority_value = CType(txtPriorityH.Text, Double)
        End If
        Update_viewSet("PriorityH", Priority_value)

    End Sub

    Private Sub txtPriorityD_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriorityD.Validated

        Dim Priority_value As Double
        If txtPriorityD.Text = "" Then
            Priority_value = -1
        Else
            Priority_value = CType(txtPriorityD.Text, Double)
        End If
        Update_viewSet("PriorityD", Priority_value)

    End Sub

    Private Sub txtPriorityN_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriorityN.Validated

        Dim Priority_value As Double
        If txtPriorityN.Text = "" Then
            Priority_value = -1
        Else
            Priority_value = CType(txtPriorityN.Text, Double)
        End If
        Update_viewSet("PriorityN", Priority_value)

    End Sub

    ''' <summary>
    ''' The broadcast and cache boxes down to txtNetFailureCacheTime use the same empty-means -1
    ''' rule; they share a variable name, but each sends its own key.
    ''' </summary>
    Private Sub txtBcastNQC_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBcastNQC.Validated

        Dim BCAST_value As Double
        If txtBcastNQC.Text = "" Then
            BCAST_value = -1
        Else
            BCAST_value = CType(txtBcastNQC.Text, Double)
        End If
        Update_viewSet("BcastNQC", BCAST_value)

    End Sub

    Private Sub txtBcastQT_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBcastQT.Validated

        Dim BCAST_value As Double
        If txtBcastQT.Text = "" Then
            BCAST_value = -1
        Else
            BCAST_value = CType(txtBcastQT.Text, Double)
        End If
        Update_viewSet("BcastQT", BCAST_value)

    End Sub

    Private Sub txtBcastCT_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBcastCT.Validated

        Dim BCAST_value As Double
        If txtBcastCT.Text = "" Then
            BCAST_value = -1
        Else
            BCAST_value = CType(txtBcastCT.Text, Double)
        End If
        Update_viewSet("BcastCT", BCAST_value)

    End Sub

    Private Sub txtMaxNegativeCacheTtl_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxNegativeCacheTtl.Validated

        Dim BCAST_value As Double
        If txtMaxNegativeCacheTtl.Text = "" Then
            BCAST_value = -1
        Else
            BCAST_value = CType(txtMaxNegativeCacheTtl.Text, Double)
        End If
        Update_viewSet("MaxNegativeCacheTtl", BCAST_value)

    End Sub

    Private Sub txtNegativeSOACacheTime_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNegativeSOACacheTime.Validated

        Dim BCAST_value As Double
        If txtNegativeSOACacheTime.Text = "" Then
            BCAST_value = -1
        Else
            BCAST_value = CType(txtNegativeSOACacheTime.Text, Double)
        End If
        Update_viewSet("NegativeSOACacheTime", BCAST_value)

    End Sub

    Private Sub txtNetFailureCacheTime_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetFailureCacheTime.Validated

        Dim BCAST_value As Double
        If txtNetFailureCacheTime.Text = "" Then
            BCAST_value = -1
        Else
            BCAST_value = CType(txtNetFailureCacheTime.Text, Double)
        End If
        Update_viewSet("NetFailureCacheTime", BCAST_value)

    End Sub

    ''' <summary>
    ''' Opens a popup menu when the left or right button clicks a cell whose text is "details". The
    ''' column is found by walking the column widths from the left. With widths 100 and 150, x = 120
    ''' is past the first edge at 100 and before 250, so it is column 1. A point to the right of the
    ''' last column leaves Lvcolumn at 0.
    ''' </summary>
    Private Sub lvSettings_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSettings.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Right Then

            Dim LvItem As ListViewItem = lvSettings.GetItemAt(e.X, e.Y)
            If LvItem Is Nothing Then Exit Sub
            Dim Lvcolumn As Integer = 0
            Dim x1 As Integer = 0
            Dim x2 As Integer = 0
            For k As Integer = 0 To lvSettings.Columns.Count - 1
                x1 = x2
                x2 = x1 + lvSettings.Columns(k).Width
                If e.X >= x1 And e.X < x2 Then
                    Lvcolumn = k
                    Exit For
                End If
            Next
            ' A row with only one sub-item has no cells to check.
            If LvItem.SubItems.Count > 1 Then
                If LvItem.SubItems(Lvcolumn).Text = "details" Then
                    Dim cms As New System.Windows.Forms.ContextMenuStrip
                    ' The menu lists the texts of sub-items 2 through 5, so a row with a "details"
                    ' cell is expected to carry at least six sub-items; only the first entry gets
                    ' an icon.
                    For SubItemToShow As Integer = 2 To 5
                        Dim TSmenu As System.Windows.Forms.ToolStripMenuItem
                        If SubItemToShow = 2 Then
                            TSmenu = New ToolStripMenuItem(LvItem.SubItems(SubItemToShow).Text, My.Resources.conn_lan_highspeed_shadow)
                        Else
                            TSmenu = New ToolStripMenuItem(LvItem.SubItems(SubItemToShow).Text)
                        End If
                        cms.Items.Add(TSmenu)
                    Next
                    ' The menu opens at the click point, in coordinates relative to the list view.
                    cms.Show(lvSettings, New Point(e.X, e.Y))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the hand cursor that lvSettings_MouseMove may have set, since leaving the control
    ''' raises no further move events.
    ''' </summary>
    Private Sub lvSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSettings.MouseLeave
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows a hand cursor while the pointer is over a "details" cell, using the same width walk as
    ''' the click handler to find the column.
    ''' </summary>
    Private Sub lvSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSettings.MouseMove
        Dim LvItem As ListViewItem = lvSettings.GetItemAt(e.X, e.Y)
        If LvItem Is Nothing Then Exit Sub
        Dim Lvcolumn As Integer = 0
        Dim x1 As Integer = 0
        Dim x2 As Integer = 0
        For k As Integer = 0 To lvSettings.Columns.Count - 1
            x1 = x2
            x2 = x1 + lvSettings.Columns(k).Width
            If e.X >= x1 And e.X < x2 Then
                Lvcolumn = k
                Exit For
            End If
        Next
        ' Column 0 never gets the hand, and the count check stops the code from reading a sub-item
        ' index the row does not have.
        If Lvcolumn = 0 Or LvItem.SubItems.Count < Lvcolumn + 1 Then
            Me.Cursor = Windows.Forms.Cursors.Default
        Else
            If LvItem.SubItems(Lvcolumn).Text = "details" Then
                Me.Cursor = Windows.Forms.Cursors.Hand
            Else
                Me.Cursor = Windows.Forms.Cursors.Default
            End If
        End If
    End Sub
End Class
