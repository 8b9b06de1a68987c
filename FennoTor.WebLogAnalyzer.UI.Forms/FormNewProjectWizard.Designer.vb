<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNewProjectWizard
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
        Me.RadioButtonUseTemplate = New System.Windows.Forms.RadioButton
        Me.RadioButtonImportExistingProject = New System.Windows.Forms.RadioButton
        Me.RadioButtonBlankProject = New System.Windows.Forms.RadioButton
        Me.ComboBoxProjectTemplate = New System.Windows.Forms.ComboBox
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RadioButtonUseTemplate
        '
        Me.RadioButtonUseTemplate.AutoSize = True
        Me.RadioButtonUseTemplate.Location = New System.Drawing.Point(27, 31)
        Me.RadioButtonUseTemplate.Name = "RadioButtonUseTemplate"
        Me.RadioButtonUseTemplate.Size = New System.Drawing.Size(91, 17)
        Me.RadioButtonUseTemplate.TabIndex = 0
        Me.RadioButtonUseTemplate.TabStop = True
        Me.RadioButtonUseTemplate.Text = "Use Template"
        Me.RadioButtonUseTemplate.UseVisualStyleBackColor = True
        '
        'RadioButtonImportExistingProject
        '
        Me.RadioButtonImportExistingProject.AutoSize = True
        Me.RadioButtonImportExistingProject.Location = New System.Drawing.Point(27, 54)
        Me.RadioButtonImportExistingProject.Name = "RadioButtonImportExistingProject"
        Me.RadioButtonImportExistingProject.Size = New System.Drawing.Size(129, 17)
        Me.RadioButtonImportExistingProject.TabIndex = 1
        Me.RadioButtonImportExistingProject.TabStop = True
        Me.RadioButtonImportExistingProject.Text = "Import Existing Project"
        Me.RadioButtonImportExistingProject.UseVisualStyleBackColor = True
        '
        'RadioButtonBlankProject
        '
        Me.RadioButtonBlankProject.AutoSize = True
        Me.RadioButtonBlankProject.Location = New System.Drawing.Point(27, 77)
        Me.RadioButtonBlankProject.Name = "RadioButtonBlankProject"
        Me.RadioButtonBlankProject.Size = New System.Drawing.Size(88, 17)
        Me.RadioButtonBlankProject.TabIndex = 2
        Me.RadioButtonBlankProject.TabStop = True
        Me.RadioButtonBlankProject.Text = "Blank Project"
        Me.RadioButtonBlankProject.UseVisualStyleBackColor = True
        '
        'ComboBoxProjectTemplate
        '
        Me.ComboBoxProjectTemplate.FormattingEnabled = True
        Me.ComboBoxProjectTemplate.Location = New System.Drawing.Point(174, 31)
        Me.ComboBoxProjectTemplate.Name = "ComboBoxProjectTemplate"
        Me.ComboBoxProjectTemplate.Size = New System.Drawing.Size(209, 21)
        Me.ComboBoxProjectTemplate.TabIndex = 3
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(308, 99)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(227, 99)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 5
        Me.ButtonOK.Text = "&OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'FormNewProjectWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 139)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ComboBoxProjectTemplate)
        Me.Controls.Add(Me.RadioButtonBlankProject)
        Me.Controls.Add(Me.RadioButtonImportExistingProject)
        Me.Controls.Add(Me.RadioButtonUseTemplate)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormNewProjectWizard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "New Project Wizard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButtonUseTemplate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonImportExistingProject As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBlankProject As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxProjectTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
End Class
