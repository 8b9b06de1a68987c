Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlLicenseKey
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
        Me.TextBoxKey3 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBoxKey8 = New System.Windows.Forms.TextBox
        Me.TextBoxKey7 = New System.Windows.Forms.TextBox
        Me.TextBoxKey2 = New System.Windows.Forms.TextBox
        Me.TextBoxKey6 = New System.Windows.Forms.TextBox
        Me.TextBoxKey5 = New System.Windows.Forms.TextBox
        Me.TextBoxKey4 = New System.Windows.Forms.TextBox
        Me.TextBoxKey1 = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxKey3
        '
        Me.TextBoxKey3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey3.Location = New System.Drawing.Point(138, 34)
        Me.TextBoxKey3.MaxLength = 5
        Me.TextBoxKey3.Name = "TextBoxKey3"
        Me.TextBoxKey3.Size = New System.Drawing.Size(56, 21)
        Me.TextBoxKey3.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBoxKey8)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey7)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey2)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey3)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey6)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey5)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey4)
        Me.GroupBox1.Controls.Add(Me.TextBoxKey1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(529, 79)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Please enter the license key that was provided to you."
        '
        'TextBoxKey8
        '
        Me.TextBoxKey8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey8.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey8.Location = New System.Drawing.Point(452, 34)
        Me.TextBoxKey8.MaxLength = 5
        Me.TextBoxKey8.Name = "TextBoxKey8"
        Me.TextBoxKey8.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxKey8.TabIndex = 8
        '
        'TextBoxKey7
        '
        Me.TextBoxKey7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey7.Location = New System.Drawing.Point(390, 34)
        Me.TextBoxKey7.MaxLength = 5
        Me.TextBoxKey7.Name = "TextBoxKey7"
        Me.TextBoxKey7.Size = New System.Drawing.Size(56, 21)
        Me.TextBoxKey7.TabIndex = 7
        '
        'TextBoxKey2
        '
        Me.TextBoxKey2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey2.Location = New System.Drawing.Point(76, 34)
        Me.TextBoxKey2.MaxLength = 5
        Me.TextBoxKey2.Name = "TextBoxKey2"
        Me.TextBoxKey2.Size = New System.Drawing.Size(56, 21)
        Me.TextBoxKey2.TabIndex = 2
        '
        'TextBoxKey6
        '
        Me.TextBoxKey6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey6.Location = New System.Drawing.Point(324, 34)
        Me.TextBoxKey6.MaxLength = 5
        Me.TextBoxKey6.Name = "TextBoxKey6"
        Me.TextBoxKey6.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxKey6.TabIndex = 6
        '
        'TextBoxKey5
        '
        Me.TextBoxKey5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey5.Location = New System.Drawing.Point(262, 34)
        Me.TextBoxKey5.MaxLength = 5
        Me.TextBoxKey5.Name = "TextBoxKey5"
        Me.TextBoxKey5.Size = New System.Drawing.Size(56, 21)
        Me.TextBoxKey5.TabIndex = 5
        '
        'TextBoxKey4
        '
        Me.TextBoxKey4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey4.Location = New System.Drawing.Point(200, 34)
        Me.TextBoxKey4.MaxLength = 5
        Me.TextBoxKey4.Name = "TextBoxKey4"
        Me.TextBoxKey4.Size = New System.Drawing.Size(56, 21)
        Me.TextBoxKey4.TabIndex = 4
        '
        'TextBoxKey1
        '
        Me.TextBoxKey1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxKey1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKey1.Location = New System.Drawing.Point(14, 34)
        Me.TextBoxKey1.MaxLength = 5
        Me.TextBoxKey1.Name = "TextBoxKey1"
        Me.TextBoxKey1.Size = New System.Drawing.Size(56, 21)
        Me.TextBoxKey1.TabIndex = 1
        '
        'UserControlLicenseKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "UserControlLicenseKey"
        Me.Size = New System.Drawing.Size(536, 87)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBoxKey3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxKey2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKey6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKey5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKey4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKey1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKey8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKey7 As System.Windows.Forms.TextBox

End Class
End Namespace
