<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEnterTrialKey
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
    Me.components = New System.ComponentModel.Container
    Me.Label1 = New System.Windows.Forms.Label
    Me.MaskedTextBoxLicenseKey = New FennoTor.Foundation.Windows.Forms.UserControls.MaskedTextBox(Me.components)
    Me.ButtonOK = New System.Windows.Forms.Button
    Me.ButtonCancel = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(14, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(422, 45)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Please enter the trial license key you received via e-mail in the space below.  C" & _
        "lick OK when finished to complete the installation of your trial license key."
    '
    'MaskedTextBoxLicenseKey
    '
    Me.MaskedTextBoxLicenseKey.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.MaskedTextBoxLicenseKey.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MaskedTextBoxLicenseKey.Location = New System.Drawing.Point(29, 70)
    Me.MaskedTextBoxLicenseKey.Mask = "&!!!!-!!!!!-!!!!!-!!!!!-!!!!!-!!!!!-!!!!!-!!!!!-!!!!!!"
    Me.MaskedTextBoxLicenseKey.Name = "MaskedTextBoxLicenseKey"
    Me.MaskedTextBoxLicenseKey.Size = New System.Drawing.Size(392, 21)
    Me.MaskedTextBoxLicenseKey.TabIndex = 3
    Me.MaskedTextBoxLicenseKey.Text = "_____-_____-_____-_____-_____-_____-_____-_____-______"
    '
    'ButtonOK
    '
    Me.ButtonOK.Location = New System.Drawing.Point(139, 124)
    Me.ButtonOK.Name = "ButtonOK"
    Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
    Me.ButtonOK.TabIndex = 4
    Me.ButtonOK.Text = "OK"
    Me.ButtonOK.UseVisualStyleBackColor = True
    '
    'ButtonCancel
    '
    Me.ButtonCancel.Location = New System.Drawing.Point(220, 124)
    Me.ButtonCancel.Name = "ButtonCancel"
    Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
    Me.ButtonCancel.TabIndex = 5
    Me.ButtonCancel.Text = "Cancel"
    Me.ButtonCancel.UseVisualStyleBackColor = True
    '
    'FormEnterTrialKey
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(448, 159)
    Me.ControlBox = False
    Me.Controls.Add(Me.ButtonCancel)
    Me.Controls.Add(Me.ButtonOK)
    Me.Controls.Add(Me.MaskedTextBoxLicenseKey)
    Me.Controls.Add(Me.Label1)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(464, 195)
    Me.MinimumSize = New System.Drawing.Size(464, 195)
    Me.Name = "FormEnterTrialKey"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Enter Trial Key"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents MaskedTextBoxLicenseKey As FennoTor.Foundation.Windows.Forms.UserControls.MaskedTextBox
  Friend WithEvents ButtonOK As System.Windows.Forms.Button
  Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
