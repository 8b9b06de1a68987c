Option Strict Off
Option Explicit On

Partial Public Class DataSetLogFileAnalysis
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DateHourDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event DateHourRowDeleting As DateHourRowChangeEventHandler
        
        Public Event DateHourRowDeleted As DateHourRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDateHourRow(ByVal row As DateHourRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDateHourRow( _
                    ByVal _Date As Date,  _
                    ByVal HourOfDay As Short,  _
                    ByVal NumberOfHits As UInt32,  _
                    ByVal SC_Bytes As UInt64,  _
                    ByVal CS_Bytes As UInt64,  _
                    ByVal NumberOfPageViews As UInt32) As DateHourRow
            Dim rowDateHourRow As DateHourRow = CType(Me.NewRow,DateHourRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, _Date, HourOfDay, NumberOfHits, SC_Bytes, CS_Bytes, NumberOfPageViews}
            rowDateHourRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDateHourRow)
            Return rowDateHourRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBy_DateHourOfDay(ByVal _Date As Date, ByVal HourOfDay As Short) As DateHourRow
            Return CType(Me.Rows.Find(New Object() {_Date, HourOfDay}),DateHourRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DateHourDataTable = CType(MyBase.Clone,DateHourDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DateHourDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDateHourId = Me.Columns("DateHourId")
            Me.columnDate = Me.Columns("Date")
            Me.columnHourOfDay = Me.Columns("HourOfDay")
            Me.columnNumberOfHits = Me.Columns("NumberOfHits")
            Me.columnSC_Bytes = Me.Columns("SC_Bytes")
            Me.columnCS_Bytes = Me.Columns("CS_Bytes")
            Me.columnNumberOfPageViews = Me.Columns("NumberOfPageViews")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDateHourId = New Global.System.Data.DataColumn("DateHourId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDateHourId)
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "DateColumn")
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnDate")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            Me.Columns.Add(Me.columnDate)
            Me.columnHourOfDay = New Global.System.Data.DataColumn("HourOfDay", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnHourOfDay)
            Me.columnNumberOfHits = New Global.System.Data.DataColumn("NumberOfHits", GetType(UInt32), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNumberOfHits)
            Me.columnSC_Bytes = New Global.System.Data.DataColumn("SC_Bytes", GetType(UInt64), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSC_Bytes)
            Me.columnCS_Bytes = New Global.System.Data.DataColumn("CS_Bytes", GetType(UInt64), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCS_Bytes)
            Me.columnNumberOfPageViews = New Global.System.Data.DataColumn("NumberOfPageViews", GetType(UInt32), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNumberOfPageViews)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDateHourId}, false))
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DateHourKey1", New Global.System.Data.DataColumn() {Me.columnDate, Me.columnHourOfDay}, true))
            Me.columnDateHourId.AutoIncrement = true
            Me.columnDateHourId.AutoIncrementSeed = 1
            Me.columnDateHourId.AllowDBNull = false
            Me.columnDateHourId.Unique = true
            Me.columnDate.AllowDBNull = false
            Me.columnHourOfDay.AllowDBNull = false
            Me.columnNumberOfHits.DefaultValue = CType(0,UInteger)
            Me.columnSC_Bytes.DefaultValue = CType(0,ULong)
            Me.columnCS_Bytes.DefaultValue = CType(0,ULong)
            Me.columnNumberOfPageViews.DefaultValue = CType(0,UInteger)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDateHourRow() As DateHourRow
            Return CType(Me.NewRow,DateHourRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DateHourRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DateHourRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DateHourRowChangedEvent) Is Nothing) Then
                RaiseEvent DateHourRowChanged(Me, New DateHourRowChangeEvent(CType(e.Row,DateHourRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DateHourRowChangingEvent) Is Nothing) Then
                RaiseEvent DateHourRowChanging(Me, New DateHourRowChangeEvent(CType(e.Row,DateHourRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DateHourRowDeletedEvent) Is Nothing) Then
                RaiseEvent DateHourRowDeleted(Me, New DateHourRowChangeEvent(CType(e.Row,DateHourRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DateHourRowDeletingEvent) Is Nothing) Then
                RaiseEvent DateHourRowDeleting(Me, New DateHourRowChangeEvent(CType(e.Row,DateHourRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDateHourRow(ByVal row As DateHourRow)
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
            attribute2.FixedValue = "DateHourDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DateHour_VisitorDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDateHourId As Global.System.Data.DataColumn
        
        Private columnVisitorId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DateHour_Visitor"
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
        Public ReadOnly Property DateHourIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateHourId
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DateHour_VisitorRow
            Get
                Return CType(Me.Rows(index),DateHour_VisitorRow)
            End Get
        End Property
        
        Public Event DateHour_VisitorRowChanging As DateHour_VisitorRowChangeEventHandler
        
        Public Event DateHour_VisitorRowChanged As DateHour_VisitorRowChangeEventHandler
        
        Public Event DateHour_VisitorRowDeleting As DateHour_VisitorRowChangeEventHandler
        
        Public Event DateHour_VisitorRowDeleted As DateHour_VisitorRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDateHour_VisitorRow(ByVal row As DateHour_VisitorRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDateHour_VisitorRow(ByVal parentDateHourRowByFK_DateHour_DateHour_Visitor As DateHourRow, ByVal parentVisitorRowByFK_Visitor_DateHour_Visitor As VisitorRow) As DateHour_VisitorRow
            Dim rowDateHour_VisitorRow As DateHour_VisitorRow = CType(Me.NewRow,DateHour_VisitorRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing}
            If (Not (parentDateHourRowByFK_DateHour_DateHour_Visitor) Is Nothing) Then
                columnValuesArray(0) = parentDateHourRowByFK_DateHour_DateHour_Visitor(0)
            End If
            If (Not (parentVisitorRowByFK_Visitor_DateHour_Visitor) Is Nothing) Then
                columnValuesArray(1) = parentVisitorRowByFK_Visitor_DateHour_Visitor(0)
            End If
            rowDateHour_VisitorRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDateHour_VisitorRow)
            Return rowDateHour_VisitorRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDateHourIdVisitorId(ByVal DateHourId As Integer, ByVal VisitorId As Integer) As DateHour_VisitorRow
            Return CType(Me.Rows.Find(New Object() {DateHourId, VisitorId}),DateHour_VisitorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DateHour_VisitorDataTable = CType(MyBase.Clone,DateHour_VisitorDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DateHour_VisitorDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDateHourId = Me.Columns("DateHourId")
            Me.columnVisitorId = Me.Columns("VisitorId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDateHourId = New Global.System.Data.DataColumn("DateHourId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDateHourId)
            Me.columnVisitorId = New Global.System.Data.DataColumn("VisitorId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVisitorId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DateHour_VisitorKey1", New Global.System.Data.DataColumn() {Me.columnDateHourId, Me.columnVisitorId}, true))
            Me.columnDateHourId.AllowDBNull = false
            Me.columnVisitorId.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDateHour_VisitorRow() As DateHour_VisitorRow
            Return CType(Me.NewRow,DateHour_VisitorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DateHour_VisitorRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DateHour_VisitorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DateHour_VisitorRowChangedEvent) Is Nothing) Then
                RaiseEvent DateHour_VisitorRowChanged(Me, New DateHour_VisitorRowChangeEvent(CType(e.Row,DateHour_VisitorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DateHour_VisitorRowChangingEvent) Is Nothing) Then
                RaiseEvent DateHour_VisitorRowChanging(Me, New DateHour_VisitorRowChangeEvent(CType(e.Row,DateHour_VisitorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DateHour_VisitorRowDeletedEvent) Is Nothing) Then
                RaiseEvent DateHour_VisitorRowDeleted(Me, New DateHour_VisitorRowChangeEvent(CType(e.Row,DateHour_VisitorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DateHour_VisitorRowDeletingEvent) Is Nothing) Then
                RaiseEvent DateHour_VisitorRowDeleting(Me, New DateHour_VisitorRowChangeEvent(CType(e.Row,DateHour_VisitorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDateHour_VisitorRow(ByVal row As DateHour_VisitorRow)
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
            attribute2.FixedValue = "DateHour_VisitorDataTable"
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
    
End Class
