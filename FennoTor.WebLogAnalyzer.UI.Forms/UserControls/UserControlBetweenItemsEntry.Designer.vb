Imports FennoTor.WebLogAnalyzer.UI.Forms.UserControls
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Business.Classes
Imports FennoTor.WebLogAnalyzer.UI.Forms.ReportForms
Imports FennoTor.Foundation.Windows.Forms.Controls
Imports CodersLab.Windows.Controls
Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlBetweenItemsEntry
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
        Me.LabelEnterItem = New System.Windows.Forms.Label
        Me.MaskedTextBoxFirstItem = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxSecondItem = New System.Windows.Forms.MaskedTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelEnterItem
        '
        Me.LabelEnterItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEnterItem.AutoSize = True
        Me.LabelEnterItem.Location = New System.Drawing.Point(-3, 0)
        Me.LabelEnterItem.Name = "LabelEnterItem"
        Me.LabelEnterItem.Size = New System.Drawing.Size(49, 13)
        Me.LabelEnterItem.TabIndex = 5
        Me.LabelEnterItem.Text = "Between"
        '
        'MaskedTextBoxFirstItem
        '
        Me.MaskedTextBoxFirstItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaskedTextBoxFirstItem.Location = New System.Drawing.Point(0, 17)
        Me.MaskedTextBoxFirstItem.Name = "MaskedTextBoxFirstItem"
        Me.MaskedTextBoxFirstItem.Size = New System.Drawing.Size(210, 20)
        Me.MaskedTextBoxFirstItem.TabIndex = 6
        '
        'MaskedTextBoxSecondItem
        '
        Me.MaskedTextBoxSecondItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaskedTextBoxSecondItem.Location = New System.Drawing.Point(0, 61)
        Me.MaskedTextBoxSecondItem.Name = "MaskedTextBoxSecondItem"
        Me.MaskedTextBoxSecondItem.Size = New System.Drawing.Size(210, 20)
        Me.MaskedTextBoxSecondItem.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "And"
        '
        'UserControlBetweenItemsEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MaskedTextBoxSecondItem)
        Me.Controls.Add(Me.MaskedTextBoxFirstItem)
        Me.Controls.Add(Me.LabelEnterItem)
        Me.Name = "UserControlBetweenItemsEntry"
        Me.Size = New System.Drawing.Size(213, 109)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelEnterItem As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxFirstItem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBoxSecondItem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
End Namespace
