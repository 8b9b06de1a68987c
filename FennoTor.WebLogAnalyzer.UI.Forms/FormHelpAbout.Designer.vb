<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHelpAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormHelpAbout))
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.RichTextBoxProductInformation = New System.Windows.Forms.RichTextBox
        Me.RichTextBoxCopyRightWarning = New System.Windows.Forms.RichTextBox
        Me.ButtonSystemInformation = New System.Windows.Forms.Button
        Me.ButtonGenerateException = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(531, 236)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(104, 23)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 121)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'RichTextBoxProductInformation
        '
        Me.RichTextBoxProductInformation.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxProductInformation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxProductInformation.Location = New System.Drawing.Point(185, 12)
        Me.RichTextBoxProductInformation.Name = "RichTextBoxProductInformation"
        Me.RichTextBoxProductInformation.Size = New System.Drawing.Size(450, 121)
        Me.RichTextBoxProductInformation.TabIndex = 2
        Me.RichTextBoxProductInformation.Text = "Log Detective" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "Copyright (C" & _
            ") 2008 FennoTor Consulting Services, Inc."
        '
        'RichTextBoxCopyRightWarning
        '
        Me.RichTextBoxCopyRightWarning.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxCopyRightWarning.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxCopyRightWarning.Location = New System.Drawing.Point(12, 215)
        Me.RichTextBoxCopyRightWarning.Name = "RichTextBoxCopyRightWarning"
        Me.RichTextBoxCopyRightWarning.Size = New System.Drawing.Size(513, 73)
        Me.RichTextBoxCopyRightWarning.TabIndex = 3
        Me.RichTextBoxCopyRightWarning.Text = resources.GetString("RichTextBoxCopyRightWarning.Text")
        '
        'ButtonSystemInformation
        '
        Me.ButtonSystemInformation.Location = New System.Drawing.Point(531, 265)
        Me.ButtonSystemInformation.Name = "ButtonSystemInformation"
        Me.ButtonSystemInformation.Size = New System.Drawing.Size(104, 23)
        Me.ButtonSystemInformation.TabIndex = 4
        Me.ButtonSystemInformation.Text = "&System Information"
        Me.ButtonSystemInformation.UseVisualStyleBackColor = True
        '
        'ButtonGenerateException
        '
        Me.ButtonGenerateException.Location = New System.Drawing.Point(531, 207)
        Me.ButtonGenerateException.Name = "ButtonGenerateException"
        Me.ButtonGenerateException.Size = New System.Drawing.Size(104, 23)
        Me.ButtonGenerateException.TabIndex = 5
        Me.ButtonGenerateException.Text = "Throw Exception"
        Me.ButtonGenerateException.UseVisualStyleBackColor = True
        '
        'FormHelpAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonGenerateException)
        Me.Controls.Add(Me.ButtonSystemInformation)
        Me.Controls.Add(Me.RichTextBoxCopyRightWarning)
        Me.Controls.Add(Me.RichTextBoxProductInformation)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHelpAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About FennoTor Log Detective"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBoxProductInformation As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBoxCopyRightWarning As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonSystemInformation As System.Windows.Forms.Button
    Friend WithEvents ButtonGenerateException As System.Windows.Forms.Button
End Class
