Option Strict Off
Option Explicit On

Partial Public Class DataSetLogFileAnalysis
  Inherits Global.System.Data.DataSet
  
  Partial Public Class URL_VisitorDataTable
    Inherits Global.System.Data.DataTable
    Implements Global.System.Collections.IEnumerable
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
      MyBase.New
      Me.TableName = "URL_Visitor"
      Me.BeginInit
      Me.InitClass
      Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub New(ByVal table As Global.System.Data.DataTable)
      MyBase.New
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
      Me.InitVars
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property UrlIdColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnUrlId
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property VisitorIdColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnVisitorId
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Default ReadOnly Property Item(ByVal index As Integer) As URL_VisitorRow
      Get
        Return CType(Me.Rows(index),URL_VisitorRow)
      End Get
    End Property
    
    Public Event URL_VisitorRowChanging As URL_VisitorRowChangeEventHandler
    
    Public Event URL_VisitorRowChanged As URL_VisitorRowChangeEventHandler
    
    Public Event URL_VisitorRowDeleting As URL_VisitorRowChangeEventHandler
    
    Public Event URL_VisitorRowDeleted As URL_VisitorRowChangeEventHandler
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overloads Sub AddURL_VisitorRow(ByVal row As URL_VisitorRow)
      Me.Rows.Add(row)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overloads Function AddURL_VisitorRow(ByVal parentURLRowByFK_URL_URL_Visitor As URLRow, ByVal parentVisitorRowByVisitor_URL_Visitor As VisitorRow) As URL_VisitorRow
      Dim rowURL_VisitorRow As URL_VisitorRow = CType(Me.NewRow,URL_VisitorRow)
      Dim columnValuesArray() As Object = New Object() {Nothing, Nothing}
      If (parentURLRowByFK_URL_URL_Visitor Is Nothing = false) Then
        columnValuesArray(0) = parentURLRowByFK_URL_URL_Visitor(0)
      End If
      If (parentVisitorRowByVisitor_URL_Visitor Is Nothing = false) Then
        columnValuesArray(1) = parentVisitorRowByVisitor_URL_Visitor(0)
      End If
      rowURL_VisitorRow.ItemArray = columnValuesArray
      Me.Rows.Add(rowURL_VisitorRow)
      Return rowURL_VisitorRow
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function FindByUrlIdVisitorId(ByVal UrlId As Integer, ByVal VisitorId As Integer) As URL_VisitorRow
      Return CType(Me.Rows.Find(New Object() {UrlId, VisitorId}),URL_VisitorRow)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataTable
      Dim cln As URL_VisitorDataTable = CType(MyBase.Clone,URL_VisitorDataTable)
      cln.InitVars
      Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
      Return New URL_VisitorDataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub InitVars()
      Me.columnUrlId = MyBase.Columns("UrlId")
      Me.columnVisitorId = MyBase.Columns("VisitorId")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
      Me.columnUrlId = New Global.System.Data.DataColumn("UrlId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnUrlId)
      Me.columnVisitorId = New Global.System.Data.DataColumn("VisitorId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnVisitorId)
      Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUrlId, Me.columnVisitorId}, true))
      Me.columnUrlId.AllowDBNull = false
      Me.columnVisitorId.AllowDBNull = false
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function NewURL_VisitorRow() As URL_VisitorRow
      Return CType(Me.NewRow,URL_VisitorRow)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
      Return New URL_VisitorRow(builder)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetRowType() As Global.System.Type
      Return GetType(URL_VisitorRow)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanged(e)
      If (Not (Me.URL_VisitorRowChangedEvent) Is Nothing) Then
        RaiseEvent URL_VisitorRowChanged(Me, New URL_VisitorRowChangeEvent(CType(e.Row,URL_VisitorRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanging(e)
      If (Not (Me.URL_VisitorRowChangingEvent) Is Nothing) Then
        RaiseEvent URL_VisitorRowChanging(Me, New URL_VisitorRowChangeEvent(CType(e.Row,URL_VisitorRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleted(e)
      If (Not (Me.URL_VisitorRowDeletedEvent) Is Nothing) Then
        RaiseEvent URL_VisitorRowDeleted(Me, New URL_VisitorRowChangeEvent(CType(e.Row,URL_VisitorRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleting(e)
      If (Not (Me.URL_VisitorRowDeletingEvent) Is Nothing) Then
        RaiseEvent URL_VisitorRowDeleting(Me, New URL_VisitorRowChangeEvent(CType(e.Row,URL_VisitorRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub RemoveURL_VisitorRow(ByVal row As URL_VisitorRow)
      Me.Rows.Remove(row)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
      Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
      Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
      Dim ds As DataSetLogFileAnalysis = New DataSetLogFileAnalysis
      Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
      any1.Namespace = "http://www.w3.org/2001/XMLSchema"
      any1.MinOccurs = New Decimal(0)
      any1.MaxOccurs = Decimal.MaxValue
      any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
      sequence.Items.Add(any1)
      Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
      any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
      any2.MinOccurs = New Decimal(1)
      any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
      sequence.Items.Add(any2)
      Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
      attribute1.Name = "namespace"
      attribute1.FixedValue = ds.Namespace
      type.Attributes.Add(attribute1)
      Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
      attribute2.Name = "tableTypeName"
      attribute2.FixedValue = "URL_VisitorDataTable"
      type.Attributes.Add(attribute2)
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
  
  '''<summary>
  '''Represents the strongly named DataTable class.
  '''</summary>
  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
   Global.System.Serializable(),  _
   Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
  Partial Public Class BrowserDataTable
    Inherits Global.System.Data.DataTable
    Implements Global.System.Collections.IEnumerable
    
    Private columnBrowserId As Global.System.Data.DataColumn
    
    Private columnBrowserName As Global.System.Data.DataColumn
    
    Private columnNumberOfHits As Global.System.Data.DataColumn
    
    Private columnNumberOfVisitors As Global.System.Data.DataColumn
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
      MyBase.New
      Me.TableName = "Browser"
      Me.BeginInit
      Me.InitClass
      Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub New(ByVal table As Global.System.Data.DataTable)
      MyBase.New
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
      Me.InitVars
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property BrowserIdColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnBrowserId
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property BrowserNameColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnBrowserName
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property NumberOfHitsColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumberOfHits
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property NumberOfVisitorsColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumberOfVisitors
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Default ReadOnly Property Item(ByVal index As Integer) As BrowserRow
      Get
        Return CType(Me.Rows(index),BrowserRow)
      End Get
    End Property
    
    Public Event BrowserRowChanging As BrowserRowChangeEventHandler
    
    Public Event BrowserRowChanged As BrowserRowChangeEventHandler
    
    Public Event BrowserRowDeleting As BrowserRowChangeEventHandler
    
    Public Event BrowserRowDeleted As BrowserRowChangeEventHandler
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overloads Sub AddBrowserRow(ByVal row As BrowserRow)
      Me.Rows.Add(row)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overloads Function AddBrowserRow(ByVal BrowserName As String, ByVal NumberOfHits As UInteger, ByVal NumberOfVisitors As Integer) As BrowserRow
      Dim rowBrowserRow As BrowserRow = CType(Me.NewRow,BrowserRow)
      Dim columnValuesArray() As Object = New Object() {Nothing, BrowserName, NumberOfHits, NumberOfVisitors}
      rowBrowserRow.ItemArray = columnValuesArray
      Me.Rows.Add(rowBrowserRow)
      Return rowBrowserRow
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function FindByBrowserName(ByVal BrowserName As String) As BrowserRow
      Return CType(Me.Rows.Find(New Object() {BrowserName}),BrowserRow)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataTable
      Dim cln As BrowserDataTable = CType(MyBase.Clone,BrowserDataTable)
      cln.InitVars
      Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
      Return New BrowserDataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub InitVars()
      Me.columnBrowserId = MyBase.Columns("BrowserId")
      Me.columnBrowserName = MyBase.Columns("BrowserName")
      Me.columnNumberOfHits = MyBase.Columns("NumberOfHits")
      Me.columnNumberOfVisitors = MyBase.Columns("NumberOfVisitors")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
      Me.columnBrowserId = New Global.System.Data.DataColumn("BrowserId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnBrowserId)
      Me.columnBrowserName = New Global.System.Data.DataColumn("BrowserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnBrowserName)
      Me.columnNumberOfHits = New Global.System.Data.DataColumn("NumberOfHits", GetType(UInteger), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumberOfHits)
      Me.columnNumberOfVisitors = New Global.System.Data.DataColumn("NumberOfVisitors", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumberOfVisitors)
      Me.Constraints.Add(New Global.System.Data.UniqueConstraint("BrowserKey1", New Global.System.Data.DataColumn() {Me.columnBrowserId}, false))
      Me.Constraints.Add(New Global.System.Data.UniqueConstraint("BrowserKey2", New Global.System.Data.DataColumn() {Me.columnBrowserName}, true))
      Me.columnBrowserId.AutoIncrement = true
      Me.columnBrowserId.AutoIncrementSeed = 1
      Me.columnBrowserId.AllowDBNull = false
      Me.columnBrowserId.Unique = true
      Me.columnBrowserName.AllowDBNull = false
      Me.columnBrowserName.Unique = true
      Me.columnNumberOfHits.DefaultValue = CType(0,UInteger)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function NewBrowserRow() As BrowserRow
      Return CType(Me.NewRow,BrowserRow)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
      Return New BrowserRow(builder)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetRowType() As Global.System.Type
      Return GetType(BrowserRow)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanged(e)
      If (Not (Me.BrowserRowChangedEvent) Is Nothing) Then
        RaiseEvent BrowserRowChanged(Me, New BrowserRowChangeEvent(CType(e.Row,BrowserRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanging(e)
      If (Not (Me.BrowserRowChangingEvent) Is Nothing) Then
        RaiseEvent BrowserRowChanging(Me, New BrowserRowChangeEvent(CType(e.Row,BrowserRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleted(e)
      If (Not (Me.BrowserRowDeletedEvent) Is Nothing) Then
        RaiseEvent BrowserRowDeleted(Me, New BrowserRowChangeEvent(CType(e.Row,BrowserRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleting(e)
      If (Not (Me.BrowserRowDeletingEvent) Is Nothing) Then
        RaiseEvent BrowserRowDeleting(Me, New BrowserRowChangeEvent(CType(e.Row,BrowserRow), e.Action))
      End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub RemoveBrowserRow(ByVal row As BrowserRow)
      Me.Rows.Remove(row)
    End Sub
    
  End Class
  
End Class
