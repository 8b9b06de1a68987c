<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInvalidLicense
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInvalidLicense))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonEnterPermKey = New System.Windows.Forms.Button()
        Me.ButtonActivateTrial = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.LinkLabelBuyNow = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelRequestTrial = New System.Windows.Forms.LinkLabel()
        Me.ButtonSetNewTrialKey = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 87)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(577, 198)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(101, 69)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'ButtonEnterPermKey
        '
        Me.ButtonEnterPermKey.Location = New System.Drawing.Point(403, 291)
        Me.ButtonEnterPermKey.Name = "ButtonEnterPermKey"
        Me.ButtonEnterPermKey.Size = New System.Drawing.Size(186, 23)
        Me.ButtonEnterPermKey.TabIndex = 3
        Me.ButtonEnterPermKey.Text = "Activate Permanent License Key"
        Me.ButtonEnterPermKey.UseVisualStyleBackColor = True
        '
        'ButtonActivateTrial
        '
        Me.ButtonActivateTrial.Location = New System.Drawing.Point(403, 320)
        Me.ButtonActivateTrial.Name = "ButtonActivateTrial"
        Me.ButtonActivateTrial.Size = New System.Drawing.Size(186, 23)
        Me.ButtonActivateTrial.TabIndex = 4
        Me.ButtonActivateTrial.Text = "Activate Trial License Key"
        Me.ButtonActivateTrial.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(403, 349)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(186, 23)
        Me.ButtonExit.TabIndex = 5
        Me.ButtonExit.Text = "E&xit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'LinkLabelBuyNow
        '
        Me.LinkLabelBuyNow.AutoSize = True
        Me.LinkLabelBuyNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelBuyNow.Location = New System.Drawing.Point(150, 293)
        Me.LinkLabelBuyNow.Name = "LinkLabelBuyNow"
        Me.LinkLabelBuyNow.Size = New System.Drawing.Size(234, 16)
        Me.LinkLabelBuyNow.TabIndex = 6
        Me.LinkLabelBuyNow.TabStop = True
        Me.LinkLabelBuyNow.Text = "I'd like to buy a permanent license key"
        '
        'LinkLabelRequestTrial
        '
        Me.LinkLabelRequestTrial.AutoSize = True
        Me.LinkLabelRequestTrial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelRequestTrial.Location = New System.Drawing.Point(96, 322)
        Me.LinkLabelRequestTrial.Name = "LinkLabelRequestTrial"
        Me.LinkLabelRequestTrial.Size = New System.Drawing.Size(288, 16)
        Me.LinkLabelRequestTrial.TabIndex = 7
        Me.LinkLabelRequestTrial.TabStop = True
        Me.LinkLabelRequestTrial.Text = "I'd like to request a trial license and try it for free!"
        '
        'ButtonSetNewTrialKey
        '
        Me.ButtonSetNewTrialKey.Location = New System.Drawing.Point(12, 349)
        Me.ButtonSetNewTrialKey.Name = "ButtonSetNewTrialKey"
        Me.ButtonSetNewTrialKey.Size = New System.Drawing.Size(186, 23)
        Me.ButtonSetNewTrialKey.TabIndex = 8
        Me.ButtonSetNewTrialKey.Text = "Set New Trial Key (testing)"
        Me.ButtonSetNewTrialKey.UseVisualStyleBackColor = True
        '
        'FormInvalidLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonSetNewTrialKey)
        Me.Controls.Add(Me.LinkLabelRequestTrial)
        Me.Controls.Add(Me.LinkLabelBuyNow)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonActivateTrial)
        Me.Controls.Add(Me.ButtonEnterPermKey)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.MinimumSize = New System.Drawing.Size(471, 394)
        Me.Name = "FormInvalidLicense"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Validating License..."
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEnterPermKey As System.Windows.Forms.Button
    Friend WithEvents ButtonActivateTrial As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents LinkLabelBuyNow As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelRequestTrial As System.Windows.Forms.LinkLabel
    Friend WithEvents ButtonSetNewTrialKey As System.Windows.Forms.Button

End Class
