Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlFieldIdentification
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
		Me.ComboBoxFieldName = New System.Windows.Forms.ComboBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.TextBoxKeyValue = New System.Windows.Forms.TextBox()
		Me.SuspendLayout()
		'
		'ComboBoxFieldName
		'
		Me.ComboBoxFieldName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBoxFieldName.FormattingEnabled = True
		Me.ComboBoxFieldName.Location = New System.Drawing.Point(83, 17)
		Me.ComboBoxFieldName.Name = "ComboBoxFieldName"
		Me.ComboBoxFieldName.Size = New System.Drawing.Size(175, 21)
		Me.ComboBoxFieldName.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(45, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(32, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Field:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(19, 49)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(58, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Key Value:"
		'
		'TextBoxKeyValue
		'
		Me.TextBoxKeyValue.Location = New System.Drawing.Point(83, 46)
		Me.TextBoxKeyValue.Name = "TextBoxKeyValue"
		Me.TextBoxKeyValue.Size = New System.Drawing.Size(175, 20)
		Me.TextBoxKeyValue.TabIndex = 3
		'
		'UserControlFieldIdentification
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.TextBoxKeyValue)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.ComboBoxFieldName)
		Me.Name = "UserControlFieldIdentification"
		Me.Size = New System.Drawing.Size(272, 74)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ComboBoxFieldName As System.Windows.Forms.ComboBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents TextBoxKeyValue As System.Windows.Forms.TextBox

End Class
End Namespace
