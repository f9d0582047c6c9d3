Imports System.Net
Imports System.IO

Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form


#Region "UI Functions"

    ''' <summary>
    ''' Fills the same controls as UpdateUI from a caller-supplied settings object and an optional
    ''' adapter. It differs in four ways: MTU and RWIN map to combo indexes through fixed tables
    ''' rather than by scanning the combo items, and a TTL of -1 is shown as custom. It also writes
    ''' nothing back through Update_viewSet and leaves the list view, the apply button and focus
    ''' untouched.
    ''' </summary>
    Private Sub UpdateUI_Old(ByVal mySet As GlobalSettings, Optional ByVal currentAdapter As NetworkAdapter = Nothing)

        'This function is retained for history but is no longer being used.

        'these vars are internal to make updateUI more complex, but they have no wider interest
        ' the should NOT be updated in the viewSet 
        Dim customVar As Double
        Dim customInternetVar As Double
        Dim customAdapterVar As Double

        'The following variables pertain to this adapter:
        Dim mtu As Double


        'set static info for all connections

        'Global TCP
        Dim mtu_old As Double
        Dim adapterMTU As Double

        ' The MTU to show is resolved in two steps. If the protocol value and the adapter value
        ' both equal the measured internet MTU, it is kept. Otherwise a negative protocol value
        ' falls back to the internet value, and if that is also negative, to the adapter value,
        ' which is -1 when no adapter was passed.
        mtu_old = mySet.ProtocolMTU.getValue
        customInternetVar = mySet.InternetMTU.getValue  ' the default mtu for current internet (obtained from testing connection)
        adapterMTU = -1

        If (currentAdapter IsNot Nothing) Then
            adapterMTU = currentAdapter.AdapterSettings.MTU.getValue
        End If

        If (mtu_old = customInternetVar And adapterMTU = customInternetVar) Then
            'ignore
        Else
            If (mtu_old < 0) Then
                mtu_old = customInternetVar
            End If

            If (mtu_old < 0) Then
                mtu_old = adapterMTU
            End If
        End If

        ' Both -1 and -2 mean automatic with an empty box. The five listed sizes select combo
        ' entries 0 to 4 in ascending order, so the combo must hold them in that order. Any other
        ' value, other negatives included, is shown as custom.
        Select Case (mtu_old)
            Case -2
                rbMTUAuto.Checked = True
                txtMTU.Text = ""
            Case -1
                rbMTUAuto.Checked = True
                txtMTU.Text = ""
            Case 576
                rbMTUVal.Checked = True
                cbMTUVal.SelectedIndex = 0
                txtMTU.Text = mtu_old
            Case 1400
                rbMTUVal.Checked = True
                cbMTUVal.SelectedIndex = 1
                txtMTU.Text = mtu_old
            Case 1480
                rbMTUVal.Checked = True
                cbMTUVal.SelectedIndex = 2
                txtMTU.Text = mtu_old
            Case 1492
                rbMTUVal.Checked = True
                cbMTUVal.SelectedIndex = 3
                txtMTU.Text = mtu_old
            Case 1500
                rbMTUVal.Checked = True
                cbMTUVal.SelectedIndex = 4
                txtMTU.Text = mtu_old
            Case Else
                rbMTUCustom.Checked = True
                txtMTU.Text = mtu_old
        End Select

        'we have obtained a valid mtu for this statup. at the moment, we are NOT saving mtu to viewSet, but will do later after 
        'checking if the user has done modifications.

        Dim mss As Double
        mss = mySet.TcpRecvSegmentSize.getValue
        If mss < 0 Then
            txtMSS.Text = ""
        Else
            txtMSS.Text = mss
        End If


        Dim mtu_dots_old, mss_dots_old, rwin_old, ttl_old As Double
        Dim rwin As Double
        Dim rwinGlobal As Double
        Dim rwinAdapter As Double
        ' The window size shown is the smallest non-negative value among the global maximum, the
        ' TcpWindowSize value and the adapter value, with negatives counting as unset. Example:
        ' global 64240, TcpWindowSize 17520 and adapter -1 give 17520; if all three are negative
        ' the global value is kept.
        rwinGlobal = mySet.GlobalMaxTcpWindowSize.getValue
        rwinAdapter = mySet.TcpWindowSize.getValue
        customAdapterVar = -1

        If (currentAdapter IsNot Nothing) Then
            customAdapterVar = currentAdapter.AdapterSettings.TcpWindowSizeAdapter.getValue
        End If

        If (rwinAdapter >= 0 And (rwinGlobal < 0 Or rwinAdapter < rwinGlobal)) Then
            rwinGlobal = rwinAdapter
        End If

        If (customAdapterVar >= 0 And (rwinGlobal < 0 Or customAdapterVar < rwinGlobal)) Then
            rwinGlobal = customAdapterVar
        End If

        rwin_old = rwinGlobal

        ' Each listed size maps to a fixed combo index from 0 to 15, so the combo items must stay
        ' in exactly this ascending order for an index to point at the same number.
        Select Case (rwin_old)
            Case -2
                rbRWINDefault.Checked = True
                txtRWIN.Text = ""
            Case -1
                rbRWINDefault.Checked = True
                txtRWIN.Text = ""
            Case 4288
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 0
                txtRWIN.Text = rwin_old
            Case 5840
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 1
                txtRWIN.Text = rwin_old
            Case 11680
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 2
                txtRWIN.Text = rwin_old
            Case 16616
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 3
                txtRWIN.Text = rwin_old
            Case 17520
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 4
                txtRWIN.Text = rwin_old
            Case 23360
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 5
                txtRWIN.Text = rwin_old
            Case 24820
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 6
                txtRWIN.Text = rwin_old
            Case 32120
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 7
                txtRWIN.Text = rwin_old
            Case 40880
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 8
                txtRWIN.Text = rwin_old
            Case 48180
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 9
                txtRWIN.Text = rwin_old
            Case 61568
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 10
                txtRWIN.Text = rwin_old
            Case 64240
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 11
                txtRWIN.Text = rwin_old
            Case 128480
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 12
                txtRWIN.Text = rwin_old
            Case 256960
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 13
                txtRWIN.Text = rwin_old
            Case 513920
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 14
                txtRWIN.Text = rwin_old
            Case 1027840
                rbRWINVal.Checked = True
                cbRWINVal.SelectedIndex = 15
                txtRWIN.Text = rwin_old
            Case Else
                rbRWINCustom.Checked = True
                txtRWIN.Text = rwin_old
        End Select

        'we have obtained a valid ttl for this statup. at the moment, we are NOT saving ttl to viewSet, but will do later after 
        'checking if the user has done modifications.

        Dim ttl As Double
        ' Only 32, 64 and 128 select the three preset radio buttons. Every other value, -1
        ' included, selects custom and is written unchanged into the text box.
        ttl = mySet.DefaultTTL.getValue
        Select Case ttl
            Case 32
                rbTTL1.Checked = True
            Case 64
                rbTTL2.Checked = True
            Case 128
                rbTTL3.Checked = True
            Case Else
                rbTTLCustom.Checked = True
        End Select
        txtTTL.Text = ttl


        Dim pmtubhd_old, pmtud_old As Double
        pmtubhd_old = mySet.EnablePMTUBHDetect.getValue
        pmtud_old = mySet.EnablePMTUDiscovery.getValue
        ' Only a stored 1 counts as enabled; 0, negatives and any other number all leave the check
        ' box cleared.
        If pmtubhd_old <> 1 Then
            pmtubhd_old = 0
        End If
        If pmtud_old <> 1 Then
            pmtud_old = 0
        End If
        ckBHD.Checked = Not (pmtubhd_old = 0)
        ckAD.Checked = Not (pmtud_old = 0)


        Dim sack_old, maxdup_old, tcp1323_old As Double

        sack_old = mySet.SackOpts.getValue
        maxdup_old = mySet.TcpMaxDupAcks.getValue
        If sack_old <> 1 Then
            sack_old = 0
        End If

        If maxdup_old < 1 Or maxdup_old > 3 Then
            maxdup_old = 2
        End If

        ckSACK.Checked = Not (sack_old = 0)
        numMaxDupAck.Value = maxdup_old

        tcp1323_old = mySet.Tcp1323Opts.getValue
        ' The value is read as two flags: 1 turns on window scaling, 2 turns on timestamps and 3
        ' turns on both; anything outside 0 to 3 shows both off.
        If tcp1323_old < 0 Or tcp1323_old > 3 Then
            tcp1323_old = 0
        End If

        Select Case tcp1323_old
            Case 0
                ckTCP1323WS.Checked = False
                ckTCP1323Timestamps.Checked = False
            Case 1
                ckTCP1323WS.Checked = True
                ckTCP1323Timestamps.Checked = False
            Case 2
                ckTCP1323WS.Checked = False
                ckTCP1323Timestamps.Checked = True
            Case 3
                ckTCP1323WS.Checked = True
                ckTCP1323Timestamps.Checked = True
        End Select

        Dim keepalivetime_old As Double
        keepalivetime_old = mySet.KeepAliveTime.getValue
        ' An unset value is shown as 7200000 with the default option, so an unset value and an
        ' explicit 7200000 look the same on screen.
        If keepalivetime_old < 0 Then
            keepalivetime_old = 7200000
        End If
        If (keepalivetime_old = 7200000) Then
            rbKATDefault.Checked = True
        Else
            rbKATCustom.Checked = True
        End If
        txtKeepAliveTime.Text = keepalivetime_old

        Dim sessionkeepalive_old As Double
        sessionkeepalive_old = mySet.SessionKeepAlive.getValue
        If sessionkeepalive_old < 0 Then
            sessionkeepalive_old = 3600000
        End If
        If (sessionkeepalive_old = 3600000) Then
            rbSKADefault.Checked = True
        Else
            rbSKACustom.Checked = True
        End If
        txtSessionKeepAlive.Text = sessionkeepalive_old

        Dim MaxConnectionsPerServer_old As Double
        Dim MaxConnectionsPer1_0Server_old As Double
        MaxConnectionsPerServer_old = mySet.MaxConnectionsPerServer.getValue
        MaxConnectionsPer1_0Server_old = mySet.MaxConnectionsPer1_0Server.getValue
        If MaxConnectionsPerServer_old < 0 Then
            txtMCPS.Text = ""
        Else
            txtMCPS.Text = MaxConnectionsPerServer_old
        End If
        If MaxConnectionsPer1_0Server_old < 0 Then
            txtMCPS10.Text = ""
        Else
            txtMCPS10.Text = MaxConnectionsPer1_0Server_old
        End If


        Dim DefaultTOSValue_new, DisableUserTOSSetting_new As Double
        Dim NonBestEffortLimit As Double
        Dim nonBestEffortLimitAdapter As Double


        DefaultTOSValue_new = mySet.DefaultTOSValue.getValue
        DisableUserTOSSetting_new = mySet.DisableUserTOSSetting.getValue

        NonBestEffortLimit = mySet.NonBestEffortLimit.getValue

        nonBestEffortLimitAdapter = -1
        If (currentAdapter IsNot Nothing) Then
            nonBestEffortLimitAdapter = currentAdapter.AdapterSettings.NonBestEffortLimitAdapter.getValue
        End If


        If DefaultTOSValue_new < 0 Then
            txtDefaultTOSVal.Text = ""
        Else
            txtDefaultTOSVal.Text = DefaultTOSValue_new
        End If

        If DisableUserTOSSetting_new = 1 Then
            ckDisableUserTOSSetting.Checked = True
        Else
            ckDisableUserTOSSetting.Checked = False
        End If

        ' The adapter limit replaces the global one only when it is greater than zero. Example:
        ' global 20 with adapter 0 shows 20, while adapter 30 shows 30.
        If nonBestEffortLimitAdapter > 0 Then
            NonBestEffortLimit = nonBestEffortLimitAdapter
        End If

        If NonBestEffortLimit < 0 Then
            txtNonBestEffortLimit.Text = ""
        Else
            txtNonBestEffortLimit.Text = NonBestEffortLimit
        End If


        'SRVNETWORKS

        Dim LANBrowsing_new As Double

        LANBrowsing_new = mySet.LANBrowsing.getValue

        ' This check box works in the reverse sense to the others: it is checked when the stored
        ' value is negative (unset) and cleared for any stored number, 0 included.
        If LANBrowsing_new < 0 Then
            ckLANBrowseSpeed.Checked = True
        Else
            ckLANBrowseSpeed.Checked = False
        End If


        'SRVSIZE
        Dim SizReqBuf_new As Double
        SizReqBuf_new = mySet.SizReqBuf.getValue

        If SizReqBuf_new < 0 Then
            txtSizReqBuf.Text = ""
        Else
            txtSizReqBuf.Text = SizReqBuf_new
        End If

        ' Tcpip   
        Dim HostsPriority_new, LocalPriority_new, DnsPriority_new, NetbtPriority_new As Double

        HostsPriority_new = mySet.HostsPriority.getValue
        LocalPriority_new = mySet.LocalPriority.getValue
        DnsPriority_new = mySet.DnsPriority.getValue
        NetbtPriority_new = mySet.NetbtPriority.getValue

        If HostsPriority_new < 0 Then
            txtPriorityH.Text = ""
        Else
            txtPriorityH.Text = HostsPriority_new
        End If
        If LocalPriority_new < 0 Then
            txtPriorityL.Text = ""
        Else
            txtPriorityL.Text = LocalPriority_new
        End If
        If DnsPriority_new < 0 Then
            txtPriorityD.Text = ""
        Else
            txtPriorityD.Text = DnsPriority_new
        End If
        If NetbtPriority_new < 0 Then
            txtPriorityN.Text = ""
        Else
            txtPriorityN.Text = NetbtPriority_new
        End If


        Dim BcastNameQueryCount_new, BcastQueryTimeout_new, CacheTimeout_new As Double

        BcastNameQueryCount_new = mySet.BcastNameQueryCount.getValue
        BcastQueryTimeout_new = mySet.BcastQueryTimeout.getValue
        CacheTimeout_new = mySet.CacheTimeout.getValue

        If BcastNameQueryCount_new < 0 Then
            txtBcastNQC.Text = ""
        Else
            txtBcastNQC.Text = BcastNameQueryCount_new
        End If
        If BcastQueryTimeout_new < 0 Then
            txtBcastQT.Text = ""
        Else
            txtBcastQT.Text = BcastQueryTimeout_new
        End If
        If CacheTimeout_new < 0 Then
            txtBcastCT.Text = ""
        Else
            txtBcastCT.Text = CacheTimeout_new
        End If


        Dim MaxNegativeCacheTtl_new, NegativeSOACacheTime_new, NetFailureCacheTime_new As Double

        MaxNegativeCacheTtl_new = mySet.MaxNegativeCacheTtl.getValue
        NegativeSOACacheTime_new = mySet.NegativeSOACacheTime.getValue
        NetFailureCacheTime_new = mySet.NetFailureCacheTime.getValue

        If MaxNegativeCacheTtl_new < 0 Then
            txtMaxNegativeCacheTtl.Text = ""
        Else
            txtMaxNegativeCacheTtl.Text = MaxNegativeCacheTtl_new
        End If
        If NegativeSOACacheTime_new < 0 Then
            txtNegativeSOACacheTime.Text = ""
        Else
            txtNegativeSOACacheTime.Text = NegativeSOACacheTime_new
        End If
        If NetFailureCacheTime_new < 0 Then
            txtNetFailureCacheTime.Text = ""
        Else
            txtNetFailureCacheTime.Text = NetFailureCacheTime_new
        End If



    End Sub

    Private Sub UpdateUI()    'Modifies the interface according to the values of the Settings array

        Show_Settings_in_ListView()


        'This is a generic routine called everytime a new adapter is selected:
        Dim mySet As GlobalSettings = viewSet.Clone()
        ' Every value below is read from this clone of viewSet, so the Update_viewSet calls
        ' further down change viewSet without altering what later sections read.
        Dim currentAdapter As NetworkAdapter = Nothing
        Dim j As Integer
        ' Combo entries 0 and 1 never pick an adapter. From index 2 on, the adapter is found by
        ' matching the combo text against each AdapterName, and the first match wins. With no
        ' match, currentAdapter stays Nothing and every adapter-level value below reads as -1.
        If comboAdapters.SelectedIndex >= 2 Then
            For j = 0 To mySet.AdaptersNumber - 1
                If comboAdapters.Text = mySet.NetworkAdapters(j).AdapterName Then
                    currentAdapter = mySet.NetworkAdapters(j)
                    Exit For
                End If
            Next
        End If

        'CUSTOMIZE UI TO REFLECT CURRENT SETTINGS:


        'these vars are internal to make updateUI more complex, but they have no wider interest
        'They should not be updated in the viewSet 
        Dim customVar As Double
        Dim customInternetVar As Double
        Dim customAdapterVar As Double

        Dim i As Integer
        Dim can_set_default As Boolean


        'MTU DETECTION
        Dim mtu As Double

        Dim mtu_old As Double
        Dim adapterMTU As Double

        ' Same two-step fallback as the old routine. Example: ProtocolMTU -1, InternetMTU 1492 and
        ' adapter MTU -1 fail the first test because -1 differs from 1492; the negative protocol
        ' value then becomes 1492 and the second fallback is skipped. If all three values are
        ' negative, the adapter's -1 wins and the automatic option is shown.
        mtu_old = mySet.ProtocolMTU.getValue
        customInternetVar = mySet.InternetMTU.getValue  ' the default mtu for current internet (obtained from testing connection)
        adapterMTU = -1

        If (currentAdapter IsNot Nothing) Then
            adapterMTU = currentAdapter.AdapterSettings.MTU.getValue
        End If

        If (mtu_old = customInternetVar And adapterMTU = customInternetVar) Then
            'ignore
        Else
            If (mtu_old < 0) Then
                mtu_old = customInternetVar
            End If

            If (mtu_old < 0) Then
                mtu_old = adapterMTU
            End If
        End If


        ' Both -1 and -2 show automatic with an empty box. Any other value, other negatives
        ' included, is searched for in cbMTUVal and the first equal item is selected. The
        ' comparison with each item is late bound, so an item holding the number or its text both
        ' match.
        Select Case (mtu_old)
            Case -2
                rbMTUAuto.Checked = True
                txtMTU.Text = ""
            Case -1
                rbMTUAuto.Checked = True
                txtMTU.Text = ""
            Case Else
                can_set_default = False
                For i = 0 To cbMTUVal.Items.Count - 1
                    If (mtu_old = cbMTUVal.Items(i)) Then
                        rbMTUVal.Checked = True
                        cbMTUVal.SelectedIndex = i
                        txtMTU.Text = mtu_old
                        can_set_default = True
                        Exit For
                    End If
                Next
                ' With no equal item, the value goes to the custom option and text box, and the
                ' combo keeps whatever selection it had before.
                If (can_set_default = False) Then
                    rbMTUCustom.Checked = True
                    txtMTU.Text = mtu_old
                End If

        End Select
        ' The resolved value is stored into viewSet even when it is -1 or -2. A value taken from
        ' the internet or adapter fallback can therefore make viewSet differ from currentSet and
        ' enable the apply button at the end.
        Update_viewSet("MTU", mtu_old)

        'we have obtained a valid mtu for this statup. at the moment, we are NOT saving mtu to viewSet, but will do later after 
        'checking if the user has done modifications.


        Dim mss_old As Double
        ' Here and in most sections below, a negative stored value means unset and is shown as an
        ' empty text box.
        mss_old = mySet.TcpRecvSegmentSize.getValue
        If mss_old < 0 Then
            txtMSS.Text = ""
        Else
            txtMSS.Text = mss_old
        End If


        Dim mtu_dots_old, mss_dots_old, rwin_old, ttl_old As Double
        Dim rwin As Double
        Dim rwinGlobal As Double
        Dim rwinAdapter As Double
        ' Picks the smallest non-negative value among the global maximum, TcpWindowSize and the
        ' adapter window; a negative global is replaced by the first non-negative candidate.
        ' Example: global -1, TcpWindowSize 64240 and adapter 17520 give 64240 after the first
        ' test and 17520 after the second.
        rwinGlobal = mySet.GlobalMaxTcpWindowSize.getValue
        rwinAdapter = mySet.TcpWindowSize.getValue
        customAdapterVar = -1
        If (currentAdapter IsNot Nothing) Then
            customAdapterVar = currentAdapter.AdapterSettings.TcpWindowSizeAdapter.getValue
        End If

        If (rwinAdapter >= 0 And (rwinGlobal < 0 Or rwinAdapter < rwinGlobal)) Then
            rwinGlobal = rwinAdapter
        End If
        If (customAdapterVar >= 0 And (rwinGlobal < 0 Or customAdapterVar < rwinGlobal)) Then
            rwinGlobal = customAdapterVar
        End If

        rwin_old = rwinGlobal
        ' Same mapping as MTU: -1 or -2 shows the default option, a value equal to a cbRWINVal
        ' item selects that item, and anything else becomes custom with the number in the text
        ' box.
        Select Case (rwin_old)
            Case -2
                rbRWINDefault.Checked = True
                txtRWIN.Text = ""
            Case -1
                rbRWINDefault.Checked = True
                txtRWIN.Text = ""
            Case Else
                can_set_default = False
                For i = 0 To cbRWINVal.Items.Count - 1
                    If (rwin_old = cbRWINVal.Items(i)) Then
                        rbRWINVal.Checked = True
                        cbRWINVal.SelectedIndex = i
                        txtRWIN.Text = rwin_old
                        can_set_default = True
                        Exit For
                    End If
                Next
                If (can_set_default = False) Then
                    rbRWINCustom.Checked = True
                    txtRWIN.Text = rwin_old
                End If

        End Select
        ' Like MTU, this is stored even when it is -1 or -2, and it is the combined minimum rather
        ' than any single source value.
        Update_viewSet("RWIN", rwin_old)

        'we have obtained a valid ttl for this statup. at the moment, we are NOT saving ttl to viewSet, but will do later after 
        'checking if the user has done modifications.

        Dim ttl As Double
        ttl = mySet.DefaultTTL.getValue
        ttl_old = ttl

        ' A value of -1 is shown as the 128 preset but, unlike every other case, is not written
        ' back, so viewSet keeps -1 for TTL. Other negatives fall through to custom and are
        ' written back as they are.
        Select Case ttl_old
            Case -1
                rbTTL3.Checked = True
                txtTTL.Text = "128"
            Case 32
                rbTTL1.Checked = True
                txtTTL.Text = ttl_old
                Update_viewSet("TTL", ttl_old)
            Case 64
                rbTTL2.Checked = True
                txtTTL.Text = ttl_old
                Update_viewSet("TTL", ttl_old)
            Case 128
                rbTTL3.Checked = True
                txtTTL.Text = ttl_old
                Update_viewSet("TTL", ttl_old)
            Case Else
                rbTTLCustom.Checked = True
                txtTTL.Text = ttl_old
                Update_viewSet("TTL", ttl_old)
        End Select


        Dim pmtubhd_old, pmtud_old As Double
        pmtubhd_old = mySet.EnablePMTUBHDetect.getValue
        pmtud_old = mySet.EnablePMTUDiscovery.getValue
        ' Only a stored 1 turns a check box on; every other value shows it off.
        If pmtubhd_old <> 1 Then
            pmtubhd_old = 0
        End If
        If pmtud_old <> 1 Then
            pmtud_old = 0
        End If
        ckBHD.Checked = Not (pmtubhd_old = 0)
        ckAD.Checked = Not (pmtud_old = 0)


        Dim sack_old, maxdup_old, tcp1323_old As Double

        sack_old = mySet.SackOpts.getValue
        maxdup_old = mySet.TcpMaxDupAcks.getValue
        If sack_old <> 1 Then
            sack_old = 0
        End If

        ' Values outside 1 to 3, including the -1 used for unset, are shown as 2 before they reach
        ' numMaxDupAck, so the control only ever receives 1, 2 or 3.
        If maxdup_old < 1 Or maxdup_old > 3 Then
            maxdup_old = 2
        End If

        ckSACK.Checked = Not (sack_old = 0)
        numMaxDupAck.Value = maxdup_old

        tcp1323_old = mySet.Tcp1323Opts.getValue
        ' The value is read as two flags: 1 means window scaling, 2 means timestamps and 3 means
        ' both. Out-of-range values, including unset negatives, show both boxes cleared.
        If tcp1323_old < 0 Or tcp1323_old > 3 Then
            tcp1323_old = 0
        End If

        Select Case tcp1323_old
            Case 0
                ckTCP1323WS.Checked = False
                ckTCP1323Timestamps.Checked = False
            Case 1
                ckTCP1323WS.Checked = True
                ckTCP1323Timestamps.Checked = False
            Case 2
                ckTCP1323WS.Checked = False
                ckTCP1323Timestamps.Checked = True
            Case 3
                ckTCP1323WS.Checked = True
                ckTCP1323Timestamps.Checked = True
        End Select


        Dim keepalivetime_old As Double
        keepalivetime_old = mySet.KeepAliveTime.getValue
        ' An unset value is shown as 7200000 with the default radio button. A stored 7200000 also
        ' selects default, so only other values select custom.
        If keepalivetime_old < 0 Then
            keepalivetime_old = 7200000
        End If
        If (keepalivetime_old = 7200000) Then
            rbKATDefault.Checked = True
        Else
            rbKATCustom.Checked = True
        End If
        txtKeepAliveTime.Text = keepalivetime_old

        Dim sessionkeepalive_old As Double
        sessionkeepalive_old = mySet.SessionKeepAlive.getValue
        ' Same rule as the keep-alive time, with 3600000 as the value shown for unset and treated
        ' as default.
        If sessionkeepalive_old < 0 Then
            sessionkeepalive_old = 3600000
        End If
        If (sessionkeepalive_old = 3600000) Then
            rbSKADefault.Checked = True
        Else
            rbSKACustom.Checked = True
        End If
        txtSessionKeepAlive.Text = sessionkeepalive_old

        Dim MaxConnectionsPerServer_old As Double
        Dim MaxConnectionsPer1_0Server_old As Double
        MaxConnectionsPerServer_old = mySet.MaxConnectionsPerServer.getValue
        MaxConnectionsPer1_0Server_old = mySet.MaxConnectionsPer1_0Server.getValue
        If MaxConnectionsPerServer_old < 0 Then
            txtMCPS.Text = ""
        Else
            txtMCPS.Text = MaxConnectionsPerServer_old
        End If
        If MaxConnectionsPer1_0Server_old < 0 Then
            txtMCPS10.Text = ""
        Else
            txtMCPS10.Text = MaxConnectionsPer1_0Server_old
        End If


        Dim DefaultTOSValue_new, DisableUserTOSSetting_new As Double
        Dim NonBestEffortLimit As Double
        Dim nonBestEffortLimitAdapter As Double


        DefaultTOSValue_new = mySet.DefaultTOSValue.getValue
        DisableUserTOSSetting_new = mySet.DisableUserTOSSetting.getValue

        NonBestEffortLimit = mySet.NonBestEffortLimit.getValue

        ' Stays -1 without an adapter, which fails the greater-than-zero test below, so the global
        ' limit is shown.
        nonBestEffortLimitAdapter = -1
        If (currentAdapter IsNot Nothing) Then
            nonBestEffortLimitAdapter = currentAdapter.AdapterSettings.NonBestEffortLimitAdapter.getValue
        End If


        If DefaultTOSValue_new < 0 Then
            txtDefaultTOSVal.Text = ""
        Else
            txtDefaultTOSVal.Text = DefaultTOSValue_new
        End If

        ' Only exactly 1 checks the box; unset and every other number clear it.
        If DisableUserTOSSetting_new = 1 Then
            ckDisableUserTOSSetting.Checked = True
        Else
            ckDisableUserTOSSetting.Checked = False
        End If

        ' The adapter value replaces the global limit only when it is strictly positive. An
        ' adapter value of 0 therefore leaves the global value on screen.
        If nonBestEffortLimitAdapter > 0 Then
            NonBestEffortLimit = nonBestEffortLimitAdapter
        End If

        If NonBestEffortLimit < 0 Then
            txtNonBestEffortLimit.Text = ""
        Else
            txtNonBestEffortLimit.Text = NonBestEffortLimit
        End If


        'SRVNETWORKS

        Dim LANBrowsing_new As Double

        LANBrowsing_new = mySet.LANBrowsing.getValue

        ' Reversed sense compared with the other check boxes: the box is checked when the stored
        ' value is negative (unset) and cleared for any stored number, 0 included.
        If LANBrowsing_new < 0 Then
            ckLANBrowseSpeed.Checked = True
        Else
            ckLANBrowseSpeed.Checked = False
        End If


        'SRVSIZE
        Dim SizReqBuf_new As Double
        SizReqBuf_new = mySet.SizReqBuf.getValue

        If SizReqBuf_new < 0 Then
            txtSizReqBuf.Text = ""
        Else
            txtSizReqBuf.Text = SizReqBuf_new
        End If

        ' Tcpip   
        Dim HostsPriority_new, LocalPriority_new, DnsPriority_new, NetbtPriority_new As Double

        HostsPriority_new = mySet.HostsPriority.getValue
        LocalPriority_new = mySet.LocalPriority.getValue
        DnsPriority_new = mySet.DnsPriority.getValue
        NetbtPriority_new = mySet.NetbtPriority.getValue

        If HostsPriority_new < 0 Then
            txtPriorityH.Text = ""
        Else
            txtPriorityH.Text = HostsPriority_new
        End If
        If LocalPriority_new < 0 Then
            txtPriorityL.Text = ""
        Else
            txtPriorityL.Text = LocalPriority_new
        End If
        If DnsPriority_new < 0 Then
            txtPriorityD.Text = ""
        Else
            txtPriorityD.Text = DnsPriority_new
        End If
        If NetbtPriority_new < 0 Then
            txtPriorityN.Text = ""
        Else
            txtPriorityN.Text = NetbtPriority_new
        End If


        Dim BcastNameQueryCount_new, BcastQueryTimeout_new, CacheTimeout_new As Double

        BcastNameQueryCount_new = mySet.BcastNameQueryCount.getValue
        BcastQueryTimeout_new = mySet.BcastQueryTimeout.getValue
        CacheTimeout_new = mySet.CacheTimeout.getValue

        If BcastNameQueryCount_new < 0 Then
            txtBcastNQC.Text = ""
        Else
            txtBcastNQC.Text = BcastNameQueryCount_new
        End If
        If BcastQueryTimeout_new < 0 Then
            txtBcastQT.Text = ""
        Else
            txtBcastQT.Text = BcastQueryTimeout_new
        End If
        If CacheTimeout_new < 0 Then
            txtBcastCT.Text = ""
        Else
            txtBcastCT.Text = CacheTimeout_new
        End If


        Dim MaxNegativeCacheTtl_new, NegativeSOACacheTime_new, NetFailureCacheTime_new As Double

        MaxNegativeCacheTtl_new = mySet.MaxNegativeCacheTtl.getValue
        NegativeSOACacheTime_new = mySet.NegativeSOACacheTime.getValue
        NetFailureCacheTime_new = mySet.NetFailureCacheTime.getValue

        If MaxNegativeCacheTtl_new < 0 Then
            txtMaxNegativeCacheTtl.Text = ""
        Else
            txtMaxNegativeCacheTtl.Text = MaxNegativeCacheTtl_new
        End If
        If NegativeSOACacheTime_new < 0 Then
            txtNegativeSOACacheTime.Text = ""
        Else
            txtNegativeSOACacheTime.Text = NegativeSOACacheTime_new
        End If
        If NetFailureCacheTime_new < 0 Then
            txtNetFailureCacheTime.Text = ""
        Else
            txtNetFailureCacheTime.Text = NetFailureCacheTime_new
        End If

        ' Placed after all the Update_viewSet calls, so the comparison, made with the = operator
        ' of GlobalSettings, sees the values written back above.
        If viewSet = currentSet Then
            btApplyChanges.Enabled = False
        Else
            btApplyChanges.Enabled = True
        End If

        ' Repaints every control changed above in one pass before focus is moved to TabControl.
        Me.Refresh()

        TabControl.Select()

    End Sub

    ''' <summary>
    ''' Runs Check_Activation on the first display of the form. The handler is detached first so
    ''' later Shown events do not repeat the check, and the form is repainted so it is visible
    ''' before the check runs.
    ''' </summary>
    Private Sub DaldaDor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        RemoveHandler Me.Shown, AddressOf DaldaDor_Shown
        Me.Refresh()
        Check_Activation()
    End Sub

    ''' <summary>
    ''' Encrypts printable ASCII by shifting each character by an amount drawn from the VB Rnd
    ''' sequence seeded with the password hash. Characters outside 32 to 126 are dropped, so the
    ''' output can be shorter than the input and contains only printable characters. Decipher
    ''' reverses it with the same password.
    ''' </summary>
    Private Function Cipher(ByVal password As String, ByVal from_text As String) As String
        Dim this_char As Integer : Dim i As Integer
        Dim rand_num As Long
        Dim encoded_text As String
        Dim numeric_pwd As Long

        encoded_text = ""
        numeric_pwd = NumericPassword(password)
        ' Calling Rnd with a negative argument and then Randomize with a number restarts the
        ' generator at a fixed point, so the same password always yields the same shift sequence
        ' here and in Decipher. Example: 'A' is 65 and becomes 33; with a shift of 70, (33 + 70)
        ' Mod 95 = 8, plus 32 gives 40, the character '('.
        Rnd(-1)
        Randomize(numeric_pwd)
        ' encrypt each character in the text:
        For i = 1 To Len(from_text)
            ' get the next character:
            this_char = Asc(Mid$(from_text, i, 1))

            ' if it's not a printable character, ignore it:
            ' (ASCII codes from 32="space" to 126="~")
            If (this_char >= 32) And (this_char <= 126) Then
                ' shift printable characters down to start at zero:
                this_char = this_char - 32

                ' randomly shift character,
                ' using a shift amount between 0 and 95:
                rand_num = Int(96 * Rnd)
                ' modulo 95--allow characters to shift no more
                ' than 95 over; shift back up to place in range
                ' 32 to 126:
                this_char = ((this_char + rand_num) Mod 95) + 32

                ' append shifted character to cipher text:
                encoded_text = encoded_text & Chr(this_char)
            End If
        Next i
        ' The shared Rnd state has been advanced once per printable character, so any later Rnd
        ' call elsewhere continues from this password-seeded sequence.
        Return encoded_text
    End Function

    ''' <summary>
    ''' Reverses Cipher. Because cipher text holds only printable characters, this draws exactly as
    ''' many shifts as Cipher did, in the same order, given the same password. A different password
    ''' yields printable but wrong text rather than an error.
    ''' </summary>
    Friend Function Decipher(ByVal password As String, ByVal from_text As String) As String
        Dim this_char As Integer : Dim i As Integer
        Dim rand_num As Long
        Dim decoded_text As String
        Dim numeric_pwd As Long

        decoded_text = ""
        numeric_pwd = NumericPassword(password)
        Rnd(-1)
        Randomize(numeric_pwd)

        ' decrypt each character in the text:
        For i = 1 To Len(from_text)
            ' get the next character:
            this_char = Asc(Mid$(from_text, i, 1))

            ' if it's not a printable character, ignore it:
            ' (ASCII codes from 32="space" to 126="~")
            If (this_char >= 32) And (this_char <= 126) Then
                ' shift printable characters down to start at zero:
                this_char = this_char - 32

                ' randomly shift character,
                ' using a shift amount between 0 and 95:
                rand_num = Int(96 * Rnd)
                ' modulo 95--allow characters to shift no more
                ' than 95 over; shift back up to place in range
                ' 32 to 126:
                this_char = (this_char - rand_num) Mod 95
                ' The VB Mod operator keeps the sign of the dividend, so a negative difference
                ' needs 95 added. Example from Cipher: 40 becomes 8; 8 - 70 = -62, which Mod 95
                ' leaves at -62; adding 95 gives 33, and adding 32 gives 65, the original 'A'.
                If this_char < 0 Then
                    this_char = this_char + 95
                End If

                ' shift character back up to original range:
                this_char = this_char + 32

                ' append shifted character to cipher text:
                decoded_text = decoded_text & Chr(this_char)
            End If
        Next i
        Return decoded_text
    End Function

    ''' <summary>
    ''' Folds the password into a Long seed. Each character code is XORed in twice, shifted left by
    ''' two counters, one advancing by 7 modulo 19 and the other by 13 modulo 23, so characters at
    ''' different positions land on different bits. The shift pairs run (0,0), (7,13), (14,3),
    ''' (2,16) and so on.
    ''' </summary>
    Private Function NumericPassword(ByVal password As String) As Long
        Dim asc_val As Long : Dim hash As Long : Dim i As Integer
        Dim shift1 As Long : Dim shift2 As Long
        For i = 1 To Len(password)
            asc_val = Asc(Mid$(password, i, 1))
            ' The result of 2 ^ shift is a Double, so the product is converted back to Long for
            ' Xor. The largest shift reached is 22, and even a character code of 255 gives 255 *
            ' 2^22, which is below 2^30 and fits easily.
            hash = (hash Xor (asc_val * 2 ^ shift1))
            hash = (hash Xor (asc_val * 2 ^ shift2))
            shift1 = (shift1 + 7) Mod 19
            shift2 = (shift2 + 13) Mod 23
        Next i
        NumericPassword = hash
        Return NumericPassword
    End Function

    ' serial № retriever
    Public Function GetSerialNumber(ByRef driveLetter As String) As String

        ' Setup the arguments
        driveLetter = driveLetter & ":\\"
        ' The drive letter is passed ByRef and the suffix is appended to the caller's own
        ' variable, so a caller that reuses it afterwards sees "C:\\" rather than "C".
        Dim volumeOk As Boolean
        Dim Serial As Integer
        ' These 255-character buffers are filled in place by GetVolumeInformation, and their
        ' lengths, passed alongside, tell it how much it may write.
        Dim VolumeName As String = New String(Chr(0), 255)
        Dim FileSystem As String = New String(Chr(0), 255)

        volumeOk = GetVolumeInformation(driveLetter, VolumeName, Len(VolumeName), _
                               Serial, 0, 0, FileSystem, Len(FileSystem))

        ' The serial is returned as hex without leading zeros. A serial with the top bit set is
        ' negative as an Integer, and after widening to Long, Hex prints it with 16 digits instead
        ' of 8.
        Return Hex(CLng(Serial)).Trim()

    End Function

    ''' <summary>
    ''' Downloads a URL as text over HTTP 1.0, optionally through a proxy and optionally as a form
    ''' POST. Up to three attempts are made when a WebException occurs, and an empty string is
    ''' returned after the third failure or on any other exception.
    ''' </summary>
    Public Function GetPage(ByVal webAddress As String, Optional ByVal proxyUrl As String = "", Optional ByVal TIMEOUT As Integer = 30000, Optional ByVal postData As String = "") As String
        Dim Retries As Integer = 0
        Try
            While Retries < 3
                Try
                    Dim Request As HttpWebRequest = HttpWebRequest.Create(webAddress)
                    Request.KeepAlive = False
                    Request.Timeout = TIMEOUT
                    ' An empty proxyUrl installs a WebProxy with no address, which sends the
                    ' request directly instead of through any system proxy. A given proxy is
                    ' bypassed for local addresses because of the True argument.
                    If proxyUrl = "" Then
                        Request.Proxy = New WebProxy()
                    Else
                        Request.Proxy = New WebProxy(proxyUrl, True)
                    End If
                    Request.AllowAutoRedirect = True
                    Request.ProtocolVersion = HttpVersion.Version10
                    Request.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Win32)"

                    ' Any non-empty postData switches the request to POST. The body is written and
                    ' the writer closed before GetResponse is called, so the declared length must
                    ' match what WriteLine actually sends.
                    If postData <> "" Then
                        Request.Method = "POST" 'Use post method
                        Request.ContentType = "application/x-www-form-urlencoded" 'Set content type
                        Request.ContentLength = postData.Length + 2 'Set content length with some extra for the line break that WriteLine adds
                        Dim sw As New StreamWriter(Request.GetRequestStream())
                        sw.WriteLine(postData) 'Send the post data
                        sw.Close()
                    End If


                    ' TIMEOUT applies to this call. A timeout or an HTTP error status raises a
                    ' WebException that counts as one attempt, so an unreachable host can take up
                    ' to three times TIMEOUT, 90 seconds with the default.
                    Dim Response As WebResponse = Request.GetResponse()
                    Retries = 0
                    Dim r As StreamReader = New StreamReader(Response.GetResponseStream)
                    Return r.ReadToEnd
                Catch ex As WebException
                    ' Only WebException is retried. Any other exception, such as a malformed
                    ' address rejected by Create, leaves the loop at once through the outer Catch.
                    Retries = Retries + 1
                End Try
            End While
        Catch ex As Exception
        End Try
        ' Reached after three WebExceptions or any other exception, in which case the result is
        ' the empty string.
        Return ""
    End Function

#End Region

End Class
