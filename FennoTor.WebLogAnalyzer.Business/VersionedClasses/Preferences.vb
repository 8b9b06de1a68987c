' Baseline layout of the preferences file, with the nine fields that MapBaselinePreferences
' copies. LoadFromString, inherited from SerializableGenericObject, fills it from the file text.
' MostRecentlyUsedFiles starts as an empty list rather than Nothing.
Imports FennoTor.WebLogAnalyzer.Types

Namespace VersionedClasses

    'Allows access to a specific version of floating preferences class

    Public Class Preferences
        Inherits SerializableGenericObject

        Public MostRecentlyUsedFiles As MostRecentlyUsedFileList = New MostRecentlyUsedFileList
        Public AutomatiallyOpenLastUsedFile As Boolean
        Public DoNotCheckForUpdates As Boolean
        Public DoNotNotifyUntilNewVersionAvailable As Boolean
        Public LastNewVersionFound As String
        Public SavePreviousSearchCriteria As Boolean
        Public LastSearchCeriteria As ConditionSet
        Public LastSearchType As WebLogAnalyzer.Types.Enumerations.LogSearchType
        Public ReportDefinitions As ReportDefinitionSet

    End Class
End Namespace
