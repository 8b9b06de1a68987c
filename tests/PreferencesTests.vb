Imports Xunit
Imports System.Linq
Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

' Preferences and registration info as FormMain loads them at start (InitializeUserPreferences) and saves them on
' close, in the program's folder under the application data folder, which these tests point at a temporary folder.
Public Class PreferencesTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets the folder that UseTempApplicationData returns, where the
    ''' preferences files are expected. Dispose deletes it only if a test created it.
    ''' </summary>
    Private ReadOnly _folder As String = UseTempApplicationData()

    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.Directory.Exists(_folder) Then IO.Directory.Delete(_folder, True)
    End Sub

    <Fact>
    Public Sub PreferencesAndRegistrationAreSavedAndLoadedAgain()
        ' Loading when no file exists must write Preferences.xml and start from the default report
        ' definitions. Registration info is still Nothing at that point.
        Dim prefs As UserPreferences = PreferencesHelper.LoadUserPreferences()
        Assert.True(IO.File.Exists(IO.Path.Combine(_folder, "Preferences.xml")))
        Assert.True(prefs.ReportDefinitions.Equals(ReportDefinitionSet.GetDefaultReportDefinitions()))
        Assert.Null(PreferencesHelper.LoadUserRegistrationInformation())

        ' Each setting changed here is checked after saving and loading again, so each one must
        ' survive the round trip.
        prefs.MostRecentlyUsedFiles.Add("/data/shop.wla")
        prefs.AutomatiallyOpenLastUsedFile = True
        prefs.SavePreviousSearchCriteria = True
        prefs.LastSearchType = LogSearchType.Sessions
        prefs.LastSearchCeriteria = New ConditionSet With {.Operator = ConditionGroupOperator.OR}
        prefs.LastSearchIncludeOnlyWebPages = False
        prefs.DoNotShowMessageWhenProjectConverted = True
        prefs.ExportFilePath = "/data/exports"
        PreferencesHelper.SavePreferences(prefs)
        PreferencesHelper.SaveUserRegistrationInfo(New UserRegistrationInformation With {.CustomerId = 7, .CompanyName = "Shop Ltd", .Email = "ann@example.org", .PartnerContactPreference = True})

        Dim loaded As UserPreferences = PreferencesHelper.LoadUserPreferences()
        ' FileList can hold empty slots, so they are filtered out before comparing with the one
        ' path that was added.
        Assert.Equal({"/data/shop.wla"}, loaded.MostRecentlyUsedFiles.FileList.Where(Function(f) Not String.IsNullOrEmpty(f)))
        Assert.True(loaded.AutomatiallyOpenLastUsedFile AndAlso loaded.SavePreviousSearchCriteria AndAlso loaded.DoNotShowMessageWhenProjectConverted)
        Assert.False(loaded.LastSearchIncludeOnlyWebPages)
        Assert.Equal(LogSearchType.Sessions, loaded.LastSearchType)
        ' The search criteria are compared with Assert.Equal, so the test depends on ConditionSet
        ' equality rather than on reference identity.
        Assert.Equal(prefs.LastSearchCeriteria, loaded.LastSearchCeriteria)
        Assert.Equal("/data/exports", loaded.ExportFilePath)
        Dim info As UserRegistrationInformation = PreferencesHelper.LoadUserRegistrationInformation()
        ' The values are turned into strings so one array can compare an integer, text and a
        ' boolean together.
        Assert.Equal({"7", "Shop Ltd", "ann@example.org", "True"}, {info.CustomerId.ToString(), info.CompanyName, info.Email, info.PartnerContactPreference.ToString()})
    End Sub

    ' A preferences file of the first layout is read into the current preferences, report definitions filled in.
    <Fact>
    Public Sub FirstLayoutPreferencesAreConverted()
        Dim path As String = IO.Path.Combine(_folder, "Preferences.xml")
        Dim first As New VersionedClasses.Preferences With {.DoNotCheckForUpdates = True, .LastNewVersionFound = "1.1.0.0", .LastSearchType = LogSearchType.Transaction}
        first.MostRecentlyUsedFiles.Add("/data/old.wla")
        ' The first layout is written with VersionedClasses.Preferences to the same path the
        ' loader reads. The loader must recognise that layout there and convert it.
        first.SaveToFile(path)

        Dim loaded As UserPreferences = PreferencesHelper.LoadUserPreferences()

        Assert.True(loaded.DoNotCheckForUpdates)
        Assert.Equal("1.1.0.0", loaded.LastNewVersionFound)
        Assert.Equal(LogSearchType.Transaction, loaded.LastSearchType)
        Assert.Equal("/data/old.wla", loaded.MostRecentlyUsedFiles.FileList(0))
        ' This setting has no value in the first layout, so the converted preferences must default
        ' it to True.
        Assert.True(loaded.LastSearchIncludeOnlyWebPages)
        Assert.True(loaded.ReportDefinitions.Equals(ReportDefinitionSet.GetDefaultReportDefinitions()))
    End Sub

    ' A damaged file is not taken for preferences: loading throws, and FormMain shows the message and starts from defaults.
    <Fact>
    Public Sub CorruptPreferencesFileIsReported()
        Dim path As String = IO.Path.Combine(_folder, "Preferences.xml")
        IO.Directory.CreateDirectory(_folder)
        ' The XML breaks off inside an element, so deserialising must fail. The error message must
        ' begin with the start of the file content.
        IO.File.WriteAllText(path, "<PreferencesV2 xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""><DoNotCheckForUpdates>maybe")
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() PreferencesHelper.LoadUserPreferences())
        Assert.StartsWith("Error deserializing string: <PreferencesV2 ", ex.Message)
    End Sub

End Class
