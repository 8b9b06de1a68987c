Partial Public Class GeneralStatisticsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TopImagesRequestedRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URI() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopImagesRequested.URIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URI' in table 'TopImagesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopImagesRequested.URIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopImagesRequested.HitsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'TopImagesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopImagesRequested.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopImagesRequested.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopImagesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopImagesRequested.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bandwidth() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableTopImagesRequested.BandwidthColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bandwidth' in table 'TopImagesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopImagesRequested.BandwidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As UShort
            Get
                Try 
                    Return CType(Me(Me.tableTopImagesRequested.SequenceColumn),UShort)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'TopImagesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopImagesRequested.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeTakenMs() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopImagesRequested.TimeTakenMsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeTakenMs' in table 'TopImagesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopImagesRequested.TimeTakenMsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURINull() As Boolean
            Return Me.IsNull(Me.tableTopImagesRequested.URIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURINull()
            Me(Me.tableTopImagesRequested.URIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHitsNull() As Boolean
            Return Me.IsNull(Me.tableTopImagesRequested.HitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHitsNull()
            Me(Me.tableTopImagesRequested.HitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableTopImagesRequested.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableTopImagesRequested.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBandwidthNull() As Boolean
            Return Me.IsNull(Me.tableTopImagesRequested.BandwidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBandwidthNull()
            Me(Me.tableTopImagesRequested.BandwidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableTopImagesRequested.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableTopImagesRequested.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeTakenMsNull() As Boolean
            Return Me.IsNull(Me.tableTopImagesRequested.TimeTakenMsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeTakenMsNull()
            Me(Me.tableTopImagesRequested.TimeTakenMsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TopOtherFilesRequestedRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopOtherFilesRequested As TopOtherFilesRequestedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopOtherFilesRequested = CType(Me.Table,TopOtherFilesRequestedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URI() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopOtherFilesRequested.URIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URI' in table 'TopOtherFilesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOtherFilesRequested.URIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopOtherFilesRequested.HitsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'TopOtherFilesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOtherFilesRequested.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopOtherFilesRequested.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopOtherFilesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOtherFilesRequested.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bandwidth() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableTopOtherFilesRequested.BandwidthColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bandwidth' in table 'TopOtherFilesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOtherFilesRequested.BandwidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As UShort
            Get
                Try 
                    Return CType(Me(Me.tableTopOtherFilesRequested.SequenceColumn),UShort)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'TopOtherFilesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOtherFilesRequested.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeTakenMs() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopOtherFilesRequested.TimeTakenMsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeTakenMs' in table 'TopOtherFilesRequested' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOtherFilesRequested.TimeTakenMsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURINull() As Boolean
            Return Me.IsNull(Me.tableTopOtherFilesRequested.URIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURINull()
            Me(Me.tableTopOtherFilesRequested.URIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHitsNull() As Boolean
            Return Me.IsNull(Me.tableTopOtherFilesRequested.HitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHitsNull()
            Me(Me.tableTopOtherFilesRequested.HitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableTopOtherFilesRequested.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableTopOtherFilesRequested.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBandwidthNull() As Boolean
            Return Me.IsNull(Me.tableTopOtherFilesRequested.BandwidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBandwidthNull()
            Me(Me.tableTopOtherFilesRequested.BandwidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableTopOtherFilesRequested.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableTopOtherFilesRequested.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeTakenMsNull() As Boolean
            Return Me.IsNull(Me.tableTopOtherFilesRequested.TimeTakenMsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeTakenMsNull()
            Me(Me.tableTopOtherFilesRequested.TimeTakenMsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StatusCodesRow
        Inherits Global.System.Data.DataRow
        
        Private tableStatusCodes As StatusCodesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStatusCodes = CType(Me.Table,StatusCodesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusCode() As Short
            Get
                Try 
                    Return CType(Me(Me.tableStatusCodes.StatusCodeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCode' in table 'StatusCodes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusCodes.StatusCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableStatusCodes.StatusDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusDescription' in table 'StatusCodes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusCodes.StatusDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableStatusCodes.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'StatusCodes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusCodes.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusCodeNull() As Boolean
            Return Me.IsNull(Me.tableStatusCodes.StatusCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusCodeNull()
            Me(Me.tableStatusCodes.StatusCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableStatusCodes.StatusDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusDescriptionNull()
            Me(Me.tableStatusCodes.StatusDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableStatusCodes.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableStatusCodes.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UnsuccessfulHitsRow
        Inherits Global.System.Data.DataRow
        
        Private tableUnsuccessfulHits As UnsuccessfulHitsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUnsuccessfulHits = CType(Me.Table,UnsuccessfulHitsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URIStem() As String
            Get
                Try 
                    Return CType(Me(Me.tableUnsuccessfulHits.URIStemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URIStem' in table 'UnsuccessfulHits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnsuccessfulHits.URIStemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusCode() As Short
            Get
                Try 
                    Return CType(Me(Me.tableUnsuccessfulHits.StatusCodeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCode' in table 'UnsuccessfulHits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnsuccessfulHits.StatusCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfHits() As UInteger
            Get
                Try 
                    Return CType(Me(Me.tableUnsuccessfulHits.NumberOfHitsColumn),UInteger)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfHits' in table 'UnsuccessfulHits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnsuccessfulHits.NumberOfHitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUnsuccessfulHits.StatusDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusDescription' in table 'UnsuccessfulHits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnsuccessfulHits.StatusDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURIStemNull() As Boolean
            Return Me.IsNull(Me.tableUnsuccessfulHits.URIStemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURIStemNull()
            Me(Me.tableUnsuccessfulHits.URIStemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusCodeNull() As Boolean
            Return Me.IsNull(Me.tableUnsuccessfulHits.StatusCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusCodeNull()
            Me(Me.tableUnsuccessfulHits.StatusCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfHitsNull() As Boolean
            Return Me.IsNull(Me.tableUnsuccessfulHits.NumberOfHitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfHitsNull()
            Me(Me.tableUnsuccessfulHits.NumberOfHitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUnsuccessfulHits.StatusDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusDescriptionNull()
            Me(Me.tableUnsuccessfulHits.StatusDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TopReferralURLsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopReferralURLs As TopReferralURLsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopReferralURLs = CType(Me.Table,TopReferralURLsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URL() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralURLs.URLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URL' in table 'TopReferralURLs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralURLs.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralURLs.HitsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'TopReferralURLs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralURLs.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralURLs.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopReferralURLs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralURLs.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As UShort
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralURLs.SequenceColumn),UShort)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'TopReferralURLs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralURLs.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tableTopReferralURLs.URLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURLNull()
            Me(Me.tableTopReferralURLs.URLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHitsNull() As Boolean
            Return Me.IsNull(Me.tableTopReferralURLs.HitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHitsNull()
            Me(Me.tableTopReferralURLs.HitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableTopReferralURLs.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableTopReferralURLs.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableTopReferralURLs.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableTopReferralURLs.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TopReferralDomainsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopReferralDomains As TopReferralDomainsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopReferralDomains = CType(Me.Table,TopReferralDomainsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralDomains.DomainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Domain' in table 'TopReferralDomains' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralDomains.DomainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralDomains.HitsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'TopReferralDomains' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralDomains.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopReferralDomains.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopReferralDomains' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopReferralDomains.VisitorsColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
