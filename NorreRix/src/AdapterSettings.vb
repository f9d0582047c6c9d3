''' <summary>
''' Holds three per-adapter registry settings as RegSet objects, keyed by an adapter's NetCfgId
''' under HKEY_LOCAL_MACHINE. MTU and TcpWindowSize sit under the Tcpip interface key for that
''' adapter, and NonBestEffortLimit sits under its Psched adapter key. One constructor passes -3 as
''' each value and the other takes the caller's values. Load_Descriptions adds ranges and help text,
''' and Load_Values replaces the values. Save_Settings writes each RegSet in the order
''' Return_Settings lists them.
''' </summary>
Public Class AdapterSettings
    Implements System.ICloneable
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The constructor builds fresh RegSets from the current values, but the lines below then
        ' replace them with each RegSet's own Clone result.
        Dim tmp As New AdapterSettings(Adapter_NetCfgId, MTU.GetValue, TcpWindowSizeAdapter.GetValue, NonBestEffortLimitAdapter.GetValue)
        tmp.Adapter_NetCfgId = Adapter_NetCfgId
        tmp.MTU = MTU.Clone
        tmp.TcpWindowSizeAdapter = TcpWindowSizeAdapter.Clone
        tmp.NonBestEffortLimitAdapter = NonBestEffortLimitAdapter.Clone
        Return tmp
    End Function

    ''' <summary>
    ''' Appended to both registry key paths and set only by the constructors or Clone.
    ''' </summary>
    Private Adapter_NetCfgId As String

    Public MTU As RegSet

    Public TcpWindowSizeAdapter As RegSet

    Public NonBestEffortLimitAdapter As RegSet

    Public Sub New(ByVal Adapter_NetCfgId As String)
        Me.Adapter_NetCfgId = Adapter_NetCfgId
        Dim key As String
        Dim Hive As String = "HKEY_LOCAL_MACHINE"

        key = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" + Adapter_NetCfgId
        ' MTU and TcpWindowSize share one interface key, while NonBestEffortLimit gets its own
        ' Psched key below.
        MTU = New RegSet("MTU", Hive, key, "MTU Adapter", -3)

        TcpWindowSizeAdapter = New RegSet("TcpWindowSize", Hive, key, "TcpWindowSize Adapter", -3)

        Hive = "HKEY_LOCAL_MACHINE"
        key = "SYSTEM\CurrentControlSet\Services\Psched\Parameters\Adapters\" + Adapter_NetCfgId
        NonBestEffortLimitAdapter = New RegSet("NonBestEffortLimit", Hive, key, "NonBestEffortLimit Adapter", -3)
    End Sub

    Public Sub New(ByVal Adapter_NetCfgId As String, ByVal MTU As Double, ByVal TcpWindowSizeAdapter As Double, ByVal NonBestEffortLimitAdapter As Double)
        Me.Adapter_NetCfgId = Adapter_NetCfgId
        Dim key As String
        Dim Hive As String = "HKEY_LOCAL_MACHINE"

        key = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces\" + Adapter_NetCfgId
        Me.MTU = New RegSet("MTU", Hive, key, "MTU Adapter", MTU)

        Me.TcpWindowSizeAdapter = New RegSet("TcpWindowSize", Hive, key, "TcpWindowSize Adapter", TcpWindowSizeAdapter)

        Hive = "HKEY_LOCAL_MACHINE"
        key = "SYSTEM\CurrentControlSet\Services\Psched\Parameters\Adapters\" + Adapter_NetCfgId
        Me.NonBestEffortLimitAdapter = New RegSet("NonBestEffortLimit", Hive, key, "NonBestEffortLimit Adapter", NonBestEffortLimitAdapter)
    End Sub

    Public Sub Load_Descriptions()
        ' The first two arguments match the bounds in each text: 88 and 1500 for MTU, and 0 and
        ' 100 percent for NonBestEffortLimit. The third is -1 for the TCP/IP settings and 0 for
        ' the QoS one.
        MTU.SetDescription(88, 1500, -1, "This parameter overrides the default Maximum Transmission Unit (MTU) for a network interface. The MTU is the maximum IP packet size, in bytes, that can be transmitted over the underlying network. For values larger than the default for the underlying network, the network default MTU is used. For values smaller than 88, the MTU of 88 is used.")
        TcpWindowSizeAdapter.SetDescription(2144, 65535, -1, "This parameter determines the maximum TCP receive window size of the computer. The receive window specifies the number of bytes a sender can transmit without receiving an acknowledgment. Generally, larger receive windows improve performance over high (delay * bandwidth) networks. For highest efficiency, the receive window must be an even multiple of the TCP Maximum Segment Size (MSS).")
        NonBestEffortLimitAdapter.SetDescription(0, 100, 0, "Percentage of bandwith reserved for QoS (Quality of Service).")
    End Sub

    Public Sub Load_Values(ByVal MTU As Double, ByVal TcpWindowSizeAdapter As Double, ByVal NonBestEffortLimitAdapter As Double)
        ' Me. is required because the parameters shadow the fields of the same names.
        Me.MTU.SetValue(MTU)
        Me.TcpWindowSizeAdapter.SetValue(TcpWindowSizeAdapter)
        Me.NonBestEffortLimitAdapter.SetValue(NonBestEffortLimitAdapter)
    End Sub

    ''' <summary>
    ''' Builds a new list on each call with a fixed order of MTU, TcpWindowSize, then
    ''' NonBestEffortLimit, and both save methods index by that order.
    ''' </summary>
    Public Function Return_Settings() As ArrayList
        Dim tmp As New ArrayList
        tmp.Add(Me.MTU)
        tmp.Add(Me.TcpWindowSizeAdapter)
        tmp.Add(Me.NonBestEffortLimitAdapter)
        Return tmp
    End Function

    Public Function Save_Settings() As Boolean
        Dim t = False
        Try
            Dim i As Integer
            ' Return_Settings is rebuilt on every access, but it holds the same field objects, so
            ' the indexes stay consistent. An exception stops the loop and returns False, and any
            ' settings already saved stay written.
            For i = 0 To Return_Settings.Count - 1
                Return_Settings(i).SaveValue(Return_Settings(i).GetValue)
            Next
            t = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            t = False
        End Try
        Return t
    End Function

    ''' <summary>
    ''' With the default of 2, only MTU and TcpWindowSize are saved. A value of 0 or less saves
    ''' nothing and returns True. A value above 3 saves all three, then fails on index 3 and returns
    ''' False.
    ''' </summary>
    Public Function Save_Settings_Demo(Optional ByVal howMany As Integer = 2) As Boolean
        Dim t = False
        Try
            Dim i As Integer
            For i = 0 To howMany - 1
                Return_Settings(i).SaveValue(Return_Settings(i).GetValue)
            Next
            t = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            t = False
        End Try
        Return t
    End Function

End Class
