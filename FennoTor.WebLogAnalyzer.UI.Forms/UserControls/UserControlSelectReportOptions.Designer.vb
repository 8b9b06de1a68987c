Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlSelectReportOptions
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
        Me.RepeaterReportOptions = New FennoTor.Foundation.Windows.Forms.UserControls.Repeater()
        Me.SuspendLayout()
        '
        'RepeaterReportOptions
        '
        Me.RepeaterReportOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RepeaterReportOptions.DataSource = Nothing
        Me.RepeaterReportOptions.Location = New System.Drawing.Point(3, 3)
        Me.RepeaterReportOptions.Name = "RepeaterReportOptions"
        Me.RepeaterReportOptions.Size = New System.Drawing.Size(410, 140)
        Me.RepeaterReportOptions.TabIndex = 0
        '
        'UserControlSelectReportOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RepeaterReportOptions)
        Me.Name = "UserControlSelectReportOptions"
        Me.Size = New System.Drawing.Size(432, 159)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RepeaterReportOptions As FennoTor.Foundation.Windows.Forms.UserControls.Repeater

End Class
End Namespace
