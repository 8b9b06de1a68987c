''' <summary>
''' Serializable set of public proxy and automatic-configuration settings; the port is held as a
''' string and no value is checked.
''' </summary>
<Serializable()> _
Public Class InternetConnectionInfo
  Public AutomaticallyDetectSettings As Boolean
  Public UseAutomaticConfigurationScript As Boolean
  Public AutomaticConfigurationScriptAddress As String
  Public UseProxyServer As Boolean
  Public ProxyServerAddress As String
  Public ProxyServerPort As String
  Public ByPassProxyForLocalAddresses As Boolean
  Public ProxyBypassExclusionList As String
End Class
