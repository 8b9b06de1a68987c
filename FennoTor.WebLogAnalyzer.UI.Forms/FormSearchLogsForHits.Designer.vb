<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSearchLogsForHits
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
        Dim ConditionSet1 As FennoTor.WebLogAnalyzer.Types.ConditionSet = New FennoTor.WebLogAnalyzer.Types.ConditionSet
        Me.RadioButtonSearchForHits = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButtonSearchForSession = New System.Windows.Forms.RadioButton
        Me.RadioButtonSearchForTransaction = New System.Windows.Forms.RadioButton
        Me.ButtonSearch = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.CheckBoxSaveCriteria = New System.Windows.Forms.CheckBox
        Me.UserControlEditSearchCriteria1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
        Me.CheckBoxIncludeOnlyWebPages = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButtonSearchForHits
        '
        Me.RadioButtonSearchForHits.AutoSize = True
        Me.RadioButtonSearchForHits.Location = New System.Drawing.Point(17, 33)
        Me.RadioButtonSearchForHits.Name = "RadioButtonSearchForHits"
        Me.RadioButtonSearchForHits.Size = New System.Drawing.Size(43, 17)
        Me.RadioButtonSearchForHits.TabIndex = 0
        Me.RadioButtonSearchForHits.TabStop = True
        Me.RadioButtonSearchForHits.Text = "Hits"
        Me.RadioButtonSearchForHits.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonSearchForSession)
        Me.GroupBox1.Controls.Add(Me.RadioButtonSearchForTransaction)
        Me.GroupBox1.Controls.Add(Me.RadioButtonSearchForHits)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(122, 126)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search For..."
        '
        'RadioButtonSearchForSession
        '
        Me.RadioButtonSearchForSession.AutoSize = True
        Me.RadioButtonSearchForSession.Location = New System.Drawing.Point(17, 79)
        Me.RadioButtonSearchForSession.Name = "RadioButtonSearchForSession"
        Me.RadioButtonSearchForSession.Size = New System.Drawing.Size(62, 17)
        Me.RadioButtonSearchForSession.TabIndex = 2
        Me.RadioButtonSearchForSession.TabStop = True
        Me.RadioButtonSearchForSession.Text = "Session"
        Me.RadioButtonSearchForSession.UseVisualStyleBackColor = True
        '
        'RadioButtonSearchForTransaction
        '
        Me.RadioButtonSearchForTransaction.AutoSize = True
        Me.RadioButtonSearchForTransaction.Location = New System.Drawing.Point(17, 56)
        Me.RadioButtonSearchForTransaction.Name = "RadioButtonSearchForTransaction"
        Me.RadioButtonSearchForTransaction.Size = New System.Drawing.Size(86, 17)
        Me.RadioButtonSearchForTransaction.TabIndex = 1
        Me.RadioButtonSearchForTransaction.TabStop = True
        Me.RadioButtonSearchForTransaction.Text = "Transactions"
        Me.RadioButtonSearchForTransaction.UseVisualStyleBackColor = True
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonSearch.Location = New System.Drawing.Point(429, 176)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(84, 24)
        Me.ButtonSearch.TabIndex = 6
        Me.ButtonSearch.Text = "&Search"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(519, 176)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(84, 24)
        Me.ButtonCancel.TabIndex = 7
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'CheckBoxSaveCriteria
        '
        Me.CheckBoxSaveCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSaveCriteria.AutoSize = True
        Me.CheckBoxSaveCriteria.Location = New System.Drawing.Point(151, 183)
        Me.CheckBoxSaveCriteria.Name = "CheckBoxSaveCriteria"
        Me.CheckBoxSaveCriteria.Size = New System.Drawing.Size(182, 17)
        Me.CheckBoxSaveCriteria.TabIndex = 9
        Me.CheckBoxSaveCriteria.Text = "Save Criteria for Future Searches"
        Me.CheckBoxSaveCriteria.UseVisualStyleBackColor = True
        '
        'UserControlEditSearchCriteria1
        '
        Me.UserControlEditSearchCriteria1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlEditSearchCriteria1.Location = New System.Drawing.Point(140, 4)
        Me.UserControlEditSearchCriteria1.Name = "UserControlEditSearchCriteria1"
        Me.UserControlEditSearchCriteria1.SearchCriteria = ConditionSet1
        Me.UserControlEditSearchCriteria1.Size = New System.Drawing.Size(462, 149)
        Me.UserControlEditSearchCriteria1.TabIndex = 10
        '
        'CheckBoxIncludeOnlyWebPages
        '
        Me.CheckBoxIncludeOnlyWebPages.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxIncludeOnlyWebPages.AutoSize = True
        Me.CheckBoxIncludeOnlyWebPages.Location = New System.Drawing.Point(151, 160)
        Me.CheckBoxIncludeOnlyWebPages.Name = "CheckBoxIncludeOnlyWebPages"
        Me.CheckBoxIncludeOnlyWebPages.Size = New System.Drawing.Size(217, 17)
        Me.CheckBoxIncludeOnlyWebPages.TabIndex = 11
        Me.CheckBoxIncludeOnlyWebPages.Text = "Include only web pages in search results"
        Me.CheckBoxIncludeOnlyWebPages.UseVisualStyleBackColor = True
        '
        'FormSearchLogsForHits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 212)
        Me.Controls.Add(Me.CheckBoxIncludeOnlyWebPages)
        Me.Controls.Add(Me.UserControlEditSearchCriteria1)
        Me.Controls.Add(Me.CheckBoxSaveCriteria)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(623, 246)
        Me.Name = "FormSearchLogsForHits"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Search Logs"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButtonSearchForHits As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSearchForSession As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSearchForTransaction As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents CheckBoxSaveCriteria As System.Windows.Forms.CheckBox
    Friend WithEvents UserControlEditSearchCriteria1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
    Friend WithEvents CheckBoxIncludeOnlyWebPages As System.Windows.Forms.CheckBox
End Class
