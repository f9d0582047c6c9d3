' Builds TCP/IP tuning sets from the form's choices and stores both those sets and the program's
' own preferences in the registry. Compute_Optimization picks MTU from the connection type,
' derives MSS and a window size from it per optimization mode, and packs about thirty values into
' a GlobalSettings whose adapters get the same MTU, window and NonBestEffortLimit.
' S_WindowsDefaults builds the matching set with every value at -1. Check_First_Run rewrites the
' Run entry, reads the 1st flag and, on a first run, snapshots the current settings to the
' OriginalSettings registry subkey and a .scs file through the two Save_Settings_To routines.
' Application_Settings_Load and Application_Settings_Save round-trip preferences under
' ProgramRegistryKey, which has to be set before any of these run because every path is built from
' it.
Imports Microsoft.Win32
Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

#Region "General Declarations"

    ''' <summary>
    ''' Full registry key path, hive included, as My.Computer.Registry.GetValue and SetValue expect.
    ''' Every preference, the 1st flag and each saved settings set live under it or its subkeys.
    ''' Nothing in this file assigns it, so it must hold a value before any method here runs.
    ''' </summary>
    Public Shared ProgramRegistryKey As String
    ''' <summary>
    ''' Set by Check_First_Run. It is True when the key or its 1st value is missing, or when the
    ''' stored value is nonzero.
    ''' </summary>
    Public Shared FIRST_RUN As Boolean
#Region "Application Settings"
    ''' <summary>
    ''' Nested holder for shared state. StatusString is one string for the whole process, reached as
    ''' DaldaDor.Global_Variables.StatusString without a form instance.
    ''' </summary>
    Public Class Global_Variables
        Public Shared StatusString As String
    End Class
#End Region
#End Region

#Region "Private Sub Functions"
    ''' <summary>
    ''' The optimised set for the chosen connection type and PPPoE box.
    ''' </summary>
    Private Function S_Optimize(ByVal OptimizationMode As Integer) As GlobalSettings
        ' Reads the form's current state, so the result follows cbConnection and ckPPPoE at the
        ' moment of the call. A SelectedIndex of -1, meaning nothing is selected, matches no
        ' connection type in Compute_Optimization.
        Return Compute_Optimization(OptimizationMode, cbConnection.SelectedIndex, ckPPPoE.Checked)
    End Function

    ''' <summary>
    ''' Every value -1, the adapters' too: SaveValue deletes each, which restores the Windows default.
    ''' </summary>
    Private Function S_WindowsDefaults() As GlobalSettings
        ' Passes 31 values, one for each constructor position, in the same order
        ' Compute_Optimization fills them.
        Dim mySet As New GlobalSettings(-1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1)
        ' AdaptersNumber bounds the loop. Each adapter's three values are set to -1 through
        ' Load_Values, so the per-adapter settings agree with the global ones. When AdaptersNumber
        ' is 0 the body never runs.
        For i As Integer = 0 To mySet.AdaptersNumber - 1
            mySet.NetworkAdapters(i).AdapterSettings.Load_Values(-1, -1, -1)
        Next
        Return mySet
    End Function

    ''' <summary>
    ''' Maps a connection type and a mode to one settings set in two steps. First it chooses MTU
    ''' from the type: 576 for type 0, and 1492 with PPPoE or 1500 without for types 1 and 2. Then,
    ''' inside the mode branch, it derives MSS from MTU and sets TcpWindowSize to MSS times a fixed
    ''' multiplier. Every other value is a constant. Nothing is written to the registry here; the
    ''' returned set only describes the values.
    ''' </summary>
    Private Function Compute_Optimization(ByVal OptimizationMode As Integer, ByVal ConnectionType As Integer, ByVal PPPoE As Boolean) As GlobalSettings
        ' Every local is a Double that starts at 0. A mode outside 0 to 5 keeps the MTU chosen for
        ' the type but leaves MSS, the window and every other value at 0.
        Dim MTU As Double
        Dim MSS As Double
        Dim TcpWindowSize As Double
        Dim PeakBandwidth As Double
        Dim Policy As Double
        Dim TCPNumerOfPackets As Double
        Dim NetworkThrottlingIndex As Double
        Dim SystemResponsiveness As Double
        Dim TCP1323Opts As Double
        Dim MaxUserPort As Double
        Dim TcpTimeWaitDelay As Double
        Dim MaxConnectFailures As Double
        Dim TcpMaxDataRetransmissions As Double
        Dim EnableDCA As Double
        Dim EnablePMTUDiscovery As Double
        Dim NonBestEffortLimit As Double
        Dim GlobalMaxTcpWindowSize As Double
        Dim MTUDiscoveryTimeOut As Double
        Dim TcpAckFrequency As Double
        Dim TCPNoDelay As Double
        Dim TcpDelAckTicks As Double
        Dim DefaultRcvWindow As Double
        Dim TcpInitialRTT As Double
        Dim MPUThreshold As Double
        Dim TTL As Double
        Dim GlobalQueueMinBandwidth As Double
        Dim CurrentReceiverTunning As Double
        Dim MinReceiverTunning As Double
        ' ConnectionType is cbConnection.SelectedIndex when reached through S_Optimize. Only 0, 1
        ' and 2 have a Case, so -1 or a larger index leaves every local at 0, MTU included. Across
        ' the eighteen type-and-mode branches, only MTU, the window multiplier, PeakBandwidth,
        ' NetworkThrottlingIndex, SystemResponsiveness and TCP1323Opts change. Every other
        ' assignment repeats the same constant in each branch.
        Select Case ConnectionType
            Case 0
                ' 576 bytes is the smallest datagram every IPv4 host must accept. The PPPoE flag
                ' is never read for this type.
                MTU = 576
                ' The mode picks the window multiplier: 31, 8, 16, 32, 64 or 88 for modes 0 to 5.
                ' Mode 0 alone uses NetworkThrottlingIndex 0 and SystemResponsiveness 1 instead of
                ' 1 and 2, and TCP1323Opts is 0 in every mode. Example: mode 3 gives MSS 576 - 40
                ' = 536 and TcpWindowSize 536 * 32 = 17152.
                Select Case OptimizationMode
                    Case 0
                        ' MSS is MTU minus 40 bytes, the 20-byte IPv4 header plus the 20-byte TCP
                        ' header without options. Every branch uses this same rule, so MSS and the
                        ' window always follow whatever MTU the type chose.
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 31
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 0
                        SystemResponsiveness = 1
                        TCP1323Opts = 0
                        ' 0.6 * 1000 * 1000 evaluates to the Double 600000. The same product is
                        ' used for MaxUserPort, TcpTimeWaitDelay and MPUThreshold in every branch.
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        ' -1 is also the value S_WindowsDefaults gives to every setting, so these
                        ' two reach GlobalSettings exactly as they do in the defaults set.
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 1
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 8
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 2
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 16
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 3
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 32
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 4
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 64
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 5
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 88
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                End Select
            ' Types 1 and 2 both read the PPPoE flag to pick MTU; type 0 never does.
            Case 1
                If PPPoE Then
                    'MTU = 1492 bytes = 1500 bytes - 8 bytes (PPPoE)
                    MTU = 1492
                Else
                    'MTU = 1500 bytes (standard)
                    MTU = 1500
                End If
                ' For type 1 the multipliers for modes 0 to 5 are 172, 16, 32, 44, 88 and 176, so
                ' mode 0 is not the smallest. Modes 0, 4 and 5 set TCP1323Opts and
                ' NetworkThrottlingIndex to 1, while modes 1 to 3 set both to 0. Example: PPPoE
                ' checked with mode 0 gives MTU 1492, MSS 1452 and TcpWindowSize 1452 * 172 =
                ' 249744.
                Select Case OptimizationMode
                    Case 0
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 172
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 1
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 16
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 0
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 2
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 32
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 0
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 3
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 44
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 0
                        SystemResponsiveness = 2
                        TCP1323Opts = 0
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 4
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 88
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 5
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 176
                        PeakBandwidth = 64
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                End Select
            Case 2
                If PPPoE Then
                    'MTU = 1492 bytes = 1500 bytes - 8 bytes (PPPoE)
                    MTU = 1492
                Else
                    'MTU = 1500 bytes (standard)
                    MTU = 1500
                End If
                ' Type 2 uses PeakBandwidth 128 and TCP1323Opts 1 in every mode. The multiplier is
                ' 220 for mode 0, then 88, 176, 352, 704 and 1408 for modes 1 to 5, each double
                ' the one before. Example: no PPPoE with mode 5 gives MSS 1460 and TcpWindowSize
                ' 1460 * 1408 = 2055680.
                Select Case OptimizationMode
                    Case 0
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 220
                        PeakBandwidth = 128
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 1
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 88
                        PeakBandwidth = 128
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 2
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 176
                        PeakBandwidth = 128
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 3
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 352
                        PeakBandwidth = 128
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 4
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 704
                        PeakBandwidth = 128
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                    Case 5
                        MSS = MTU - 40
                        TcpWindowSize = MSS * 1408
                        PeakBandwidth = 128
                        Policy = 0
                        TCPNumerOfPackets = 1
                        NetworkThrottlingIndex = 1
                        SystemResponsiveness = 2
                        TCP1323Opts = 1
                        MaxUserPort = 0.6 * 1000 * 1000
                        TcpTimeWaitDelay = 0.6 * 1000 * 1000
                        MaxConnectFailures = 10
                        TcpMaxDataRetransmissions = 10
                        EnableDCA = -1
                        EnablePMTUDiscovery = -1
                        NonBestEffortLimit = 0
                        GlobalMaxTcpWindowSize = -2
                        MTUDiscoveryTimeOut = 16384
                        TcpAckFrequency = 5
                        TCPNoDelay = 6
                        TcpDelAckTicks = 7
                        DefaultRcvWindow = 8
                        TcpInitialRTT = 3
                        MPUThreshold = 0.6 * 1000 * 1000
                        TTL = 750
                        GlobalQueueMinBandwidth = 0
                        CurrentReceiverTunning = 0
                        MinReceiverTunning = 0
                End Select
        End Select
        ' The constructor takes 31 Double arguments by position, the same count S_WindowsDefaults
        ' passes. TcpWindowSize fills both the first and second positions, MTU fills the 15th and
        ' 26th, and the 17th is a literal -1 that no branch computes. Because every argument is a
        ' Double, swapping two of them still compiles, so the order must match the constructor
        ' exactly. The local shares the type's name, so below this line GlobalSettings means this
        ' instance.
        Dim GlobalSettings As New GlobalSettings(TcpWindowSize, TcpWindowSize, TCPNumerOfPackets, Policy, NetworkThrottlingIndex, MSS, MaxUserPort, PeakBandwidth, SystemResponsiveness, TCP1323Opts, _
                                                 EnablePMTUDiscovery, EnableDCA, MaxConnectFailures, TcpMaxDataRetransmissions, MTU, GlobalQueueMinBandwidth, -1, MinReceiverTunning, CurrentReceiverTunning, NonBestEffortLimit, TcpAckFrequency, TCPNoDelay, TcpDelAckTicks, DefaultRcvWindow, MTUDiscoveryTimeOut, MTU, _
                                                 TcpTimeWaitDelay, TcpInitialRTT, TTL, MPUThreshold, GlobalMaxTcpWindowSize)
        ' A set whose NetworkAdapters is Nothing is returned with only its global values.
        If Not GlobalSettings.NetworkAdapters Is Nothing Then
            For i As Integer = 0 To GlobalSettings.NetworkAdapters.Length - 1
                ' Every adapter in the set receives the same MTU, window and NonBestEffortLimit,
                ' whichever adapter is selected in the form.
                GlobalSettings.NetworkAdapters(i).AdapterSettings.MTU.SetValue(MTU)
                GlobalSettings.NetworkAdapters(i).AdapterSettings.TcpWindowSizeAdapter.SetValue(TcpWindowSize)
                GlobalSettings.NetworkAdapters(i).AdapterSettings.NonBestEffortLimitAdapter.SetValue(NonBestEffortLimit)
            Next
        End If
        Return GlobalSettings
    End Function

