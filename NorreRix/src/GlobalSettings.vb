''' <summary>
''' The machine-wide TCP/IP tuning values, one RegSet each, plus the network adapters with their own
''' settings.
''' </summary>
Public Class GlobalSettings
    Implements System.ICloneable

    ''' <summary>
    ''' Each field below wraps one registry value as a RegSet built in the parameterized
    ''' constructor. Most RegSets get an empty fourth argument; InternetMTU and LANBrowsing get a
    ''' string that differs from the registry value name they read.
    ''' </summary>
    Public TcpWindowSize As RegSet
    Public GlobalMaxTcpWindowSize As RegSet
    Public SackOpts As RegSet
    Public EnablePMTUBHDetect As RegSet
    Public EnablePMTUDiscovery As RegSet
    Public TcpRecvSegmentSize As RegSet
    Public KeepAliveTime As RegSet
    Public DefaultTTL As RegSet
    Public TcpMaxDupAcks As RegSet
    Public Tcp1323Opts As RegSet
    Public DefaultTOSValue As RegSet
    Public DisableUserTOSSetting As RegSet
    Public MaxConnectionsPerServer As RegSet
    Public MaxConnectionsPer1_0Server As RegSet
    Public ProtocolMTU As RegSet
    Public MaxNegativeCacheTtl As RegSet
    Public MaxCacheTtl As RegSet
    Public NegativeSOACacheTime As RegSet
    Public NetFailureCacheTime As RegSet
    Public NonBestEffortLimit As RegSet
    Public LocalPriority As RegSet
    Public HostsPriority As RegSet
    Public DnsPriority As RegSet
    Public NetbtPriority As RegSet
    Public SizReqBuf As RegSet
    Public InternetMTU As RegSet
    Public SessionKeepAlive As RegSet
    Public BcastNameQueryCount As RegSet
    Public BcastQueryTimeout As RegSet
    Public CacheTimeout As RegSet
    Public LANBrowsing As RegSet

    ''' <summary>
    ''' Nothing when the machine has no adapter besides loopback.
    ''' </summary>
    Public NetworkAdapters() As NetworkAdapter

    ''' <summary>
    ''' Reads every value from the registry (MemoryValue -3).
    ''' </summary>
    Public Sub New()
        ' Passes -3 once for each of the 31 parameters, by position. Adding a setting means adding
        ' one more -3 here and a matching parameter below.
        Me.New(-3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3, -3)
    End Sub

    ''' <summary>
    ''' Each Double becomes the last argument of the same-named RegSet. The parameters shadow the
    ''' fields of the same name, so every assignment below needs the Me. prefix to reach the field
    ''' and not the parameter.
    ''' </summary>
    Public Sub New(ByVal TcpWindowSize As Double, ByVal GlobalMaxTcpWindowSize As Double, ByVal SackOpts As Double, ByVal EnablePMTUBHDetect As Double, ByVal EnablePMTUDiscovery As Double, _
                   ByVal TcpRecvSegmentSize As Double, ByVal KeepAliveTime As Double, ByVal DefaultTTL As Double, ByVal TcpMaxDupAcks As Double, ByVal Tcp1323Opts As Double, _
                   ByVal DefaultTOSValue As Double, ByVal DisableUserTOSSetting As Double, ByVal MaxConnectionsPerServer As Double, ByVal MaxConnectionsPer1_0Server As Double, _
                   ByVal ProtocolMTU As Double, ByVal MaxNegativeCacheTtl As Double, ByVal MaxCacheTtl As Double, ByVal NegativeSOACacheTime As Double, ByVal NetFailureCacheTime As Double, _
                   ByVal NonBestEffortLimit As Double, ByVal LocalPriority As Double, ByVal HostsPriority As Double, ByVal DnsPriority As Double, ByVal NetbtPriority As Double, _
                   ByVal SizReqBuf As Double, ByVal InternetMTU As Double, ByVal SessionKeepAlive As Double, ByVal BcastNameQueryCount As Double, ByVal BcastQueryTimeout As Double, _
                   ByVal CacheTimeout As Double, ByVal LANBrowsing As Double)
        ' These hive and key paths are shared by several RegSets each, so a key that moves needs
        ' changing in one place only.
        Dim HKLM As String = "HKEY_LOCAL_MACHINE"
        Dim Tcpip As String = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"
        Dim Internet As String = "Software\Microsoft\Windows\CurrentVersion\Internet Settings"
        Dim Dnscache As String = "SYSTEM\CurrentControlSet\Services\Dnscache\Parameters"
        Dim Provider As String = "SYSTEM\CurrentControlSet\Services\Tcpip\ServiceProvider"
        Dim NetBT As String = "SYSTEM\CurrentControlSet\Services\NetBT\Parameters"

        Me.TcpWindowSize = New RegSet("TcpWindowSize", HKLM, Tcpip, "", TcpWindowSize)
        Me.GlobalMaxTcpWindowSize = New RegSet("GlobalMaxTcpWindowSize", HKLM, Tcpip, "", GlobalMaxTcpWindowSize)
        Me.SackOpts = New RegSet("SackOpts", HKLM, Tcpip, "", SackOpts)
        Me.EnablePMTUBHDetect = New RegSet("EnablePMTUBHDetect", HKLM, Tcpip, "", EnablePMTUBHDetect)
        Me.EnablePMTUDiscovery = New RegSet("EnablePMTUDiscovery", HKLM, Tcpip, "", EnablePMTUDiscovery)
        Me.TcpRecvSegmentSize = New RegSet("TcpRecvSegmentSize", HKLM, Tcpip, "", TcpRecvSegmentSize)
        Me.KeepAliveTime = New RegSet("KeepAliveTime", HKLM, Tcpip, "", KeepAliveTime)
        Me.DefaultTTL = New RegSet("DefaultTTL", HKLM, Tcpip, "", DefaultTTL)
        Me.TcpMaxDupAcks = New RegSet("TcpMaxDupAcks", HKLM, Tcpip, "", TcpMaxDupAcks)
        Me.Tcp1323Opts = New RegSet("Tcp1323Opts", HKLM, Tcpip, "", Tcp1323Opts)
        Me.DefaultTOSValue = New RegSet("DefaultTOSValue", HKLM, Tcpip, "", DefaultTOSValue)
        Me.DisableUserTOSSetting = New RegSet("DisableUserTOSSetting", HKLM, Tcpip, "", DisableUserTOSSetting)
        ' These two settings live under HKEY_CURRENT_USER, so they apply to the current user only;
        ' every other setting here is under HKEY_LOCAL_MACHINE.
        Me.MaxConnectionsPerServer = New RegSet("MaxConnectionsPerServer", "HKEY_CURRENT_USER", Internet, "", MaxConnectionsPerServer)
        Me.MaxConnectionsPer1_0Server = New RegSet("MaxConnectionsPer1_0Server", "HKEY_CURRENT_USER", Internet, "", MaxConnectionsPer1_0Server)
        ' Reads from the fixed protocol subkey 0 under NdisWan, not from the Tcpip parameters used
        ' by most of the settings above.
        Me.ProtocolMTU = New RegSet("ProtocolMTU", HKLM, "SYSTEM\CurrentControlSet\Services\NdisWan\Parameters\Protocols\0", "", ProtocolMTU)
        Me.MaxNegativeCacheTtl = New RegSet("MaxNegativeCacheTtl", HKLM, Dnscache, "", MaxNegativeCacheTtl)
        Me.MaxCacheTtl = New RegSet("MaxCacheTtl", HKLM, Dnscache, "", MaxCacheTtl)
        Me.NegativeSOACacheTime = New RegSet("NegativeSOACacheTime", HKLM, Dnscache, "", NegativeSOACacheTime)
        Me.NetFailureCacheTime = New RegSet("NetFailureCacheTime", HKLM, Dnscache, "", NetFailureCacheTime)
        Me.NonBestEffortLimit = New RegSet("NonBestEffortLimit", HKLM, "SOFTWARE\Policies\Microsoft\Windows\Psched", "", NonBestEffortLimit)
        Me.LocalPriority = New RegSet("LocalPriority", HKLM, Provider, "", LocalPriority)
        Me.HostsPriority = New RegSet("HostsPriority", HKLM, Provider, "", HostsPriority)
        Me.DnsPriority = New RegSet("DnsPriority", HKLM, Provider, "", DnsPriority)
        Me.NetbtPriority = New RegSet("NetbtPriority", HKLM, Provider, "", NetbtPriority)
        Me.SizReqBuf = New RegSet("SizReqBuf", HKLM, "SYSTEM\CurrentControlSet\Services\LanmanServer\Parameters", "", SizReqBuf)
        ' The registry value read here is named MTU in the Tcpip parameters key; the field and the
        ' fourth argument use a different name.
        Me.InternetMTU = New RegSet("MTU", HKLM, Tcpip, "InternetMTU", InternetMTU)
        Me.SessionKeepAlive = New RegSet("SessionKeepAlive", HKLM, NetBT, "", SessionKeepAlive)
        Me.BcastNameQueryCount = New RegSet("BcastNameQueryCount", HKLM, NetBT, "", BcastNameQueryCount)
        Me.BcastQueryTimeout = New RegSet("BcastQueryTimeout", HKLM, NetBT, "", BcastQueryTimeout)
        Me.CacheTimeout = New RegSet("CacheTimeout", HKLM, NetBT, "", CacheTimeout)
        ' The key's unnamed default value; SaveValue deletes the whole key for -1 and -2.
        Me.LANBrowsing = New RegSet("", HKLM, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\RemoteComputer\NameSpace\{D6277990-4C6A-11CF-8D87-00AA0060F5BF}", "LAN Browsing", LANBrowsing)

        ' Each adapter reads its own three values from the registry.
        Me.NetworkAdapters = GetNetworkAdapters()
    End Sub

    ''' <summary>
    ''' Returns 0 when NetworkAdapters is Nothing. Loops written as 0 To AdaptersNumber - 1 then run
    ''' zero times and never index a Nothing array.
    ''' </summary>
    Public ReadOnly Property AdaptersNumber() As Integer
        Get
            If NetworkAdapters Is Nothing Then Return 0
            Return NetworkAdapters.Length
        End Get
    End Property

    ''' <summary>
    ''' The global settings in constructor order. Save_Settings_Demo and the .scs files depend on it.
    ''' </summary>
    Public Function Return_Settings() As ArrayList
        ' Builds a new ArrayList on each call, but it holds the same RegSet objects as the fields.
        ' Changing an entry through the list changes this instance. The 31 entries sit at fixed
        ' indexes 0 to 30.
        Return New ArrayList(New RegSet() {TcpWindowSize, GlobalMaxTcpWindowSize, SackOpts, EnablePMTUBHDetect, EnablePMTUDiscovery, _
                                           TcpRecvSegmentSize, KeepAliveTime, DefaultTTL, TcpMaxDupAcks, Tcp1323Opts, _
                                           DefaultTOSValue, DisableUserTOSSetting, MaxConnectionsPerServer, MaxConnectionsPer1_0Server, _
                                           ProtocolMTU, MaxNegativeCacheTtl, MaxCacheTtl, NegativeSOACacheTime, NetFailureCacheTime, _
                                           NonBestEffortLimit, LocalPriority, HostsPriority, DnsPriority, NetbtPriority, _
                                           SizReqBuf, InternetMTU, SessionKeepAlive, BcastNameQueryCount, BcastQueryTimeout, _
                                           CacheTimeout, LANBrowsing})
    End Function

    ''' <summary>
    ''' Delegates to the adapter's own settings list. An Adapter of Nothing throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Function Return_Settings_Adapter(ByVal Adapter As NetworkAdapter) As ArrayList
        Return Adapter.AdapterSettings.Return_Settings
    End Function

    ''' <summary>
    ''' Every adapter's three settings, adapter after adapter.
    ''' </summary>
    Public Function Return_Settings_Adapters() As ArrayList
        ' Relies on AdaptersNumber, so a machine with no adapters yields an empty list instead of
        ' an exception.
        Dim tmp As New ArrayList
        For i As Integer = 0 To AdaptersNumber - 1
            tmp.AddRange(Return_Settings_Adapter(NetworkAdapters(i)))
        Next
        Return tmp
    End Function

    ''' <summary>
    ''' Global settings fill indexes 0 to 30 and adapter settings follow. With two adapters of three
    ''' settings each, the list has 31 + 6 = 37 entries, and the second adapter's first setting is
    ''' at index 34.
    ''' </summary>
    Public Function Return_Settings_All() As ArrayList
        Dim tmp As ArrayList = Return_Settings()
        tmp.AddRange(Return_Settings_Adapters())
        Return tmp
    End Function

    ''' <summary>
    ''' Passes the count of global settings, so all 31 global values are written but adapter
    ''' settings are never saved here.
    ''' </summary>
    Public Function Save_Settings() As Boolean
        Return Save_Settings_Demo(Return_Settings.Count)
    End Function

    ''' <summary>
    ''' Saves the first howMany entries in Return_Settings order.
    ''' </summary>
    Public Function Save_Settings_Demo(ByVal howMany As Integer) As Boolean
        ' The items come from an ArrayList typed as Object, so SaveValue and GetValue are bound at
        ' run time. Each RegSet writes back its own current value. A howMany of 0 or less saves
        ' nothing and returns True. A howMany above 31 throws on index 31 after the first 31 were
        ' already written.
        Dim t = False
        Try
            Dim settings As ArrayList = Return_Settings()
            For i As Integer = 0 To howMany - 1
                settings(i).SaveValue(settings(i).GetValue)
            Next
            t = True
        Catch ex As Exception
            ' Any failure stops the loop at that entry. Entries saved before it stay saved, the
            ' full exception text is shown to the user, and the method returns False.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            t = False
        End Try
        Return t
    End Function

    ''' <summary>
    ''' MemberwiseClone copies only references, so each RegSet is replaced by its own clone. Without
    ''' this, editing the copy would also change the original. A NetworkAdapters of Nothing stays
    ''' Nothing in the copy.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim tmp As GlobalSettings = CType(Me.MemberwiseClone, GlobalSettings)
        tmp.TcpWindowSize = TcpWindowSize.Clone
        tmp.GlobalMaxTcpWindowSize = GlobalMaxTcpWindowSize.Clone
        tmp.SackOpts = SackOpts.Clone
        tmp.EnablePMTUBHDetect = EnablePMTUBHDetect.Clone
        tmp.EnablePMTUDiscovery = EnablePMTUDiscovery.Clone
        tmp.TcpRecvSegmentSize = TcpRecvSegmentSize.Clone
        tmp.KeepAliveTime = KeepAliveTime.Clone
        tmp.DefaultTTL = DefaultTTL.Clone
        tmp.TcpMaxDupAcks = TcpMaxDupAcks.Clone
        tmp.Tcp1323Opts = Tcp1323Opts.Clone
        tmp.DefaultTOSValue = DefaultTOSValue.Clone
        tmp.DisableUserTOSSetting = DisableUserTOSSetting.Clone
        tmp.MaxConnectionsPerServer = MaxConnectionsPerServer.Clone
        tmp.MaxConnectionsPer1_0Server = MaxConnectionsPer1_0Server.Clone
        tmp.ProtocolMTU = ProtocolMTU.Clone
        tmp.MaxNegativeCacheTtl = MaxNegativeCacheTtl.Clone
        tmp.MaxCacheTtl = MaxCacheTtl.Clone
        tmp.NegativeSOACacheTime = NegativeSOACacheTime.Clone
        tmp.NetFailureCacheTime = NetFailureCacheTime.Clone
        tmp.NonBestEffortLimit = NonBestEffortLimit.Clone
        tmp.LocalPriority = LocalPriority.Clone
        tmp.HostsPriority = HostsPriority.Clone
        tmp.DnsPriority = DnsPriority.Clone
        tmp.NetbtPriority = NetbtPriority.Clone
        tmp.SizReqBuf = SizReqBuf.Clone
        tmp.InternetMTU = InternetMTU.Clone
        tmp.SessionKeepAlive = SessionKeepAlive.Clone
        tmp.BcastNameQueryCount = BcastNameQueryCount.Clone
        tmp.BcastQueryTimeout = BcastQueryTimeout.Clone
        tmp.CacheTimeout = CacheTimeout.Clone
        tmp.LANBrowsing = LANBrowsing.Clone
        If NetworkAdapters IsNot Nothing Then
            ' VB array declarations take the upper bound, not the length, hence Length - 1. A new
            ' array is needed so the copy does not share the original's array or its adapter
            ' objects.
            tmp.NetworkAdapters = New NetworkAdapter(NetworkAdapters.Length - 1) {}
            For i As Integer = 0 To NetworkAdapters.Length - 1
                tmp.NetworkAdapters(i) = NetworkAdapters(i).Clone
            Next
        End If
        Return tmp
    End Function

    ''' <summary>
    ''' Equal when every global and every adapter value is equal.
    ''' </summary>
    Public Shared Operator =(ByVal a As GlobalSettings, ByVal b As GlobalSettings) As Boolean
        ' Compares only the values, position by position, in Return_Settings_All order; names and
        ' key paths are not compared. Passing Nothing for either side throws. Two instances with
        ' different adapter counts differ in list length and are unequal at once.
        Dim x As ArrayList = a.Return_Settings_All
        Dim y As ArrayList = b.Return_Settings_All
        If x.Count <> y.Count Then Return False
        For i As Integer = 0 To x.Count - 1
            ' DirectCast is needed because ArrayList items are Object. For example, a fresh Clone
            ' is equal to its source until one RegSet value in either is changed.
            If DirectCast(x(i), RegSet).GetValue <> DirectCast(y(i), RegSet).GetValue Then Return False
        Next
        Return True
    End Operator

    Public Shared Operator <>(ByVal a As GlobalSettings, ByVal b As GlobalSettings) As Boolean
        ' VB requires = and <> to be declared together, so this is defined as the negation of =
        ' and shares its rules, including throwing on Nothing.
        Return Not (a = b)
    End Operator
End Class
