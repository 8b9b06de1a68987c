Partial Public Class GeneralStatisticsDataSet
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub StatisticsRowChangeEventHandler(ByVal sender As Object, ByVal e As StatisticsRowChangeEvent)
    
    Public Delegate Sub TopOperatingSystemsRowChangeEventHandler(ByVal sender As Object, ByVal e As TopOperatingSystemsRowChangeEvent)
    
    Public Delegate Sub StatusCodesRowChangeEventHandler(ByVal sender As Object, ByVal e As StatusCodesRowChangeEvent)
    
    Public Delegate Sub HourlyActivityRowChangeEventHandler(ByVal sender As Object, ByVal e As HourlyActivityRowChangeEvent)
    
    Public Delegate Sub DailyActivityRowChangeEventHandler(ByVal sender As Object, ByVal e As DailyActivityRowChangeEvent)
    
    Public Delegate Sub DayOfWeekActivityRowChangeEventHandler(ByVal sender As Object, ByVal e As DayOfWeekActivityRowChangeEvent)
    
    Public Delegate Sub TopBrowsersRowChangeEventHandler(ByVal sender As Object, ByVal e As TopBrowsersRowChangeEvent)
    
    Public Delegate Sub UnsuccessfulHitsRowChangeEventHandler(ByVal sender As Object, ByVal e As UnsuccessfulHitsRowChangeEvent)
    
    Public Delegate Sub TopPageViewsRowChangeEventHandler(ByVal sender As Object, ByVal e As TopPageViewsRowChangeEvent)
    
    Public Delegate Sub TopReferralDomainsRowChangeEventHandler(ByVal sender As Object, ByVal e As TopReferralDomainsRowChangeEvent)
    
    Public Delegate Sub TopReferralURLsRowChangeEventHandler(ByVal sender As Object, ByVal e As TopReferralURLsRowChangeEvent)
    
    Public Delegate Sub TopImagesRequestedRowChangeEventHandler(ByVal sender As Object, ByVal e As TopImagesRequestedRowChangeEvent)
    
    Public Delegate Sub TopOtherFilesRequestedRowChangeEventHandler(ByVal sender As Object, ByVal e As TopOtherFilesRequestedRowChangeEvent)
    
    Public Delegate Sub TopTransactionsRowChangeEventHandler(ByVal sender As Object, ByVal e As TopTransactionsRowChangeEvent)
    
    Partial Public Class DayOfWeekActivityRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As DayOfWeekActivityRow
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TopTransactionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TopTransactionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TopTransactionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TopTransactionsRow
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