#Region "Application_Initialize_Compute_First_Run"
    ''' <summary>
    ''' ProgramRegistryKey must already be set, because the flag read and the first-run save both
    ''' use it. The Run entry is written on every call. On a first run the steps go in this order:
    ''' modal message, Save_Original_Settings, then the flag set to 0. Neither save routine passes
    ''' an error back, so the flag is cleared even when the save failed.
    ''' </summary>
    Private Sub Check_First_Run()
        ' The Run value is rewritten on every call. Activation 2 sets it to an empty string. Any
        ' other value points it at DaldaDorStartUp.exe in the current program folder.
        If Activation = 2 Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "DaldaDorStartUp", "")
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "DaldaDorStartUp", Application.StartupPath & "\DaldaDorStartUp.exe")
        End If
        ' Registry.GetValue returns Nothing when the key itself is missing. It returns the default
        ' 1 when the key exists but has no 1st value. Both cases therefore count as a first run.
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "1st", 1) Is Nothing Then
            FIRST_RUN = True
        Else
            ' The flag is stored as a DWORD. CBool turns 0 into False and any nonzero number into
            ' True.
            FIRST_RUN = CBool(My.Computer.Registry.GetValue(ProgramRegistryKey, "1st", 1))
        End If
        If FIRST_RUN Then
            Dim msg As New MsgInfo("First Run! Saving ""Original Settings"".", "DaldaDor is running for the first time." + vbCrLf + "For backup purposes is saving your original settings.")
            msg.CenterMe()
            ' ShowDialog blocks until the user closes the message, so saving starts only after
            ' that. Hide and Dispose below then release the form.
            msg.ShowDialog()
            Save_Original_Settings()
            ' Writing 0 as a DWORD makes the next call read False and skip this block.
            My.Computer.Registry.SetValue(ProgramRegistryKey, "1st", 0, RegistryValueKind.DWord)
            msg.Hide()
            msg.Dispose()
        End If
    End Sub
