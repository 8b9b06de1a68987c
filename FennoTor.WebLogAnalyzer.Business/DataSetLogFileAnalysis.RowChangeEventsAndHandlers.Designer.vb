Option Strict Off
Option Explicit On

Partial Public Class DataSetLogFileAnalysis
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub BrowserRowChangeEventHandler(ByVal sender As Object, ByVal e As BrowserRowChangeEvent)
    
    Public Delegate Sub Browser_VisitorRowChangeEventHandler(ByVal sender As Object, ByVal e As Browser_VisitorRowChangeEvent)
    
    Public Delegate Sub DateHourRowChangeEventHandler(ByVal sender As Object, ByVal e As DateHourRowChangeEvent)
    
    Public Delegate Sub DateHour_VisitorRowChangeEventHandler(ByVal sender As Object, ByVal e As DateHour_VisitorRowChangeEvent)
    
    Public Delegate Sub IPAddressRowChangeEventHandler(ByVal sender As Object, ByVal e As IPAddressRowChangeEvent)
    
    Public Delegate Sub OperatingSystemRowChangeEventHandler(ByVal sender As Object, ByVal e As OperatingSystemRowChangeEvent)
    
    Public Delegate Sub OperatingSystem_VisitorRowChangeEventHandler(ByVal sender As Object, ByVal e As OperatingSystem_VisitorRowChangeEvent)
    
    Public Delegate Sub ReferralUrlRowChangeEventHandler(ByVal sender As Object, ByVal e As ReferralUrlRowChangeEvent)
    
    Public Delegate Sub ReferralUrl_VisitorRowChangeEventHandler(ByVal sender As Object, ByVal e As ReferralUrl_VisitorRowChangeEvent)
    
    Public Delegate Sub URLRowChangeEventHandler(ByVal sender As Object, ByVal e As URLRowChangeEvent)
    
    Public Delegate Sub URL_IpAddressRowChangeEventHandler(ByVal sender As Object, ByVal e As URL_IpAddressRowChangeEvent)
    
    Public Delegate Sub URL_StatusRowChangeEventHandler(ByVal sender As Object, ByVal e As URL_StatusRowChangeEvent)
    
    Public Delegate Sub URL_VisitorRowChangeEventHandler(ByVal sender As Object, ByVal e As URL_VisitorRowChangeEvent)
    
    Public Delegate Sub VisitorRowChangeEventHandler(ByVal sender As Object, ByVal e As VisitorRowChangeEvent)
    
    Partial Public Class DateHourRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSC_BytesNull()
            Me(Me.tableDateHour.SC_BytesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCS_BytesNull() As Boolean
            Return Me.IsNull(Me.tableDateHour.CS_BytesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCS_BytesNull()
            Me(Me.tableDateHour.CS_BytesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNumberOfPageViewsNull() As Boolean
            Return Me.IsNull(Me.tableDateHour.NumberOfPageViewsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNumberOfPageViewsNull()
            Me(Me.tableDateHour.NumberOfPageViewsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetDateHour_VisitorRows() As DateHour_VisitorRow()
            If (Me.Table.ChildRelations("FK_DateHour_DateHour_Visitor") Is Nothing) Then
                Return New DateHour_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_DateHour_DateHour_Visitor")),DateHour_VisitorRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class DateHour_VisitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableDateHour_Visitor As DateHour_VisitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDateHour_Visitor = CType(Me.Table,DateHour_VisitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DateHourId() As Integer
            Get
                Return CType(Me(Me.tableDateHour_Visitor.DateHourIdColumn),Integer)
            End Get
            Set
                Me(Me.tableDateHour_Visitor.DateHourIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VisitorId() As Integer
            Get
                Return CType(Me(Me.tableDateHour_Visitor.VisitorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableDateHour_Visitor.VisitorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DateHourRow() As DateHourRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_DateHour_DateHour_Visitor")),DateHourRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_DateHour_DateHour_Visitor"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VisitorRow() As VisitorRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Visitor_DateHour_Visitor")),VisitorRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Visitor_DateHour_Visitor"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class URL_StatusRow
        Inherits Global.System.Data.DataRow
        
        Private tableURL_Status As URL_StatusDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableURL_Status = CType(Me.Table,URL_StatusDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UrlId() As Integer
            Get
                Return CType(Me(Me.tableURL_Status.UrlIdColumn),Integer)
            End Get
            Set
                Me(Me.tableURL_Status.UrlIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StatusId() As Short
            Get
                Return CType(Me(Me.tableURL_Status.StatusIdColumn),Short)
            End Get
            Set
                Me(Me.tableURL_Status.StatusIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NumberOfHits() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableURL_Status.NumberOfHitsColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'URL_Status' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableURL_Status.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property URLRow() As URLRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_URL_URLStatus")),URLRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_URL_URLStatus"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableURL_Status.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableURL_Status.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ReferralUrlRow
        Inherits Global.System.Data.DataRow
        
        Private tableReferralUrl As ReferralUrlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReferralUrl = CType(Me.Table,ReferralUrlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReferralUrlId() As Integer
            Get
                Return CType(Me(Me.tableReferralUrl.ReferralUrlIdColumn),Integer)
            End Get
            Set
                Me(Me.tableReferralUrl.ReferralUrlIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Url() As String
            Get
                Return CType(Me(Me.tableReferralUrl.UrlColumn),String)
            End Get
            Set
                Me(Me.tableReferralUrl.UrlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableReferralUrl.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'ReferralUrl' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReferralUrl.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NumberOfVisitors() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableReferralUrl.NumberOfVisitorsColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfVisitors' in table 'ReferralUrl' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReferralUrl.NumberOfVisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableReferralUrl.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableReferralUrl.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNumberOfVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableReferralUrl.NumberOfVisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNumberOfVisitorsNull()
            Me(Me.tableReferralUrl.NumberOfVisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetReferralUrl_VisitorRows() As ReferralUrl_VisitorRow()
            If (Me.Table.ChildRelations("ReferralUrl_ReferralUrl_Visitor") Is Nothing) Then
                Return New ReferralUrl_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ReferralUrl_ReferralUrl_Visitor")),ReferralUrl_VisitorRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ReferralUrl_VisitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableReferralUrl_Visitor As ReferralUrl_VisitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReferralUrl_Visitor = CType(Me.Table,ReferralUrl_VisitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReferralUrlId() As Integer
            Get
                Return CType(Me(Me.tableReferralUrl_Visitor.ReferralUrlIdColumn),Integer)
            End Get
            Set
                Me(Me.tableReferralUrl_Visitor.ReferralUrlIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VisitorId() As Integer
            Get
                Return CType(Me(Me.tableReferralUrl_Visitor.VisitorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableReferralUrl_Visitor.VisitorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VisitorRow() As VisitorRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Visitor_ReferralUrl_Visitor")),VisitorRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Visitor_ReferralUrl_Visitor"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReferralUrlRow() As ReferralUrlRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ReferralUrl_ReferralUrl_Visitor")),ReferralUrlRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ReferralUrl_ReferralUrl_Visitor"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class URLRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As URLRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As URLRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As URLRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class IPAddressRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As IPAddressRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As IPAddressRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As IPAddressRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class URL_IpAddressRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As URL_IpAddressRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As URL_IpAddressRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As URL_IpAddressRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class VisitorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As VisitorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As VisitorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As VisitorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class URL_VisitorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As URL_VisitorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As URL_VisitorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As URL_VisitorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class BrowserRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BrowserRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As BrowserRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As BrowserRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class OperatingSystemRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OperatingSystemRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As OperatingSystemRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As OperatingSystemRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class Browser_VisitorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Browser_VisitorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As Browser_VisitorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As Browser_VisitorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class OperatingSystem_VisitorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OperatingSystem_VisitorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As OperatingSystem_VisitorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As OperatingSystem_VisitorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DateHourRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DateHourRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As DateHourRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As DateHourRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DateHour_VisitorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DateHour_VisitorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As DateHour_VisitorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As DateHour_VisitorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class URL_StatusRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As URL_StatusRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As URL_StatusRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As URL_StatusRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ReferralUrlRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ReferralUrlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ReferralUrlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ReferralUrlRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ReferralUrl_VisitorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ReferralUrl_VisitorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ReferralUrl_VisitorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ReferralUrl_VisitorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
