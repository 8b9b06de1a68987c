' Loads and saves user preferences and registration details as XML files in the application data
' folder, which ProjectHelper.GetApplicationDataFolder creates if it is missing. Each load reads
' the whole file as text and looks for a versioned root tag. It then deserializes the matching
' VersionedClasses type and copies its fields into the current UserPreferences or
' UserRegistrationInformation type. Saving goes the other way: the current object is copied into
' the newest versioned class, and that class writes itself with SaveToFile. Preferences files go
' through a migration step after mapping, and a missing preferences file is replaced with
' defaults.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.Foundation.IO
Imports FennoTor.Foundation.Types
Imports System.IO

'Helper class to manage user preferences file
Public Class PreferencesHelper

    ''' <summary>
    ''' Reads RegInfo.xml from the application data folder; see the overload for how an empty or
    ''' unrecognised file is handled.
    ''' </summary>
    Public Shared Function LoadUserRegistrationInformation() As UserRegistrationInformation
        Return LoadUserRegistrationInformation(GetUserRegistrationInfoFilePath())
    End Function
    Public Shared Function LoadUserRegistrationInformation(ByVal FilePath As String) As UserRegistrationInformation

        Dim CurrentUserInfo As New UserRegistrationInformation
        Dim PreferencesFileContents As String

        PreferencesFileContents = Fennotor.Foundation.IO.TextFileHelper.GetFileContents(FilePath)

        ' An empty or whitespace-only file means the user has not registered, so callers get
        ' Nothing rather than a blank record.
        If PreferencesFileContents Is Nothing OrElse PreferencesFileContents.Trim.Length = 0 Then
            Return Nothing
        End If

        ' Yields Nothing when the text holds no "<UserRegistrationInformationV1 " tag.
        Return MapUserRegistrationInformationFromFile(PreferencesFileContents)
    End Function

    Public Shared Sub SaveUserRegistrationInfo(ByVal info As UserRegistrationInformation)
        ' A Nothing record is ignored, so no empty file is written over existing registration
        ' data.
        If info Is Nothing Then Return
        ' Always writes the V1 layout, which is the only layout
        ' MapUserRegistrationInformationFromFile can read back.
        MapUserRegistrationInformationToFile(info).SaveToFile(GetUserRegistrationInfoFilePath)
    End Sub

    Private Shared Function GetUserRegistrationInfoFilePath() As String
        Return Path.Combine(ProjectHelper.GetApplicationDataFolder, "RegInfo.xml")
    End Function

    Public Shared Function LoadUserPreferences() As UserPreferences
        Return LoadUserPreferences(GetPreferencesFilePath)
    End Function
    ''' <summary>
    ''' Returns defaults only when the file contents are Nothing. A file that exists but has neither
    ''' known root tag maps to Nothing, and that Nothing is returned to the caller.
    ''' </summary>
    Public Shared Function LoadUserPreferences(ByVal PreferencesFilePath As String) As UserPreferences

        Dim CurrentPreferences As UserPreferences = Nothing
        Dim PreferencesFileContents As String

        PreferencesFileContents = Fennotor.Foundation.IO.TextFileHelper.GetFileContents(PreferencesFilePath)

        'if no file exists, create one with default values.
        If PreferencesFileContents Is Nothing Then
            CurrentPreferences = GetDefaultPreferences()
            ' SavePreferences writes to Preferences.xml in the application data folder whatever
            ' PreferencesFilePath was passed in.
            SavePreferences(CurrentPreferences)
            Return CurrentPreferences
        End If

        CurrentPreferences = MapPreferencesFromFile(PreferencesFileContents)

        ' Migration may fill in or repair ReportDefinitions on the object in place; a True result
        ' makes this method write the file back.
        If UpdatePreferencesFromPriorVersions(CurrentPreferences) = True Then
            'save if migrations are performed
            SavePreferences(CurrentPreferences)
        End If
        Return CurrentPreferences
    End Function

    Public Shared Sub SavePreferences(ByVal pref As UserPreferences)
        ' MapPreferencesToFile reads every field of pref, so pref must not be Nothing.
        MapPreferencesToFile(pref).SaveToFile(GetPreferencesFilePath)
    End Sub

    Public Shared Function GetDefaultPreferences() As UserPreferences

        Dim DefaultPreferences As New UserPreferences

        ' Only ReportDefinitions is set here; every other preference keeps the value the
        ' UserPreferences constructor gives it.
        DefaultPreferences.ReportDefinitions = ReportDefinitionSet.GetDefaultReportDefinitions

        Return DefaultPreferences

    End Function

    Private Shared Function GetPreferencesFilePath() As String
        Return Path.Combine(ProjectHelper.GetApplicationDataFolder, "Preferences.xml")

    End Function

    'crossmigrations from V1 to V2
    Private Shared Function UpdatePreferencesFromPriorVersions(ByRef LoadedPreferences As UserPreferences) As Boolean
        ' A Nothing result from MapPreferencesFromFile passes through unchanged and is reported as
        ' not migrated.
        If LoadedPreferences Is Nothing Then
            Return False
        End If
        ' Files without report definitions get the defaults; existing definitions are passed to
        ' Validate to be checked.
        If LoadedPreferences.ReportDefinitions Is Nothing Then
            LoadedPreferences.ReportDefinitions = ReportDefinitionSet.GetDefaultReportDefinitions()
        Else
            LoadedPreferences.ReportDefinitions.Validate()
        End If
        ' Every path returns False, so the caller's save-after-migration branch is not taken by
        ' this body.
        Return False

    End Function

    Private Shared Function MapUserRegistrationInformationFromFile(ByRef FileContents As String) As UserRegistrationInformation
        Dim InfoRecord As UserRegistrationInformation = Nothing
        If FileContents Is Nothing Then Return Nothing

        ' The trailing space makes the match hit only an opening tag with attributes. Text with no
        ' such tag leaves InfoRecord as Nothing.
        If FileContents.IndexOf("<UserRegistrationInformationV1 ") > -1 Then
            InfoRecord = MapV1UserRegistrationInformation(FileContents)
        End If
        Return InfoRecord
    End Function

    Private Shared Function MapV1UserRegistrationInformation(ByVal FileContents As String) As UserRegistrationInformation
        Dim Info As New UserRegistrationInformation
        Dim PreviousInfo As New Fennotor.WebLogAnalyzer.Business.VersionedClasses.UserRegistrationInformationV1
        ' LoadFromString returns the deserialized instance, which replaces the empty one created
        ' above; only that returned object's fields are copied.
        PreviousInfo = PreviousInfo.LoadFromString(FileContents)
        Info.Address = PreviousInfo.Address
        Info.Address2 = PreviousInfo.Address2
        Info.City = PreviousInfo.City
        Info.CompanyName = PreviousInfo.CompanyName
        Info.Country = PreviousInfo.Country
        Info.CustomerId = PreviousInfo.CustomerId
        Info.Email = PreviousInfo.Email
        Info.FennotorContactPreference = PreviousInfo.FennotorContactPreference
        Info.FirstName = PreviousInfo.FirstName
        Info.LastName = PreviousInfo.LastName
        Info.PartnerContactPreference = PreviousInfo.PartnerContactPreference
        Info.Phone = PreviousInfo.Phone
        Info.State = PreviousInfo.State
        Info.ZipCode = PreviousInfo.ZipCode
        Return Info

    End Function

    ''' <summary>
    ''' Mirror of MapV1UserRegistrationInformation; both must list the same fields, or a field would
    ''' be lost on a save-and-load round trip.
    ''' </summary>
    Private Shared Function MapUserRegistrationInformationToFile(ByVal Info As UserRegistrationInformation) As SerializableGenericObject
        Dim RegInfo As New Fennotor.WebLogAnalyzer.Business.VersionedClasses.UserRegistrationInformationV1
        RegInfo.Address = Info.Address
        RegInfo.Address2 = Info.Address2
        RegInfo.City = Info.City
        RegInfo.CompanyName = Info.CompanyName
        RegInfo.Country = Info.Country
        RegInfo.CustomerId = Info.CustomerId
        RegInfo.Email = Info.Email
        RegInfo.FennotorContactPreference = Info.FennotorContactPreference
        RegInfo.FirstName = Info.FirstName
        RegInfo.LastName = Info.LastName
        RegInfo.PartnerContactPreference = Info.PartnerContactPreference
        RegInfo.Phone = Info.Phone
        RegInfo.State = Info.State
        RegInfo.ZipCode = Info.ZipCode
        Return RegInfo
    End Function

    Private Shared Function MapPreferencesFromFile(ByRef PreferencesFileContents As String) As UserPreferences

        Dim NewPreferences As UserPreferences = Nothing
        If PreferencesFileContents Is Nothing Then Return Nothing

        ' V2 is tested first. The space after "<Preferences" keeps the baseline test from matching
        ' a "<PreferencesV2 " tag, so each file goes to exactly one mapper.
        If PreferencesFileContents.IndexOf("<PreferencesV2 ") > -1 Then
            NewPreferences = MapV2Preferences(PreferencesFileContents)
        Else
            If PreferencesFileContents.IndexOf("<Preferences ") > -1 Then
                NewPreferences = MapBaselinePreferences(PreferencesFileContents)
            End If
        End If
        ' Stays Nothing when the text has neither root tag.
        Return NewPreferences

    End Function

    ''' <summary>
    ''' The baseline layout has only nine fields. LogFilePath, ExportFilePath, ProjectFilePath,
    ''' LastSearchIncludeOnlyWebPages and DoNotShowMessageWhenProjectConverted keep the
    ''' UserPreferences defaults.
    ''' </summary>
    Private Shared Function MapBaselinePreferences(ByRef PreferencesFileContents As String) As UserPreferences

        Dim NewPreferences As New UserPreferences
        Dim PreviousPreferences As New Fennotor.WebLogAnalyzer.Business.VersionedClasses.Preferences
        PreviousPreferences = PreviousPreferences.LoadFromString(PreferencesFileContents)
        NewPreferences.AutomatiallyOpenLastUsedFile = PreviousPreferences.AutomatiallyOpenLastUsedFile
        NewPreferences.DoNotCheckForUpdates = PreviousPreferences.DoNotCheckForUpdates
        NewPreferences.DoNotNotifyUntilNewVersionAvailable = PreviousPreferences.DoNotNotifyUntilNewVersionAvailable
        NewPreferences.LastNewVersionFound = PreviousPreferences.LastNewVersionFound
        NewPreferences.LastSearchCeriteria = PreviousPreferences.LastSearchCeriteria
        NewPreferences.LastSearchType = PreviousPreferences.LastSearchType
        NewPreferences.MostRecentlyUsedFiles = PreviousPreferences.MostRecentlyUsedFiles
        NewPreferences.ReportDefinitions = PreviousPreferences.ReportDefinitions
        NewPreferences.SavePreviousSearchCriteria = PreviousPreferences.SavePreviousSearchCriteria
        Return NewPreferences

    End Function

    ''' <summary>
    ''' Copies all fourteen fields that MapPreferencesToFile writes, so a V2 file round-trips every
    ''' field this helper saves.
    ''' </summary>
    Private Shared Function MapV2Preferences(ByRef PreferencesFileContents As String) As UserPreferences

        Dim NewPreferences As New UserPreferences
        Dim PreviousPreferences As New Fennotor.WebLogAnalyzer.Business.VersionedClasses.PreferencesV2
        PreviousPreferences = PreviousPreferences.LoadFromString(PreferencesFileContents)
        NewPreferences.AutomatiallyOpenLastUsedFile = PreviousPreferences.AutomatiallyOpenLastUsedFile
        NewPreferences.DoNotCheckForUpdates = PreviousPreferences.DoNotCheckForUpdates
        NewPreferences.DoNotNotifyUntilNewVersionAvailable = PreviousPreferences.DoNotNotifyUntilNewVersionAvailable
        NewPreferences.LastNewVersionFound = PreviousPreferences.LastNewVersionFound
        NewPreferences.LastSearchCeriteria = PreviousPreferences.LastSearchCeriteria
        NewPreferences.LastSearchType = PreviousPreferences.LastSearchType
        NewPreferences.MostRecentlyUsedFiles = PreviousPreferences.MostRecentlyUsedFiles
        NewPreferences.ReportDefinitions = PreviousPreferences.ReportDefinitions
        NewPreferences.SavePreviousSearchCriteria = PreviousPreferences.SavePreviousSearchCriteria
        NewPreferences.LogFilePath = PreviousPreferences.LogFilePath
        NewPreferences.ExportFilePath = PreviousPreferences.ExportFilePath
        NewPreferences.ProjectFilePath = PreviousPreferences.ProjectFilePath
        NewPreferences.LastSearchIncludeOnlyWebPages = PreviousPreferences.LastSearchIncludeOnlyWebPages
        NewPreferences.DoNotShowMessageWhenProjectConverted = PreviousPreferences.DoNotShowMessageWhenProjectConverted
        Return NewPreferences

    End Function

    ''' <summary>
    ''' Saving always produces the V2 layout, so a baseline file read by MapBaselinePreferences is
    ''' rewritten as V2 on the next save.
    ''' </summary>
    Private Shared Function MapPreferencesToFile(ByVal CurrentPreferences As UserPreferences) As SerializableGenericObject
        Dim PreferencesToSave As Fennotor.WebLogAnalyzer.Business.VersionedClasses.PreferencesV2
        PreferencesToSave = New VersionedClasses.PreferencesV2
        PreferencesToSave.AutomatiallyOpenLastUsedFile = CurrentPreferences.AutomatiallyOpenLastUsedFile
        PreferencesToSave.DoNotCheckForUpdates = CurrentPreferences.DoNotCheckForUpdates
        PreferencesToSave.DoNotNotifyUntilNewVersionAvailable = CurrentPreferences.DoNotNotifyUntilNewVersionAvailable
        PreferencesToSave.LastNewVersionFound = CurrentPreferences.LastNewVersionFound
        PreferencesToSave.LastSearchCeriteria = CurrentPreferences.LastSearchCeriteria
        PreferencesToSave.LastSearchType = CurrentPreferences.LastSearchType
        PreferencesToSave.MostRecentlyUsedFiles = CurrentPreferences.MostRecentlyUsedFiles
        PreferencesToSave.ReportDefinitions = CurrentPreferences.ReportDefinitions
        PreferencesToSave.SavePreviousSearchCriteria = CurrentPreferences.SavePreviousSearchCriteria
        PreferencesToSave.LogFilePath = CurrentPreferences.LogFilePath
        PreferencesToSave.ProjectFilePath = CurrentPreferences.ProjectFilePath
        PreferencesToSave.ExportFilePath = CurrentPreferences.ExportFilePath
        PreferencesToSave.LastSearchIncludeOnlyWebPages = CurrentPreferences.LastSearchIncludeOnlyWebPages
        PreferencesToSave.DoNotShowMessageWhenProjectConverted = CurrentPreferences.DoNotShowMessageWhenProjectConverted
        Return PreferencesToSave

    End Function

End Class
