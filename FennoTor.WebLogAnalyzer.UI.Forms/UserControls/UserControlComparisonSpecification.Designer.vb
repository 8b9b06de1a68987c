Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class UserControlComparisonSpecification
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
        Me.ComboBoxCondition = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.UserControlFieldValueSelector1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFieldValueSelector
        Me.UserControlComparisonValues1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlComparisonValues
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxCondition
        '
        Me.ComboBoxCondition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCondition.FormattingEnabled = True
        Me.ComboBoxCondition.Location = New System.Drawing.Point(70, 65)
        Me.ComboBoxCondition.Name = "ComboBoxCondition"
        Me.ComboBoxCondition.Size = New System.Drawing.Size(321, 21)
        Me.ComboBoxCondition.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Condition:"
        '
        'UserControlFieldValueSelector1
        '
        Me.UserControlFieldValueSelector1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlFieldValueSelector1.Location = New System.Drawing.Point(3, 3)
        Me.UserControlFieldValueSelector1.Name = "UserControlFieldValueSelector1"
        Me.UserControlFieldValueSelector1.Size = New System.Drawing.Size(388, 56)
        Me.UserControlFieldValueSelector1.TabIndex = 0
        '
        'UserControlComparisonValues1
        '
        Me.UserControlComparisonValues1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlComparisonValues1.Location = New System.Drawing.Point(20, 19)
        Me.UserControlComparisonValues1.Name = "UserControlComparisonValues1"
        Me.UserControlComparisonValues1.Size = New System.Drawing.Size(352, 95)
        Me.UserControlComparisonValues1.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.UserControlComparisonValues1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(378, 127)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Values"
        '
        'UserControlComparisonSpecification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxCondition)
        Me.Controls.Add(Me.UserControlFieldValueSelector1)
        Me.Name = "UserControlComparisonSpecification"
        Me.Size = New System.Drawing.Size(398, 235)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserControlFieldValueSelector1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFieldValueSelector
    Friend WithEvents ComboBoxCondition As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UserControlComparisonValues1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlComparisonValues
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
End Namespace
