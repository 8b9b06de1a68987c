<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUnhandledException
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelMessage = New System.Windows.Forms.Label
        Me.TextBoxDetails = New System.Windows.Forms.TextBox
        Me.ButtonSendReport = New System.Windows.Forms.Button
        Me.ButtonDoNotSendReport = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelMessage
        '
        Me.LabelMessage.Location = New System.Drawing.Point(12, 9)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(460, 32)
        Me.LabelMessage.TabIndex = 0
        Me.LabelMessage.Text = "An unexpected error has occurred. Would you like to send an error report?"
        '
        'TextBoxDetails
        '
        Me.TextBoxDetails.Location = New System.Drawing.Point(12, 44)
        Me.TextBoxDetails.Multiline = True
        Me.TextBoxDetails.Name = "TextBoxDetails"
        Me.TextBoxDetails.ReadOnly = True
        Me.TextBoxDetails.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxDetails.Size = New System.Drawing.Size(460, 180)
        Me.TextBoxDetails.TabIndex = 3
        Me.TextBoxDetails.WordWrap = False
        '
        'ButtonSendReport
        '
        Me.ButtonSendReport.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.ButtonSendReport.Location = New System.Drawing.Point(226, 234)
        Me.ButtonSendReport.Name = "ButtonSendReport"
        Me.ButtonSendReport.Size = New System.Drawing.Size(110, 23)
        Me.ButtonSendReport.TabIndex = 1
        Me.ButtonSendReport.Text = "Send Report"
        Me.ButtonSendReport.UseVisualStyleBackColor = True
        '
        'ButtonDoNotSendReport
        '
        Me.ButtonDoNotSendReport.DialogResult = System.Windows.Forms.DialogResult.No
        Me.ButtonDoNotSendReport.Location = New System.Drawing.Point(342, 234)
        Me.ButtonDoNotSendReport.Name = "ButtonDoNotSendReport"
        Me.ButtonDoNotSendReport.Size = New System.Drawing.Size(130, 23)
        Me.ButtonDoNotSendReport.TabIndex = 2
        Me.ButtonDoNotSendReport.Text = "Do Not Send Report"
        Me.ButtonDoNotSendReport.UseVisualStyleBackColor = True
        '
        'FormUnhandledException
        '
        Me.AcceptButton = Me.ButtonSendReport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonDoNotSendReport
        Me.ClientSize = New System.Drawing.Size(484, 269)
        Me.Controls.Add(Me.LabelMessage)
        Me.Controls.Add(Me.TextBoxDetails)
        Me.Controls.Add(Me.ButtonSendReport)
        Me.Controls.Add(Me.ButtonDoNotSendReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormUnhandledException"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unexpected Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
    Friend WithEvents TextBoxDetails As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSendReport As System.Windows.Forms.Button
    Friend WithEvents ButtonDoNotSendReport As System.Windows.Forms.Button
End Class
