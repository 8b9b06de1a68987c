<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMessageDialog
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
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.CheckBoxShowNextTime = New System.Windows.Forms.CheckBox
        Me.LabelMessage = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(103, 172)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'CheckBoxShowNextTime
        '
        Me.CheckBoxShowNextTime.AutoSize = True
        Me.CheckBoxShowNextTime.Location = New System.Drawing.Point(12, 149)
        Me.CheckBoxShowNextTime.Name = "CheckBoxShowNextTime"
        Me.CheckBoxShowNextTime.Size = New System.Drawing.Size(212, 17)
        Me.CheckBoxShowNextTime.TabIndex = 1
        Me.CheckBoxShowNextTime.Text = "Do not show me this message next time"
        Me.CheckBoxShowNextTime.UseVisualStyleBackColor = True
        '
        'LabelMessage
        '
        Me.LabelMessage.Location = New System.Drawing.Point(12, 25)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(260, 121)
        Me.LabelMessage.TabIndex = 2
        Me.LabelMessage.Text = "Label1"
        '
        'FormMessageDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 206)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelMessage)
        Me.Controls.Add(Me.CheckBoxShowNextTime)
        Me.Controls.Add(Me.ButtonOK)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(300, 242)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 242)
        Me.Name = "FormMessageDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FormMessageDialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents CheckBoxShowNextTime As System.Windows.Forms.CheckBox
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
End Class
