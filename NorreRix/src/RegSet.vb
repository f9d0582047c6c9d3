' Describes one registry value by root name, subkey path and value name, with an in-memory copy
' (Val) and range metadata. GetValueFunction returns -1 for a missing value or failed read and -2
' for a missing key; SaveValue takes those codes to delete the value or key and writes any other
' non-negative number as a DWORD. SetValue only changes Val and SaveValue never does, so callers
' keep the two in step.
Imports Microsoft.VisualBasic.Interaction
Imports System
Imports Microsoft.Win32
Public Class RegSet
    Implements ICloneable
    Private NickName As String
    Private Name As String
    Private RootKey As String
    Private Path As String
    Private Val As Double
    Public Description As String = Nothing
    ''' <summary>
    ''' Min, Max and DefaultValue are only stored and copied; SaveValue doesn't check against them.
    ''' </summary>
    Public Min As Double = 0
    Public Max As Double = 0
    Public DefaultValue As Double = 0

    ''' <summary>
    ''' A MemoryValue of -3 makes the constructor read the registry; any other value, -1 and -2
    ''' included, is stored as is.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal RootKey As String, ByVal Path As String, Optional ByVal NickName As String = "", Optional ByVal MemoryValue As Double = -3)
        Me.Name = Name
        Me.RootKey = RootKey
        Me.Path = Path
        If MemoryValue = -3 Then
            Me.Val = Me.GetValueFunction()
        Else
            Me.Val = MemoryValue
        End If
        If NickName = "" Then
            NickName = Name
        End If
        Me.NickName = NickName
    End Sub


    Public Sub SetDescription(ByVal Min As Double, ByVal Max As Double, ByVal DefaultValue As Double, ByVal Description As String)
        Me.Min = Min
        Me.Max = Max
        Me.DefaultValue = DefaultValue
        Me.Description = Description
    End Sub


    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Passing Val skips the registry read, except when Val is -3, which SetValue allows and
        ' which makes the copy read again.
        Dim rs As New RegSet(Name, RootKey, Path, NickName, Val)
        rs.SetDescription(Min, Max, DefaultValue, Description)
        Return (rs)
    End Function

    Public ReadOnly Property GetName() As String
        Get
            Return (NickName)
        End Get
    End Property

    Public ReadOnly Property GetValue() As Double
        Get
            Return (Val)
        End Get
    End Property


    ''' <summary>
    ''' Only the two root names are recognized; any other leaves -1. A missing value under an
    ''' existing key gets -1 from GetValue's default, and a value that can't convert to Double
    ''' throws and is caught as -1.
    ''' </summary>
    Public Function GetValueFunction() As Double
        GetValueFunction = -1
        Try
            If RootKey = "HKEY_LOCAL_MACHINE" Then
                If Not KeyExists(My.Computer.Registry.LocalMachine) Then
                    GetValueFunction = -2
                Else
                    GetValueFunction = CType((My.Computer.Registry.GetValue(RootKey & "\" & Path, Name, (-1))), Double)
                End If
            End If
            If RootKey = "HKEY_CURRENT_USER" Then
                If Not KeyExists(My.Computer.Registry.CurrentUser) Then
                    GetValueFunction = -2
                Else
                    GetValueFunction = CType((My.Computer.Registry.GetValue(RootKey & "\" & Path, Name, (-1))), Double)
                End If
            End If
        Catch
            GetValueFunction = -1
        End Try
    End Function


    ''' <summary>
    ''' Returns the key's unnamed default value unconverted; with no Try, registry errors reach the
    ''' caller, and an unrecognized root returns a plain new Object.
    ''' </summary>
    Public Function GetValueDefaultFunction()
        GetValueDefaultFunction = New Object
        If RootKey = "HKEY_LOCAL_MACHINE" Then
            If Not KeyExists(My.Computer.Registry.LocalMachine) Then
                GetValueDefaultFunction = -2
            Else
                GetValueDefaultFunction = My.Computer.Registry.GetValue(RootKey & "\" & Path, "", (-1))
            End If
        End If
        If RootKey = "HKEY_CURRENT_USER" Then
            If Not KeyExists(My.Computer.Registry.CurrentUser) Then
                GetValueDefaultFunction = -2
            Else
                GetValueDefaultFunction = My.Computer.Registry.GetValue(RootKey & "\" & Path, "", (-1))
            End If
        End If
    End Function


    Public Sub SaveValue(ByVal Value As Double)
        Try
            Dim reg As RegistryKey = Registry.LocalMachine
            If RootKey = "HKEY_LOCAL_MACHINE" Then reg = Registry.LocalMachine
            If RootKey = "HKEY_CURRENT_USER" Then reg = Registry.CurrentUser
            Select Case Value
                Case -2
                    ' KeyExists opens the key itself (Mono's Registry.GetValue returns the default
                    ' for a missing key, where Windows' returns Nothing).
                    If KeyExists(reg) Then
                        reg.DeleteSubKeyTree(Path)
                    End If
                Case -1
                    ' For this one setting, -1 removes the whole subkey rather than one value.
                    If NickName = "LAN Browsing" Then
                        If KeyExists(reg) Then
                            reg.DeleteSubKeyTree(Path)
                        End If
                    Else
                        Dim key As RegistryKey = reg.OpenSubKey(Path, True)
                        If key IsNot Nothing Then
                            ' False means an already absent value is not an error.
                            key.DeleteValue(Name, False)
                            key.Close()
                        End If
                    End If

                Case Else
                    ' Negative codes other than -1 and -2 are ignored; any exception is shown in a
                    ' message box rather than thrown.
                    If Value >= 0 Then
                        My.Computer.Registry.SetValue(RootKey & "\" & Path, Name, Value, RegistryValueKind.DWord)
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Tells whether Path exists under root, closing the key it opens to find out.
    ''' </summary>
    Private Function KeyExists(ByVal root As RegistryKey) As Boolean
        Dim key As RegistryKey = root.OpenSubKey(Path, False)
        If key Is Nothing Then Return False
        key.Close()
        Return True
    End Function

    Public Sub SetValue(ByVal MemoryValue As Double)
        Val = MemoryValue
    End Sub
End Class
