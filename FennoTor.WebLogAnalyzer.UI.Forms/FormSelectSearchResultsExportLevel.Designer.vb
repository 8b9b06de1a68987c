<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSelectSearchResultsExportLevel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadioButtonShowSelectedItemOnly = New System.Windows.Forms.RadioButton()
        Me.RadioButtonShowAllResults = New System.Windows.Forms.RadioButton()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RadioButtonShowSelectedItemOnly
        '
        Me.RadioButtonShowSelectedItemOnly.AutoSize = True
        Me.RadioButtonShowSelectedItemOnly.Location = New System.Drawing.Point(12, 12)
        Me.RadioButtonShowSelectedItemOnly.Name = "RadioButtonShowSelectedItemOnly"
        Me.RadioButtonShowSelectedItemOnly.Size = New System.Drawing.Size(152, 17)
        Me.RadioButtonShowSelectedItemOnly.TabIndex = 0
        Me.RadioButtonShowSelectedItemOnly.TabStop = True
        Me.RadioButtonShowSelectedItemOnly.Text = "Selected Item and Children"
        Me.RadioButtonShowSelectedItemOnly.UseVisualStyleBackColor = True
        '
        'RadioButtonShowAllResults
        '
        Me.RadioButtonShowAllResults.AutoSize = True
        Me.RadioButtonShowAllResults.Location = New System.Drawing.Point(12, 35)
        Me.RadioButtonShowAllResults.Name = "RadioButtonShowAllResults"
        Me.RadioButtonShowAllResults.Size = New System.Drawing.Size(74, 17)
        Me.RadioButtonShowAllResults.TabIndex = 1
        Me.RadioButtonShowAllResults.TabStop = True
        Me.RadioButtonShowAllResults.Text = "All Results"
        Me.RadioButtonShowAllResults.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(29, 90)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 2
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(110, 90)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 3
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormSelectSearchResultsExportLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(217, 125)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.RadioButtonShowAllResults)
        Me.Controls.Add(Me.RadioButtonShowSelectedItemOnly)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSelectSearchResultsExportLevel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Export Level"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButtonShowSelectedItemOnly As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonShowAllResults As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
