' Lets the user edit a UserPreferences object handed in by the caller. On Load the stored values
' are copied into the check boxes and the report options control. OK writes the controls back onto
' that object and closes, while Cancel just closes. A change handler ties the two update-related
' check boxes together.
Imports FennoTor.WebLogAnalyzer.Types

Public Class FormPreferences

    Private _currentPreferences As UserPreferences
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Only this constructor supplies preferences; the parameterless one leaves the field Nothing,
    ''' so Load fills in nothing.
    ''' </summary>
    Sub New(ByVal pref As UserPreferences)
        Me.New()
        _currentPreferences = pref
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        SaveScreenDataToCurrentPreferences()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies every control back onto the held preferences object, and expects the field to be set
    ''' because it makes no Nothing check.
    ''' </summary>
    Private Sub SaveScreenDataToCurrentPreferences()
        _currentPreferences.AutomatiallyOpenLastUsedFile = CheckBoxOpenLastProjectOnStartup.Checked
        _currentPreferences.DoNotCheckForUpdates = CheckBoxDoNotCheckForUpdates.Checked
        _currentPreferences.DoNotNotifyUntilNewVersionAvailable = CheckBoxAlertOnlyIfNewerUpdateFound.Checked
        _currentPreferences.DoNotShowMessageWhenProjectConverted = CheckBoxDoNotShowConvertMessage.Checked
        _currentPreferences.ReportDefinitions = UserControlSelectReportOptions1.ReportDefinitions
    End Sub
    Private Sub PopulateCurrentScreenWithPreferences()
        If _currentPreferences IsNot Nothing Then
            CheckBoxOpenLastProjectOnStartup.Checked = _currentPreferences.AutomatiallyOpenLastUsedFile
            CheckBoxDoNotCheckForUpdates.Checked = _currentPreferences.DoNotCheckForUpdates
            ' Shown checked only when update checks are on, so if both stored flags are True this
            ' box starts cleared.
            CheckBoxAlertOnlyIfNewerUpdateFound.Checked = _currentPreferences.DoNotNotifyUntilNewVersionAvailable AndAlso Not _currentPreferences.DoNotCheckForUpdates
            CheckBoxDoNotShowConvertMessage.Checked = _currentPreferences.DoNotShowMessageWhenProjectConverted
            UserControlSelectReportOptions1.ReportDefinitions = _currentPreferences.ReportDefinitions
        End If
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Closes without saving, so any edits made on screen are dropped.
        Me.Close()
    End Sub

    Private Sub FormPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateCurrentScreenWithPreferences()
    End Sub

    ''' <summary>
    ''' This also fires while Load fills the form, so stored settings with update checks off start
    ''' with this box disabled. Turning checks back on enables the box but leaves it cleared.
    ''' </summary>
    Private Sub CheckBoxDoNotCheckForUpdates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDoNotCheckForUpdates.CheckedChanged
        If CheckBoxDoNotCheckForUpdates.Checked Then
            CheckBoxAlertOnlyIfNewerUpdateFound.Checked = False
            CheckBoxAlertOnlyIfNewerUpdateFound.Enabled = False
        Else
            CheckBoxAlertOnlyIfNewerUpdateFound.Enabled = True
        End If
    End Sub
End Class
