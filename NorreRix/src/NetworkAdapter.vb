' Holds the descriptive strings for one network adapter with an AdapterSettings object built from
' its NetCfgId; Clone copies the strings and takes a clone of the current settings.
Imports System
Imports System.Windows
Imports Microsoft
Public Class NetworkAdapter
    Implements ICloneable
    Public AdapterName As String
    Public DeviceName As String
    Public NetCfgId As String
    Public IpConfig As String
    Public IPAddress As String
    Public SpeedRate As String
    Public AdapterSettings As AdapterSettings

    Public Sub New(ByVal AdapterName As String, ByVal DeviceName As String, ByVal NetCfgId As String, ByVal IPConfig As String, ByVal IPAddress As String, ByVal speed As String)
        Me.AdapterName = AdapterName
        Me.DeviceName = DeviceName
        Me.NetCfgId = NetCfgId
        Me.IpConfig = IPConfig
        Me.IPAddress = IPAddress
        Me.SpeedRate = speed
        Me.AdapterSettings = New AdapterSettings(Me.NetCfgId)
    End Sub


    ''' <summary>
    ''' An ordinary method, not a constructor: it overwrites the fields of an existing object,
    ''' leaves SpeedRate empty and builds new AdapterSettings from the given id.
    ''' </summary>
    Public Sub OldNew(ByVal AdapterName As String, ByVal DeviceName As String, ByVal NetCfgId As String, ByVal IPConfig As String, ByVal IPAddress As String)
        Me.AdapterName = AdapterName
        Me.DeviceName = DeviceName
        Me.NetCfgId = NetCfgId
        Me.IpConfig = IPConfig
        Me.IPAddress = IPAddress
        Me.SpeedRate = ""
        Me.AdapterSettings = New AdapterSettings(Me.NetCfgId)
    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim net As New NetworkAdapter(AdapterName, DeviceName, NetCfgId, IpConfig, IPAddress, SpeedRate)
        net.AdapterName = Me.AdapterName
        net.DeviceName = Me.DeviceName
        net.NetCfgId = Me.NetCfgId
        net.IPAddress = Me.IPAddress
        net.SpeedRate = Me.SpeedRate
        ' Replaces the settings the constructor just built from NetCfgId with a clone of this
        ' adapter's current ones.
        net.AdapterSettings = Me.AdapterSettings.Clone
        Return (net)
    End Function
End Class
