Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlFileExtensions
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.ButtonMoveFileTypeDown = New System.Windows.Forms.Button()
        Me.ButtonMoveFileTypeUp = New System.Windows.Forms.Button()
        Me.ButtonRemoveFileType = New System.Windows.Forms.Button()
        Me.ButtonAddNewFileType = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.FilePattern = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonMoveFileTypeDown
        '
        Me.ButtonMoveFileTypeDown.Location = New System.Drawing.Point(658, 115)
        Me.ButtonMoveFileTypeDown.Name = "ButtonMoveFileTypeDown"
        Me.ButtonMoveFileTypeDown.Size = New System.Drawing.Size(82, 26)
        Me.ButtonMoveFileTypeDown.TabIndex = 10
        Me.ButtonMoveFileTypeDown.Text = "Move &Down"
        Me.ButtonMoveFileTypeDown.UseVisualStyleBackColor = True
        '
        'ButtonMoveFileTypeUp
        '
        Me.ButtonMoveFileTypeUp.Location = New System.Drawing.Point(658, 83)
        Me.ButtonMoveFileTypeUp.Name = "ButtonMoveFileTypeUp"
        Me.ButtonMoveFileTypeUp.Size = New System.Drawing.Size(82, 26)
        Me.ButtonMoveFileTypeUp.TabIndex = 9
        Me.ButtonMoveFileTypeUp.Text = "Move &Up"
        Me.ButtonMoveFileTypeUp.UseVisualStyleBackColor = True
        '
        'ButtonRemoveFileType
        '
        Me.ButtonRemoveFileType.Location = New System.Drawing.Point(345, 249)
        Me.ButtonRemoveFileType.Name = "ButtonRemoveFileType"
        Me.ButtonRemoveFileType.Size = New System.Drawing.Size(70, 26)
        Me.ButtonRemoveFileType.TabIndex = 8
        Me.ButtonRemoveFileType.Text = "&Remove"
        Me.ButtonRemoveFileType.UseVisualStyleBackColor = True
        '
        'ButtonAddNewFileType
        '
        Me.ButtonAddNewFileType.Location = New System.Drawing.Point(269, 249)
        Me.ButtonAddNewFileType.Name = "ButtonAddNewFileType"
        Me.ButtonAddNewFileType.Size = New System.Drawing.Size(70, 26)
        Me.ButtonAddNewFileType.TabIndex = 7
        Me.ButtonAddNewFileType.Text = "&Add New"
        Me.ButtonAddNewFileType.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FilePattern, Me.FileType})
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(649, 240)
        Me.DataGridView1.TabIndex = 6
        '
        'FilePattern
        '
        Me.FilePattern.HeaderText = "File Pattern"
        Me.FilePattern.Name = "FilePattern"
        Me.FilePattern.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'FileType
        '
        Me.FileType.HeaderText = "File Type"
        Me.FileType.Name = "FileType"
        Me.FileType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FileType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'UserControlFileExtensions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ButtonMoveFileTypeDown)
        Me.Controls.Add(Me.ButtonMoveFileTypeUp)
        Me.Controls.Add(Me.ButtonRemoveFileType)
        Me.Controls.Add(Me.ButtonAddNewFileType)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "UserControlFileExtensions"
        Me.Size = New System.Drawing.Size(740, 279)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonMoveFileTypeDown As System.Windows.Forms.Button
    Friend WithEvents ButtonMoveFileTypeUp As System.Windows.Forms.Button
    Friend WithEvents ButtonRemoveFileType As System.Windows.Forms.Button
    Friend WithEvents ButtonAddNewFileType As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents FilePattern As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FileType As System.Windows.Forms.DataGridViewComboBoxColumn

End Class
End Namespace
