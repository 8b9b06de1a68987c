<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileNewProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemViewProjectOptions As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileSaveProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileOpenProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileSaveProjectAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemActionsAnalyze As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemMRUSepStart As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemMRUSepEnd As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileRecentlyUsedFiles As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFilePrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFileExport As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemActionSearch As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelpContents As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelpIndex As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelpUpdateLicenseKey As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelpCheckForUpdates As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHelpBuyNow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFennotorWebsite As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_Actions_Analysis_GeneralAnalysis As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_Actions_Analysis_PerformanceAnalysis As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemActionsAnalyzeLogFileComparison As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemTesting As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemTestingDeleteSavedLicenseKeys As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemTestingSetPermKey As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSetTrialKey As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemViewPreferences As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItemFile = New System.Windows.Forms.MenuItem
        Me.MenuItemFileNewProject = New System.Windows.Forms.MenuItem
        Me.MenuItemFileOpenProject = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItemFileSaveProject = New System.Windows.Forms.MenuItem
        Me.MenuItemFileSaveProjectAs = New System.Windows.Forms.MenuItem
        Me.MenuItemMRUSepStart = New System.Windows.Forms.MenuItem
        Me.MenuItemFilePrint = New System.Windows.Forms.MenuItem
        Me.MenuItemFileExport = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItemFileRecentlyUsedFiles = New System.Windows.Forms.MenuItem
        Me.MenuItemMRUSepEnd = New System.Windows.Forms.MenuItem
        Me.MenuItemFileExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItemViewProjectOptions = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItemViewPreferences = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItemActionsAnalyze = New System.Windows.Forms.MenuItem
        Me.MenuItem_Actions_Analysis_GeneralAnalysis = New System.Windows.Forms.MenuItem
        Me.MenuItem_Actions_Analysis_PerformanceAnalysis = New System.Windows.Forms.MenuItem
        Me.MenuItemActionsAnalyzeLogFileComparison = New System.Windows.Forms.MenuItem
        Me.MenuItemActionSearch = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItemHelpIndex = New System.Windows.Forms.MenuItem
        Me.MenuItemHelpContents = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItemHelpCheckForUpdates = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItemHelpBuyNow = New System.Windows.Forms.MenuItem
        Me.MenuItemFennotorWebsite = New System.Windows.Forms.MenuItem
        Me.MenuItemHelpUpdateLicenseKey = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItemHelpAbout = New System.Windows.Forms.MenuItem
        Me.MenuItemTesting = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItemTestingDeleteSavedLicenseKeys = New System.Windows.Forms.MenuItem
        Me.MenuItemTestingSetPermKey = New System.Windows.Forms.MenuItem
        Me.MenuItemSetTrialKey = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemFile, Me.MenuItem2, Me.MenuItem8, Me.MenuItem3, Me.MenuItem4, Me.MenuItemTesting})
        '
        'MenuItemFile
        '
        Me.MenuItemFile.Index = 0
        Me.MenuItemFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemFileNewProject, Me.MenuItemFileOpenProject, Me.MenuItem6, Me.MenuItemFileSaveProject, Me.MenuItemFileSaveProjectAs, Me.MenuItemMRUSepStart, Me.MenuItemFilePrint, Me.MenuItemFileExport, Me.MenuItem5, Me.MenuItemFileRecentlyUsedFiles, Me.MenuItemMRUSepEnd, Me.MenuItemFileExit})
        Me.MenuItemFile.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.MenuItemFile.Text = "&File"
        '
        'MenuItemFileNewProject
        '
        Me.MenuItemFileNewProject.Index = 0
        Me.MenuItemFileNewProject.Text = "&New Project"
        '
        'MenuItemFileOpenProject
        '
        Me.MenuItemFileOpenProject.Index = 1
        Me.MenuItemFileOpenProject.Text = "&Open Project"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'MenuItemFileSaveProject
        '
        Me.MenuItemFileSaveProject.Index = 3
        Me.MenuItemFileSaveProject.Text = "&Save Project"
        '
        'MenuItemFileSaveProjectAs
        '
        Me.MenuItemFileSaveProjectAs.Index = 4
        Me.MenuItemFileSaveProjectAs.Text = "Save Project &As"
        '
        'MenuItemMRUSepStart
        '
        Me.MenuItemMRUSepStart.Index = 5
        Me.MenuItemMRUSepStart.Text = "-"
        '
        'MenuItemFilePrint
        '
        Me.MenuItemFilePrint.Index = 6
        Me.MenuItemFilePrint.Text = "&Print"
        '
        'MenuItemFileExport
        '
        Me.MenuItemFileExport.Index = 7
        Me.MenuItemFileExport.Text = "&Export"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 8
        Me.MenuItem5.Text = "-"
        '
        'MenuItemFileRecentlyUsedFiles
        '
        Me.MenuItemFileRecentlyUsedFiles.Index = 9
        Me.MenuItemFileRecentlyUsedFiles.Text = "Recently Used Files"
        '
        'MenuItemMRUSepEnd
        '
        Me.MenuItemMRUSepEnd.Index = 10
        Me.MenuItemMRUSepEnd.Text = "-"
        '
        'MenuItemFileExit
        '
        Me.MenuItemFileExit.Index = 11
        Me.MenuItemFileExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemViewProjectOptions, Me.MenuItem1, Me.MenuItemViewPreferences})
        Me.MenuItem2.Text = "&View"
        '
        'MenuItemViewProjectOptions
        '
        Me.MenuItemViewProjectOptions.Index = 0
        Me.MenuItemViewProjectOptions.Text = "Project &Options"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'MenuItemViewPreferences
        '
        Me.MenuItemViewPreferences.Index = 2
        Me.MenuItemViewPreferences.Text = "&Preferences"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemActionsAnalyze, Me.MenuItemActionSearch})
        Me.MenuItem8.Text = "&Actions"
        '
        'MenuItemActionsAnalyze
        '
        Me.MenuItemActionsAnalyze.Index = 0
        Me.MenuItemActionsAnalyze.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_Actions_Analysis_GeneralAnalysis, Me.MenuItem_Actions_Analysis_PerformanceAnalysis, Me.MenuItemActionsAnalyzeLogFileComparison})
        Me.MenuItemActionsAnalyze.Text = "&Analyze"
        '
        'MenuItem_Actions_Analysis_GeneralAnalysis
        '
        Me.MenuItem_Actions_Analysis_GeneralAnalysis.Index = 0
        Me.MenuItem_Actions_Analysis_GeneralAnalysis.Text = "General Analysis"
        '
        'MenuItem_Actions_Analysis_PerformanceAnalysis
        '
        Me.MenuItem_Actions_Analysis_PerformanceAnalysis.Index = 1
        Me.MenuItem_Actions_Analysis_PerformanceAnalysis.Text = "Performance Analysis"
        '
        'MenuItemActionsAnalyzeLogFileComparison
        '
        Me.MenuItemActionsAnalyzeLogFileComparison.Index = 2
        Me.MenuItemActionsAnalyzeLogFileComparison.Text = "Log File Comparison"
        '
        'MenuItemActionSearch
        '
        Me.MenuItemActionSearch.Index = 1
        Me.MenuItemActionSearch.Text = "&Search"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "&Window"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemHelpIndex, Me.MenuItemHelpContents, Me.MenuItem7, Me.MenuItemHelpCheckForUpdates, Me.MenuItem11, Me.MenuItemHelpBuyNow, Me.MenuItemFennotorWebsite, Me.MenuItemHelpUpdateLicenseKey, Me.MenuItem9, Me.MenuItemHelpAbout})
        Me.MenuItem4.Text = "&Help"
        '
        'MenuItemHelpIndex
        '
        Me.MenuItemHelpIndex.Index = 0
        Me.MenuItemHelpIndex.Text = "&Index"
        '
        'MenuItemHelpContents
        '
        Me.MenuItemHelpContents.Index = 1
        Me.MenuItemHelpContents.Text = "&Contents"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'MenuItemHelpCheckForUpdates
        '
        Me.MenuItemHelpCheckForUpdates.Index = 3
        Me.MenuItemHelpCheckForUpdates.Text = "Check For Updates"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = "-"
        '
        'MenuItemHelpBuyNow
        '
        Me.MenuItemHelpBuyNow.Index = 5
        Me.MenuItemHelpBuyNow.Text = "&Buy Now"
        '
        'MenuItemFennotorWebsite
        '
        Me.MenuItemFennotorWebsite.Index = 6
        Me.MenuItemFennotorWebsite.Text = "FennoTor Consulting Website"
        '
        'MenuItemHelpUpdateLicenseKey
        '
        Me.MenuItemHelpUpdateLicenseKey.Index = 7
        Me.MenuItemHelpUpdateLicenseKey.Text = "Update License Key"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "-"
        '
        'MenuItemHelpAbout
        '
        Me.MenuItemHelpAbout.Index = 9
        Me.MenuItemHelpAbout.Text = "&About Log Detective"
        '
        'MenuItemTesting
        '
        Me.MenuItemTesting.Index = 5
        Me.MenuItemTesting.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12})
        Me.MenuItemTesting.Text = "Testing"
        Me.MenuItemTesting.Visible = False
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 0
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemTestingDeleteSavedLicenseKeys, Me.MenuItemTestingSetPermKey, Me.MenuItemSetTrialKey})
        Me.MenuItem12.Text = "License Key Functions"
        '
        'MenuItemTestingDeleteSavedLicenseKeys
        '
        Me.MenuItemTestingDeleteSavedLicenseKeys.Index = 0
        Me.MenuItemTestingDeleteSavedLicenseKeys.Text = "Delete Saved License Key"
        '
        'MenuItemTestingSetPermKey
        '
        Me.MenuItemTestingSetPermKey.Index = 1
        Me.MenuItemTestingSetPermKey.Text = "Set Permanent License Key"
        '
        'MenuItemSetTrialKey
        '
        Me.MenuItemSetTrialKey.Index = 2
        Me.MenuItemSetTrialKey.Text = "Set Trial Key (30 days)"
        '
        'FormMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1152, 542)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FennoTor Log Detective"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
