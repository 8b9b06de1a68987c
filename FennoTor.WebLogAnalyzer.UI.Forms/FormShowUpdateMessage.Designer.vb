<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormShowUpdateMessage
    Inherits System.Windows.Forms.Form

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
        Me.RichTextBoxUpdateMessage = New FennoTor.Foundation.Windows.UI.Forms.UserControls.HtmlRichTextBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.CheckBoxOnlyShowNewUpdates = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDoNotCheckForUpdates = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'RichTextBoxUpdateMessage
        '
        Me.RichTextBoxUpdateMessage.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBoxUpdateMessage.Name = "RichTextBoxUpdateMessage"
        Me.RichTextBoxUpdateMessage.ReadOnly = True
        Me.RichTextBoxUpdateMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBoxUpdateMessage.Size = New System.Drawing.Size(591, 262)
        Me.RichTextBoxUpdateMessage.TabIndex = 0
        Me.RichTextBoxUpdateMessage.Text = ""
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(269, 296)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'CheckBoxOnlyShowNewUpdates
        '
        Me.CheckBoxOnlyShowNewUpdates.AutoSize = True
        Me.CheckBoxOnlyShowNewUpdates.Location = New System.Drawing.Point(12, 280)
        Me.CheckBoxOnlyShowNewUpdates.Name = "CheckBoxOnlyShowNewUpdates"
        Me.CheckBoxOnlyShowNewUpdates.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxOnlyShowNewUpdates.TabIndex = 2
        Me.CheckBoxOnlyShowNewUpdates.Text = "In the future, only show new updates"
        Me.CheckBoxOnlyShowNewUpdates.UseVisualStyleBackColor = True
        '
        'CheckBoxDoNotCheckForUpdates
        '
        Me.CheckBoxDoNotCheckForUpdates.AutoSize = True
        Me.CheckBoxDoNotCheckForUpdates.Location = New System.Drawing.Point(12, 300)
        Me.CheckBoxDoNotCheckForUpdates.Name = "CheckBoxDoNotCheckForUpdates"
        Me.CheckBoxDoNotCheckForUpdates.Size = New System.Drawing.Size(208, 17)
        Me.CheckBoxDoNotCheckForUpdates.TabIndex = 3
        Me.CheckBoxDoNotCheckForUpdates.Text = "In the future, do not check for updates"
        Me.CheckBoxDoNotCheckForUpdates.UseVisualStyleBackColor = True
        '
        'FormShowUpdateMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBoxDoNotCheckForUpdates)
        Me.Controls.Add(Me.CheckBoxOnlyShowNewUpdates)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.RichTextBoxUpdateMessage)
        Me.Name = "FormShowUpdateMessage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Notification"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBoxUpdateMessage As FennoTor.Foundation.Windows.UI.Forms.UserControls.HtmlRichTextBox
    Friend WithEvents CheckBoxOnlyShowNewUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDoNotCheckForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
End Class
