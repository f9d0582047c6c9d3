Imports System.Net.NetworkInformation
Imports System.Net.Sockets

''' <summary>
''' The machine's network adapters, loopback left out. NetCfgId is the interface's Id: the adapter's
''' {GUID} on Windows, the interface name in braces under Mono ({eth0}).
''' </summary>
Module AdaptersInfo

    Function GetNetworkAdapters() As NetworkAdapter()
        Dim adapters As New ArrayList
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                Dim IPAddress As String = ""
                For Each address As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                    If address.Address.AddressFamily = AddressFamily.InterNetwork Then
                        IPAddress = address.Address.ToString
                        Exit For
                    End If
                Next
                adapters.Add(New NetworkAdapter(nic.Name, nic.Description, If(nic.Id.StartsWith("{"), nic.Id, "{" & nic.Id & "}"), "", IPAddress, (nic.Speed / 1000000).ToString & " Mbps"))
            End If
        Next
        If adapters.Count = 0 Then Return Nothing
        Return CType(adapters.ToArray(GetType(NetworkAdapter)), NetworkAdapter())
    End Function
End Module
