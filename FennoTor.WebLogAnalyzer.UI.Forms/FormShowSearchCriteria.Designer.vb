<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormShowSearchCriteria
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
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.UserControlViewSearchCriteria1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlViewSearchCriteria()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButtonOK.Location = New System.Drawing.Point(252, 258)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'UserControlViewSearchCriteria1
        '
        Me.UserControlViewSearchCriteria1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlViewSearchCriteria1.Location = New System.Drawing.Point(12, 3)
        Me.UserControlViewSearchCriteria1.Name = "UserControlViewSearchCriteria1"
        Me.UserControlViewSearchCriteria1.Size = New System.Drawing.Size(554, 248)
        Me.UserControlViewSearchCriteria1.TabIndex = 2
        '
        'FormShowSearchCriteria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 289)
        Me.ControlBox = False
        Me.Controls.Add(Me.UserControlViewSearchCriteria1)
        Me.Controls.Add(Me.ButtonOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormShowSearchCriteria"
        Me.Text = "Search Criteria"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents UserControlViewSearchCriteria1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlViewSearchCriteria
End Class
