<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPreferences
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents CheckBoxAlertOnlyIfNewerUpdateFound As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDoNotCheckForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageStartupOptions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPageReportOptions As System.Windows.Forms.TabPage
    Friend WithEvents UserControlSelectReportOptions1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlSelectReportOptions
    Friend WithEvents CheckBoxDoNotShowConvertMessage As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.CheckBoxOpenLastProjectOnStartup = New System.Windows.Forms.CheckBox
        Me.CheckBoxAlertOnlyIfNewerUpdateFound = New System.Windows.Forms.CheckBox
        Me.CheckBoxDoNotCheckForUpdates = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageStartupOptions = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TabPageReportOptions = New System.Windows.Forms.TabPage
        Me.UserControlSelectReportOptions1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlSelectReportOptions
        Me.CheckBoxDoNotShowConvertMessage = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPageStartupOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageReportOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(354, 407)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "&OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(433, 407)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        '
        'CheckBoxOpenLastProjectOnStartup
        '
        Me.CheckBoxOpenLastProjectOnStartup.Location = New System.Drawing.Point(6, 104)
        Me.CheckBoxOpenLastProjectOnStartup.Name = "CheckBoxOpenLastProjectOnStartup"
        Me.CheckBoxOpenLastProjectOnStartup.Size = New System.Drawing.Size(218, 24)
        Me.CheckBoxOpenLastProjectOnStartup.TabIndex = 2
        Me.CheckBoxOpenLastProjectOnStartup.Text = "Open Last Project On Startup"
        '
        'CheckBoxAlertOnlyIfNewerUpdateFound
        '
        Me.CheckBoxAlertOnlyIfNewerUpdateFound.Location = New System.Drawing.Point(6, 49)
        Me.CheckBoxAlertOnlyIfNewerUpdateFound.Name = "CheckBoxAlertOnlyIfNewerUpdateFound"
        Me.CheckBoxAlertOnlyIfNewerUpdateFound.Size = New System.Drawing.Size(346, 24)
        Me.CheckBoxAlertOnlyIfNewerUpdateFound.TabIndex = 5
        Me.CheckBoxAlertOnlyIfNewerUpdateFound.Text = "Only alert if a newer update is available than the previous alert"
        '
        'CheckBoxDoNotCheckForUpdates
        '
        Me.CheckBoxDoNotCheckForUpdates.Location = New System.Drawing.Point(6, 19)
        Me.CheckBoxDoNotCheckForUpdates.Name = "CheckBoxDoNotCheckForUpdates"
        Me.CheckBoxDoNotCheckForUpdates.Size = New System.Drawing.Size(218, 24)
        Me.CheckBoxDoNotCheckForUpdates.TabIndex = 4
        Me.CheckBoxDoNotCheckForUpdates.Text = "Do not check for updates on startup"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageStartupOptions)
        Me.TabControl1.Controls.Add(Me.TabPageReportOptions)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 385)
        Me.TabControl1.TabIndex = 4
        '
        'TabPageStartupOptions
        '
        Me.TabPageStartupOptions.Controls.Add(Me.CheckBoxDoNotShowConvertMessage)
        Me.TabPageStartupOptions.Controls.Add(Me.GroupBox1)
        Me.TabPageStartupOptions.Controls.Add(Me.CheckBoxOpenLastProjectOnStartup)
        Me.TabPageStartupOptions.Location = New System.Drawing.Point(4, 22)
        Me.TabPageStartupOptions.Name = "TabPageStartupOptions"
        Me.TabPageStartupOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageStartupOptions.Size = New System.Drawing.Size(492, 359)
        Me.TabPageStartupOptions.TabIndex = 0
        Me.TabPageStartupOptions.Text = "Startup Options"
        Me.TabPageStartupOptions.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxAlertOnlyIfNewerUpdateFound)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDoNotCheckForUpdates)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(358, 92)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Check for Updates"
        '
        'TabPageReportOptions
        '
        Me.TabPageReportOptions.Controls.Add(Me.UserControlSelectReportOptions1)
        Me.TabPageReportOptions.Location = New System.Drawing.Point(4, 22)
        Me.TabPageReportOptions.Name = "TabPageReportOptions"
        Me.TabPageReportOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageReportOptions.Size = New System.Drawing.Size(492, 359)
        Me.TabPageReportOptions.TabIndex = 1
        Me.TabPageReportOptions.Text = "Analysis Report Options"
        Me.TabPageReportOptions.UseVisualStyleBackColor = True
        '
        'UserControlSelectReportOptions1
        '
        Me.UserControlSelectReportOptions1.Location = New System.Drawing.Point(6, 6)
        Me.UserControlSelectReportOptions1.Name = "UserControlSelectReportOptions1"
        Me.UserControlSelectReportOptions1.ReportDefinitions = Nothing
        Me.UserControlSelectReportOptions1.Size = New System.Drawing.Size(480, 347)
        Me.UserControlSelectReportOptions1.TabIndex = 0
        '
        'CheckBoxDoNotShowConvertMessage
        '
        Me.CheckBoxDoNotShowConvertMessage.Location = New System.Drawing.Point(6, 134)
        Me.CheckBoxDoNotShowConvertMessage.Name = "CheckBoxDoNotShowConvertMessage"
        Me.CheckBoxDoNotShowConvertMessage.Size = New System.Drawing.Size(327, 24)
        Me.CheckBoxDoNotShowConvertMessage.TabIndex = 4
        Me.CheckBoxDoNotShowConvertMessage.Text = "Do not show message when project converted on open"
        '
        'FormPreferences
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(524, 442)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPreferences"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Preferences"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageStartupOptions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPageReportOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBoxOpenLastProjectOnStartup As System.Windows.Forms.CheckBox

End Class
