<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSearchResults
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
        Me.TreeViewSearchResults = New System.Windows.Forms.TreeView
        Me.GroupBoxSearchResults = New System.Windows.Forms.GroupBox
        Me.ButtonCollapseAll = New System.Windows.Forms.Button
        Me.ButtonExpandAll = New System.Windows.Forms.Button
        Me.GroupBoxCurrentItemDetail = New System.Windows.Forms.GroupBox
        Me.UserControlWebLogEntryDetail1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlWebLogEntryDetail
        Me.ButtonShowCriteria = New System.Windows.Forms.Button
        Me.GroupBoxSearchResults.SuspendLayout()
        Me.GroupBoxCurrentItemDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeViewSearchResults
        '
        Me.TreeViewSearchResults.Location = New System.Drawing.Point(24, 55)
        Me.TreeViewSearchResults.Name = "TreeViewSearchResults"
        Me.TreeViewSearchResults.Size = New System.Drawing.Size(481, 573)
        Me.TreeViewSearchResults.TabIndex = 0
        '
        'GroupBoxSearchResults
        '
        Me.GroupBoxSearchResults.Controls.Add(Me.ButtonShowCriteria)
        Me.GroupBoxSearchResults.Controls.Add(Me.ButtonCollapseAll)
        Me.GroupBoxSearchResults.Controls.Add(Me.ButtonExpandAll)
        Me.GroupBoxSearchResults.Controls.Add(Me.TreeViewSearchResults)
        Me.GroupBoxSearchResults.Location = New System.Drawing.Point(26, 24)
        Me.GroupBoxSearchResults.Name = "GroupBoxSearchResults"
        Me.GroupBoxSearchResults.Size = New System.Drawing.Size(532, 657)
        Me.GroupBoxSearchResults.TabIndex = 1
        Me.GroupBoxSearchResults.TabStop = False
        Me.GroupBoxSearchResults.Text = "Search Results"
        '
        'ButtonCollapseAll
        '
        Me.ButtonCollapseAll.Location = New System.Drawing.Point(105, 19)
        Me.ButtonCollapseAll.Name = "ButtonCollapseAll"
        Me.ButtonCollapseAll.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCollapseAll.TabIndex = 2
        Me.ButtonCollapseAll.Text = "Collapse All"
        Me.ButtonCollapseAll.UseVisualStyleBackColor = True
        '
        'ButtonExpandAll
        '
        Me.ButtonExpandAll.Location = New System.Drawing.Point(24, 19)
        Me.ButtonExpandAll.Name = "ButtonExpandAll"
        Me.ButtonExpandAll.Size = New System.Drawing.Size(75, 23)
        Me.ButtonExpandAll.TabIndex = 1
        Me.ButtonExpandAll.Text = "Expand All"
        Me.ButtonExpandAll.UseVisualStyleBackColor = True
        '
        'GroupBoxCurrentItemDetail
        '
        Me.GroupBoxCurrentItemDetail.Controls.Add(Me.UserControlWebLogEntryDetail1)
        Me.GroupBoxCurrentItemDetail.Location = New System.Drawing.Point(582, 24)
        Me.GroupBoxCurrentItemDetail.Name = "GroupBoxCurrentItemDetail"
        Me.GroupBoxCurrentItemDetail.Size = New System.Drawing.Size(532, 657)
        Me.GroupBoxCurrentItemDetail.TabIndex = 2
        Me.GroupBoxCurrentItemDetail.TabStop = False
        Me.GroupBoxCurrentItemDetail.Text = "Current Item Detail"
        '
        'UserControlWebLogEntryDetail1
        '
        Me.UserControlWebLogEntryDetail1.CurrentHit = Nothing
        Me.UserControlWebLogEntryDetail1.Location = New System.Drawing.Point(6, 0)
        Me.UserControlWebLogEntryDetail1.Name = "UserControlWebLogEntryDetail1"
        Me.UserControlWebLogEntryDetail1.Size = New System.Drawing.Size(526, 632)
        Me.UserControlWebLogEntryDetail1.TabIndex = 0
        '
        'ButtonShowCriteria
        '
        Me.ButtonShowCriteria.Location = New System.Drawing.Point(424, 19)
        Me.ButtonShowCriteria.Name = "ButtonShowCriteria"
        Me.ButtonShowCriteria.Size = New System.Drawing.Size(81, 23)
        Me.ButtonShowCriteria.TabIndex = 3
        Me.ButtonShowCriteria.Text = "Show &Criteria"
        Me.ButtonShowCriteria.UseVisualStyleBackColor = True
        '
        'FormSearchResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1126, 707)
        Me.Controls.Add(Me.GroupBoxCurrentItemDetail)
        Me.Controls.Add(Me.GroupBoxSearchResults)
        Me.Name = "FormSearchResults"
        Me.Text = "Search Results"
        Me.GroupBoxSearchResults.ResumeLayout(False)
        Me.GroupBoxCurrentItemDetail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeViewSearchResults As System.Windows.Forms.TreeView
    Friend WithEvents GroupBoxSearchResults As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCurrentItemDetail As System.Windows.Forms.GroupBox
    Friend WithEvents UserControlWebLogEntryDetail1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlWebLogEntryDetail
    Friend WithEvents ButtonCollapseAll As System.Windows.Forms.Button
    Friend WithEvents ButtonExpandAll As System.Windows.Forms.Button
    Friend WithEvents ButtonShowCriteria As System.Windows.Forms.Button
End Class
