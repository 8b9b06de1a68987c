'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("GeneralStatisticsDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class GeneralStatisticsDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableStatistics As StatisticsDataTable
    
    Private tableTopPageViews As TopPageViewsDataTable
    
    Private tableTopBrowsers As TopBrowsersDataTable
    
    Private tableTopOperatingSystems As TopOperatingSystemsDataTable
    
    Private tableDailyActivity As DailyActivityDataTable
    
    Private tableHourlyActivity As HourlyActivityDataTable
    
    Private tableTopImagesRequested As TopImagesRequestedDataTable
    
    Private tableTopOtherFilesRequested As TopOtherFilesRequestedDataTable
    
    Private tableStatusCodes As StatusCodesDataTable
    
    Private tableUnsuccessfulHits As UnsuccessfulHitsDataTable
    
    Private tableTopReferralURLs As TopReferralURLsDataTable
    
    Private tableTopReferralDomains As TopReferralDomainsDataTable
    
    Private tableDayOfWeekActivity As DayOfWeekActivityDataTable
    
    Private tableTopTransactions As TopTransactionsDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Statistics")) Is Nothing) Then
                MyBase.Tables.Add(New StatisticsDataTable(ds.Tables("Statistics")))
            End If
            If (Not (ds.Tables("TopPageViews")) Is Nothing) Then
                MyBase.Tables.Add(New TopPageViewsDataTable(ds.Tables("TopPageViews")))
            End If
            If (Not (ds.Tables("TopBrowsers")) Is Nothing) Then
                MyBase.Tables.Add(New TopBrowsersDataTable(ds.Tables("TopBrowsers")))
            End If
            If (Not (ds.Tables("TopOperatingSystems")) Is Nothing) Then
                MyBase.Tables.Add(New TopOperatingSystemsDataTable(ds.Tables("TopOperatingSystems")))
            End If
            If (Not (ds.Tables("DailyActivity")) Is Nothing) Then
                MyBase.Tables.Add(New DailyActivityDataTable(ds.Tables("DailyActivity")))
            End If
            If (Not (ds.Tables("HourlyActivity")) Is Nothing) Then
                MyBase.Tables.Add(New HourlyActivityDataTable(ds.Tables("HourlyActivity")))
            End If
            If (Not (ds.Tables("TopImagesRequested")) Is Nothing) Then
                MyBase.Tables.Add(New TopImagesRequestedDataTable(ds.Tables("TopImagesRequested")))
            End If
            If (Not (ds.Tables("TopOtherFilesRequested")) Is Nothing) Then
                MyBase.Tables.Add(New TopOtherFilesRequestedDataTable(ds.Tables("TopOtherFilesRequested")))
            End If
            If (Not (ds.Tables("StatusCodes")) Is Nothing) Then
                MyBase.Tables.Add(New StatusCodesDataTable(ds.Tables("StatusCodes")))
            End If
            If (Not (ds.Tables("UnsuccessfulHits")) Is Nothing) Then
                MyBase.Tables.Add(New UnsuccessfulHitsDataTable(ds.Tables("UnsuccessfulHits")))
            End If
            If (Not (ds.Tables("TopReferralURLs")) Is Nothing) Then
                MyBase.Tables.Add(New TopReferralURLsDataTable(ds.Tables("TopReferralURLs")))
            End If
            If (Not (ds.Tables("TopReferralDomains")) Is Nothing) Then
                MyBase.Tables.Add(New TopReferralDomainsDataTable(ds.Tables("TopReferralDomains")))
            End If
            If (Not (ds.Tables("DayOfWeekActivity")) Is Nothing) Then
                MyBase.Tables.Add(New DayOfWeekActivityDataTable(ds.Tables("DayOfWeekActivity")))
            End If
            If (Not (ds.Tables("TopTransactions")) Is Nothing) Then
                MyBase.Tables.Add(New TopTransactionsDataTable(ds.Tables("TopTransactions")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Statistics() As StatisticsDataTable
        Get
            Return Me.tableStatistics
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopPageViews() As TopPageViewsDataTable
        Get
            Return Me.tableTopPageViews
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopBrowsers() As TopBrowsersDataTable
        Get
            Return Me.tableTopBrowsers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopOperatingSystems() As TopOperatingSystemsDataTable
        Get
            Return Me.tableTopOperatingSystems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DailyActivity() As DailyActivityDataTable
        Get
            Return Me.tableDailyActivity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HourlyActivity() As HourlyActivityDataTable
        Get
            Return Me.tableHourlyActivity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopImagesRequested() As TopImagesRequestedDataTable
        Get
            Return Me.tableTopImagesRequested
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopOtherFilesRequested() As TopOtherFilesRequestedDataTable
        Get
            Return Me.tableTopOtherFilesRequested
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StatusCodes() As StatusCodesDataTable
        Get
            Return Me.tableStatusCodes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UnsuccessfulHits() As UnsuccessfulHitsDataTable
        Get
            Return Me.tableUnsuccessfulHits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopReferralURLs() As TopReferralURLsDataTable
        Get
            Return Me.tableTopReferralURLs
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopReferralDomains() As TopReferralDomainsDataTable
        Get
            Return Me.tableTopReferralDomains
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DayOfWeekActivity() As DayOfWeekActivityDataTable
        Get
            Return Me.tableDayOfWeekActivity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TopTransactions() As TopTransactionsDataTable
        Get
            Return Me.tableTopTransactions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As GeneralStatisticsDataSet = CType(MyBase.Clone,GeneralStatisticsDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("Statistics")) Is Nothing) Then
                MyBase.Tables.Add(New StatisticsDataTable(ds.Tables("Statistics")))
            End If
            If (Not (ds.Tables("TopPageViews")) Is Nothing) Then
                MyBase.Tables.Add(New TopPageViewsDataTable(ds.Tables("TopPageViews")))
            End If
            If (Not (ds.Tables("TopBrowsers")) Is Nothing) Then
                MyBase.Tables.Add(New TopBrowsersDataTable(ds.Tables("TopBrowsers")))
            End If
            If (Not (ds.Tables("TopOperatingSystems")) Is Nothing) Then
                MyBase.Tables.Add(New TopOperatingSystemsDataTable(ds.Tables("TopOperatingSystems")))
            End If
            If (Not (ds.Tables("DailyActivity")) Is Nothing) Then
                MyBase.Tables.Add(New DailyActivityDataTable(ds.Tables("DailyActivity")))
            End If
            If (Not (ds.Tables("HourlyActivity")) Is Nothing) Then
                MyBase.Tables.Add(New HourlyActivityDataTable(ds.Tables("HourlyActivity")))
            End If
            If (Not (ds.Tables("TopImagesRequested")) Is Nothing) Then
                MyBase.Tables.Add(New TopImagesRequestedDataTable(ds.Tables("TopImagesRequested")))
            End If
            If (Not (ds.Tables("TopOtherFilesRequested")) Is Nothing) Then
                MyBase.Tables.Add(New TopOtherFilesRequestedDataTable(ds.Tables("TopOtherFilesRequested")))
            End If
            If (Not (ds.Tables("StatusCodes")) Is Nothing) Then
                MyBase.Tables.Add(New StatusCodesDataTable(ds.Tables("StatusCodes")))
            End If
            If (Not (ds.Tables("UnsuccessfulHits")) Is Nothing) Then
                MyBase.Tables.Add(New UnsuccessfulHitsDataTable(ds.Tables("UnsuccessfulHits")))
            End If
            If (Not (ds.Tables("TopReferralURLs")) Is Nothing) Then
                MyBase.Tables.Add(New TopReferralURLsDataTable(ds.Tables("TopReferralURLs")))
            End If
            If (Not (ds.Tables("TopReferralDomains")) Is Nothing) Then
                MyBase.Tables.Add(New TopReferralDomainsDataTable(ds.Tables("TopReferralDomains")))
            End If
            If (Not (ds.Tables("DayOfWeekActivity")) Is Nothing) Then
                MyBase.Tables.Add(New DayOfWeekActivityDataTable(ds.Tables("DayOfWeekActivity")))
            End If
            If (Not (ds.Tables("TopTransactions")) Is Nothing) Then
                MyBase.Tables.Add(New TopTransactionsDataTable(ds.Tables("TopTransactions")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableStatistics = CType(MyBase.Tables("Statistics"),StatisticsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStatistics) Is Nothing) Then
                Me.tableStatistics.InitVars
            End If
        End If
        Me.tableTopPageViews = CType(MyBase.Tables("TopPageViews"),TopPageViewsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopPageViews) Is Nothing) Then
                Me.tableTopPageViews.InitVars
            End If
        End If
        Me.tableTopBrowsers = CType(MyBase.Tables("TopBrowsers"),TopBrowsersDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopBrowsers) Is Nothing) Then
                Me.tableTopBrowsers.InitVars
            End If
        End If
        Me.tableTopOperatingSystems = CType(MyBase.Tables("TopOperatingSystems"),TopOperatingSystemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopOperatingSystems) Is Nothing) Then
                Me.tableTopOperatingSystems.InitVars
            End If
        End If
        Me.tableDailyActivity = CType(MyBase.Tables("DailyActivity"),DailyActivityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDailyActivity) Is Nothing) Then
                Me.tableDailyActivity.InitVars
            End If
        End If
        Me.tableHourlyActivity = CType(MyBase.Tables("HourlyActivity"),HourlyActivityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHourlyActivity) Is Nothing) Then
                Me.tableHourlyActivity.InitVars
            End If
        End If
        Me.tableTopImagesRequested = CType(MyBase.Tables("TopImagesRequested"),TopImagesRequestedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopImagesRequested) Is Nothing) Then
                Me.tableTopImagesRequested.InitVars
            End If
        End If
        Me.tableTopOtherFilesRequested = CType(MyBase.Tables("TopOtherFilesRequested"),TopOtherFilesRequestedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopOtherFilesRequested) Is Nothing) Then
                Me.tableTopOtherFilesRequested.InitVars
            End If
        End If
        Me.tableStatusCodes = CType(MyBase.Tables("StatusCodes"),StatusCodesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStatusCodes) Is Nothing) Then
                Me.tableStatusCodes.InitVars
            End If
        End If
        Me.tableUnsuccessfulHits = CType(MyBase.Tables("UnsuccessfulHits"),UnsuccessfulHitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUnsuccessfulHits) Is Nothing) Then
                Me.tableUnsuccessfulHits.InitVars
            End If
        End If
        Me.tableTopReferralURLs = CType(MyBase.Tables("TopReferralURLs"),TopReferralURLsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopReferralURLs) Is Nothing) Then
                Me.tableTopReferralURLs.InitVars
            End If
        End If
        Me.tableTopReferralDomains = CType(MyBase.Tables("TopReferralDomains"),TopReferralDomainsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopReferralDomains) Is Nothing) Then
                Me.tableTopReferralDomains.InitVars
            End If
        End If
        Me.tableDayOfWeekActivity = CType(MyBase.Tables("DayOfWeekActivity"),DayOfWeekActivityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDayOfWeekActivity) Is Nothing) Then
                Me.tableDayOfWeekActivity.InitVars
            End If
        End If
        Me.tableTopTransactions = CType(MyBase.Tables("TopTransactions"),TopTransactionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopTransactions) Is Nothing) Then
                Me.tableTopTransactions.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "GeneralStatisticsDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/GeneralStatisticsDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableStatistics = New StatisticsDataTable
        MyBase.Tables.Add(Me.tableStatistics)
        Me.tableTopPageViews = New TopPageViewsDataTable
        MyBase.Tables.Add(Me.tableTopPageViews)
        Me.tableTopBrowsers = New TopBrowsersDataTable
        MyBase.Tables.Add(Me.tableTopBrowsers)
        Me.tableTopOperatingSystems = New TopOperatingSystemsDataTable
        MyBase.Tables.Add(Me.tableTopOperatingSystems)
        Me.tableDailyActivity = New DailyActivityDataTable
        MyBase.Tables.Add(Me.tableDailyActivity)
        Me.tableHourlyActivity = New HourlyActivityDataTable
        MyBase.Tables.Add(Me.tableHourlyActivity)
        Me.tableTopImagesRequested = New TopImagesRequestedDataTable
        MyBase.Tables.Add(Me.tableTopImagesRequested)
        Me.tableTopOtherFilesRequested = New TopOtherFilesRequestedDataTable
        MyBase.Tables.Add(Me.tableTopOtherFilesRequested)
        Me.tableStatusCodes = New StatusCodesDataTable
        MyBase.Tables.Add(Me.tableStatusCodes)
        Me.tableUnsuccessfulHits = New UnsuccessfulHitsDataTable
        MyBase.Tables.Add(Me.tableUnsuccessfulHits)
        Me.tableTopReferralURLs = New TopReferralURLsDataTable
        MyBase.Tables.Add(Me.tableTopReferralURLs)
        Me.tableTopReferralDomains = New TopReferralDomainsDataTable
        MyBase.Tables.Add(Me.tableTopReferralDomains)
        Me.tableDayOfWeekActivity = New DayOfWeekActivityDataTable
        MyBase.Tables.Add(Me.tableDayOfWeekActivity)
        Me.tableTopTransactions = New TopTransactionsDataTable
        MyBase.Tables.Add(Me.tableTopTransactions)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStatistics() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopPageViews() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopBrowsers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopOperatingSystems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDailyActivity() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHourlyActivity() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopImagesRequested() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopOtherFilesRequested() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStatusCodes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUnsuccessfulHits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopReferralURLs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopReferralDomains() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDayOfWeekActivity() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopTransactions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As GeneralStatisticsDataSet = New GeneralStatisticsDataSet
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
End Class
