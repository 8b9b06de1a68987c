<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProgress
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelTotalEstimatedTime = New System.Windows.Forms.Label
        Me.LabelTimeElapsed = New System.Windows.Forms.Label
        Me.LabelEstimatedTimeRemaining = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 54)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(268, 23)
        Me.ProgressBar1.TabIndex = 0
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(114, 179)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(56, 25)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(268, 52)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTotalEstimatedTime
        '
        Me.LabelTotalEstimatedTime.Location = New System.Drawing.Point(45, 95)
        Me.LabelTotalEstimatedTime.Name = "LabelTotalEstimatedTime"
        Me.LabelTotalEstimatedTime.Size = New System.Drawing.Size(219, 13)
        Me.LabelTotalEstimatedTime.TabIndex = 3
        Me.LabelTotalEstimatedTime.Text = "Total Estimated Time: Calculating..."
        '
        'LabelTimeElapsed
        '
        Me.LabelTimeElapsed.Location = New System.Drawing.Point(80, 118)
        Me.LabelTimeElapsed.Name = "LabelTimeElapsed"
        Me.LabelTimeElapsed.Size = New System.Drawing.Size(184, 13)
        Me.LabelTimeElapsed.TabIndex = 4
        Me.LabelTimeElapsed.Text = "Time Elapsed: 0:00:00"
        '
        'LabelEstimatedTimeRemaining
        '
        Me.LabelEstimatedTimeRemaining.Location = New System.Drawing.Point(19, 141)
        Me.LabelEstimatedTimeRemaining.Name = "LabelEstimatedTimeRemaining"
        Me.LabelEstimatedTimeRemaining.Size = New System.Drawing.Size(245, 13)
        Me.LabelEstimatedTimeRemaining.TabIndex = 5
        Me.LabelEstimatedTimeRemaining.Text = "Estimated Time Remaining: Calculating..."
        '
        'FormProgress
        '
        Me.ClientSize = New System.Drawing.Size(292, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelEstimatedTimeRemaining)
        Me.Controls.Add(Me.LabelTimeElapsed)
        Me.Controls.Add(Me.LabelTotalEstimatedTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormProgress"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalEstimatedTime As System.Windows.Forms.Label
    Friend WithEvents LabelTimeElapsed As System.Windows.Forms.Label
    Friend WithEvents LabelEstimatedTimeRemaining As System.Windows.Forms.Label
End Class
