Imports System.ComponentModel
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

''' <summary>
''' Project-level information that would be saved in a project file
''' such as list of log files (and any filtering), specification of
''' file types, Definitions of sessions and transactions (and
''' components of the Transaction, such as the Entry Pages and
''' Interim pages).
''' </summary>
''' <remarks></remarks>
<System.Serializable()> _
Public Class Project
    Inherits SerializableGenericObject

#Region " Private Member Variables "

    ''' <summary>
    ''' Read through ProjectFilePath, this field never comes back as Nothing, because the getter
    ''' replaces Nothing with String.Empty.
    ''' </summary>
    Private _projectFilePath As String
    ''' <summary>
    ''' Created here and exposed read-only, so callers edit this same list in place rather than
    ''' replacing it.
    ''' </summary>
    Private _logFileNames As New ArrayList
    ' Default value necessary to create default value for designer
    Private _dirtyFlag As Boolean = False
    Private _reportOptions As New ProjectReportOptions
    Private _sessionIdentification As New SessionIdentification
    ''' <summary>
    ''' The TransactionIdentification setter does not store into this field; it translates the value
    ''' into _transactionId instead.
    ''' </summary>
    Private _transactionIdentification As TransactionIdentification
    Private _transactionDefinitions As New TransactionDefinitionSet
    Private _transactionId As ConditionSet
    Private _visitorIdentification As New FieldIdentification
    Private _visitorId As ValueSelection
    Private _fileTypeDefinitions() As FileTypeDefinition
    Private _readingProjects As ArrayList
    Private _serverTimeZone As String
    Private _siteInformation As New SiteInformation
    Private _reportDefinitions As ReportDefinitionSet
    Private _enableFilter As Boolean
    Private _filter As New FilterDefinition

#End Region

#Region " Properties "

#Region " Public Properties "

    Public Property ReportDefinitions() As ReportDefinitionSet
        Get
            Return _reportDefinitions
        End Get
        Set(ByVal Value As ReportDefinitionSet)
            _reportDefinitions = Value
        End Set
    End Property

    Public Property ReportOptions() As ProjectReportOptions
        Get
            Return _reportOptions
        End Get
        Set(ByVal Value As ProjectReportOptions)
            _reportOptions = Value
        End Set
    End Property

    ''' <summary>
    ''' Definition of Session identification field and timeout value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SessionIdentification() As SessionIdentification
        Get
            Return _sessionIdentification
        End Get
        Set(ByVal Value As SessionIdentification)
            _sessionIdentification = Value
        End Set
    End Property

    ''' <summary>
    ''' Complete list of log files to be processed.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LogFileNames() As ArrayList
        Get
            Return _logFileNames
        End Get
    End Property

    ''' <summary>
    ''' Fully qualified filename of the Location of the Project File
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ProjectFilePath() As String
        Get
            ' Nothing is turned into String.Empty so callers can use string methods on the result
            ' without a null check.
            If _projectFilePath Is Nothing Then
                _projectFilePath = String.Empty
            End If
            Return _projectFilePath
        End Get
        Set(ByVal Value As String)
            _projectFilePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Indicates that the project has been modified since it was
    ''' last saved or loaded.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DirtyFlag() As Boolean
        Get
            Return _dirtyFlag
        End Get
        Set(ByVal Value As Boolean)
            _dirtyFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' Technique used to identify Transactions within the Site
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TransactionId() As ConditionSet
        Get
            Return _transactionId
        End Get
        Set(ByVal Value As ConditionSet)
            _transactionId = Value
        End Set
    End Property

    ''' <summary>
    ''' Technique used to identify Transactions within the Site
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TransactionIdentification() As TransactionIdentification
        Get
            Return _transactionIdentification
        End Get
        Set(ByVal Value As TransactionIdentification)
            ' The value is converted into a ConditionSet held in TransactionId. The getter keeps
            ' returning _transactionIdentification, which this setter leaves untouched.
            TranslateToNewTransactionIdProperty(Value)
        End Set
    End Property

    ''' <summary>
    ''' Definition of one or more Transactions
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TransactionDefinitions() As TransactionDefinitionSet
        Get
            Return _transactionDefinitions
        End Get
        Set(ByVal Value As TransactionDefinitionSet)
            _transactionDefinitions = Value
        End Set
    End Property

    ''' <summary>
    ''' Value representing the Time Zone setting on the server,
    ''' used as a rough measure of the geographical Location of
    ''' most visits.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ServerTimeZone() As String
        Get
            Return _serverTimeZone
        End Get
        Set(ByVal Value As String)
            _serverTimeZone = Value
        End Set
    End Property

    ''' <summary>
    ''' Collection of filename patterns and the associated
    ''' FileType values.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FileTypeDefinitions() As FileTypeDefinition()
        Get
            Return _fileTypeDefinitions
        End Get
        Set(ByVal Value As FileTypeDefinition())
            _fileTypeDefinitions = Value
        End Set
    End Property

    ''' <summary>
    ''' Technique used to identify Visitors
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property VisitorIdentification() As FieldIdentification
        Get
            Return _visitorIdentification
        End Get
        Set(ByVal Value As FieldIdentification)
            _visitorIdentification = Value
        End Set
    End Property

    ''' <summary>
    ''' Technique used to identify Visitors
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property VisitorId() As ValueSelection
        Get
            Return _visitorId
        End Get
        Set(ByVal Value As ValueSelection)
            _visitorId = Value
        End Set
    End Property

    #End Region

