Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProjectEditor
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ConditionSet1 As FennoTor.WebLogAnalyzer.Types.ConditionSet = New FennoTor.WebLogAnalyzer.Types.ConditionSet
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ContextMenuStripLogFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemAddLogFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemEditLogFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeleteLogFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemClearAllLogFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPageSiteInformation = New System.Windows.Forms.TabPage
        Me.TextBoxDomain = New System.Windows.Forms.TextBox
        Me.LabelDomain = New System.Windows.Forms.Label
        Me.TabPageFileTypes = New System.Windows.Forms.TabPage
        Me.UserControlFileExtensions1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFileExtensions
        Me.TabPageTransactionDefinition = New System.Windows.Forms.TabPage
        Me.UserControlTransactionIdentification2 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlTransactionIdentification
        Me.TabPageSessionVisitorId = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.UserControlFieldIdentificationVisitorIdentification = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFieldValueSelector
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.UserControlFieldValueSelectorSessionId = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFieldValueSelector
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxSessionTimeOutMins = New System.Windows.Forms.TextBox
        Me.TabPageReportOptions = New System.Windows.Forms.TabPage
        Me.UserControlSelectReportOptions1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlSelectReportOptions
        Me.TabPageLogFiles = New System.Windows.Forms.TabPage
        Me.ButtonEditLogFile = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBoxServerTimeZone = New System.Windows.Forms.ComboBox
        Me.ListBoxSelectedLogFiles = New System.Windows.Forms.ListBox
        Me.ButtonClearAllLogFiles = New System.Windows.Forms.Button
        Me.ButtonAddLogFile = New System.Windows.Forms.Button
        Me.ButtonRemoveLogFile = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageFilter = New System.Windows.Forms.TabPage
        Me.GroupBoxFilterCriteria = New System.Windows.Forms.GroupBox
        Me.UserControlEditSearchCriteriaFilter = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
        Me.RadioButtonIncludeFilter = New System.Windows.Forms.RadioButton
        Me.RadioButtonExcludeFilter = New System.Windows.Forms.RadioButton
        Me.CheckBoxFilterData = New System.Windows.Forms.CheckBox
        Me.CheckBoxPreserveCase = New System.Windows.Forms.CheckBox
        Me.ContextMenuStripLogFiles.SuspendLayout()
        Me.TabPageSiteInformation.SuspendLayout()
        Me.TabPageFileTypes.SuspendLayout()
        Me.TabPageTransactionDefinition.SuspendLayout()
        Me.TabPageSessionVisitorId.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageReportOptions.SuspendLayout()
        Me.TabPageLogFiles.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageFilter.SuspendLayout()
        Me.GroupBoxFilterCriteria.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.Location = New System.Drawing.Point(617, 462)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "&OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(698, 462)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        '
        'ContextMenuStripLogFiles
        '
        Me.ContextMenuStripLogFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAddLogFile, Me.ToolStripMenuItemEditLogFile, Me.ToolStripMenuItemDeleteLogFile, Me.ToolStripMenuItemClearAllLogFiles})
        Me.ContextMenuStripLogFiles.Name = "ContextMenuStripLogFiles"
        Me.ContextMenuStripLogFiles.Size = New System.Drawing.Size(168, 92)
        '
        'ToolStripMenuItemAddLogFile
        '
        Me.ToolStripMenuItemAddLogFile.Name = "ToolStripMenuItemAddLogFile"
        Me.ToolStripMenuItemAddLogFile.Size = New System.Drawing.Size(167, 22)
        Me.ToolStripMenuItemAddLogFile.Text = "&Add Log File"
        '
        'ToolStripMenuItemEditLogFile
        '
        Me.ToolStripMenuItemEditLogFile.Name = "ToolStripMenuItemEditLogFile"
        Me.ToolStripMenuItemEditLogFile.Size = New System.Drawing.Size(167, 22)
        Me.ToolStripMenuItemEditLogFile.Text = "&Edit Log File"
        '
        'ToolStripMenuItemDeleteLogFile
        '
        Me.ToolStripMenuItemDeleteLogFile.Name = "ToolStripMenuItemDeleteLogFile"
        Me.ToolStripMenuItemDeleteLogFile.Size = New System.Drawing.Size(167, 22)
        Me.ToolStripMenuItemDeleteLogFile.Text = "&Delete Log File"
        '
        'ToolStripMenuItemClearAllLogFiles
        '
        Me.ToolStripMenuItemClearAllLogFiles.Name = "ToolStripMenuItemClearAllLogFiles"
        Me.ToolStripMenuItemClearAllLogFiles.Size = New System.Drawing.Size(167, 22)
        Me.ToolStripMenuItemClearAllLogFiles.Text = "&Clear All Log Files"
        '
        'TabPageSiteInformation
        '
        Me.TabPageSiteInformation.Controls.Add(Me.CheckBoxPreserveCase)
        Me.TabPageSiteInformation.Controls.Add(Me.TextBoxDomain)
        Me.TabPageSiteInformation.Controls.Add(Me.LabelDomain)
        Me.TabPageSiteInformation.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSiteInformation.Name = "TabPageSiteInformation"
        Me.TabPageSiteInformation.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSiteInformation.Size = New System.Drawing.Size(747, 389)
        Me.TabPageSiteInformation.TabIndex = 6
        Me.TabPageSiteInformation.Text = "Site Information"
        Me.TabPageSiteInformation.UseVisualStyleBackColor = True
        '
        'TextBoxDomain
        '
        Me.TextBoxDomain.Location = New System.Drawing.Point(104, 24)
        Me.TextBoxDomain.Name = "TextBoxDomain"
        Me.TextBoxDomain.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxDomain.TabIndex = 16
        '
        'LabelDomain
        '
        Me.LabelDomain.AutoSize = True
        Me.LabelDomain.Location = New System.Drawing.Point(52, 27)
        Me.LabelDomain.Name = "LabelDomain"
        Me.LabelDomain.Size = New System.Drawing.Size(46, 13)
        Me.LabelDomain.TabIndex = 15
        Me.LabelDomain.Text = "Domain:"
        '
        'TabPageFileTypes
        '
        Me.TabPageFileTypes.Controls.Add(Me.UserControlFileExtensions1)
        Me.TabPageFileTypes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFileTypes.Name = "TabPageFileTypes"
        Me.TabPageFileTypes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFileTypes.Size = New System.Drawing.Size(747, 389)
        Me.TabPageFileTypes.TabIndex = 5
        Me.TabPageFileTypes.Text = "File Types"
        Me.TabPageFileTypes.UseVisualStyleBackColor = True
        '
        'UserControlFileExtensions1
        '
        Me.UserControlFileExtensions1.FileTypedefinitions = Nothing
        Me.UserControlFileExtensions1.Location = New System.Drawing.Point(3, 4)
        Me.UserControlFileExtensions1.Name = "UserControlFileExtensions1"
        Me.UserControlFileExtensions1.Size = New System.Drawing.Size(740, 385)
        Me.UserControlFileExtensions1.TabIndex = 0
        '
        'TabPageTransactionDefinition
        '
        Me.TabPageTransactionDefinition.Controls.Add(Me.UserControlTransactionIdentification2)
        Me.TabPageTransactionDefinition.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTransactionDefinition.Name = "TabPageTransactionDefinition"
        Me.TabPageTransactionDefinition.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTransactionDefinition.Size = New System.Drawing.Size(747, 389)
        Me.TabPageTransactionDefinition.TabIndex = 7
        Me.TabPageTransactionDefinition.Text = "Transaction Definition"
        Me.TabPageTransactionDefinition.UseVisualStyleBackColor = True
        '
        'UserControlTransactionIdentification2
        '
        Me.UserControlTransactionIdentification2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlTransactionIdentification2.Location = New System.Drawing.Point(6, 3)
        Me.UserControlTransactionIdentification2.Name = "UserControlTransactionIdentification2"
        Me.UserControlTransactionIdentification2.Size = New System.Drawing.Size(737, 380)
        Me.UserControlTransactionIdentification2.TabIndex = 0
        Me.UserControlTransactionIdentification2.TransactionDefinitions = Nothing
        '
        'TabPageSessionVisitorId
        '
        Me.TabPageSessionVisitorId.Controls.Add(Me.GroupBox2)
        Me.TabPageSessionVisitorId.Controls.Add(Me.GroupBox1)
        Me.TabPageSessionVisitorId.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSessionVisitorId.Name = "TabPageSessionVisitorId"
        Me.TabPageSessionVisitorId.Size = New System.Drawing.Size(747, 389)
        Me.TabPageSessionVisitorId.TabIndex = 3
        Me.TabPageSessionVisitorId.Text = "Session/Visitor ID"
        Me.TabPageSessionVisitorId.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.UserControlFieldIdentificationVisitorIdentification)
        Me.GroupBox2.Location = New System.Drawing.Point(379, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(348, 248)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Visitor Identification"
        '
        'UserControlFieldIdentificationVisitorIdentification
        '
        Me.UserControlFieldIdentificationVisitorIdentification.Location = New System.Drawing.Point(17, 19)
        Me.UserControlFieldIdentificationVisitorIdentification.Name = "UserControlFieldIdentificationVisitorIdentification"
        Me.UserControlFieldIdentificationVisitorIdentification.Size = New System.Drawing.Size(272, 74)
        Me.UserControlFieldIdentificationVisitorIdentification.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.UserControlFieldValueSelectorSessionId)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBoxSessionTimeOutMins)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 248)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Session Identification"
        '
        'UserControlFieldValueSelectorSessionId
        '
        Me.UserControlFieldValueSelectorSessionId.Location = New System.Drawing.Point(79, 19)
        Me.UserControlFieldValueSelectorSessionId.Name = "UserControlFieldValueSelectorSessionId"
        Me.UserControlFieldValueSelectorSessionId.Size = New System.Drawing.Size(249, 56)
        Me.UserControlFieldValueSelectorSessionId.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Session Time Out (Mins):"
        '
        'TextBoxSessionTimeOutMins
        '
        Me.TextBoxSessionTimeOutMins.Location = New System.Drawing.Point(146, 78)
        Me.TextBoxSessionTimeOutMins.Name = "TextBoxSessionTimeOutMins"
        Me.TextBoxSessionTimeOutMins.Size = New System.Drawing.Size(141, 20)
        Me.TextBoxSessionTimeOutMins.TabIndex = 3
        '
        'TabPageReportOptions
        '
        Me.TabPageReportOptions.Controls.Add(Me.UserControlSelectReportOptions1)
        Me.TabPageReportOptions.Location = New System.Drawing.Point(4, 22)
        Me.TabPageReportOptions.Name = "TabPageReportOptions"
        Me.TabPageReportOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageReportOptions.Size = New System.Drawing.Size(747, 389)
        Me.TabPageReportOptions.TabIndex = 1
        Me.TabPageReportOptions.Text = "Report Options"
        Me.TabPageReportOptions.UseVisualStyleBackColor = True
        '
        'UserControlSelectReportOptions1
        '
        Me.UserControlSelectReportOptions1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserControlSelectReportOptions1.Location = New System.Drawing.Point(6, 6)
        Me.UserControlSelectReportOptions1.Name = "UserControlSelectReportOptions1"
        Me.UserControlSelectReportOptions1.ReportDefinitions = Nothing
        Me.UserControlSelectReportOptions1.Size = New System.Drawing.Size(735, 377)
        Me.UserControlSelectReportOptions1.TabIndex = 0
        '
        'TabPageLogFiles
        '
        Me.TabPageLogFiles.Controls.Add(Me.ButtonEditLogFile)
        Me.TabPageLogFiles.Controls.Add(Me.Label9)
        Me.TabPageLogFiles.Controls.Add(Me.ComboBoxServerTimeZone)
        Me.TabPageLogFiles.Controls.Add(Me.ListBoxSelectedLogFiles)
        Me.TabPageLogFiles.Controls.Add(Me.ButtonClearAllLogFiles)
        Me.TabPageLogFiles.Controls.Add(Me.ButtonAddLogFile)
        Me.TabPageLogFiles.Controls.Add(Me.ButtonRemoveLogFile)
        Me.TabPageLogFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageLogFiles.Name = "TabPageLogFiles"
        Me.TabPageLogFiles.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLogFiles.Size = New System.Drawing.Size(747, 389)
        Me.TabPageLogFiles.TabIndex = 2
        Me.TabPageLogFiles.Text = "Log Files"
        Me.TabPageLogFiles.UseVisualStyleBackColor = True
        '
        'ButtonEditLogFile
        '
        Me.ButtonEditLogFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditLogFile.Location = New System.Drawing.Point(568, 360)
        Me.ButtonEditLogFile.Name = "ButtonEditLogFile"
        Me.ButtonEditLogFile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEditLogFile.TabIndex = 7
        Me.ButtonEditLogFile.Text = "&Edit"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(13, 365)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 23)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Server Time Zone:"
        '
        'ComboBoxServerTimeZone
        '
        Me.ComboBoxServerTimeZone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxServerTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxServerTimeZone.Location = New System.Drawing.Point(118, 362)
        Me.ComboBoxServerTimeZone.Name = "ComboBoxServerTimeZone"
        Me.ComboBoxServerTimeZone.Size = New System.Drawing.Size(224, 21)
        Me.ComboBoxServerTimeZone.TabIndex = 5
        '
        'ListBoxSelectedLogFiles
        '
        Me.ListBoxSelectedLogFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxSelectedLogFiles.ContextMenuStrip = Me.ContextMenuStripLogFiles
        Me.ListBoxSelectedLogFiles.HorizontalScrollbar = True
        Me.ListBoxSelectedLogFiles.Location = New System.Drawing.Point(21, 12)
        Me.ListBoxSelectedLogFiles.Name = "ListBoxSelectedLogFiles"
        Me.ListBoxSelectedLogFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxSelectedLogFiles.Size = New System.Drawing.Size(704, 342)
        Me.ListBoxSelectedLogFiles.TabIndex = 0
        '
        'ButtonClearAllLogFiles
        '
        Me.ButtonClearAllLogFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonClearAllLogFiles.Location = New System.Drawing.Point(649, 360)
        Me.ButtonClearAllLogFiles.Name = "ButtonClearAllLogFiles"
        Me.ButtonClearAllLogFiles.Size = New System.Drawing.Size(75, 23)
        Me.ButtonClearAllLogFiles.TabIndex = 3
        Me.ButtonClearAllLogFiles.Text = "&Clear All"
        '
        'ButtonAddLogFile
        '
        Me.ButtonAddLogFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddLogFile.Location = New System.Drawing.Point(406, 360)
        Me.ButtonAddLogFile.Name = "ButtonAddLogFile"
        Me.ButtonAddLogFile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAddLogFile.TabIndex = 1
        Me.ButtonAddLogFile.Text = "&Add"
        '
        'ButtonRemoveLogFile
        '
        Me.ButtonRemoveLogFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRemoveLogFile.Location = New System.Drawing.Point(487, 360)
        Me.ButtonRemoveLogFile.Name = "ButtonRemoveLogFile"
        Me.ButtonRemoveLogFile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRemoveLogFile.TabIndex = 2
        Me.ButtonRemoveLogFile.Text = "&Remove"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageLogFiles)
        Me.TabControl1.Controls.Add(Me.TabPageReportOptions)
        Me.TabControl1.Controls.Add(Me.TabPageSessionVisitorId)
        Me.TabControl1.Controls.Add(Me.TabPageTransactionDefinition)
        Me.TabControl1.Controls.Add(Me.TabPageFileTypes)
        Me.TabControl1.Controls.Add(Me.TabPageSiteInformation)
        Me.TabControl1.Controls.Add(Me.TabPageFilter)
        Me.TabControl1.Location = New System.Drawing.Point(22, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(755, 415)
        Me.TabControl1.TabIndex = 3
        '
        'TabPageFilter
        '
        Me.TabPageFilter.Controls.Add(Me.GroupBoxFilterCriteria)
        Me.TabPageFilter.Controls.Add(Me.CheckBoxFilterData)
        Me.TabPageFilter.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFilter.Name = "TabPageFilter"
        Me.TabPageFilter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFilter.Size = New System.Drawing.Size(747, 389)
        Me.TabPageFilter.TabIndex = 8
        Me.TabPageFilter.Text = "Filter"
        Me.TabPageFilter.UseVisualStyleBackColor = True
        '
        'GroupBoxFilterCriteria
        '
        Me.GroupBoxFilterCriteria.Controls.Add(Me.UserControlEditSearchCriteriaFilter)
        Me.GroupBoxFilterCriteria.Controls.Add(Me.RadioButtonIncludeFilter)
        Me.GroupBoxFilterCriteria.Controls.Add(Me.RadioButtonExcludeFilter)
        Me.GroupBoxFilterCriteria.Location = New System.Drawing.Point(53, 53)
        Me.GroupBoxFilterCriteria.Name = "GroupBoxFilterCriteria"
        Me.GroupBoxFilterCriteria.Size = New System.Drawing.Size(631, 249)
        Me.GroupBoxFilterCriteria.TabIndex = 1
        Me.GroupBoxFilterCriteria.TabStop = False
        Me.GroupBoxFilterCriteria.Text = "Filter Criteria"
        '
        'UserControlEditSearchCriteriaFilter
        '
        Me.UserControlEditSearchCriteriaFilter.AllowSearchAcrossMultipleRequests = True
        Me.UserControlEditSearchCriteriaFilter.ControlTitle = "Search Criteria"
        Me.UserControlEditSearchCriteriaFilter.Location = New System.Drawing.Point(21, 65)
        Me.UserControlEditSearchCriteriaFilter.Name = "UserControlEditSearchCriteriaFilter"
        Me.UserControlEditSearchCriteriaFilter.SearchCriteria = ConditionSet1
        Me.UserControlEditSearchCriteriaFilter.Size = New System.Drawing.Size(592, 178)
        Me.UserControlEditSearchCriteriaFilter.TabIndex = 2
        '
        'RadioButtonIncludeFilter
        '
        Me.RadioButtonIncludeFilter.AutoSize = True
        Me.RadioButtonIncludeFilter.Location = New System.Drawing.Point(21, 42)
        Me.RadioButtonIncludeFilter.Name = "RadioButtonIncludeFilter"
        Me.RadioButtonIncludeFilter.Size = New System.Drawing.Size(243, 17)
        Me.RadioButtonIncludeFilter.TabIndex = 1
        Me.RadioButtonIncludeFilter.TabStop = True
        Me.RadioButtonIncludeFilter.Text = "Include ONLY data with the following criteria..."
        Me.RadioButtonIncludeFilter.UseVisualStyleBackColor = True
        '
        'RadioButtonExcludeFilter
        '
        Me.RadioButtonExcludeFilter.AutoSize = True
        Me.RadioButtonExcludeFilter.Location = New System.Drawing.Point(21, 19)
        Me.RadioButtonExcludeFilter.Name = "RadioButtonExcludeFilter"
        Me.RadioButtonExcludeFilter.Size = New System.Drawing.Size(239, 17)
        Me.RadioButtonExcludeFilter.TabIndex = 0
        Me.RadioButtonExcludeFilter.TabStop = True
        Me.RadioButtonExcludeFilter.Text = "Exclude ANY data with the following criteria..."
        Me.RadioButtonExcludeFilter.UseVisualStyleBackColor = True
        '
        'CheckBoxFilterData
        '
        Me.CheckBoxFilterData.AutoSize = True
        Me.CheckBoxFilterData.Location = New System.Drawing.Point(53, 30)
        Me.CheckBoxFilterData.Name = "CheckBoxFilterData"
        Me.CheckBoxFilterData.Size = New System.Drawing.Size(176, 17)
        Me.CheckBoxFilterData.TabIndex = 0
        Me.CheckBoxFilterData.Text = "Filter data from selected log files"
        Me.CheckBoxFilterData.UseVisualStyleBackColor = True
        '
        'CheckBoxPreserveCase
        '
        Me.CheckBoxPreserveCase.AutoSize = True
        Me.CheckBoxPreserveCase.Location = New System.Drawing.Point(104, 64)
        Me.CheckBoxPreserveCase.Name = "CheckBoxPreserveCase"
        Me.CheckBoxPreserveCase.Size = New System.Drawing.Size(198, 17)
        Me.CheckBoxPreserveCase.TabIndex = 17
        Me.CheckBoxPreserveCase.Text = "Preserve case on data aggregation?"
        Me.CheckBoxPreserveCase.UseVisualStyleBackColor = True
        '
        'FormProjectEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(803, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormProjectEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Editor"
        Me.ContextMenuStripLogFiles.ResumeLayout(False)
        Me.TabPageSiteInformation.ResumeLayout(False)
        Me.TabPageSiteInformation.PerformLayout()
        Me.TabPageFileTypes.ResumeLayout(False)
        Me.TabPageTransactionDefinition.ResumeLayout(False)
        Me.TabPageSessionVisitorId.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageReportOptions.ResumeLayout(False)
        Me.TabPageLogFiles.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageFilter.ResumeLayout(False)
        Me.TabPageFilter.PerformLayout()
        Me.GroupBoxFilterCriteria.ResumeLayout(False)
        Me.GroupBoxFilterCriteria.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripLogFiles As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemAddLogFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEditLogFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDeleteLogFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPageSiteInformation As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxDomain As System.Windows.Forms.TextBox
    Friend WithEvents LabelDomain As System.Windows.Forms.Label
    Friend WithEvents TabPageFileTypes As System.Windows.Forms.TabPage
    Friend WithEvents UserControlFileExtensions1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFileExtensions
    Friend WithEvents TabPageTransactionDefinition As System.Windows.Forms.TabPage
    Friend WithEvents UserControlTransactionIdentification2 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlTransactionIdentification
    Friend WithEvents TabPageSessionVisitorId As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UserControlFieldIdentificationVisitorIdentification As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFieldValueSelector
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents UserControlFieldValueSelectorSessionId As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlFieldValueSelector
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSessionTimeOutMins As System.Windows.Forms.TextBox
    Friend WithEvents TabPageReportOptions As System.Windows.Forms.TabPage
    Friend WithEvents UserControlSelectReportOptions1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlSelectReportOptions
    Friend WithEvents TabPageLogFiles As System.Windows.Forms.TabPage
    Friend WithEvents ButtonEditLogFile As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxServerTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents ListBoxSelectedLogFiles As System.Windows.Forms.ListBox
    Friend WithEvents ButtonClearAllLogFiles As System.Windows.Forms.Button
    Friend WithEvents ButtonAddLogFile As System.Windows.Forms.Button
    Friend WithEvents ButtonRemoveLogFile As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageFilter As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxFilterCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents UserControlEditSearchCriteriaFilter As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlEditSearchCriteria
    Friend WithEvents RadioButtonIncludeFilter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonExcludeFilter As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxFilterData As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPreserveCase As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItemClearAllLogFiles As System.Windows.Forms.ToolStripMenuItem
End Class
