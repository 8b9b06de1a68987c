' Plain data holders for user registration details and application preferences, both deriving from
' Types.SerializableGenericObject, with few fields given non-default starting values.
Namespace VersionedClasses

  ''' <summary>
  ''' Members carry explicit values 1 and 2, so no member equals zero, the enum's default value.
  ''' </summary>
  Public Enum PreferenceType
    FennotorContact = 1
    PartnerContact = 2
  End Enum

  Public Class UserRegistrationInformationV1
    Inherits Types.SerializableGenericObject

    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0 until a customer id is assigned.
    ''' </summary>
    Public CustomerId As Integer = -1
    Public CompanyName As String
    Public FirstName As String
    Public LastName As String
    Public Address As String
    Public Address2 As String
    Public City As String
    Public State As String
    Public Country As String
    Public ZipCode As String
    Public Phone As String
    Public Email As String
    Public IpAddress As String
    Public FennotorContactPreference As Boolean
    Public PartnerContactPreference As Boolean


  End Class

  Public Class PreferencesV2
    Inherits Types.SerializableGenericObject

    ''' <summary>
    ''' Created along with the object, unlike LastSearchCeriteria and ReportDefinitions, which stay
    ''' Nothing until assigned.
    ''' </summary>
    Public MostRecentlyUsedFiles As New Types.MostRecentlyUsedFileList
    Public AutomatiallyOpenLastUsedFile As Boolean
    Public DoNotCheckForUpdates As Boolean
    Public DoNotNotifyUntilNewVersionAvailable As Boolean
    Public LastNewVersionFound As String
    Public SavePreviousSearchCriteria As Boolean
    Public LastSearchCeriteria As Types.ConditionSet
    Public LastSearchType As Types.Enumerations.LogSearchType
    Public ReportDefinitions As Types.ReportDefinitionSet
    Public LogFilePath As String
    Public ProjectFilePath As String
    Public ExportFilePath As String
    ''' <summary>
    ''' Defaults to True, whereas every other Boolean field in this class starts False.
    ''' </summary>
    Public LastSearchIncludeOnlyWebPages As Boolean = True
    Public DoNotShowMessageWhenProjectConverted As Boolean


  End Class

End Namespace
