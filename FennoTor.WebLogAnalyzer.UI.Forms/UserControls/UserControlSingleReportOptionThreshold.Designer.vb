Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlSingleReportOptionThreshold
    Inherits FennoTor.Foundation.Windows.Forms.UserControls.RepeaterBase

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
        Me.ComboBoxThresholdType = New System.Windows.Forms.ComboBox
        Me.TextBoxThresholdValue = New System.Windows.Forms.TextBox
        Me.LabelReportTitle = New System.Windows.Forms.Label
        Me.LabelHeaderReportTitle = New System.Windows.Forms.Label
        Me.LabelHeaderThresholdType = New System.Windows.Forms.Label
        Me.LabelHeaderThresholdValue = New System.Windows.Forms.Label
        Me.LabelLine = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ComboBoxThresholdType
        '
        Me.ComboBoxThresholdType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxThresholdType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxThresholdType.FormattingEnabled = True
        Me.ComboBoxThresholdType.Location = New System.Drawing.Point(259, 21)
        Me.ComboBoxThresholdType.Name = "ComboBoxThresholdType"
        Me.ComboBoxThresholdType.Size = New System.Drawing.Size(199, 21)
        Me.ComboBoxThresholdType.TabIndex = 0
        '
        'TextBoxThresholdValue
        '
        Me.TextBoxThresholdValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxThresholdValue.Location = New System.Drawing.Point(464, 21)
        Me.TextBoxThresholdValue.MaxLength = 3
        Me.TextBoxThresholdValue.Name = "TextBoxThresholdValue"
        Me.TextBoxThresholdValue.Size = New System.Drawing.Size(68, 20)
        Me.TextBoxThresholdValue.TabIndex = 1
        Me.TextBoxThresholdValue.WordWrap = False
        '
        'LabelReportTitle
        '
        Me.LabelReportTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelReportTitle.Location = New System.Drawing.Point(2, 23)
        Me.LabelReportTitle.Name = "LabelReportTitle"
        Me.LabelReportTitle.Size = New System.Drawing.Size(251, 18)
        Me.LabelReportTitle.TabIndex = 2
        Me.LabelReportTitle.Text = "Report Title"
        '
        'LabelHeaderReportTitle
        '
        Me.LabelHeaderReportTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHeaderReportTitle.Location = New System.Drawing.Point(3, 4)
        Me.LabelHeaderReportTitle.Name = "LabelHeaderReportTitle"
        Me.LabelHeaderReportTitle.Size = New System.Drawing.Size(250, 18)
        Me.LabelHeaderReportTitle.TabIndex = 3
        Me.LabelHeaderReportTitle.Text = "Report Title"
        '
        'LabelHeaderThresholdType
        '
        Me.LabelHeaderThresholdType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHeaderThresholdType.Location = New System.Drawing.Point(258, 3)
        Me.LabelHeaderThresholdType.Name = "LabelHeaderThresholdType"
        Me.LabelHeaderThresholdType.Size = New System.Drawing.Size(202, 18)
        Me.LabelHeaderThresholdType.TabIndex = 4
        Me.LabelHeaderThresholdType.Text = "Threshold Type"
        '
        'LabelHeaderThresholdValue
        '
        Me.LabelHeaderThresholdValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelHeaderThresholdValue.Location = New System.Drawing.Point(462, 0)
        Me.LabelHeaderThresholdValue.Name = "LabelHeaderThresholdValue"
        Me.LabelHeaderThresholdValue.Size = New System.Drawing.Size(72, 18)
        Me.LabelHeaderThresholdValue.TabIndex = 5
        Me.LabelHeaderThresholdValue.Text = "Value"
        Me.LabelHeaderThresholdValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelLine
        '
        Me.LabelLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelLine.Location = New System.Drawing.Point(2, 17)
        Me.LabelLine.Name = "LabelLine"
        Me.LabelLine.Size = New System.Drawing.Size(533, 2)
        Me.LabelLine.TabIndex = 6
        '
        'UserControlSingleReportOptionThreshold
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelLine)
        Me.Controls.Add(Me.LabelHeaderThresholdValue)
        Me.Controls.Add(Me.LabelHeaderThresholdType)
        Me.Controls.Add(Me.LabelHeaderReportTitle)
        Me.Controls.Add(Me.LabelReportTitle)
        Me.Controls.Add(Me.TextBoxThresholdValue)
        Me.Controls.Add(Me.ComboBoxThresholdType)
        Me.Name = "UserControlSingleReportOptionThreshold"
        Me.Size = New System.Drawing.Size(536, 46)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxThresholdType As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxThresholdValue As System.Windows.Forms.TextBox
    Friend WithEvents LabelReportTitle As System.Windows.Forms.Label
    Friend WithEvents LabelHeaderReportTitle As System.Windows.Forms.Label
    Friend WithEvents LabelHeaderThresholdType As System.Windows.Forms.Label
    Friend WithEvents LabelHeaderThresholdValue As System.Windows.Forms.Label
    Friend WithEvents LabelLine As System.Windows.Forms.Label

End Class
End Namespace
