Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlEditSearchCriteria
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
		Me.UserControlViewSearchCriteria1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlViewSearchCriteria()
		Me.ButtonEdit = New System.Windows.Forms.Button()
		Me.ButtonRemoveSearchCriteria = New System.Windows.Forms.Button()
		Me.ButtonAddSearchCriteria = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'UserControlViewSearchCriteria1
		'
		Me.UserControlViewSearchCriteria1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.UserControlViewSearchCriteria1.Location = New System.Drawing.Point(3, 3)
		Me.UserControlViewSearchCriteria1.Name = "UserControlViewSearchCriteria1"
		Me.UserControlViewSearchCriteria1.Size = New System.Drawing.Size(329, 138)
		Me.UserControlViewSearchCriteria1.TabIndex = 11
		'
		'ButtonEdit
		'
		Me.ButtonEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ButtonEdit.Location = New System.Drawing.Point(338, 61)
		Me.ButtonEdit.Name = "ButtonEdit"
		Me.ButtonEdit.Size = New System.Drawing.Size(67, 27)
		Me.ButtonEdit.TabIndex = 14
		Me.ButtonEdit.Text = "&Edit"
		Me.ButtonEdit.UseVisualStyleBackColor = True
		'
		'ButtonRemoveSearchCriteria
		'
		Me.ButtonRemoveSearchCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ButtonRemoveSearchCriteria.Location = New System.Drawing.Point(338, 94)
		Me.ButtonRemoveSearchCriteria.Name = "ButtonRemoveSearchCriteria"
		Me.ButtonRemoveSearchCriteria.Size = New System.Drawing.Size(67, 27)
		Me.ButtonRemoveSearchCriteria.TabIndex = 13
		Me.ButtonRemoveSearchCriteria.Text = "&Remove"
		Me.ButtonRemoveSearchCriteria.UseVisualStyleBackColor = True
		'
		'ButtonAddSearchCriteria
		'
		Me.ButtonAddSearchCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ButtonAddSearchCriteria.Location = New System.Drawing.Point(338, 28)
		Me.ButtonAddSearchCriteria.Name = "ButtonAddSearchCriteria"
		Me.ButtonAddSearchCriteria.Size = New System.Drawing.Size(67, 27)
		Me.ButtonAddSearchCriteria.TabIndex = 12
		Me.ButtonAddSearchCriteria.Text = "&Add"
		Me.ButtonAddSearchCriteria.UseVisualStyleBackColor = True
		'
		'UserControlEditSearchCriteria
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.ButtonEdit)
		Me.Controls.Add(Me.ButtonRemoveSearchCriteria)
		Me.Controls.Add(Me.ButtonAddSearchCriteria)
		Me.Controls.Add(Me.UserControlViewSearchCriteria1)
		Me.Name = "UserControlEditSearchCriteria"
		Me.Size = New System.Drawing.Size(408, 144)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents UserControlViewSearchCriteria1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlViewSearchCriteria
	Friend WithEvents ButtonEdit As System.Windows.Forms.Button
	Friend WithEvents ButtonRemoveSearchCriteria As System.Windows.Forms.Button
	Friend WithEvents ButtonAddSearchCriteria As System.Windows.Forms.Button

End Class
End Namespace
