''' <summary>
''' Gathers, as nested enums, the shared vocabulary of the analyzer: comparison operators,
''' searchable data items, log formats, file and access kinds, search types, HTTP methods and status
''' codes, license states and export scopes. Many enums add alias members that reuse an existing
''' member's value, so several names map to one number. Code that switches on such a value cannot
''' tell its aliases apart, and Enum.ToString or Enum.GetName may return any of the names that share
''' it. Numbers are not aligned between enums with similar members, so convert between them by name,
''' not by casting.
''' </summary>
Public Class Enumerations

  Public Enum SearchComparisonType
    Undefined = -1           ''Used as initialization value
    Equals = 0               ''Value matches search criteria exactly
    ''' <summary>
    ''' Numbered implicitly after Equals, so In_List is 1 and Between is 2, the same values these
    ''' members have in ComparisonCondition.
    ''' </summary>
    In_List                 ''Value matches one of a list of values
    Between                 ''Value falls within a predefined range
  End Enum

  Public Enum ComparisonCondition
    Undefined = -1
    [Equals] = 0
    In_List = 1
    Between = 2
    Starts_With = 3
    Ends_With = 4
    Exists = 5
    Contains = 6
    Does_Not_Equal = 7
    Is_Greater_Than = 8
    Is_Less_Than = 9
    Does_Not_Contain = 10
    Is_Greater_Than_Or_Equal = 11
    Is_Less_Than_Or_Equal = 12
    Is_Null = 13
    Not_In_List = 14
  End Enum

  Public Enum ConditionGroupOperator
    [AND] = 0
    [OR] = 1
    AND_Any_Request = 2
    OR_Any_Request = 3
    AndGroup = [AND]
    OrGroup = [OR]
    AndGroupAnyRequest = AND_Any_Request
    OrGroupAnyRequest = OR_Any_Request
    ''' <summary>
    ''' Some_Pages and All_Pages reuse the values 2 and 3 of the any-request operators, so they are
    ''' those same operators under other names.
    ''' </summary>
    Some_Pages = AND_Any_Request
    All_Pages = OR_Any_Request
  End Enum

  Public Enum ComparisonItemTypeEnum
    Undefined = 0
    Text = 1
    DateOnly = 2
    Date_And_Time = 3
    ''' <summary>
    ''' IntType and OperatingSystem share the value 1 with Text, so they are handled exactly as text
    ''' items wherever this enum is compared.
    ''' </summary>
    IntType = Text
    NoType = Undefined
    StringItem = Text
    StringType = Text
    OperatingSystem = Text
    [Date] = DateOnly
    DateItem = DateOnly
    DateTime = Date_And_Time
    DateTimeItem = Date_And_Time
    DateTimeType = Date_And_Time
    Time = Date_And_Time
  End Enum

  Public Enum ComparisonDataItem
    Undefined = -1
    ''' <summary>
    ''' Cookie is 0 here but 2 in SearchDataItem, and Default is 999 here but 0 there, so the two
    ''' enums cannot be cast into each other.
    ''' </summary>
    Cookie = 0
    Hit_Date = 1
    Hit_Date_And_Time = 2
    Client_IP_Address = 3
    URI_Stem = 4
    URL_Parameter = 5
    Server_IP_Address = 6
    Server_Name = 7
    Object_Name = 8
    HTTP_Request_Status = 9
    HTTP_Request_Method = 10
    [Default] = 999
  End Enum


#Region "Session and Transaction Search Enumerators"
  Public Enum SearchDataItem
    Undefined = -1
    [Default] = 0
    URL_Parameter = 1
    Cookie = 2
    Hit_Date = 3
    IP_Address = 4
    Object_Name = 5
  End Enum

  Public Enum HitDateSubCategory
    Undefined = -1
    Any_Hit = 0
    Specific_Object = 1
    Transaction_Or_Session_Start_Page = 2
    Transaction_Or_Session_End_Page = 3
  End Enum
#End Region


#Region "Log File Enumators"
  Public Enum LogFileFormat
    Undefined = 0
    W3C_EXTENDED_LOG_FILE_FORMAT = 1
    MICROSOFT_IIS_LOG_FILE_FORMAT
    NCSA_COMMON_LOG_FILE_FORMAT
    NotDetected = Undefined
    W3CLogFormat = W3C_EXTENDED_LOG_FILE_FORMAT
    ''' <summary>
    ''' ExtendedW3CLogFormat carries value 2, the same as MICROSOFT_IIS_LOG_FILE_FORMAT, while
    ''' W3CLogFormat carries value 1.
    ''' </summary>
    ExtendedW3CLogFormat = MICROSOFT_IIS_LOG_FILE_FORMAT
    NcsaLogFormat = NCSA_COMMON_LOG_FILE_FORMAT
  End Enum
#End Region


#Region "File Type Enumerations"
  Public Enum FileTypeEnum
    Web_Page = 1
    Image = 2
    Other = 99
  End Enum
#End Region


#Region "Files and FileList Enumerations"
  Public Enum FileType
    LogFile
    ExportFile
    ProjectFile
    Log = LogFile
    Export = ExportFile
  End Enum

  Public Enum FileAccessType
    SAVE_OVERWRITE
    SAVE_DEFAULT
    [READ]
    Open = [READ]
    OpenProject = [READ]
    ForRead = [READ]
    ForReading = [READ]
    Save = SAVE_DEFAULT
    SaveProject = SAVE_DEFAULT
    fa_Write = SAVE_DEFAULT
    Create = SAVE_OVERWRITE
  End Enum
#End Region


#Region "General Filter Enumerations"
  Public Enum LogSearchType
    Undefined = -1
    [SESSION] = 0
    TRANSACTIONS = 1
    [HITS] = 2
    NotSet = Undefined
    Sessions = [SESSION]
    Transaction = TRANSACTIONS
    SQLSelect = [HITS]
    ''' <summary>
    ''' AllHits, None and DateSets all equal TRANSACTIONS (1), SQLSelect and SingleDate equal HITS
    ''' (2), and AllDates equals SESSION (0), so a Select Case branch for one of them also matches
    ''' the others with the same value.
    ''' </summary>
    AllHits = TRANSACTIONS
    None = TRANSACTIONS
    SingleDate = [HITS]
    AllDates = [SESSION]
    DateSets = TRANSACTIONS
  End Enum

  Public Enum ProjectTemplateType
    ASP_NET_Web_Appliation = 0
    ASP_Web_Application = 1
    HTML_Only_Web_Application = 2
    Any_Web_Application = 3
  End Enum
