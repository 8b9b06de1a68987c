Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlFieldValueSelector
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TextBoxKeyValue = New System.Windows.Forms.TextBox
        Me.LabelKeyValue = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxFieldName = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'TextBoxKeyValue
        '
        Me.TextBoxKeyValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxKeyValue.Location = New System.Drawing.Point(67, 30)
        Me.TextBoxKeyValue.Name = "TextBoxKeyValue"
        Me.TextBoxKeyValue.Size = New System.Drawing.Size(175, 20)
        Me.TextBoxKeyValue.TabIndex = 7
        '
        'LabelKeyValue
        '
        Me.LabelKeyValue.AutoSize = True
        Me.LabelKeyValue.Location = New System.Drawing.Point(3, 33)
        Me.LabelKeyValue.Name = "LabelKeyValue"
        Me.LabelKeyValue.Size = New System.Drawing.Size(58, 13)
        Me.LabelKeyValue.TabIndex = 6
        Me.LabelKeyValue.Text = "Key Value:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Field:"
        '
        'ComboBoxFieldName
        '
        Me.ComboBoxFieldName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxFieldName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFieldName.FormattingEnabled = True
        Me.ComboBoxFieldName.Location = New System.Drawing.Point(67, 3)
        Me.ComboBoxFieldName.Name = "ComboBoxFieldName"
        Me.ComboBoxFieldName.Size = New System.Drawing.Size(175, 21)
        Me.ComboBoxFieldName.TabIndex = 4
        '
        'UserControlFieldValueSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TextBoxKeyValue)
        Me.Controls.Add(Me.LabelKeyValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxFieldName)
        Me.Name = "UserControlFieldValueSelector"
        Me.Size = New System.Drawing.Size(249, 56)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxKeyValue As System.Windows.Forms.TextBox
    Friend WithEvents LabelKeyValue As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFieldName As System.Windows.Forms.ComboBox

End Class
End Namespace
