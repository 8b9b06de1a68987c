Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlTransactionIdentification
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
        Dim ConditionSet1 As FennoTor.WebLogAnalyzer.Types.ConditionSet = New FennoTor.WebLogAnalyzer.Types.ConditionSet
        Dim ConditionSet2 As FennoTor.WebLogAnalyzer.Types.ConditionSet = New FennoTor.WebLogAnalyzer.Types.ConditionSet
        Me.ListBoxDefinedTransactions = New System.Windows.Forms.ListBox
        Me.GroupBoxAvailableTransactions = New System.Windows.Forms.GroupBox
        Me.ButtonRenameTransaction = New System.Windows.Forms.Button
        Me.ButtonRemoveTransaction = New System.Windows.Forms.Button
        Me.ButtonAddTransaction = New System.Windows.Forms.Button
        Me.GroupBoxTransactionDetails = New System.Windows.Forms.GroupBox
        Me.ButtonMoveTransactionUp = New System.Windows.Forms.Button
        Me.ButtonMoveTransactionDown = New System.Windows.Forms.Button
        Me.UserControlAdditionalCriteria = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
        Me.UserControlEntryPageCriteria = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
        Me.GroupBoxAvailableTransactions.SuspendLayout()
        Me.GroupBoxTransactionDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBoxDefinedTransactions
        '
        Me.ListBoxDefinedTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxDefinedTransactions.FormattingEnabled = True
        Me.ListBoxDefinedTransactions.Location = New System.Drawing.Point(6, 26)
        Me.ListBoxDefinedTransactions.Name = "ListBoxDefinedTransactions"
        Me.ListBoxDefinedTransactions.Size = New System.Drawing.Size(284, 303)
        Me.ListBoxDefinedTransactions.TabIndex = 0
        '
        'GroupBoxAvailableTransactions
        '
        Me.GroupBoxAvailableTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAvailableTransactions.Controls.Add(Me.ButtonMoveTransactionDown)
        Me.GroupBoxAvailableTransactions.Controls.Add(Me.ButtonMoveTransactionUp)
        Me.GroupBoxAvailableTransactions.Controls.Add(Me.ButtonRenameTransaction)
        Me.GroupBoxAvailableTransactions.Controls.Add(Me.ButtonRemoveTransaction)
        Me.GroupBoxAvailableTransactions.Controls.Add(Me.ButtonAddTransaction)
        Me.GroupBoxAvailableTransactions.Controls.Add(Me.ListBoxDefinedTransactions)
        Me.GroupBoxAvailableTransactions.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxAvailableTransactions.Name = "GroupBoxAvailableTransactions"
        Me.GroupBoxAvailableTransactions.Size = New System.Drawing.Size(352, 378)
        Me.GroupBoxAvailableTransactions.TabIndex = 1
        Me.GroupBoxAvailableTransactions.TabStop = False
        Me.GroupBoxAvailableTransactions.Text = "Defined Transactions"
        '
        'ButtonRenameTransaction
        '
        Me.ButtonRenameTransaction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRenameTransaction.Location = New System.Drawing.Point(168, 340)
        Me.ButtonRenameTransaction.Name = "ButtonRenameTransaction"
        Me.ButtonRenameTransaction.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRenameTransaction.TabIndex = 3
        Me.ButtonRenameTransaction.Text = "Re&name"
        Me.ButtonRenameTransaction.UseVisualStyleBackColor = True
        '
        'ButtonRemoveTransaction
        '
        Me.ButtonRemoveTransaction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRemoveTransaction.Location = New System.Drawing.Point(87, 340)
        Me.ButtonRemoveTransaction.Name = "ButtonRemoveTransaction"
        Me.ButtonRemoveTransaction.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRemoveTransaction.TabIndex = 2
        Me.ButtonRemoveTransaction.Text = "&Remove"
        Me.ButtonRemoveTransaction.UseVisualStyleBackColor = True
        '
        'ButtonAddTransaction
        '
        Me.ButtonAddTransaction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddTransaction.Location = New System.Drawing.Point(6, 340)
        Me.ButtonAddTransaction.Name = "ButtonAddTransaction"
        Me.ButtonAddTransaction.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAddTransaction.TabIndex = 1
        Me.ButtonAddTransaction.Text = "&Add"
        Me.ButtonAddTransaction.UseVisualStyleBackColor = True
        '
        'GroupBoxTransactionDetails
        '
        Me.GroupBoxTransactionDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxTransactionDetails.Controls.Add(Me.UserControlAdditionalCriteria)
        Me.GroupBoxTransactionDetails.Controls.Add(Me.UserControlEntryPageCriteria)
        Me.GroupBoxTransactionDetails.Location = New System.Drawing.Point(361, 3)
        Me.GroupBoxTransactionDetails.Name = "GroupBoxTransactionDetails"
        Me.GroupBoxTransactionDetails.Size = New System.Drawing.Size(477, 378)
        Me.GroupBoxTransactionDetails.TabIndex = 2
        Me.GroupBoxTransactionDetails.TabStop = False
        Me.GroupBoxTransactionDetails.Text = "Transaction Detail"
        '
        'ButtonMoveTransactionUp
        '
        Me.ButtonMoveTransactionUp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonMoveTransactionUp.Location = New System.Drawing.Point(296, 92)
        Me.ButtonMoveTransactionUp.Name = "ButtonMoveTransactionUp"
        Me.ButtonMoveTransactionUp.Size = New System.Drawing.Size(50, 23)
        Me.ButtonMoveTransactionUp.TabIndex = 4
        Me.ButtonMoveTransactionUp.Text = "Up"
        Me.ButtonMoveTransactionUp.UseVisualStyleBackColor = True
        '
        'ButtonMoveTransactionDown
        '
        Me.ButtonMoveTransactionDown.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButtonMoveTransactionDown.Location = New System.Drawing.Point(296, 134)
        Me.ButtonMoveTransactionDown.Name = "ButtonMoveTransactionDown"
        Me.ButtonMoveTransactionDown.Size = New System.Drawing.Size(50, 23)
        Me.ButtonMoveTransactionDown.TabIndex = 5
        Me.ButtonMoveTransactionDown.Text = "Down"
        Me.ButtonMoveTransactionDown.UseVisualStyleBackColor = True
        '
        'UserControlAdditionalCriteria
        '
        Me.UserControlAdditionalCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlAdditionalCriteria.ControlTitle = "Additional Criteria Definition"
        Me.UserControlAdditionalCriteria.Location = New System.Drawing.Point(6, 211)
        Me.UserControlAdditionalCriteria.Name = "UserControlAdditionalCriteria"
        Me.UserControlAdditionalCriteria.SearchCriteria = ConditionSet1
        Me.UserControlAdditionalCriteria.Size = New System.Drawing.Size(465, 154)
        Me.UserControlAdditionalCriteria.TabIndex = 3
        '
        'UserControlEntryPageCriteria
        '
        Me.UserControlEntryPageCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlEntryPageCriteria.ControlTitle = "Entry Page Criteria Definition"
        Me.UserControlEntryPageCriteria.Location = New System.Drawing.Point(6, 19)
        Me.UserControlEntryPageCriteria.Name = "UserControlEntryPageCriteria"
        Me.UserControlEntryPageCriteria.SearchCriteria = ConditionSet2
        Me.UserControlEntryPageCriteria.Size = New System.Drawing.Size(465, 179)
        Me.UserControlEntryPageCriteria.TabIndex = 2
        '
        'UserControlTransactionIdentification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxTransactionDetails)
        Me.Controls.Add(Me.GroupBoxAvailableTransactions)
        Me.Name = "UserControlTransactionIdentification"
        Me.Size = New System.Drawing.Size(841, 389)
        Me.GroupBoxAvailableTransactions.ResumeLayout(False)
        Me.GroupBoxTransactionDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBoxDefinedTransactions As System.Windows.Forms.ListBox
    Friend WithEvents GroupBoxAvailableTransactions As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxTransactionDetails As System.Windows.Forms.GroupBox
    Friend WithEvents UserControlAdditionalCriteria As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
    Friend WithEvents UserControlEntryPageCriteria As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
    Friend WithEvents ButtonRemoveTransaction As System.Windows.Forms.Button
    Friend WithEvents ButtonAddTransaction As System.Windows.Forms.Button
    Friend WithEvents ButtonRenameTransaction As System.Windows.Forms.Button
    Friend WithEvents ButtonMoveTransactionDown As System.Windows.Forms.Button
    Friend WithEvents ButtonMoveTransactionUp As System.Windows.Forms.Button

End Class
End Namespace
