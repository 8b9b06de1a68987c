' Binds an Internet connection settings object to a panel of check boxes and text boxes, in both
' directions. Assigning ConnectionSettings copies each field into its control, and reading it
' builds a fresh object from whatever the controls hold at that moment. The two check-box handlers
' keep the dependent inputs enabled only while their check box is ticked, and the populate step
' reruns both afterwards.
Namespace UserControls
Public Class UserControlInternetConnectionInfo

    ''' <summary>
    ''' Last object assigned or read through ConnectionSettings, overwritten on every Get.
    ''' </summary>
    Private _connectionSettings As Types.InternetConnectionInfo

    Private Sub CheckBoxUseProxyServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUseProxyServer.CheckedChanged
        HandleUseProxyServerCheckedProperty()
    End Sub

    Private Sub CheckBoxAutoConfigScript_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAutoConfigScript.CheckedChanged
        HandleAutoConfigurationScriptCheckedProperty()
    End Sub

    ''' <summary>
    ''' Get never returns the stored object; each read returns a new instance reflecting current
    ''' user edits.
    ''' </summary>
    Property ConnectionSettings() As Types.InternetConnectionInfo

        Get
            _connectionSettings = GetConnectionSettings()

            Return _connectionSettings
        End Get
        Set(ByVal value As Types.InternetConnectionInfo)
            ' Controls are filled before the field is stored, so the panel reflects the value even
            ' if the caller keeps its own reference.
            PopulateConnectionSettings(value)

            _connectionSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Checking the box enables the address, port, local-bypass and exception inputs; unchecking
    ''' disables all four.
    ''' </summary>
    Private Sub HandleUseProxyServerCheckedProperty()

        If CheckBoxUseProxyServer.Checked = True Then
            TextBoxProxyAddress.Enabled = True
            TextBoxProxyPort.Enabled = True
            CheckBoxBypassProxyServer.Enabled = True
            TextBoxProxyExceptions.Enabled = True
        Else
            TextBoxProxyAddress.Enabled = False
            TextBoxProxyPort.Enabled = False
            CheckBoxBypassProxyServer.Enabled = False
            TextBoxProxyExceptions.Enabled = False
        End If

    End Sub

    Private Sub HandleAutoConfigurationScriptCheckedProperty()

        If CheckBoxAutoConfigScript.Checked = True Then
            TextBoxAutoConfigScriptAddress.Enabled = True
        Else
            TextBoxAutoConfigScriptAddress.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A Nothing argument leaves the controls as they are but still refreshes which inputs are
    ''' enabled.
    ''' </summary>
    Private Sub PopulateConnectionSettings(ByVal Settings As Types.InternetConnectionInfo)

        If Not Settings Is Nothing Then
            CheckBoxAutoDetectSettings.Checked = Settings.AutomaticallyDetectSettings
            CheckBoxAutoConfigScript.Checked = Settings.UseAutomaticConfigurationScript
            TextBoxAutoConfigScriptAddress.Text = Settings.AutomaticConfigurationScriptAddress
            CheckBoxUseProxyServer.Checked = Settings.UseProxyServer
            TextBoxProxyAddress.Text = Settings.ProxyServerAddress
            TextBoxProxyPort.Text = Settings.ProxyServerPort
            CheckBoxBypassProxyServer.Checked = Settings.ByPassProxyForLocalAddresses
            TextBoxProxyExceptions.Text = Settings.ProxyBypassExclusionList
        End If

        ' Setting Checked raises CheckedChanged only when the value changes, so these explicit
        ' calls keep enabled states correct when it stays the same.
        HandleAutoConfigurationScriptCheckedProperty()
        HandleUseProxyServerCheckedProperty()

    End Sub

    ''' <summary>
    ''' Values in disabled inputs are still copied, so unticking the proxy box keeps the address and
    ''' port in the result.
    ''' </summary>
    Private Function GetConnectionSettings() As Types.InternetConnectionInfo

        Dim lSettings As New Types.InternetConnectionInfo

        lSettings.AutomaticallyDetectSettings = CheckBoxAutoDetectSettings.Checked
        lSettings.UseAutomaticConfigurationScript = CheckBoxAutoConfigScript.Checked
        lSettings.AutomaticConfigurationScriptAddress = TextBoxAutoConfigScriptAddress.Text
        lSettings.UseProxyServer = CheckBoxUseProxyServer.Checked
        lSettings.ProxyServerAddress = TextBoxProxyAddress.Text
        lSettings.ProxyServerPort = TextBoxProxyPort.Text
        lSettings.ByPassProxyForLocalAddresses = CheckBoxBypassProxyServer.Checked
        lSettings.ProxyBypassExclusionList = TextBoxProxyExceptions.Text

        Return lSettings

    End Function

End Class
End Namespace