#End Region


#Region "IIS Access Log Field Enumerations"

  Public Enum RequestMethod
    ''' <summary>
    ''' No member has value 0, so an unassigned RequestMethod field holds a number outside the
    ''' defined names.
    ''' </summary>
    [GET] = 1
    POST = 2
    HEAD = 3
    UNDEFINED = 999
    NotImplemented = UNDEFINED
  End Enum

  Public Enum HttpRequestStatus
    ''' <summary>
    ''' Members carry the HTTP status numbers themselves, so an Integer code casts straight to its
    ''' member; 999 is the value for codes without a member.
    ''' </summary>
    OK = 200
    Created = 201
    Accepted = 202
    PartialInformation = 203
    NoResponse = 204
    Success_Reset_Content = 205
    Success_Partial_Content = 206
    Redirect_Moved = 301
    Redirect_Found = 302
    Redirect_Method = 303
    RedirectNotModified = 304
    Redirect_Use_Proxy = 305
    Temporary_Redirect = 307
    Bad_Request = 400
    Unauthorized = 401
    PaymentRequired = 402
    Forbidden = 403
    NotFound = 404
    Method_Not_Allowed = 405
    Request_Not_Acceptable = 406
    Proxy_Authentication_Required = 407
    Request_Timeout = 408
    Conflict = 409
    Resource_Gone = 410
    InternalError = 500
    NotImplemented = 501
    ServiceTemporarilyOverloaded = 502
    GatewayTimeout = 503
    UNDEFINED = 999
  End Enum
#End Region


#Region "License Status Enumerations"
  Public Enum LicenseStatus
    NoLicenseFound
    TrialLicenseCurrent
    TrialLicenseExpired
    PermanentLicenseCurrent
    PermanentLicensePriorVersion
    Invalid = NoLicenseFound
    Evaluation = TrialLicenseCurrent
    EvaluationPeriodExpired = TrialLicenseExpired
    Expired = TrialLicenseExpired
    Valid = PermanentLicenseCurrent
  End Enum
#End Region


#Region "Search Results Enumerations"
  Public Enum SearchResultsExportLevel
    Undefined
    All_Results
    SelectedResultsOnly
    AllResults = All_Results
    SelectedGroupOnly = SelectedResultsOnly
    SelectedItem = SelectedResultsOnly
  End Enum
#End Region
End Class
