<Global.System.Serializable(), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetLogFileAnalysis"), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema")> _
Partial Public Class DataSetLogFileAnalysis
    Inherits Global.System.Data.DataSet

    Private tableURL As URLDataTable

    Private tableIPAddress As IPAddressDataTable

    Private tableURL_IpAddress As URL_IpAddressDataTable

    Private tableVisitor As VisitorDataTable

    Private tableURL_Visitor As URL_VisitorDataTable

    Private tableBrowser As BrowserDataTable

    Private tableOperatingSystem As OperatingSystemDataTable

    Private tableBrowser_Visitor As Browser_VisitorDataTable

    Private tableOperatingSystem_Visitor As OperatingSystem_VisitorDataTable

    Private tableDateHour As DateHourDataTable

    Private tableDateHour_Visitor As DateHour_VisitorDataTable

    Private tableURL_Status As URL_StatusDataTable

    Private tableReferralUrl As ReferralUrlDataTable

    Private tableReferralUrl_Visitor As ReferralUrl_VisitorDataTable

    Private relationFK_URL_URL_IpAddress As Global.System.Data.DataRelation

    Private relationFK_IPAddress_URL_IpAddress As Global.System.Data.DataRelation

    Private relationFK_URL_URL_Visitor As Global.System.Data.DataRelation

    Private relationVisitor_URL_Visitor As Global.System.Data.DataRelation

    Private relationFK_Browser_Browser_Visitor As Global.System.Data.DataRelation

    Private relationFK_Visitor_Browser_Visitor As Global.System.Data.DataRelation

    Private relationFK_Visitor_OperatingSystem_Visitor As Global.System.Data.DataRelation

    Private relationFK_DateHour_DateHour_Visitor As Global.System.Data.DataRelation

    Private relationFK_Visitor_DateHour_Visitor As Global.System.Data.DataRelation

    Private relationFK_URL_URLStatus As Global.System.Data.DataRelation

    Private relationOperatingSystem_OperatingSystem_Visitor As Global.System.Data.DataRelation

    Private relationVisitor_ReferralUrl_Visitor As Global.System.Data.DataRelation

    Private relationReferralUrl_ReferralUrl_Visitor As Global.System.Data.DataRelation

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("URL")) Is Nothing) Then
                MyBase.Tables.Add(New URLDataTable(ds.Tables("URL")))
            End If
            If (Not (ds.Tables("IPAddress")) Is Nothing) Then
                MyBase.Tables.Add(New IPAddressDataTable(ds.Tables("IPAddress")))
            End If
            If (Not (ds.Tables("URL_IpAddress")) Is Nothing) Then
                MyBase.Tables.Add(New URL_IpAddressDataTable(ds.Tables("URL_IpAddress")))
            End If
            If (Not (ds.Tables("Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New VisitorDataTable(ds.Tables("Visitor")))
            End If
            If (Not (ds.Tables("URL_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New URL_VisitorDataTable(ds.Tables("URL_Visitor")))
            End If
            If (Not (ds.Tables("Browser")) Is Nothing) Then
                MyBase.Tables.Add(New BrowserDataTable(ds.Tables("Browser")))
            End If
            If (Not (ds.Tables("OperatingSystem")) Is Nothing) Then
                MyBase.Tables.Add(New OperatingSystemDataTable(ds.Tables("OperatingSystem")))
            End If
            If (Not (ds.Tables("Browser_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New Browser_VisitorDataTable(ds.Tables("Browser_Visitor")))
            End If
            If (Not (ds.Tables("OperatingSystem_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New OperatingSystem_VisitorDataTable(ds.Tables("OperatingSystem_Visitor")))
            End If
            If (Not (ds.Tables("DateHour")) Is Nothing) Then
                MyBase.Tables.Add(New DateHourDataTable(ds.Tables("DateHour")))
            End If
            If (Not (ds.Tables("DateHour_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New DateHour_VisitorDataTable(ds.Tables("DateHour_Visitor")))
            End If
            If (Not (ds.Tables("URL_Status")) Is Nothing) Then
                MyBase.Tables.Add(New URL_StatusDataTable(ds.Tables("URL_Status")))
            End If
            If (Not (ds.Tables("ReferralUrl")) Is Nothing) Then
                MyBase.Tables.Add(New ReferralUrlDataTable(ds.Tables("ReferralUrl")))
            End If
            If (Not (ds.Tables("ReferralUrl_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New ReferralUrl_VisitorDataTable(ds.Tables("ReferralUrl_Visitor")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property URL() As URLDataTable
        Get
            Return Me.tableURL
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property IPAddress() As IPAddressDataTable
        Get
            Return Me.tableIPAddress
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property URL_IpAddress() As URL_IpAddressDataTable
        Get
            Return Me.tableURL_IpAddress
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Visitor() As VisitorDataTable
        Get
            Return Me.tableVisitor
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property URL_Visitor() As URL_VisitorDataTable
        Get
            Return Me.tableURL_Visitor
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Browser() As BrowserDataTable
        Get
            Return Me.tableBrowser
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OperatingSystem() As OperatingSystemDataTable
        Get
            Return Me.tableOperatingSystem
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Browser_Visitor() As Browser_VisitorDataTable
        Get
            Return Me.tableBrowser_Visitor
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OperatingSystem_Visitor() As OperatingSystem_VisitorDataTable
        Get
            Return Me.tableOperatingSystem_Visitor
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property DateHour() As DateHourDataTable
        Get
            Return Me.tableDateHour
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property DateHour_Visitor() As DateHour_VisitorDataTable
        Get
            Return Me.tableDateHour_Visitor
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property URL_Status() As URL_StatusDataTable
        Get
            Return Me.tableURL_Status
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ReferralUrl() As ReferralUrlDataTable
        Get
            Return Me.tableReferralUrl
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ReferralUrl_Visitor() As ReferralUrl_VisitorDataTable
        Get
            Return Me.tableReferralUrl_Visitor
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetLogFileAnalysis = CType(MyBase.Clone, DataSetLogFileAnalysis)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("URL")) Is Nothing) Then
                MyBase.Tables.Add(New URLDataTable(ds.Tables("URL")))
            End If
            If (Not (ds.Tables("IPAddress")) Is Nothing) Then
                MyBase.Tables.Add(New IPAddressDataTable(ds.Tables("IPAddress")))
            End If
            If (Not (ds.Tables("URL_IpAddress")) Is Nothing) Then
                MyBase.Tables.Add(New URL_IpAddressDataTable(ds.Tables("URL_IpAddress")))
            End If
            If (Not (ds.Tables("Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New VisitorDataTable(ds.Tables("Visitor")))
            End If
            If (Not (ds.Tables("URL_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New URL_VisitorDataTable(ds.Tables("URL_Visitor")))
            End If
            If (Not (ds.Tables("Browser")) Is Nothing) Then
                MyBase.Tables.Add(New BrowserDataTable(ds.Tables("Browser")))
            End If
            If (Not (ds.Tables("OperatingSystem")) Is Nothing) Then
                MyBase.Tables.Add(New OperatingSystemDataTable(ds.Tables("OperatingSystem")))
            End If
            If (Not (ds.Tables("Browser_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New Browser_VisitorDataTable(ds.Tables("Browser_Visitor")))
            End If
            If (Not (ds.Tables("OperatingSystem_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New OperatingSystem_VisitorDataTable(ds.Tables("OperatingSystem_Visitor")))
            End If
            If (Not (ds.Tables("DateHour")) Is Nothing) Then
                MyBase.Tables.Add(New DateHourDataTable(ds.Tables("DateHour")))
            End If
            If (Not (ds.Tables("DateHour_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New DateHour_VisitorDataTable(ds.Tables("DateHour_Visitor")))
            End If
            If (Not (ds.Tables("URL_Status")) Is Nothing) Then
                MyBase.Tables.Add(New URL_StatusDataTable(ds.Tables("URL_Status")))
            End If
            If (Not (ds.Tables("ReferralUrl")) Is Nothing) Then
                MyBase.Tables.Add(New ReferralUrlDataTable(ds.Tables("ReferralUrl")))
            End If
            If (Not (ds.Tables("ReferralUrl_Visitor")) Is Nothing) Then
                MyBase.Tables.Add(New ReferralUrl_VisitorDataTable(ds.Tables("ReferralUrl_Visitor")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableURL = CType(MyBase.Tables("URL"), URLDataTable)
        If (initTable = True) Then
            If (Not (Me.tableURL) Is Nothing) Then
                Me.tableURL.InitVars()
            End If
        End If
        Me.tableIPAddress = CType(MyBase.Tables("IPAddress"), IPAddressDataTable)
        If (initTable = True) Then
            If (Not (Me.tableIPAddress) Is Nothing) Then
                Me.tableIPAddress.InitVars()
            End If
        End If
        Me.tableURL_IpAddress = CType(MyBase.Tables("URL_IpAddress"), URL_IpAddressDataTable)
        If (initTable = True) Then
            If (Not (Me.tableURL_IpAddress) Is Nothing) Then
                Me.tableURL_IpAddress.InitVars()
            End If
        End If
        Me.tableVisitor = CType(MyBase.Tables("Visitor"), VisitorDataTable)
        If (initTable = True) Then
            If (Not (Me.tableVisitor) Is Nothing) Then
                Me.tableVisitor.InitVars()
            End If
        End If
        Me.tableURL_Visitor = CType(MyBase.Tables("URL_Visitor"), URL_VisitorDataTable)
        If (initTable = True) Then
            If (Not (Me.tableURL_Visitor) Is Nothing) Then
                Me.tableURL_Visitor.InitVars()
            End If
        End If
        Me.tableBrowser = CType(MyBase.Tables("Browser"), BrowserDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBrowser) Is Nothing) Then
                Me.tableBrowser.InitVars()
            End If
        End If
        Me.tableOperatingSystem = CType(MyBase.Tables("OperatingSystem"), OperatingSystemDataTable)
        If (initTable = True) Then
            If (Not (Me.tableOperatingSystem) Is Nothing) Then
                Me.tableOperatingSystem.InitVars()
            End If
        End If
        Me.tableBrowser_Visitor = CType(MyBase.Tables("Browser_Visitor"), Browser_VisitorDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBrowser_Visitor) Is Nothing) Then
                Me.tableBrowser_Visitor.InitVars()
            End If
        End If
        Me.tableOperatingSystem_Visitor = CType(MyBase.Tables("OperatingSystem_Visitor"), OperatingSystem_VisitorDataTable)
        If (initTable = True) Then
            If (Not (Me.tableOperatingSystem_Visitor) Is Nothing) Then
                Me.tableOperatingSystem_Visitor.InitVars()
            End If
        End If
        Me.tableDateHour = CType(MyBase.Tables("DateHour"), DateHourDataTable)
        If (initTable = True) Then
            If (Not (Me.tableDateHour) Is Nothing) Then
                Me.tableDateHour.InitVars()
            End If
        End If
        Me.tableDateHour_Visitor = CType(MyBase.Tables("DateHour_Visitor"), DateHour_VisitorDataTable)
        If (initTable = True) Then
            If (Not (Me.tableDateHour_Visitor) Is Nothing) Then
                Me.tableDateHour_Visitor.InitVars()
            End If
        End If
        Me.tableURL_Status = CType(MyBase.Tables("URL_Status"), URL_StatusDataTable)
        If (initTable = True) Then
            If (Not (Me.tableURL_Status) Is Nothing) Then
                Me.tableURL_Status.InitVars()
            End If
        End If
        Me.tableReferralUrl = CType(MyBase.Tables("ReferralUrl"), ReferralUrlDataTable)
        If (initTable = True) Then
            If (Not (Me.tableReferralUrl) Is Nothing) Then
                Me.tableReferralUrl.InitVars()
            End If
        End If
        Me.tableReferralUrl_Visitor = CType(MyBase.Tables("ReferralUrl_Visitor"), ReferralUrl_VisitorDataTable)
        If (initTable = True) Then
            If (Not (Me.tableReferralUrl_Visitor) Is Nothing) Then
                Me.tableReferralUrl_Visitor.InitVars()
            End If
        End If
        Me.relationFK_URL_URL_IpAddress = Me.Relations("FK_URL_URL_IpAddress")
        Me.relationFK_IPAddress_URL_IpAddress = Me.Relations("FK_IPAddress_URL_IpAddress")
        Me.relationFK_URL_URL_Visitor = Me.Relations("FK_URL_URL_Visitor")
        Me.relationVisitor_URL_Visitor = Me.Relations("Visitor_URL_Visitor")
        Me.relationFK_Browser_Browser_Visitor = Me.Relations("FK_Browser_Browser_Visitor")
        Me.relationFK_Visitor_Browser_Visitor = Me.Relations("FK_Visitor_Browser_Visitor")
        Me.relationFK_Visitor_OperatingSystem_Visitor = Me.Relations("FK_Visitor_OperatingSystem_Visitor")
        Me.relationFK_DateHour_DateHour_Visitor = Me.Relations("FK_DateHour_DateHour_Visitor")
        Me.relationFK_Visitor_DateHour_Visitor = Me.Relations("FK_Visitor_DateHour_Visitor")
        Me.relationFK_URL_URLStatus = Me.Relations("FK_URL_URLStatus")
        Me.relationOperatingSystem_OperatingSystem_Visitor = Me.Relations("OperatingSystem_OperatingSystem_Visitor")
        Me.relationVisitor_ReferralUrl_Visitor = Me.Relations("Visitor_ReferralUrl_Visitor")
        Me.relationReferralUrl_ReferralUrl_Visitor = Me.Relations("ReferralUrl_ReferralUrl_Visitor")
    End Sub

End Class
