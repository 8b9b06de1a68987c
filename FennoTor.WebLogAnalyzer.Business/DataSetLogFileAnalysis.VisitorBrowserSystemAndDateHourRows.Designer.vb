Option Strict Off
Option Explicit On

Partial Public Class DataSetLogFileAnalysis
    Inherits Global.System.Data.DataSet
    
    Partial Public Class IPAddressRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableIPAddress.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'IPAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIPAddress.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableIPAddress.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableIPAddress.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetURL_IpAddressRows() As URL_IpAddressRow()
            If (Me.Table.ChildRelations("FK_IPAddress_URL_IpAddress") Is Nothing) Then
                Return New URL_IpAddressRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_IPAddress_URL_IpAddress")),URL_IpAddressRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class URL_IpAddressRow
        Inherits Global.System.Data.DataRow
        
        Private tableURL_IpAddress As URL_IpAddressDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableURL_IpAddress = CType(Me.Table,URL_IpAddressDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UrlId() As Integer
            Get
                Return CType(Me(Me.tableURL_IpAddress.UrlIdColumn),Integer)
            End Get
            Set
                Me(Me.tableURL_IpAddress.UrlIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IpAddressId() As Integer
            Get
                Return CType(Me(Me.tableURL_IpAddress.IpAddressIdColumn),Integer)
            End Get
            Set
                Me(Me.tableURL_IpAddress.IpAddressIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URLRow() As URLRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_URL_URL_IpAddress")),URLRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_URL_URL_IpAddress"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IPAddressRow() As IPAddressRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_IPAddress_URL_IpAddress")),IPAddressRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_IPAddress_URL_IpAddress"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VisitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableVisitor As VisitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVisitor = CType(Me.Table,VisitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorId() As Integer
            Get
                Return CType(Me(Me.tableVisitor.VisitorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableVisitor.VisitorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorValue() As String
            Get
                Return CType(Me(Me.tableVisitor.VisitorValueColumn),String)
            End Get
            Set
                Me(Me.tableVisitor.VisitorValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableVisitor.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'Visitor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVisitor.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastHitDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableVisitor.LastHitDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastHitDateTime' in table 'Visitor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVisitor.LastHitDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfVisits() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVisitor.NumberOfVisitsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfVisits' in table 'Visitor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVisitor.NumberOfVisitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableVisitor.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableVisitor.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastHitDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableVisitor.LastHitDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastHitDateTimeNull()
            Me(Me.tableVisitor.LastHitDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfVisitsNull() As Boolean
            Return Me.IsNull(Me.tableVisitor.NumberOfVisitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfVisitsNull()
            Me(Me.tableVisitor.NumberOfVisitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetDateHour_VisitorRows() As DateHour_VisitorRow()
            If (Me.Table.ChildRelations("FK_Visitor_DateHour_Visitor") Is Nothing) Then
                Return New DateHour_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Visitor_DateHour_Visitor")),DateHour_VisitorRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetOperatingSystem_VisitorRows() As OperatingSystem_VisitorRow()
            If (Me.Table.ChildRelations("FK_Visitor_OperatingSystem_Visitor") Is Nothing) Then
                Return New OperatingSystem_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Visitor_OperatingSystem_Visitor")),OperatingSystem_VisitorRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBrowser_VisitorRows() As Browser_VisitorRow()
            If (Me.Table.ChildRelations("FK_Visitor_Browser_Visitor") Is Nothing) Then
                Return New Browser_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Visitor_Browser_Visitor")),Browser_VisitorRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetURL_VisitorRows() As URL_VisitorRow()
            If (Me.Table.ChildRelations("Visitor_URL_Visitor") Is Nothing) Then
                Return New URL_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Visitor_URL_Visitor")),URL_VisitorRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetReferralUrl_VisitorRows() As ReferralUrl_VisitorRow()
            If (Me.Table.ChildRelations("Visitor_ReferralUrl_Visitor") Is Nothing) Then
                Return New ReferralUrl_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Visitor_ReferralUrl_Visitor")),ReferralUrl_VisitorRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class URL_VisitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableURL_Visitor As URL_VisitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableURL_Visitor = CType(Me.Table,URL_VisitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UrlId() As Integer
            Get
                Return CType(Me(Me.tableURL_Visitor.UrlIdColumn),Integer)
            End Get
            Set
                Me(Me.tableURL_Visitor.UrlIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorId() As Integer
            Get
                Return CType(Me(Me.tableURL_Visitor.VisitorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableURL_Visitor.VisitorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URLRow() As URLRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_URL_URL_Visitor")),URLRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_URL_URL_Visitor"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorRow() As VisitorRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Visitor_URL_Visitor")),VisitorRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Visitor_URL_Visitor"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BrowserRow
        Inherits Global.System.Data.DataRow
        
        Private tableBrowser As BrowserDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBrowser = CType(Me.Table,BrowserDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BrowserId() As Integer
            Get
                Return CType(Me(Me.tableBrowser.BrowserIdColumn),Integer)
            End Get
            Set
                Me(Me.tableBrowser.BrowserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BrowserName() As String
            Get
                Return CType(Me(Me.tableBrowser.BrowserNameColumn),String)
            End Get
            Set
                Me(Me.tableBrowser.BrowserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableBrowser.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'Browser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBrowser.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfVisitors() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBrowser.NumberOfVisitorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfVisitors' in table 'Browser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBrowser.NumberOfVisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableBrowser.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableBrowser.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableBrowser.NumberOfVisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfVisitorsNull()
            Me(Me.tableBrowser.NumberOfVisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetBrowser_VisitorRows() As Browser_VisitorRow()
            If (Me.Table.ChildRelations("FK_Browser_Browser_Visitor") Is Nothing) Then
                Return New Browser_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_Browser_Browser_Visitor")),Browser_VisitorRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OperatingSystemRow
        Inherits Global.System.Data.DataRow
        
        Private tableOperatingSystem As OperatingSystemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOperatingSystem = CType(Me.Table,OperatingSystemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OperatingSystemId() As Integer
            Get
                Return CType(Me(Me.tableOperatingSystem.OperatingSystemIdColumn),Integer)
            End Get
            Set
                Me(Me.tableOperatingSystem.OperatingSystemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OperatingSystemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOperatingSystem.OperatingSystemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OperatingSystemName' in table 'OperatingSystem' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableOperatingSystem.OperatingSystemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableOperatingSystem.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'OperatingSystem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOperatingSystem.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfVisitors() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOperatingSystem.NumberOfVisitorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfVisitors' in table 'OperatingSystem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOperatingSystem.NumberOfVisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperatingSystemNameNull() As Boolean
            Return Me.IsNull(Me.tableOperatingSystem.OperatingSystemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperatingSystemNameNull()
            Me(Me.tableOperatingSystem.OperatingSystemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableOperatingSystem.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableOperatingSystem.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableOperatingSystem.NumberOfVisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfVisitorsNull()
            Me(Me.tableOperatingSystem.NumberOfVisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetOperatingSystem_VisitorRows() As OperatingSystem_VisitorRow()
            If (Me.Table.ChildRelations("OperatingSystem_OperatingSystem_Visitor") Is Nothing) Then
                Return New OperatingSystem_VisitorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("OperatingSystem_OperatingSystem_Visitor")),OperatingSystem_VisitorRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Browser_VisitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableBrowser_Visitor As Browser_VisitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBrowser_Visitor = CType(Me.Table,Browser_VisitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BrowserId() As Integer
            Get
                Return CType(Me(Me.tableBrowser_Visitor.BrowserIdColumn),Integer)
            End Get
            Set
                Me(Me.tableBrowser_Visitor.BrowserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorId() As Integer
            Get
                Return CType(Me(Me.tableBrowser_Visitor.VisitorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableBrowser_Visitor.VisitorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BrowserRow() As BrowserRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Browser_Browser_Visitor")),BrowserRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Browser_Browser_Visitor"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorRow() As VisitorRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Visitor_Browser_Visitor")),VisitorRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Visitor_Browser_Visitor"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OperatingSystem_VisitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableOperatingSystem_Visitor As OperatingSystem_VisitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOperatingSystem_Visitor = CType(Me.Table,OperatingSystem_VisitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OperatingSystemId() As Integer
            Get
                Return CType(Me(Me.tableOperatingSystem_Visitor.OperatingSystemIdColumn),Integer)
            End Get
            Set
                Me(Me.tableOperatingSystem_Visitor.OperatingSystemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorId() As Integer
            Get
                Return CType(Me(Me.tableOperatingSystem_Visitor.VisitorIdColumn),Integer)
            End Get
            Set
                Me(Me.tableOperatingSystem_Visitor.VisitorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisitorRow() As VisitorRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Visitor_OperatingSystem_Visitor")),VisitorRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Visitor_OperatingSystem_Visitor"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OperatingSystemRow() As OperatingSystemRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("OperatingSystem_OperatingSystem_Visitor")),OperatingSystemRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("OperatingSystem_OperatingSystem_Visitor"))
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DateHourRow
        Inherits Global.System.Data.DataRow
        
        Private tableDateHour As DateHourDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDateHour = CType(Me.Table,DateHourDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateHourId() As Integer
            Get
                Return CType(Me(Me.tableDateHour.DateHourIdColumn),Integer)
            End Get
            Set
                Me(Me.tableDateHour.DateHourIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableDateHour.DateColumn),Date)
            End Get
            Set
                Me(Me.tableDateHour.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HourOfDay() As Short
            Get
                Return CType(Me(Me.tableDateHour.HourOfDayColumn),Short)
            End Get
            Set
                Me(Me.tableDateHour.HourOfDayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableDateHour.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'DateHour' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDateHour.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SC_Bytes() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableDateHour.SC_BytesColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SC_Bytes' in table 'DateHour' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDateHour.SC_BytesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CS_Bytes() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableDateHour.CS_BytesColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CS_Bytes' in table 'DateHour' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDateHour.CS_BytesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfPageViews() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableDateHour.NumberOfPageViewsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfPageViews' in table 'DateHour' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDateHour.NumberOfPageViewsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableDateHour.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableDateHour.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSC_BytesNull() As Boolean
            Return Me.IsNull(Me.tableDateHour.SC_BytesColumn)
        End Function
        
    End Class
    
End Class
