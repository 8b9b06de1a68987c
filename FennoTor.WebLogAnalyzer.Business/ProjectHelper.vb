Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports System.IO

''' <summary>
''' Saves, opens and migrates projects, builds projects from site templates, and locates the
''' per-user data folder.
''' </summary>
Public Module ProjectHelper

    'Save current project to the specified path
    Public Sub SaveProject(ByVal Prj As Project, ByVal ProjectPath As String)
        ' The path is stored before writing so the saved file carries its own location.
        ' DirtyFlag is cleared only after SaveToFile returns, so a failed save leaves the
        ' project dirty.
        Prj.ProjectFilePath = ProjectPath
        Prj.SaveToFile(ProjectPath)
        Prj.DirtyFlag = False
    End Sub

    'Open project to the specified path
    Public Function OpenProject(ByVal ProjectPath As String, ByVal DefaultReportDefinitions As ReportDefinitionSet) As Project
        Try
            Dim Prj As New Project
            Dim Result As Project
            Result = Prj.Load(ProjectPath)
            ' Cleared before migration so that only a migration or a report definition repair
            ' can mark the project dirty.
            Result.DirtyFlag = False 'now that project has been opened, it is no longer in a dirty state

            If UpdateProjectFromPriorVersion(Result) Then
                Result.DirtyFlag = True
            End If

            If Result.ReportDefinitions Is Nothing Then
                ' There is no fallback here as in GetDefaultProject. If
                ' DefaultReportDefinitions is Nothing, this throws and is reported as "Invalid
                ' Project File Format."
                Result.ReportDefinitions = DefaultReportDefinitions.Duplicate
            Else
                If Not Result.ReportDefinitions.Validate(DefaultReportDefinitions) Then
                    'a report definion has changed and default values were restored
                    Result.DirtyFlag = True
                End If
            End If
            ' Set after loading, so a project file that was moved reports where it was
            ' actually opened from, without being marked dirty.
            Result.ProjectFilePath = ProjectPath
            Return Result

        Catch ex As LogFileExceptions.LogFileException
            ' LogFileException passes through unchanged so callers can tell it apart. Every
            ' other failure is wrapped, with the original kept as the inner exception.
            Throw

        Catch ex As Exception
            Throw New Exception("Invalid Project File Format.", ex)
        End Try

    End Function

    'Migrates from prior versions to the new data structure
    Private Function UpdateProjectFromPriorVersion(ByRef LoadedProject As Project) As Boolean

        ' True when any migration step changed the project and it should be saved.
        Dim ProjectConverted As Boolean = False
        If LoadedProject Is Nothing Then 'exit if no project object
            Return False
        End If

        'V-01: visitor incentication was based on the string object and not a value selection
        'migrate to the new structure. this tested twice: once before V8 was released and a second time 
        'after V8. There are a few V7 projects that had a different type that was migrated to 'CUSTOMFIELD'
        'before reaching these routines
        If LoadedProject.VisitorId Is Nothing AndAlso LoadedProject.VisitorIdentification IsNot Nothing Then
            ' Only a CUSTOMFIELD type with a non-empty key is migrated. Other old visitor
            ' identification types are left as they are.
            If LoadedProject.VisitorIdentification.FieldType = Enumerations.SearchDataItem.Cookie AndAlso _
                    LoadedProject.VisitorIdentification.KeyValue IsNot Nothing AndAlso _
                    Not LoadedProject.VisitorIdentification.KeyValue.Equals(String.Empty) Then

                LoadedProject.VisitorId = New ValueSelection
                LoadedProject.VisitorId.ValueField = Enumerations.ComparisonDataItem.Cookie
                LoadedProject.VisitorId.KeyValue = LoadedProject.VisitorIdentification.KeyValue
                LoadedProject.VisitorIdentification = Nothing
                ProjectConverted = True
            End If
        End If
        'after conversion, the project is basiocally in the V8 format and there is no
        'longer visitor identification field

        'V-02: session identification definition was based on either string or boolean properties and not on enumerations
        'convert the old structure to the new structure
        'we are only converting the values earlier than V1
        If LoadedProject.SessionIdentification IsNot Nothing AndAlso LoadedProject.SessionIdentification.SessionFieldId Is Nothing Then
            ' Only cookie-based identification is converted, with AdditionalDetail becoming
            ' the key. The old field is then set to Invalid and the detail cleared, so a later
            ' load does not convert it again.
            If LoadedProject.SessionIdentification.SessionIdField = Types.SessionIdentification.SessionIdentificationFieldType.COOKIEIDFIELD Then
                LoadedProject.SessionIdentification.SessionFieldId = New ValueSelection
                LoadedProject.SessionIdentification.SessionFieldId.ValueField = Enumerations.ComparisonDataItem.Cookie
                LoadedProject.SessionIdentification.SessionFieldId.KeyValue = LoadedProject.SessionIdentification.AdditionalDetail
                LoadedProject.SessionIdentification.SessionIdField = SessionIdentification.SessionIdentificationFieldType.Invalid
                LoadedProject.SessionIdentification.AdditionalDetail = Nothing
                ProjectConverted = True
            End If
        End If

        'v-03: project schema 1.0 defined the transaction id as a condition set. In schema 1.1,
        'additional transaction information was captured. Since 1.1, a transaction can have 
        'many entry point conditions
        If LoadedProject.TransactionId Is Nothing OrElse (Not LoadedProject.TransactionDefinitions Is Nothing AndAlso LoadedProject.TransactionDefinitions.Count <> 0) Then
            'nothing to convert
        Else
            ' Runs only when a TransactionId exists and no transaction definitions are present
            ' yet. Existing definitions take precedence and the old id is left untouched.
            ConvertTransactionDefinitions(LoadedProject)
            ProjectConverted = True
        End If

        'v-04: Project schema V2 did not have a filter
        If LoadedProject.Filter Is Nothing Then
            ' A new filter excludes matches but is disabled, so nothing is filtered until the
            ' user enables it. This step does not set ProjectConverted, so a missing filter
            ' alone does not mark the project dirty.
            LoadedProject.Filter = New FilterDefinition
            LoadedProject.Filter.ExcludeItemsThatMatchFilter = True
            LoadedProject.EnableFilter = False
        End If

        Return ProjectConverted

    End Function

    ''' <summary>
    ''' If TransactionId has neither specifications nor sub-conditions, no definition is
    ''' created. TransactionId is still cleared in either case.
    ''' </summary>
    Private Sub ConvertTransactionDefinitions(ByVal Project As Project)
        'create the first transaction definition based on the project's transaction id which now becomes
        'the entry search criteria of the transaction definition. There are two types of condition sets:
        'The original condition set used the specification array to compare values. It was limited to
        'comparing on one field. the new condition builder uses an SubConditionSet field to compare 
        'mulitiple values.

        If Not Project.TransactionId Is Nothing AndAlso _
            ((Not Project.TransactionId.Specification Is Nothing AndAlso Project.TransactionId.Specification.GetLength(0) > 0) OrElse _
            (Not Project.TransactionId.SubConditionSet Is Nothing AndAlso Project.TransactionId.SubConditionSet.GetLength(0) > 0)) Then
            'project has an entry condition, create an untitled default
            Project.TransactionDefinitions = New TransactionDefinitionSet
            Dim entry As New TransactionDefinition
            entry.TransactionName = "Untitled Transaction"
            entry.EntryPageCriteriaDefinition = Project.TransactionId
            Project.TransactionDefinitions.Add(entry)
        End If
        'Even though the Project contains migrated values of the original transaction id,
        'clear it out to avoid any confusion or future missed migrations
        Project.TransactionId = Nothing

    End Sub

    Public Function GetApplicationDataFolder() As String
        'returns the application data folder of the program
        Dim ProjectAreaPath As String = String.Empty
        ' A WebLogAnalyzer folder under the current user's roaming application data. It is
        ' checked and created on every call, so callers can write into it straight away.
        ProjectAreaPath = Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WebLogAnalyzer")
        If Not Directory.Exists(ProjectAreaPath) Then
            'make sure project area exists
            Directory.CreateDirectory(ProjectAreaPath)
        End If
        Return ProjectAreaPath
    End Function

    ''' <summary>
    ''' A template value not listed below skips the Select but still gets the image types and
    ''' report definitions.
    ''' </summary>
    Public Function GetDefaultProject(ByVal Template As Enumerations.ProjectTemplateType, _
            ByVal DefaultReportDefinitions As ReportDefinitionSet) As Project

        'Creates a project based on the select IIS site type
        Dim Prj As New Project

        'Determine template type
        Select Case Template
            Case Enumerations.ProjectTemplateType.ASP_NET_Web_Appliation
                'Set project file definitions based on template
                Prj.AddFileTypeDefinition("*.aspx", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.html", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.htm", Enumerations.FileTypeEnum.Web_Page)

                'Set session identifier
                Prj.SessionIdentification = New SessionIdentification
                Prj.SessionIdentification.SessionFieldId = New ValueSelection
                Prj.SessionIdentification.SessionFieldId.ValueField = Enumerations.ComparisonDataItem.Cookie
                ' The session is tracked by the ASP.NET session cookie name, with a 60 minute
                ' timeout.
                Prj.SessionIdentification.SessionFieldId.KeyValue = "ASP.NET_SessionId"

                'Set Session Timeout based on template
                Prj.SessionIdentification.SessionTimeOutMinutes = 60
                Exit Select

            Case Enumerations.ProjectTemplateType.HTML_Only_Web_Application
                'Set project file definitions based on template
                Prj.AddFileTypeDefinition("*.html", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.htm", Enumerations.FileTypeEnum.Web_Page)
                Prj.SessionIdentification.SessionFieldId = New ValueSelection
                Prj.SessionIdentification.SessionFieldId.ValueField = Enumerations.ComparisonDataItem.[Default]
                Exit Select

            Case Enumerations.ProjectTemplateType.ASP_Web_Application
                Prj.AddFileTypeDefinition("*.asp", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.htm", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.html", Enumerations.FileTypeEnum.Web_Page)

                Prj.SessionIdentification = New SessionIdentification
                Prj.SessionIdentification.SessionFieldId = New ValueSelection
                Prj.SessionIdentification.SessionFieldId.ValueField = Enumerations.ComparisonDataItem.Cookie
                ' The session is tracked by the classic ASP session cookie name, with a 60
                ' minute timeout.
                Prj.SessionIdentification.SessionFieldId.KeyValue = "ASPSESSIONID"

                'Set Session Timeout based on template
                Prj.SessionIdentification.SessionTimeOutMinutes = 60
                Exit Select

            Case Enumerations.ProjectTemplateType.Any_Web_Application
                Prj.AddFileTypeDefinition("*.asp", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.aspx", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.htm", Enumerations.FileTypeEnum.Web_Page)
                Prj.AddFileTypeDefinition("*.html", Enumerations.FileTypeEnum.Web_Page)
                ' The JSP template also treats asp and aspx pages as pages.
                Prj.AddFileTypeDefinition("*.jsp", Enumerations.FileTypeEnum.Web_Page)
                Prj.SessionIdentification.SessionFieldId = New ValueSelection
                Prj.SessionIdentification.SessionFieldId.ValueField = Enumerations.ComparisonDataItem.[Default]
                Exit Select
        End Select

        'Add default image file types
        Prj.AddFileTypeDefinition("*.bmp", Types.Enumerations.FileTypeEnum.Image)
        Prj.AddFileTypeDefinition("*.gif", Types.Enumerations.FileTypeEnum.Image)
        Prj.AddFileTypeDefinition("*.jpeg", Types.Enumerations.FileTypeEnum.Image)
        Prj.AddFileTypeDefinition("*.jpg", Types.Enumerations.FileTypeEnum.Image)
        Prj.AddFileTypeDefinition("*.png", Types.Enumerations.FileTypeEnum.Image)

        'load report definitions
        If DefaultReportDefinitions Is Nothing Then
            ' A Nothing argument falls back to the built-in report definitions.
            Prj.ReportDefinitions = ReportDefinitionSet.GetDefaultReportDefinitions()
        Else
            Prj.ReportDefinitions = DefaultReportDefinitions.Duplicate
        End If

        Return Prj

    End Function
End Module
