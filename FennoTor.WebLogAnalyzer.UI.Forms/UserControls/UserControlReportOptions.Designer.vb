Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlReportOptions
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ShowReport = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ReportTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThresholdType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ThresholdValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ShowReport, Me.ReportTitle, Me.ThresholdType, Me.ThresholdValue})
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(678, 331)
        Me.DataGridView1.TabIndex = 0
        '
        'ShowReport
        '
        Me.ShowReport.HeaderText = "Show Report"
        Me.ShowReport.Name = "ShowReport"
        Me.ShowReport.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ShowReport.ToolTipText = "Select checkboxes for those reports that should be included in the analysis repor" & _
            "t."
        Me.ShowReport.Width = 50
        '
        'ReportTitle
        '
        Me.ReportTitle.HeaderText = "Report Name"
        Me.ReportTitle.Name = "ReportTitle"
        Me.ReportTitle.ReadOnly = True
        Me.ReportTitle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ReportTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ReportTitle.Width = 200
        '
        'ThresholdType
        '
        Me.ThresholdType.HeaderText = "Threshold Type"
        Me.ThresholdType.Name = "ThresholdType"
        Me.ThresholdType.Width = 150
        '
        'ThresholdValue
        '
        Me.ThresholdValue.HeaderText = "Value"
        Me.ThresholdValue.Name = "ThresholdValue"
        Me.ThresholdValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ThresholdValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ThresholdValue.Width = 75
        '
        'UserControlReportOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "UserControlReportOptions"
        Me.Size = New System.Drawing.Size(684, 337)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ShowReport As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ReportTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThresholdType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ThresholdValue As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
