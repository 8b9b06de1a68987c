Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlSingleItemEntry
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
        Me.LabelEnterItem = New System.Windows.Forms.Label()
        Me.MaskedTextBoxValue = New System.Windows.Forms.MaskedTextBox()
        Me.SuspendLayout()
        '
        'LabelEnterItem
        '
        Me.LabelEnterItem.AutoSize = True
        Me.LabelEnterItem.Location = New System.Drawing.Point(-3, 0)
        Me.LabelEnterItem.Name = "LabelEnterItem"
        Me.LabelEnterItem.Size = New System.Drawing.Size(55, 13)
        Me.LabelEnterItem.TabIndex = 5
        Me.LabelEnterItem.Text = "Enter Item"
        '
        'MaskedTextBoxValue
        '
        Me.MaskedTextBoxValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaskedTextBoxValue.Location = New System.Drawing.Point(0, 17)
        Me.MaskedTextBoxValue.Name = "MaskedTextBoxValue"
        Me.MaskedTextBoxValue.Size = New System.Drawing.Size(210, 20)
        Me.MaskedTextBoxValue.TabIndex = 6
        '
        'UserControlSingleItemEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MaskedTextBoxValue)
        Me.Controls.Add(Me.LabelEnterItem)
        Me.Name = "UserControlSingleItemEntry"
        Me.Size = New System.Drawing.Size(213, 54)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelEnterItem As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxValue As System.Windows.Forms.MaskedTextBox

End Class
End Namespace