#End Region
#Region "Application_Settings_Load_Save"
    ''' <summary>
    ''' Each value is first probed with a Nothing default, and only when it exists is it read again
    ''' and converted. A missing value therefore leaves its field unchanged. The default passed to
    ''' the second GetValue is never returned, because the value is known to exist at that point.
    ''' </summary>
    Private Sub Application_Settings_Load()
        ' Application_Settings_Save writes LastSetT and LastSetI without a value kind, so SetValue
        ' picks the kind from the runtime type. CLng accepts either a number or a numeric string,
        ' so this read works for both.
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetT", Nothing) IsNot Nothing Then LastSetT = CLng(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetT", LastSetT))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetI", Nothing) IsNot Nothing Then LastSetI = CLng(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetI", LastSetI))
        ' Booleans come back from the DWORDs Application_Settings_Save writes. CBool treats any
        ' nonzero value as True, so the stored -1 restores True.
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "AudioEnabled", Nothing) IsNot Nothing Then AudioEnabled = CBool(My.Computer.Registry.GetValue(ProgramRegistryKey, "AudioEnabled", CDbl(AudioEnabled)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "RunWizardAtStartUp", Nothing) IsNot Nothing Then RunWizardAtStartUp = CBool(My.Computer.Registry.GetValue(ProgramRegistryKey, "RunWizardAtStartUp", CDbl(RunWizardAtStartUp)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedAdapter", Nothing) IsNot Nothing Then LastSelectedAdapter = CInt(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedAdapter", CDbl(LastSelectedAdapter)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedConnectionTypeNew", Nothing) IsNot Nothing Then
            LastSelectedConnectionType = CInt(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedConnectionTypeNew", CDbl(LastSelectedConnectionType)))
            ' A stored 21 becomes is21 = True and connection type 1, which keeps
            ' LastSelectedConnectionType within the 0 to 2 range Compute_Optimization handles.
            ' Application_Settings_Save writes the field as it then stands, so a later save stores
            ' 1 unless something sets it back.
            If LastSelectedConnectionType = 21 Then is21 = True : LastSelectedConnectionType = 1
        End If
        ' Bandwidth selections are saved as DWORDs through CDbl and read back through CInt, so a
        ' whole number round-trips unchanged.
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedBandwidth1", Nothing) IsNot Nothing Then LastSelectedBandwidth1 = CInt(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedBandwidth1", CDbl(LastSelectedBandwidth1)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedBandwidth2", Nothing) IsNot Nothing Then LastSelectedBandwidth2 = CInt(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedBandwidth2", CDbl(LastSelectedBandwidth2)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedBandwidth3", Nothing) IsNot Nothing Then LastSelectedBandwidth3 = CInt(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSelectedBandwidth3", CDbl(LastSelectedBandwidth3)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "RunningPPPoE", Nothing) IsNot Nothing Then RunningPPPoE = CBool(My.Computer.Registry.GetValue(ProgramRegistryKey, "RunningPPPoE", CDbl(RunningPPPoE)))
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "BandwidthKnown", Nothing) IsNot Nothing Then BandwidthKnown = CBool(My.Computer.Registry.GetValue(ProgramRegistryKey, "BandwidthKnown", CDbl(BandwidthKnown)))
        ' Compute_Optimization has branches only for modes 0 to 5. No range check is made here.
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "OptimizationMode", Nothing) IsNot Nothing Then OptimizationMode = CInt(My.Computer.Registry.GetValue(ProgramRegistryKey, "OptimizationMode", CDbl(OptimizationMode)))
    End Sub
    ''' <summary>
    ''' Writes the preferences that Application_Settings_Load reads, under the same value names, so
    ''' anything saved here is picked up by the next load. Numbers and Booleans go through CDbl and
    ''' are stored as DWORDs. CDbl(True) is -1, stored as the 32-bit pattern of -1, which reads back
    ''' as nonzero.
    ''' </summary>
    Private Sub Application_Settings_Save()
        My.Computer.Registry.SetValue(ProgramRegistryKey, "AudioEnabled", CDbl(AudioEnabled), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "RunWizardAtStartUp", CDbl(RunWizardAtStartUp), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedAdapter", CDbl(LastSelectedAdapter), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedConnectionTypeNew", CDbl(LastSelectedConnectionType), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedBandwidth1", CDbl(LastSelectedBandwidth1), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedBandwidth2", CDbl(LastSelectedBandwidth2), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSelectedBandwidth3", CDbl(LastSelectedBandwidth3), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "RunningPPPoE", CDbl(RunningPPPoE), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "BandwidthKnown", CDbl(BandwidthKnown), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "OptimizationMode", CDbl(OptimizationMode), RegistryValueKind.DWord)
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSetI", LastSetI)
        ' LastSetT is refreshed to the current tick count on every save, so it records when this
        ' method last ran. LastSetI is written unchanged.
        LastSetT = DateTime.Now.Ticks
        My.Computer.Registry.SetValue(ProgramRegistryKey, "LastSetT", LastSetT)
    End Sub
#End Region
    ''' <summary>
    ''' Whatever the parameterless GlobalSettings constructor fills in becomes originalSet. That one
    ''' object is written both to the OriginalSettings subkey under ProgramRegistryKey and to
    ''' OriginalSettings.scs in the executable's folder. All adapters are included, because the
    ''' optional arguments keep their defaults.
    ''' </summary>
    Private Sub Save_Original_Settings()
        originalSet = New GlobalSettings()
        Save_Settings_To_Registry("OriginalSettings", originalSet)
        Save_Settings_To_File(Application.StartupPath + "\OriginalSettings.scs", originalSet)
    End Sub
#End Region

#Region "Private Settings Save/Load Functions"

#Region "Save_Settings_To_Registry"
    ''' <summary>
    ''' Writes each general RegSet of mySet as a string value, named by GetName, under
    ''' ProgramRegistryKey\RegistryKeyNameTarget. Adapter values then go under one subkey per
    ''' adapter, named by its NetCfgId, together with an Adapter Name value. With AllAdapters True
    ''' every adapter of mySet is written and NetworkAdapter is ignored. With False only
    ''' NetworkAdapter is written, or just the general values when it is Nothing. SetValue creates
    ''' missing keys, so the target need not exist beforehand.
    ''' </summary>
    Private Sub Save_Settings_To_Registry(ByVal RegistryKeyNameTarget As String, ByVal mySet As GlobalSettings, Optional ByVal AllAdapters As Boolean = True, Optional ByVal NetworkAdapter As NetworkAdapter = Nothing)
        ' Any exception, such as a refused registry write or a failed cast, stops the write where
        ' it is and is discarded. Values already written stay, and the caller gets no signal.
        Try
            Dim RegName As String = ""
            Dim RegValue As Double = -4
            For i As Integer = 0 To mySet.Return_Settings.Count - 1
                ' DirectCast needs every entry of Return_Settings to be a RegSet. Any other object
                ' throws, and the Catch below absorbs it.
                RegName = DirectCast(mySet.Return_Settings(i), RegSet).GetName
                RegValue = DirectCast(mySet.Return_Settings(i), RegSet).GetValue
                ' Each value is kept as the REG_SZ text of the Double, so -1 is stored as "-1" and
                ' 600000 as "600000". CStr follows the current culture, so a fractional value gets
                ' the local decimal separator.
                My.Computer.Registry.SetValue(ProgramRegistryKey & "\" & RegistryKeyNameTarget, RegName, CStr(RegValue), RegistryValueKind.String)
            Next
            If AllAdapters Then
                If Not mySet.NetworkAdapters Is Nothing Then
                    For i As Integer = 0 To mySet.NetworkAdapters.Length - 1
                        Dim AdapterGuid As String = mySet.NetworkAdapters(i).NetCfgId
                        Dim AdapterName As String = mySet.NetworkAdapters(i).AdapterName
                        ' Two adapters with the same NetCfgId share one subkey, and the later one
                        ' overwrites the earlier one's values.
                        My.Computer.Registry.SetValue(ProgramRegistryKey & "\" & RegistryKeyNameTarget & "\" & AdapterGuid, "Adapter Name", AdapterName, RegistryValueKind.String)
                        Dim myAdapterSet As AdapterSettings = mySet.NetworkAdapters(i).AdapterSettings
                        For j As Integer = 0 To myAdapterSet.Return_Settings.Count - 1
                            RegName = DirectCast(myAdapterSet.Return_Settings(j), RegSet).GetName
                            RegValue = DirectCast(myAdapterSet.Return_Settings(j), RegSet).GetValue
                            My.Computer.Registry.SetValue(ProgramRegistryKey & "\" & RegistryKeyNameTarget & "\" & AdapterGuid, RegName, CStr(RegValue), RegistryValueKind.String)
                        Next
                    Next
                End If
            Else
                If Not NetworkAdapter Is Nothing Then
                    Dim AdapterGuid As String = NetworkAdapter.NetCfgId
                    Dim AdapterName As String = NetworkAdapter.AdapterName
                    My.Computer.Registry.SetValue(ProgramRegistryKey & "\" & RegistryKeyNameTarget & "\" & AdapterGuid, "Adapter Name", AdapterName, RegistryValueKind.String)
                    Dim myAdapterSet As AdapterSettings = NetworkAdapter.AdapterSettings
                    For j As Integer = 0 To myAdapterSet.Return_Settings.Count - 1
                        RegName = DirectCast(myAdapterSet.Return_Settings(j), RegSet).GetName
                        RegValue = DirectCast(myAdapterSet.Return_Settings(j), RegSet).GetValue
                        My.Computer.Registry.SetValue(ProgramRegistryKey & "\" & RegistryKeyNameTarget & "\" & AdapterGuid, RegName, CStr(RegValue), RegistryValueKind.String)
                    Next
                End If
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "Save_Settings_To_File"
    ''' <summary>
    ''' Writes the same content as Save_Settings_To_Registry to a text file, with the same
    ''' AllAdapters and NetworkAdapter rules. The file starts with a [General Settings] line and one
    ''' "Name = value" line per general setting. Each adapter then gets a line holding only its
    ''' NetCfgId, an "AdapterName = name" line and its own "Name = value" lines. Double.ToString
    ''' follows the current culture, so fractional values depend on the machine's locale.
    ''' </summary>
    Private Sub Save_Settings_To_File(ByVal FileNameFullPath As String, ByVal mySet As GlobalSettings, Optional ByVal AllAdapters As Boolean = True, Optional ByVal NetworkAdapter As NetworkAdapter = Nothing)
        Try
            Dim RegName As String = ""
            Dim RegValue As Double = -4
            ' A StreamWriter given only a path creates the file or overwrites an existing one, so
            ' an earlier file at that path is replaced on each call.
            Dim myWriter As New System.IO.StreamWriter(FileNameFullPath)
            myWriter.WriteLine("[General Settings]")
            For i As Integer = 0 To mySet.Return_Settings.Count - 1
                RegName = DirectCast(mySet.Return_Settings(i), RegSet).GetName
                RegValue = DirectCast(mySet.Return_Settings(i), RegSet).GetValue
                myWriter.WriteLine(RegName + " = " + RegValue.ToString)
            Next
            If AllAdapters Then
                If Not mySet.NetworkAdapters Is Nothing Then
                    For i As Integer = 0 To mySet.NetworkAdapters.Length - 1
                        Dim AdapterGuid As String = mySet.NetworkAdapters(i).NetCfgId
                        Dim AdapterName As String = mySet.NetworkAdapters(i).AdapterName
                        ' After the header, the NetCfgId line is the only kind of line without " =
                        ' ", which marks where each adapter block starts.
                        myWriter.WriteLine(AdapterGuid)
                        myWriter.WriteLine("AdapterName" + " = " + AdapterName)
                        Dim myAdapterSet As AdapterSettings = mySet.NetworkAdapters(i).AdapterSettings
                        For j As Integer = 0 To myAdapterSet.Return_Settings.Count - 1
                            RegName = DirectCast(myAdapterSet.Return_Settings(j), RegSet).GetName
                            RegValue = DirectCast(myAdapterSet.Return_Settings(j), RegSet).GetValue
                            myWriter.WriteLine(RegName + " = " + RegValue.ToString)
                        Next
                    Next
                End If
            Else
                If Not NetworkAdapter Is Nothing Then
                    Dim AdapterGuid As String = NetworkAdapter.NetCfgId
                    Dim AdapterName As String = NetworkAdapter.AdapterName
                    myWriter.WriteLine(AdapterGuid)
                    myWriter.WriteLine("AdapterName" + " = " + AdapterName)
                    ' This branch reads Return_Settings through NetworkAdapter.AdapterSettings on
                    ' each access instead of through a local. For one adapter its output matches
                    ' the AllAdapters branch.
                    For j As Integer = 0 To NetworkAdapter.AdapterSettings.Return_Settings.Count - 1
                        RegName = DirectCast(NetworkAdapter.AdapterSettings.Return_Settings(j), RegSet).GetName
                        RegValue = DirectCast(NetworkAdapter.AdapterSettings.Return_Settings(j), RegSet).GetValue
                        myWriter.WriteLine(RegName + " = " + RegValue.ToString)
                    Next
                End If
            End If
            ' Close flushes the buffered lines to the file and releases it.
            myWriter.Close()
        Catch ex As Exception
            ' The user sees only a message box with the exception text. The caller carries on as
            ' if the save had succeeded.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#End Region

End Class