#Region " Public Read-Only Properties "

    'Read-only property
    Public ReadOnly Property LogFilesSet() As Boolean
        Get
            ' True only when the list exists and holds at least one entry.
            Return (Not (LogFileNames) Is Nothing AndAlso LogFileNames.Count > 0)
        End Get
    End Property

    'Read-only property
    Public ReadOnly Property FileTypesSet() As Boolean
        Get
            ' A Nothing array and an empty array both count as not set.
            Return (Not (FileTypeDefinitions) Is Nothing AndAlso FileTypeDefinitions.GetLength(0) > 0)
        End Get
    End Property

#Region "Obsolete Site Information Object"

    ''' <summary>
    ''' Any information that pertains to the site itself.  Each
    ''' analyzed site will most likely have a separate Project.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SiteInformation() As SiteInformation
        Get
            Return _siteInformation
        End Get
        Set(ByVal Value As SiteInformation)
            _siteInformation = Value
        End Set
    End Property

#End Region

    Public Property EnableFilter() As Boolean
        Get
            Return _enableFilter
        End Get
        Set(ByVal Value As Boolean)
            _enableFilter = Value
        End Set
    End Property

    Public Property Filter() As FilterDefinition
        Get
            Return _filter
        End Get
        Set(ByVal Value As FilterDefinition)
            _filter = Value
        End Set
    End Property

#End Region

#End Region

    ''' <summary>
    ''' Appends one definition by growing the array by one. Duplicate patterns are not checked. With
    ''' 3 existing entries, Index is 3 and the array grows to 4 elements.
    ''' </summary>
    Sub AddFileTypeDefinition(ByVal Pattern As String, ByVal FType As FileTypeEnum)
        Dim Index As Integer = 0

        ' Index stays 0 when the array is Nothing or empty, so the ReDim below creates a
        ' one-element array.
        If Not _fileTypeDefinitions Is Nothing AndAlso _fileTypeDefinitions.GetLength(0) > 0 Then Index = _fileTypeDefinitions.GetLength(0)
        ' ReDim takes an upper bound, so the array ends up with Index + 1 elements.
        ReDim Preserve _fileTypeDefinitions((Index))
        _fileTypeDefinitions(Index) = New FileTypeDefinition(Pattern, FType)
    End Sub

    ''' <summary>
    ''' Builds the ConditionSet form of an older transaction definition. Condition 0 requires the
    ''' object name to be in the entry page list. Condition 1 is added only for a non-blank
    ''' UrlParameterName and requires that URL parameter to exist. Nothing, or no entry pages,
    ''' leaves _transactionId unchanged.
    ''' </summary>
    Private Sub TranslateToNewTransactionIdProperty(ByVal Value As TransactionIdentification)
        If Value Is Nothing Then Exit Sub

        If Not Value.EntryPages Is Nothing AndAlso Value.EntryPages.Count > 0 Then
            Dim TransId As New ConditionSet
            ' ArrayList.ToArray with a type throws InvalidCastException if any entry page is not a
            ' String.
            Dim PageNames() As String = Value.EntryPages.ToArray(GetType(String))

            ReDim TransId.Specification(0)
            TransId.Specification(0) = New ConditionSpecification
            TransId.Specification(0).FieldValue = New ValueSelection
            TransId.Specification(0).FieldValue.ValueField = ComparisonDataItem.Object_Name
            TransId.Specification(0).ConditionType = ComparisonCondition.In_List
            TransId.Specification(0).ComparisonValues = PageNames

            ' A whitespace-only name counts as absent; the stored key is the trimmed name.
            If Not Value.UrlParameterName Is Nothing AndAlso Not Value.UrlParameterName.Trim().Equals(String.Empty) Then
                ' Preserve keeps condition 0 while adding the second slot.
                ReDim Preserve TransId.Specification(1)
                TransId.Specification(1) = New ConditionSpecification
                TransId.Specification(1).FieldValue = New ValueSelection
                TransId.Specification(1).FieldValue.ValueField = ComparisonDataItem.URL_Parameter
                TransId.Specification(1).FieldValue.KeyValue = Value.UrlParameterName.Trim()
                TransId.Specification(1).ConditionType = ComparisonCondition.Exists
            End If

            ' Replaces any existing TransactionId wholesale rather than merging into it.
            _transactionId = TransId

        End If

    End Sub

End Class
