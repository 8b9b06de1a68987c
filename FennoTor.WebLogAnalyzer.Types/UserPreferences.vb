' Holds the user's saved settings as public fields: recently used files, update-check choices, the
' last search's criteria and type, report definitions, and the folders last used for log, project
' and export files.
Option Strict


Public Class UserPreferences
    Inherits SerializableGenericObject

    Public MostRecentlyUsedFiles As New MostRecentlyUsedFileList
    Public AutomatiallyOpenLastUsedFile As Boolean
    Public DoNotCheckForUpdates As Boolean
    Public DoNotNotifyUntilNewVersionAvailable As Boolean
    Public LastNewVersionFound As String
    Public SavePreviousSearchCriteria As Boolean
    Public LastSearchCeriteria As ConditionSet
    Public LastSearchType As Enumerations.LogSearchType
    ''' <summary>
    ''' Starts as True, so new preferences limit the last search to web pages until the user changes
    ''' it.
    ''' </summary>
    Public LastSearchIncludeOnlyWebPages As Boolean = True
    Public ReportDefinitions As Types.ReportDefinitionSet
    Public LogFilePath As String
    Public ProjectFilePath As String
    Public ExportFilePath As String
    Public DoNotShowMessageWhenProjectConverted As Boolean = False
End Class
