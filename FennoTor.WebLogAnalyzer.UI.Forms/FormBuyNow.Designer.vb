<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBuyNow
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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
    Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
    Me.ButtonClose = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'RichTextBox1
    '
    Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RichTextBox1.Location = New System.Drawing.Point(12, 31)
    Me.RichTextBox1.Name = "RichTextBox1"
    Me.RichTextBox1.ReadOnly = True
    Me.RichTextBox1.Size = New System.Drawing.Size(268, 103)
    Me.RichTextBox1.TabIndex = 0
    Me.RichTextBox1.Text = "Please go to " & Global.Microsoft.VisualBasic.ChrW(10) & "http://www.vendor.example to acquire a license key.  Click" & _
        " on Products link and follow directions to Buy Now."
    '
    'ButtonClose
    '
    Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.ButtonClose.Location = New System.Drawing.Point(107, 129)
    Me.ButtonClose.Name = "ButtonClose"
    Me.ButtonClose.Size = New System.Drawing.Size(75, 23)
    Me.ButtonClose.TabIndex = 1
    Me.ButtonClose.Text = "Close"
    Me.ButtonClose.UseVisualStyleBackColor = True
    '
    'FormBuyNow
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(292, 173)
    Me.ControlBox = False
    Me.Controls.Add(Me.ButtonClose)
    Me.Controls.Add(Me.RichTextBox1)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(300, 207)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(300, 207)
    Me.Name = "FormBuyNow"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Buy Now!"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
  Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
