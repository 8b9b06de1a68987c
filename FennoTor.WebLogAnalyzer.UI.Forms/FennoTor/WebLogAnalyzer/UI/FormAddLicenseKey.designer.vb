Imports FennoTor.WebLogAnalyzer.UI.Forms
Namespace Global.FennoTor.WebLogAnalyzer.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAddLicenseKey
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
       Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAddLicenseKey))
       Me.Wizard1 = New FennoTor.Foundation.UI.Forms.UserControls.Wizard
       Me.WizardPageCompleted = New FennoTor.Foundation.UI.Forms.UserControls.WizardPage
       Me.InfoPage3 = New FennoTor.Foundation.UI.Forms.UserControls.InfoPage
       Me.WizardPageCompletingActivation = New FennoTor.Foundation.UI.Forms.UserControls.WizardPage
       Me.InfoPage2 = New FennoTor.Foundation.UI.Forms.UserControls.InfoPage
       Me.WizardPageCustomerInfo = New FennoTor.Foundation.UI.Forms.UserControls.WizardPage
       Me.Header1 = New FennoTor.Foundation.UI.Forms.UserControls.Header
       Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
       Me.UserControlRegistrationInfo1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlRegistrationInformation
       Me.WizardPageLicenseKey = New FennoTor.Foundation.UI.Forms.UserControls.WizardPage
       Me.Header2 = New FennoTor.Foundation.UI.Forms.UserControls.Header
       Me.UserControlLicenseKey1 = New FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlLicenseKey
       Me.WizardPageTitlePage = New FennoTor.Foundation.UI.Forms.UserControls.WizardPage
       Me.InfoPage1 = New FennoTor.Foundation.UI.Forms.UserControls.InfoPage
       Me.Wizard1.SuspendLayout()
       Me.WizardPageCompleted.SuspendLayout()
       Me.WizardPageCompletingActivation.SuspendLayout()
       Me.WizardPageCustomerInfo.SuspendLayout()
       Me.WizardPageLicenseKey.SuspendLayout()
       Me.WizardPageTitlePage.SuspendLayout()
       Me.SuspendLayout()
       '
       'Wizard1
       '
       Me.Wizard1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                   Or System.Windows.Forms.AnchorStyles.Left) _
                   Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
       Me.Wizard1.Controls.Add(Me.WizardPageCompleted)
       Me.Wizard1.Controls.Add(Me.WizardPageCompletingActivation)
       Me.Wizard1.Controls.Add(Me.WizardPageCustomerInfo)
       Me.Wizard1.Controls.Add(Me.WizardPageLicenseKey)
       Me.Wizard1.Controls.Add(Me.WizardPageTitlePage)
       Me.Wizard1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
       Me.Wizard1.Location = New System.Drawing.Point(12, 12)
       Me.Wizard1.Name = "Wizard1"
       Me.Wizard1.Pages.AddRange(New FennoTor.Foundation.UI.Forms.UserControls.WizardPage() {Me.WizardPageTitlePage, Me.WizardPageLicenseKey, Me.WizardPageCustomerInfo, Me.WizardPageCompletingActivation, Me.WizardPageCompleted})
       Me.Wizard1.Size = New System.Drawing.Size(577, 537)
       Me.Wizard1.TabIndex = 6
       '
       'WizardPageCompleted
       '
       Me.WizardPageCompleted.Controls.Add(Me.InfoPage3)
       Me.WizardPageCompleted.Dock = System.Windows.Forms.DockStyle.Fill
       Me.WizardPageCompleted.IsFinishPage = True
       Me.WizardPageCompleted.Location = New System.Drawing.Point(0, 0)
       Me.WizardPageCompleted.Name = "WizardPageCompleted"
       Me.WizardPageCompleted.Size = New System.Drawing.Size(577, 489)
       Me.WizardPageCompleted.TabIndex = 5
       '
       'InfoPage3
       '
       Me.InfoPage3.BackColor = System.Drawing.Color.White
       Me.InfoPage3.Image = CType(resources.GetObject("InfoPage3.Image"), System.Drawing.Image)
       Me.InfoPage3.Location = New System.Drawing.Point(3, 0)
       Me.InfoPage3.Name = "InfoPage3"
       Me.InfoPage3.PageText = "Your new license key has been installed and activated."
       Me.InfoPage3.PageTitle = "Activation Complete."
       Me.InfoPage3.Size = New System.Drawing.Size(571, 431)
       Me.InfoPage3.TabIndex = 3
       '
       'WizardPageCompletingActivation
       '
       Me.WizardPageCompletingActivation.Controls.Add(Me.InfoPage2)
       Me.WizardPageCompletingActivation.Dock = System.Windows.Forms.DockStyle.Fill
       Me.WizardPageCompletingActivation.IsFinishPage = False
       Me.WizardPageCompletingActivation.Location = New System.Drawing.Point(0, 0)
       Me.WizardPageCompletingActivation.Name = "WizardPageCompletingActivation"
       Me.WizardPageCompletingActivation.Size = New System.Drawing.Size(577, 489)
       Me.WizardPageCompletingActivation.TabIndex = 4
       '
       'InfoPage2
       '
       Me.InfoPage2.BackColor = System.Drawing.Color.White
       Me.InfoPage2.Image = CType(resources.GetObject("InfoPage2.Image"), System.Drawing.Image)
       Me.InfoPage2.Location = New System.Drawing.Point(0, 3)
       Me.InfoPage2.Name = "InfoPage2"
       Me.InfoPage2.PageText = "Please be patient.  This may take a few moments."
       Me.InfoPage2.PageTitle = "Activating Product..."
       Me.InfoPage2.Size = New System.Drawing.Size(574, 428)
       Me.InfoPage2.TabIndex = 1
       '
       'WizardPageCustomerInfo
       '
       Me.WizardPageCustomerInfo.Controls.Add(Me.Header1)
       Me.WizardPageCustomerInfo.Controls.Add(Me.RichTextBox1)
       Me.WizardPageCustomerInfo.Controls.Add(Me.UserControlRegistrationInfo1)
       Me.WizardPageCustomerInfo.Dock = System.Windows.Forms.DockStyle.Fill
       Me.WizardPageCustomerInfo.IsFinishPage = False
       Me.WizardPageCustomerInfo.Location = New System.Drawing.Point(0, 0)
       Me.WizardPageCustomerInfo.Name = "WizardPageCustomerInfo"
       Me.WizardPageCustomerInfo.Size = New System.Drawing.Size(577, 489)
       Me.WizardPageCustomerInfo.TabIndex = 3
       '
       'Header1
       '
       Me.Header1.BackColor = System.Drawing.SystemColors.Control
       Me.Header1.CausesValidation = False
       Me.Header1.Description = "Please provide the requested information below.  Your contact information will be" & _
           " used to keep you informed of product updates, as well as to provide a confirmati" & _
           "on of your product activation."
       Me.Header1.Image = CType(resources.GetObject("Header1.Image"), System.Drawing.Image)
       Me.Header1.Location = New System.Drawing.Point(3, 9)
       Me.Header1.Name = "Header1"
       Me.Header1.Size = New System.Drawing.Size(571, 64)
       Me.Header1.TabIndex = 6
       Me.Header1.Title = "User Contact Information"
       '
       'RichTextBox1
       '
       Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
       Me.RichTextBox1.Location = New System.Drawing.Point(32, 9)
       Me.RichTextBox1.Name = "RichTextBox1"
       Me.RichTextBox1.ReadOnly = True
       Me.RichTextBox1.Size = New System.Drawing.Size(527, 39)
       Me.RichTextBox1.TabIndex = 5
       Me.RichTextBox1.Text = "Please provide the requested information below.  This inofmration will be used to " & _
           "provide you with information regarding product enhancements, maintenance releases" & _
           " or other pertinent information."
       '
       'UserControlRegistrationInfo1
       '
       Me.UserControlRegistrationInfo1.Location = New System.Drawing.Point(0, 93)
       Me.UserControlRegistrationInfo1.Name = "UserControlRegistrationInfo1"
       Me.UserControlRegistrationInfo1.Size = New System.Drawing.Size(550, 393)
       Me.UserControlRegistrationInfo1.TabIndex = 4
       '
       'WizardPageLicenseKey
       '
       Me.WizardPageLicenseKey.Controls.Add(Me.Header2)
       Me.WizardPageLicenseKey.Controls.Add(Me.UserControlLicenseKey1)
       Me.WizardPageLicenseKey.Dock = System.Windows.Forms.DockStyle.Fill
       Me.WizardPageLicenseKey.IsFinishPage = False
       Me.WizardPageLicenseKey.Location = New System.Drawing.Point(0, 0)
       Me.WizardPageLicenseKey.Name = "WizardPageLicenseKey"
       Me.WizardPageLicenseKey.Size = New System.Drawing.Size(577, 489)
       Me.WizardPageLicenseKey.TabIndex = 2
       '
       'Header2
       '
       Me.Header2.BackColor = System.Drawing.SystemColors.Control
       Me.Header2.CausesValidation = False
       Me.Header2.Description = "Please enteter the license key that was provided to you in the spaces below."
       Me.Header2.Image = CType(resources.GetObject("Header2.Image"), System.Drawing.Image)
       Me.Header2.Location = New System.Drawing.Point(14, 3)
       Me.Header2.Name = "Header2"
       Me.Header2.Size = New System.Drawing.Size(536, 64)
       Me.Header2.TabIndex = 6
       Me.Header2.Title = "License Key"
       '
       'UserControlLicenseKey1
       '
       Me.UserControlLicenseKey1.Location = New System.Drawing.Point(14, 199)
       Me.UserControlLicenseKey1.Name = "UserControlLicenseKey1"
       Me.UserControlLicenseKey1.Size = New System.Drawing.Size(536, 87)
       Me.UserControlLicenseKey1.TabIndex = 4
       Me.UserControlLicenseKey1.Value = "-------"
       '
       'WizardPageTitlePage
       '
       Me.WizardPageTitlePage.Controls.Add(Me.InfoPage1)
       Me.WizardPageTitlePage.Dock = System.Windows.Forms.DockStyle.Fill
       Me.WizardPageTitlePage.IsFinishPage = False
       Me.WizardPageTitlePage.Location = New System.Drawing.Point(0, 0)
       Me.WizardPageTitlePage.Name = "WizardPageTitlePage"
       Me.WizardPageTitlePage.Size = New System.Drawing.Size(577, 489)
       Me.WizardPageTitlePage.TabIndex = 1
       '
       'InfoPage1
       '
       Me.InfoPage1.BackColor = System.Drawing.Color.White
       Me.InfoPage1.Image = CType(resources.GetObject("InfoPage1.Image"), System.Drawing.Image)
       Me.InfoPage1.Location = New System.Drawing.Point(3, 3)
       Me.InfoPage1.Name = "InfoPage1"
       Me.InfoPage1.PageText = "This wizard enables you to add a product license key either to convert an evaluati" & _
           "on version to full version, or to upgrade an existing version of the application."
       Me.InfoPage1.PageTitle = "Welcome to the Product Activation Wizard"
       Me.InfoPage1.Size = New System.Drawing.Size(574, 428)
       Me.InfoPage1.TabIndex = 1
       '
       'FormAddLicenseKey
       '
       Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
       Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
       Me.ClientSize = New System.Drawing.Size(601, 561)
       Me.ControlBox = False
       Me.Controls.Add(Me.Wizard1)
       Me.MaximizeBox = False
       Me.MinimizeBox = False
       Me.Name = "FormAddLicenseKey"
       Me.ShowIcon = False
       Me.ShowInTaskbar = False
       Me.Text = "Activate License Key"
       Me.Wizard1.ResumeLayout(False)
       Me.WizardPageCompleted.ResumeLayout(False)
       Me.WizardPageCompletingActivation.ResumeLayout(False)
       Me.WizardPageCustomerInfo.ResumeLayout(False)
       Me.WizardPageLicenseKey.ResumeLayout(False)
       Me.WizardPageTitlePage.ResumeLayout(False)
       Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UserControlLicenseKey1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlLicenseKey
    Friend WithEvents UserControlRegistrationInfo1 As FennoTor.WebLogAnalyzer.UI.Forms.UserControls.UserControlRegistrationInformation
    Friend WithEvents Wizard1 As FennoTor.Foundation.UI.Forms.UserControls.Wizard
    Friend WithEvents WizardPageCompleted As FennoTor.Foundation.UI.Forms.UserControls.WizardPage
    Friend WithEvents WizardPageCompletingActivation As FennoTor.Foundation.UI.Forms.UserControls.WizardPage
    Friend WithEvents WizardPageCustomerInfo As FennoTor.Foundation.UI.Forms.UserControls.WizardPage
    Friend WithEvents WizardPageLicenseKey As FennoTor.Foundation.UI.Forms.UserControls.WizardPage
    Friend WithEvents WizardPageTitlePage As FennoTor.Foundation.UI.Forms.UserControls.WizardPage
    Friend WithEvents InfoPage1 As FennoTor.Foundation.UI.Forms.UserControls.InfoPage
    Friend WithEvents InfoPage2 As FennoTor.Foundation.UI.Forms.UserControls.InfoPage
    Friend WithEvents InfoPage3 As FennoTor.Foundation.UI.Forms.UserControls.InfoPage
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Header1 As FennoTor.Foundation.UI.Forms.UserControls.Header
    Friend WithEvents Header2 As FennoTor.Foundation.UI.Forms.UserControls.Header
End Class
End Namespace
