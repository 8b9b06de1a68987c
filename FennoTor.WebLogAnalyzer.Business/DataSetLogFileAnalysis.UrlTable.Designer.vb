Option Strict Off
Option Explicit On


Partial Public Class DataSetLogFileAnalysis
    Inherits Global.System.Data.DataSet

    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class URLDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnUrlId As Global.System.Data.DataColumn

        Private columnUriStem As Global.System.Data.DataColumn

        Private columnNumberOfHits As Global.System.Data.DataColumn

        Private columnSC_Bytes As Global.System.Data.DataColumn

        Private columnCS_Bytes As Global.System.Data.DataColumn

        Private columnTimeTakenMs As Global.System.Data.DataColumn

        Private columnResourceType As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "URL"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UrlIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrlId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UriStemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUriStem
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NumberOfHitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfHits
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SC_BytesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSC_Bytes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CS_BytesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCS_Bytes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TimeTakenMsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimeTakenMs
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ResourceTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResourceType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As URLRow
            Get
                Return CType(Me.Rows(index), URLRow)
            End Get
        End Property

        Public Event URLRowChanging As URLRowChangeEventHandler

        Public Event URLRowChanged As URLRowChangeEventHandler

        Public Event URLRowDeleting As URLRowChangeEventHandler

        Public Event URLRowDeleted As URLRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddURLRow(ByVal row As URLRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddURLRow(ByVal UriStem As String, ByVal NumberOfHits As UInteger, ByVal SC_Bytes As ULong, ByVal CS_Bytes As ULong, ByVal TimeTakenMs As ULong, ByVal ResourceType As String) As URLRow
            Dim rowURLRow As URLRow = CType(Me.NewRow, URLRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, UriStem, NumberOfHits, SC_Bytes, CS_Bytes, TimeTakenMs, ResourceType}
            rowURLRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowURLRow)
            Return rowURLRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByUriStem(ByVal UriStem As String) As URLRow
            Return CType(Me.Rows.Find(New Object() {UriStem}), URLRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As URLDataTable = CType(MyBase.Clone, URLDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New URLDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnUrlId = Me.Columns("UrlId")
            Me.columnUriStem = Me.Columns("UriStem")
            Me.columnNumberOfHits = Me.Columns("NumberOfHits")
            Me.columnSC_Bytes = Me.Columns("SC_Bytes")
            Me.columnCS_Bytes = Me.Columns("CS_Bytes")
            Me.columnTimeTakenMs = Me.Columns("TimeTakenMs")
            Me.columnResourceType = Me.Columns("ResourceType")
        End Sub

    End Class

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DataSetLogFileAnalysis"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetLogFileAnalysis.xsd"
        Me.EnforceConstraints = False
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableURL = New URLDataTable()
        MyBase.Tables.Add(Me.tableURL)
        Me.tableIPAddress = New IPAddressDataTable()
        MyBase.Tables.Add(Me.tableIPAddress)
        Me.tableURL_IpAddress = New URL_IpAddressDataTable()
        MyBase.Tables.Add(Me.tableURL_IpAddress)
        Me.tableVisitor = New VisitorDataTable()
        MyBase.Tables.Add(Me.tableVisitor)
        Me.tableURL_Visitor = New URL_VisitorDataTable()
        MyBase.Tables.Add(Me.tableURL_Visitor)
        Me.tableBrowser = New BrowserDataTable()
        MyBase.Tables.Add(Me.tableBrowser)
        Me.tableOperatingSystem = New OperatingSystemDataTable()
        MyBase.Tables.Add(Me.tableOperatingSystem)
        Me.tableBrowser_Visitor = New Browser_VisitorDataTable()
        MyBase.Tables.Add(Me.tableBrowser_Visitor)
        Me.tableOperatingSystem_Visitor = New OperatingSystem_VisitorDataTable()
        MyBase.Tables.Add(Me.tableOperatingSystem_Visitor)
        Me.tableDateHour = New DateHourDataTable()
        MyBase.Tables.Add(Me.tableDateHour)
        Me.tableDateHour_Visitor = New DateHour_VisitorDataTable()
        MyBase.Tables.Add(Me.tableDateHour_Visitor)
        Me.tableURL_Status = New URL_StatusDataTable()
        MyBase.Tables.Add(Me.tableURL_Status)
        Me.tableReferralUrl = New ReferralUrlDataTable()
        MyBase.Tables.Add(Me.tableReferralUrl)
        Me.tableReferralUrl_Visitor = New ReferralUrl_VisitorDataTable()
        MyBase.Tables.Add(Me.tableReferralUrl_Visitor)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_URL_URL_IpAddress", New Global.System.Data.DataColumn() {Me.tableURL.UrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_IpAddress.UrlIdColumn})
        Me.tableURL_IpAddress.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_IPAddress_URL_IpAddress", New Global.System.Data.DataColumn() {Me.tableIPAddress.IpAddressIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_IpAddress.IpAddressIdColumn})
        Me.tableURL_IpAddress.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_URL_URL_Visitor", New Global.System.Data.DataColumn() {Me.tableURL.UrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_Visitor.UrlIdColumn})
        Me.tableURL_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("Visitor_URL_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_Visitor.VisitorIdColumn})
        Me.tableURL_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Browser_Browser_Visitor", New Global.System.Data.DataColumn() {Me.tableBrowser.BrowserIdColumn}, New Global.System.Data.DataColumn() {Me.tableBrowser_Visitor.BrowserIdColumn})
        Me.tableBrowser_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Visitor_Browser_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableBrowser_Visitor.VisitorIdColumn})
        Me.tableBrowser_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Visitor_OperatingSystem_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableOperatingSystem_Visitor.VisitorIdColumn})
        Me.tableOperatingSystem_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DateHour_DateHour_Visitor", New Global.System.Data.DataColumn() {Me.tableDateHour.DateHourIdColumn}, New Global.System.Data.DataColumn() {Me.tableDateHour_Visitor.DateHourIdColumn})
        Me.tableDateHour_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Visitor_DateHour_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableDateHour_Visitor.VisitorIdColumn})
        Me.tableDateHour_Visitor.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_URL_URLStatus", New Global.System.Data.DataColumn() {Me.tableURL.UrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_Status.UrlIdColumn})
        Me.tableURL_Status.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_URL_URL_IpAddress = New Global.System.Data.DataRelation("FK_URL_URL_IpAddress", New Global.System.Data.DataColumn() {Me.tableURL.UrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_IpAddress.UrlIdColumn}, False)
        Me.Relations.Add(Me.relationFK_URL_URL_IpAddress)
        Me.relationFK_IPAddress_URL_IpAddress = New Global.System.Data.DataRelation("FK_IPAddress_URL_IpAddress", New Global.System.Data.DataColumn() {Me.tableIPAddress.IpAddressIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_IpAddress.IpAddressIdColumn}, False)
        Me.Relations.Add(Me.relationFK_IPAddress_URL_IpAddress)
        Me.relationFK_URL_URL_Visitor = New Global.System.Data.DataRelation("FK_URL_URL_Visitor", New Global.System.Data.DataColumn() {Me.tableURL.UrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_Visitor.UrlIdColumn}, False)
        Me.Relations.Add(Me.relationFK_URL_URL_Visitor)
        Me.relationVisitor_URL_Visitor = New Global.System.Data.DataRelation("Visitor_URL_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_Visitor.VisitorIdColumn}, False)
        Me.Relations.Add(Me.relationVisitor_URL_Visitor)
        Me.relationFK_Browser_Browser_Visitor = New Global.System.Data.DataRelation("FK_Browser_Browser_Visitor", New Global.System.Data.DataColumn() {Me.tableBrowser.BrowserIdColumn}, New Global.System.Data.DataColumn() {Me.tableBrowser_Visitor.BrowserIdColumn}, False)
        Me.Relations.Add(Me.relationFK_Browser_Browser_Visitor)
        Me.relationFK_Visitor_Browser_Visitor = New Global.System.Data.DataRelation("FK_Visitor_Browser_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableBrowser_Visitor.VisitorIdColumn}, False)
        Me.Relations.Add(Me.relationFK_Visitor_Browser_Visitor)
        Me.relationFK_Visitor_OperatingSystem_Visitor = New Global.System.Data.DataRelation("FK_Visitor_OperatingSystem_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableOperatingSystem_Visitor.VisitorIdColumn}, False)
        Me.Relations.Add(Me.relationFK_Visitor_OperatingSystem_Visitor)
        Me.relationFK_DateHour_DateHour_Visitor = New Global.System.Data.DataRelation("FK_DateHour_DateHour_Visitor", New Global.System.Data.DataColumn() {Me.tableDateHour.DateHourIdColumn}, New Global.System.Data.DataColumn() {Me.tableDateHour_Visitor.DateHourIdColumn}, False)
        Me.Relations.Add(Me.relationFK_DateHour_DateHour_Visitor)
        Me.relationFK_Visitor_DateHour_Visitor = New Global.System.Data.DataRelation("FK_Visitor_DateHour_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableDateHour_Visitor.VisitorIdColumn}, False)
        Me.Relations.Add(Me.relationFK_Visitor_DateHour_Visitor)
        Me.relationFK_URL_URLStatus = New Global.System.Data.DataRelation("FK_URL_URLStatus", New Global.System.Data.DataColumn() {Me.tableURL.UrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableURL_Status.UrlIdColumn}, False)
        Me.Relations.Add(Me.relationFK_URL_URLStatus)
        Me.relationOperatingSystem_OperatingSystem_Visitor = New Global.System.Data.DataRelation("OperatingSystem_OperatingSystem_Visitor", New Global.System.Data.DataColumn() {Me.tableOperatingSystem.OperatingSystemIdColumn}, New Global.System.Data.DataColumn() {Me.tableOperatingSystem_Visitor.OperatingSystemIdColumn}, False)
        Me.Relations.Add(Me.relationOperatingSystem_OperatingSystem_Visitor)
        Me.relationVisitor_ReferralUrl_Visitor = New Global.System.Data.DataRelation("Visitor_ReferralUrl_Visitor", New Global.System.Data.DataColumn() {Me.tableVisitor.VisitorIdColumn}, New Global.System.Data.DataColumn() {Me.tableReferralUrl_Visitor.VisitorIdColumn}, False)
        Me.Relations.Add(Me.relationVisitor_ReferralUrl_Visitor)
        Me.relationReferralUrl_ReferralUrl_Visitor = New Global.System.Data.DataRelation("ReferralUrl_ReferralUrl_Visitor", New Global.System.Data.DataColumn() {Me.tableReferralUrl.ReferralUrlIdColumn}, New Global.System.Data.DataColumn() {Me.tableReferralUrl_Visitor.ReferralUrlIdColumn}, False)
        Me.Relations.Add(Me.relationReferralUrl_ReferralUrl_Visitor)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeURL() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeIPAddress() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeURL_IpAddress() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeVisitor() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeURL_Visitor() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeBrowser() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeOperatingSystem() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeBrowser_Visitor() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeOperatingSystem_Visitor() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeDateHour() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeDateHour_Visitor() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeURL_Status() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeReferralUrl() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeReferralUrl_Visitor() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSetLogFileAnalysis = New DataSetLogFileAnalysis()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
End Class
