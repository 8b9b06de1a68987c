' Reads and writes string values under subkeys of HKEY_LOCAL_MACHINE. Both the getter and the
' setter open the key through GetRegistryKey. The setter always creates a missing key, while the
' getter creates one only on request and otherwise returns an empty string.
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32

Public Module RegistryHelper

#Region "GetRegistry"
    Public Function GetRegistryKey(ByVal KeyPath As String, ByVal CreateIfNotExists As Boolean) As RegistryKey

        ' The key is opened writable so the setter can reuse it. The result is Nothing when the
        ' key is absent and creation is off.
        Dim ConfigurationRegKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KeyPath, True)

        If ConfigurationRegKey Is Nothing AndAlso CreateIfNotExists Then
            ConfigurationRegKey = Registry.LocalMachine.CreateSubKey(KeyPath)
        End If

        Return ConfigurationRegKey

    End Function

    Public Function GetRegistryStringValue(ByVal KeyPath As String, ByVal KeyName As String, ByVal CreateRegistryKeyIfNotExists As Boolean) As String

        Dim ConfigurationRegKey As RegistryKey = GetRegistryKey(KeyPath, CreateRegistryKeyIfNotExists)

        If Not ConfigurationRegKey Is Nothing Then
            ' A missing value name makes GetValue return Nothing, and CStr passes that on as
            ' Nothing rather than String.Empty.
            Return CStr(ConfigurationRegKey.GetValue(KeyName))
        End If

        Return String.Empty

    End Function

#End Region

#Region "SetRegistry"

    'Windows Registry Class -- Utility to simplify access to the Windows System Registry
    Public Sub SetRegistryStringValue(ByVal KeyPath As String, ByVal KeyName As String, ByVal Value As String)

        Dim ConfigurationRegKey As RegistryKey = GetRegistryKey(KeyPath, True)

        If Not ConfigurationRegKey Is Nothing Then
            ConfigurationRegKey.SetValue(KeyName, Value)
        End If

    End Sub
#End Region



End Module
