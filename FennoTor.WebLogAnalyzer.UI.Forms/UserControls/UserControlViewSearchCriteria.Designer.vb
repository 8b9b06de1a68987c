Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlViewSearchCriteria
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
        Me.components = New System.ComponentModel.Container
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemAND = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemOR = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAddCriteria = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeleteCriteria = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemEditCriteria = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemUngroup = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelControlTitle = New System.Windows.Forms.Label
        Me.ToolStripMenuItemAndAnyRequest = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemOrAnyRequest = New System.Windows.Forms.ToolStripMenuItem
        Me.TreeViewSearchCriteria = New FennoTor.Foundation.Windows.Forms.UserControls.MultiSelectTreeView
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAND, Me.ToolStripMenuItemOR, Me.ToolStripMenuItemAndAnyRequest, Me.ToolStripMenuItemOrAnyRequest, Me.ToolStripMenuItemAddCriteria, Me.ToolStripMenuItemDeleteCriteria, Me.ToolStripMenuItemEditCriteria, Me.ToolStripMenuItemUngroup})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(180, 180)
        '
        'ToolStripMenuItemAND
        '
        Me.ToolStripMenuItemAND.Name = "ToolStripMenuItemAND"
        Me.ToolStripMenuItemAND.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemAND.Text = "A&ND"
        '
        'ToolStripMenuItemOR
        '
        Me.ToolStripMenuItemOR.Name = "ToolStripMenuItemOR"
        Me.ToolStripMenuItemOR.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemOR.Text = "&OR"
        '
        'ToolStripMenuItemAddCriteria
        '
        Me.ToolStripMenuItemAddCriteria.Name = "ToolStripMenuItemAddCriteria"
        Me.ToolStripMenuItemAddCriteria.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemAddCriteria.Text = "&Add Criteria"
        '
        'ToolStripMenuItemDeleteCriteria
        '
        Me.ToolStripMenuItemDeleteCriteria.Name = "ToolStripMenuItemDeleteCriteria"
        Me.ToolStripMenuItemDeleteCriteria.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemDeleteCriteria.Text = "&Delete Criteria"
        '
        'ToolStripMenuItemEditCriteria
        '
        Me.ToolStripMenuItemEditCriteria.Name = "ToolStripMenuItemEditCriteria"
        Me.ToolStripMenuItemEditCriteria.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemEditCriteria.Text = "&Edit Criteria"
        '
        'ToolStripMenuItemUngroup
        '
        Me.ToolStripMenuItemUngroup.Name = "ToolStripMenuItemUngroup"
        Me.ToolStripMenuItemUngroup.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemUngroup.Text = "&Ungroup"
        '
        'LabelControlTitle
        '
        Me.LabelControlTitle.AutoSize = True
        Me.LabelControlTitle.Location = New System.Drawing.Point(0, 1)
        Me.LabelControlTitle.Name = "LabelControlTitle"
        Me.LabelControlTitle.Size = New System.Drawing.Size(76, 13)
        Me.LabelControlTitle.TabIndex = 11
        Me.LabelControlTitle.Text = "Search Criteria"
        '
        'ToolStripMenuItemAndAnyRequest
        '
        Me.ToolStripMenuItemAndAnyRequest.Name = "ToolStripMenuItemAndAnyRequest"
        Me.ToolStripMenuItemAndAnyRequest.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemAndAnyRequest.Text = "AND (Any Request)"
        '
        'ToolStripMenuItemOrAnyRequest
        '
        Me.ToolStripMenuItemOrAnyRequest.Name = "ToolStripMenuItemOrAnyRequest"
        Me.ToolStripMenuItemOrAnyRequest.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItemOrAnyRequest.Text = "OR (Any Request)"
        '
        'TreeViewSearchCriteria
        '
        Me.TreeViewSearchCriteria.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeViewSearchCriteria.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TreeViewSearchCriteria.Location = New System.Drawing.Point(3, 17)
        Me.TreeViewSearchCriteria.Name = "TreeViewSearchCriteria"
        Me.TreeViewSearchCriteria.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.TreeViewSearchCriteria.SelectionMode = CodersLab.Windows.Controls.TreeViewSelectionMode.MultiSelectSameLevel
        Me.TreeViewSearchCriteria.ShowPlusMinus = False
        Me.TreeViewSearchCriteria.Size = New System.Drawing.Size(544, 206)
        Me.TreeViewSearchCriteria.TabIndex = 12
        '
        'UserControlViewSearchCriteria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TreeViewSearchCriteria)
        Me.Controls.Add(Me.LabelControlTitle)
        Me.Name = "UserControlViewSearchCriteria"
        Me.Size = New System.Drawing.Size(550, 226)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeViewSearchCriteria As FennoTor.Foundation.Windows.Forms.UserControls.MultiSelectTreeView
    Friend WithEvents LabelControlTitle As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemAND As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAddCriteria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteCriteria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEditCriteria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUngroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAndAnyRequest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOrAnyRequest As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
