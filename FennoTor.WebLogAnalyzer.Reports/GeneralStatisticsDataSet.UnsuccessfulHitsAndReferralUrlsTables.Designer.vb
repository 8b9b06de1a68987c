Option Strict Off
Option Explicit On

Partial Public Class GeneralStatisticsDataSet
	Inherits Global.System.Data.DataSet
	
	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(),  _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
	Public Class UnsuccessfulHitsDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		
		Private columnURIStem As Global.System.Data.DataColumn
		
		Private columnStatusCode As Global.System.Data.DataColumn
		
		Private columnNumberOfHits As Global.System.Data.DataColumn
		
		Private columnStatusDescription As Global.System.Data.DataColumn
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
			Me.TableName = "UnsuccessfulHits"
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
		Public ReadOnly Property URIStemColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnURIStem
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property StatusCodeColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnStatusCode
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property NumberOfHitsColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnNumberOfHits
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property StatusDescriptionColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnStatusDescription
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
		Public Default ReadOnly Property Item(ByVal index As Integer) As UnsuccessfulHitsRow
			Get
				Return CType(Me.Rows(index),UnsuccessfulHitsRow)
			End Get
		End Property
		
		Public Event UnsuccessfulHitsRowChanging As UnsuccessfulHitsRowChangeEventHandler
		
		Public Event UnsuccessfulHitsRowChanged As UnsuccessfulHitsRowChangeEventHandler
		
		Public Event UnsuccessfulHitsRowDeleting As UnsuccessfulHitsRowChangeEventHandler
		
		Public Event UnsuccessfulHitsRowDeleted As UnsuccessfulHitsRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Sub AddUnsuccessfulHitsRow(ByVal row As UnsuccessfulHitsRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Function AddUnsuccessfulHitsRow(ByVal URIStem As String, ByVal StatusCode As Short, ByVal NumberOfHits As UInteger, ByVal StatusDescription As String) As UnsuccessfulHitsRow
			Dim rowUnsuccessfulHitsRow As UnsuccessfulHitsRow = CType(Me.NewRow,UnsuccessfulHitsRow)
			Dim columnValuesArray() As Object = New Object() {URIStem, StatusCode, NumberOfHits, StatusDescription}
			rowUnsuccessfulHitsRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowUnsuccessfulHitsRow)
			Return rowUnsuccessfulHitsRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As UnsuccessfulHitsDataTable = CType(MyBase.Clone,UnsuccessfulHitsDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New UnsuccessfulHitsDataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub InitVars()
			Me.columnURIStem = MyBase.Columns("URIStem")
			Me.columnStatusCode = MyBase.Columns("StatusCode")
			Me.columnNumberOfHits = MyBase.Columns("NumberOfHits")
			Me.columnStatusDescription = MyBase.Columns("StatusDescription")
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
			Me.columnURIStem = New Global.System.Data.DataColumn("URIStem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnURIStem)
			Me.columnStatusCode = New Global.System.Data.DataColumn("StatusCode", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnStatusCode)
			Me.columnNumberOfHits = New Global.System.Data.DataColumn("NumberOfHits", GetType(UInteger), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnNumberOfHits)
			Me.columnStatusDescription = New Global.System.Data.DataColumn("StatusDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnStatusDescription)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function NewUnsuccessfulHitsRow() As UnsuccessfulHitsRow
			Return CType(Me.NewRow,UnsuccessfulHitsRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New UnsuccessfulHitsRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(UnsuccessfulHitsRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.UnsuccessfulHitsRowChangedEvent) Is Nothing) Then
				RaiseEvent UnsuccessfulHitsRowChanged(Me, New UnsuccessfulHitsRowChangeEvent(CType(e.Row,UnsuccessfulHitsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.UnsuccessfulHitsRowChangingEvent) Is Nothing) Then
				RaiseEvent UnsuccessfulHitsRowChanging(Me, New UnsuccessfulHitsRowChangeEvent(CType(e.Row,UnsuccessfulHitsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.UnsuccessfulHitsRowDeletedEvent) Is Nothing) Then
				RaiseEvent UnsuccessfulHitsRowDeleted(Me, New UnsuccessfulHitsRowChangeEvent(CType(e.Row,UnsuccessfulHitsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.UnsuccessfulHitsRowDeletingEvent) Is Nothing) Then
				RaiseEvent UnsuccessfulHitsRowDeleting(Me, New UnsuccessfulHitsRowChangeEvent(CType(e.Row,UnsuccessfulHitsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub RemoveUnsuccessfulHitsRow(ByVal row As UnsuccessfulHitsRow)
			Me.Rows.Remove(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
			Dim ds As GeneralStatisticsDataSet = New GeneralStatisticsDataSet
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
			attribute2.FixedValue = "UnsuccessfulHitsDataTable"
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
	Partial Public Class TopReferralURLsDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		
		Private columnURL As Global.System.Data.DataColumn
		
		Private columnHits As Global.System.Data.DataColumn
		
		Private columnVisitors As Global.System.Data.DataColumn
		
		Private columnSequence As Global.System.Data.DataColumn
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub New()
			MyBase.New
			Me.TableName = "TopReferralURLs"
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
		Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnURL
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property HitsColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnHits
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property VisitorsColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnVisitors
			End Get
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public ReadOnly Property SequenceColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSequence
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
		Public Default ReadOnly Property Item(ByVal index As Integer) As TopReferralURLsRow
			Get
				Return CType(Me.Rows(index),TopReferralURLsRow)
			End Get
		End Property
		
		Public Event TopReferralURLsRowChanging As TopReferralURLsRowChangeEventHandler
		
		Public Event TopReferralURLsRowChanged As TopReferralURLsRowChangeEventHandler
		
		Public Event TopReferralURLsRowDeleting As TopReferralURLsRowChangeEventHandler
		
		Public Event TopReferralURLsRowDeleted As TopReferralURLsRowChangeEventHandler
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Sub AddTopReferralURLsRow(ByVal row As TopReferralURLsRow)
			Me.Rows.Add(row)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overloads Function AddTopReferralURLsRow(ByVal URL As String, ByVal Hits As Long, ByVal Visitors As Long, ByVal Sequence As UShort) As TopReferralURLsRow
			Dim rowTopReferralURLsRow As TopReferralURLsRow = CType(Me.NewRow,TopReferralURLsRow)
			Dim columnValuesArray() As Object = New Object() {URL, Hits, Visitors, Sequence}
			rowTopReferralURLsRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowTopReferralURLsRow)
			Return rowTopReferralURLsRow
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As TopReferralURLsDataTable = CType(MyBase.Clone,TopReferralURLsDataTable)
			cln.InitVars
			Return cln
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New TopReferralURLsDataTable
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub InitVars()
			Me.columnURL = MyBase.Columns("URL")
			Me.columnHits = MyBase.Columns("Hits")
			Me.columnVisitors = MyBase.Columns("Visitors")
			Me.columnSequence = MyBase.Columns("Sequence")
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Private Sub InitClass()
			Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnURL)
			Me.columnHits = New Global.System.Data.DataColumn("Hits", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnHits)
			Me.columnVisitors = New Global.System.Data.DataColumn("Visitors", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnVisitors)
			Me.columnSequence = New Global.System.Data.DataColumn("Sequence", GetType(UShort), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSequence)
			Me.columnURL.Caption = "URI"
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function NewTopReferralURLsRow() As TopReferralURLsRow
			Return CType(Me.NewRow,TopReferralURLsRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New TopReferralURLsRow(builder)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(TopReferralURLsRow)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.TopReferralURLsRowChangedEvent) Is Nothing) Then
				RaiseEvent TopReferralURLsRowChanged(Me, New TopReferralURLsRowChangeEvent(CType(e.Row,TopReferralURLsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.TopReferralURLsRowChangingEvent) Is Nothing) Then
				RaiseEvent TopReferralURLsRowChanging(Me, New TopReferralURLsRowChangeEvent(CType(e.Row,TopReferralURLsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.TopReferralURLsRowDeletedEvent) Is Nothing) Then
				RaiseEvent TopReferralURLsRowDeleted(Me, New TopReferralURLsRowChangeEvent(CType(e.Row,TopReferralURLsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.TopReferralURLsRowDeletingEvent) Is Nothing) Then
				RaiseEvent TopReferralURLsRowDeleting(Me, New TopReferralURLsRowChangeEvent(CType(e.Row,TopReferralURLsRow), e.Action))
			End If
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub RemoveTopReferralURLsRow(ByVal row As TopReferralURLsRow)
			Me.Rows.Remove(row)
		End Sub
		
	End Class
	
End Class
