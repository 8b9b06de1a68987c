Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlInternetConnectionInfo
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxAutoConfigScriptAddress = New System.Windows.Forms.TextBox
        Me.CheckBoxAutoConfigScript = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxAutoDetectSettings = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBoxProxyExceptions = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CheckBoxBypassProxyServer = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxProxyPort = New System.Windows.Forms.TextBox
        Me.TextBoxProxyAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBoxUseProxyServer = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBoxAutoConfigScriptAddress)
        Me.GroupBox1.Controls.Add(Me.CheckBoxAutoConfigScript)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxAutoDetectSettings)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(364, 127)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Automatic Configuration"
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxAutoConfigScriptAddress
        '
        Me.TextBoxAutoConfigScriptAddress.Location = New System.Drawing.Point(77, 95)
        Me.TextBoxAutoConfigScriptAddress.Name = "TextBoxAutoConfigScriptAddress"
        Me.TextBoxAutoConfigScriptAddress.Size = New System.Drawing.Size(266, 20)
        Me.TextBoxAutoConfigScriptAddress.TabIndex = 4
        '
        'CheckBoxAutoConfigScript
        '
        Me.CheckBoxAutoConfigScript.AutoSize = True
        Me.CheckBoxAutoConfigScript.Location = New System.Drawing.Point(9, 76)
        Me.CheckBoxAutoConfigScript.Name = "CheckBoxAutoConfigScript"
        Me.CheckBoxAutoConfigScript.Size = New System.Drawing.Size(186, 17)
        Me.CheckBoxAutoConfigScript.TabIndex = 4
        Me.CheckBoxAutoConfigScript.Text = "Use automatic configuration &script"
        Me.CheckBoxAutoConfigScript.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(337, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Automatic configuration may override manual settings.  To ensure the use of manua" & _
            "l settings, disable automatic configuration."
        '
        'CheckBoxAutoDetectSettings
        '
        Me.CheckBoxAutoDetectSettings.AutoSize = True
        Me.CheckBoxAutoDetectSettings.Location = New System.Drawing.Point(9, 53)
        Me.CheckBoxAutoDetectSettings.Name = "CheckBoxAutoDetectSettings"
        Me.CheckBoxAutoDetectSettings.Size = New System.Drawing.Size(160, 17)
        Me.CheckBoxAutoDetectSettings.TabIndex = 3
        Me.CheckBoxAutoDetectSettings.Text = "&Automatically detect settings"
        Me.CheckBoxAutoDetectSettings.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBoxProxyExceptions)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.CheckBoxBypassProxyServer)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBoxProxyPort)
        Me.GroupBox2.Controls.Add(Me.TextBoxProxyAddress)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CheckBoxUseProxyServer)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(364, 209)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proxy Server"
        '
        'TextBoxProxyExceptions
        '
        Me.TextBoxProxyExceptions.Location = New System.Drawing.Point(29, 122)
        Me.TextBoxProxyExceptions.Multiline = True
        Me.TextBoxProxyExceptions.Name = "TextBoxProxyExceptions"
        Me.TextBoxProxyExceptions.Size = New System.Drawing.Size(314, 54)
        Me.TextBoxProxyExceptions.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(26, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(290, 19)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Do not use proxy server for addresses beginning with:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBoxBypassProxyServer
        '
        Me.CheckBoxBypassProxyServer.AutoSize = True
        Me.CheckBoxBypassProxyServer.Location = New System.Drawing.Point(29, 80)
        Me.CheckBoxBypassProxyServer.Name = "CheckBoxBypassProxyServer"
        Me.CheckBoxBypassProxyServer.Size = New System.Drawing.Size(211, 17)
        Me.CheckBoxBypassProxyServer.TabIndex = 6
        Me.CheckBoxBypassProxyServer.Text = "&Bypass proxy server for local addresses"
        Me.CheckBoxBypassProxyServer.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(260, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Port"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxProxyPort
        '
        Me.TextBoxProxyPort.Location = New System.Drawing.Point(290, 55)
        Me.TextBoxProxyPort.Name = "TextBoxProxyPort"
        Me.TextBoxProxyPort.Size = New System.Drawing.Size(53, 20)
        Me.TextBoxProxyPort.TabIndex = 7
        '
        'TextBoxProxyAddress
        '
        Me.TextBoxProxyAddress.Location = New System.Drawing.Point(72, 55)
        Me.TextBoxProxyAddress.Name = "TextBoxProxyAddress"
        Me.TextBoxProxyAddress.Size = New System.Drawing.Size(182, 20)
        Me.TextBoxProxyAddress.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(12, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Address"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBoxUseProxyServer
        '
        Me.CheckBoxUseProxyServer.Location = New System.Drawing.Point(9, 19)
        Me.CheckBoxUseProxyServer.Name = "CheckBoxUseProxyServer"
        Me.CheckBoxUseProxyServer.Size = New System.Drawing.Size(334, 33)
        Me.CheckBoxUseProxyServer.TabIndex = 6
        Me.CheckBoxUseProxyServer.Text = "Use a pro&xy server for your LAN (These settings will not apply to dial-up or VPN" & _
            " connections)."
        Me.CheckBoxUseProxyServer.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(26, 179)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(290, 19)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Use semicolons ( ; ) to separate entries."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserControlInternetConnectionInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "UserControlInternetConnectionInfo"
        Me.Size = New System.Drawing.Size(373, 348)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAutoDetectSettings As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxAutoConfigScriptAddress As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxAutoConfigScript As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxProxyAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxUseProxyServer As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBypassProxyServer As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProxyExceptions As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
End Namespace
