Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlListEntry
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
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.ListBoxValueList = New System.Windows.Forms.ListBox
        Me.ButtonRemove = New System.Windows.Forms.Button
        Me.LabelItemsInList = New System.Windows.Forms.Label
        Me.LabelEnterItem = New System.Windows.Forms.Label
        Me.MaskedTextBoxValue = New System.Windows.Forms.MaskedTextBox
        Me.SuspendLayout()
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd.Location = New System.Drawing.Point(182, 17)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(69, 19)
        Me.ButtonAdd.TabIndex = 1
        Me.ButtonAdd.Text = "&Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ListBoxValueList
        '
        Me.ListBoxValueList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxValueList.FormattingEnabled = True
        Me.ListBoxValueList.Location = New System.Drawing.Point(0, 55)
        Me.ListBoxValueList.Name = "ListBoxValueList"
        Me.ListBoxValueList.Size = New System.Drawing.Size(173, 134)
        Me.ListBoxValueList.TabIndex = 2
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRemove.Location = New System.Drawing.Point(182, 55)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(69, 19)
        Me.ButtonRemove.TabIndex = 3
        Me.ButtonRemove.Text = "&Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'LabelItemsInList
        '
        Me.LabelItemsInList.AutoSize = True
        Me.LabelItemsInList.Location = New System.Drawing.Point(0, 39)
        Me.LabelItemsInList.Name = "LabelItemsInList"
        Me.LabelItemsInList.Size = New System.Drawing.Size(63, 13)
        Me.LabelItemsInList.TabIndex = 4
        Me.LabelItemsInList.Text = "Items In List"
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
        Me.MaskedTextBoxValue.Size = New System.Drawing.Size(173, 20)
        Me.MaskedTextBoxValue.TabIndex = 6
        '
        'UserControlListEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MaskedTextBoxValue)
        Me.Controls.Add(Me.LabelEnterItem)
        Me.Controls.Add(Me.LabelItemsInList)
        Me.Controls.Add(Me.ButtonRemove)
        Me.Controls.Add(Me.ListBoxValueList)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Name = "UserControlListEntry"
        Me.Size = New System.Drawing.Size(254, 200)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ListBoxValueList As System.Windows.Forms.ListBox
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents LabelItemsInList As System.Windows.Forms.Label
    Friend WithEvents LabelEnterItem As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxValue As System.Windows.Forms.MaskedTextBox

End Class
End Namespace
