' Client for the support web service, offering two SOAP operations: reporting an application
' exception and checking for a newer product version. SupportManager derives from
' SoapHttpClientProtocol. Each operation has a blocking method that calls Invoke and casts the
' first result, and a pair of Async overloads. Those overloads call InvokeAsync with a callback
' created once per operation, which on completion raises a typed event carrying a
' CompletedEventArgs object. The constructor reads the endpoint from application settings, and a
' private flag ties Url to UseDefaultCredentials: a localhost endpoint on a high port uses the
' process's default credentials until the caller decides otherwise. The remaining classes are the
' request and reply messages that XmlSerializer maps into the service namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SupportManager
    
    ''' <summary>
    ''' Proxy for the SupportManagerSoap binding. Url and UseDefaultCredentials are shadowed so that
    ''' the two settings can be kept in step through useDefaultCredentialsSetExplicitly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SupportManagerSoap", [Namespace]:="http://vendor.example/webservices")>  _
    Public Class SupportManager
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation. Each is created on that operation's first
        ''' asynchronous call and reused for every call after it.
        ''' </summary>
        Private ReportApplicationExceptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckForUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credentials setting counts as the caller's own choice. The
        ''' UseDefaultCredentials setter sets it, and so does the constructor for a non-local
        ''' endpoint. While it is False, moving Url from a local endpoint to a non-local one
        ''' switches default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter, so the local-to-remote credential rule
            ' applies even to this first value.
            Me.Url = My.MySettings.Default.FennoTor_WebLogAnalyzer_ServiceAgents_SupportManager_SupportManager
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the choice as explicit. The
                ' next line must therefore follow it to reset the flag. Swapping the two lines
                ' would leave the flag True, and later Url changes would then keep default
                ' credentials switched on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as an explicit choice from the start, so later Url
                ' changes never alter its credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests the current MyBase.Url before it is replaced. For example, if the old
                ' value is a localhost URI on port 8080, the flag is False and the new value names
                ' a remote host, default credentials are switched off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the flag stays False and the automatic rule still
                    ' applies to later Url changes.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even one setting the current value again, counts as explicit,
                ' and from then on Url changes leave the credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Both events are raised only by the completion callbacks of the Async methods, never by
        ''' the blocking calls.
        ''' </summary>
        Public Event ReportApplicationExceptionCompleted As ReportApplicationExceptionCompletedEventHandler
        
        Public Event CheckForUpdatesCompleted As CheckForUpdatesCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped: the Request object is serialized inside an element named
        ''' after the operation in the request namespace. The action string is sent as the
        ''' SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/webservices/ReportApplicationException", RequestNamespace:="http://vendor.example/webservices", ResponseNamespace:="http://vendor.example/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReportApplicationException(ByVal Request As ReportApplicationExceptionRequest) As ReportApplicationExceptionResponse
            ' Invoke finds this method's attributes by the name passed in, sends the request and
            ' blocks until the reply arrives. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException.
            Dim results() As Object = Me.Invoke("ReportApplicationException", New Object() {Request})
            ' The reply is the single return value, at index 0 of the results array.
            Return CType(results(0),ReportApplicationExceptionResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the completion event cannot tell this call apart
        ''' from other calls made through this overload.
        ''' </summary>
        Public Overloads Sub ReportApplicationExceptionAsync(ByVal Request As ReportApplicationExceptionRequest)
            Me.ReportApplicationExceptionAsync(Request, Nothing)
        End Sub
        
        Public Overloads Sub ReportApplicationExceptionAsync(ByVal Request As ReportApplicationExceptionRequest, ByVal userState As Object)
            ' The delegate is created once and reused, so repeated asynchronous calls do not
            ' allocate a new callback each time.
            If (Me.ReportApplicationExceptionOperationCompleted Is Nothing) Then
                Me.ReportApplicationExceptionOperationCompleted = AddressOf Me.OnReportApplicationExceptionOperationCompleted
            End If
            ' Returns at once. The callback later runs on the synchronization context captured
            ' when the call started, such as the UI thread in a forms application.
            Me.InvokeAsync("ReportApplicationException", New Object() {Request}, Me.ReportApplicationExceptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's completion argument into a typed event. When no handler is
        ''' attached it does nothing, and the reply or error is dropped.
        ''' </summary>
        Private Sub OnReportApplicationExceptionOperationCompleted(ByVal arg As Object)
            ' ReportApplicationExceptionCompletedEvent is the hidden delegate field Visual Basic
            ' creates for the event; Nothing means nothing has subscribed.
            If (Not (Me.ReportApplicationExceptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array along unopened. Any error surfaces only when a
                ' handler reads Result.
                RaiseEvent ReportApplicationExceptionCompleted(Me, New ReportApplicationExceptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://vendor.example/webservices/CheckForUpdates", RequestNamespace:="http://vendor.example/webservices", ResponseNamespace:="http://vendor.example/webservices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckForUpdates(ByVal Request As CheckForUpdatesRequest) As CheckForUpdatesResponse
            ' Same blocking pattern as ReportApplicationException, with the reply cast from index
            ' 0.
            Dim results() As Object = Me.Invoke("CheckForUpdates", New Object() {Request})
            Return CType(results(0),CheckForUpdatesResponse)
        End Function
        
        Public Overloads Sub CheckForUpdatesAsync(ByVal Request As CheckForUpdatesRequest)
            Me.CheckForUpdatesAsync(Request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback pattern as ReportApplicationExceptionAsync, using this operation's
        ''' own cached delegate.
        ''' </summary>
        Public Overloads Sub CheckForUpdatesAsync(ByVal Request As CheckForUpdatesRequest, ByVal userState As Object)
            If (Me.CheckForUpdatesOperationCompleted Is Nothing) Then
                Me.CheckForUpdatesOperationCompleted = AddressOf Me.OnCheckForUpdatesOperationCompleted
            End If
            Me.InvokeAsync("CheckForUpdates", New Object() {Request}, Me.CheckForUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForUpdatesOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to CheckForUpdatesCompleted.
            If (Not (Me.CheckForUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForUpdatesCompleted(Me, New CheckForUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight through to the base class, which cancels the pending call started with
        ''' the same userState. That call's completion event then reports Cancelled, and reading
        ''' Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the credential rules. It returns True
        ''' only for host "localhost", compared without regard to case, with a port of 1024 or
        ''' higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Uses a reference comparison against String.Empty. For Nothing or that instance it
            ' answers False without parsing anything.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException, which reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Report sent when the application hits an exception. It pairs the caller's communication and
    ''' license keys with the product name, version string and free-text ErrorDetail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/webservices")>  _
    Public Class ReportApplicationExceptionRequest
        
        Private communicationKeyField As String
        
        Private licenseKeyField As String
        
        Private productNameField As String
        
        ''' <summary>
        ''' A free-form string, unlike the integer major and minor parts used in the license
        ''' messages.
        ''' </summary>
        Private applicationVersionField As String
        
        Private errorDetailField As String
        
        Public Property CommunicationKey() As String
            Get
                Return Me.communicationKeyField
            End Get
            Set
                Me.communicationKeyField = value
            End Set
        End Property
        
        Public Property LicenseKey() As String
            Get
                Return Me.licenseKeyField
            End Get
            Set
                Me.licenseKeyField = value
            End Set
        End Property
        
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property
        
        Public Property ApplicationVersion() As String
            Get
                Return Me.applicationVersionField
            End Get
            Set
                Me.applicationVersionField = value
            End Set
        End Property
        
        Public Property ErrorDetail() As String
            Get
                Return Me.errorDetailField
            End Get
            Set
                Me.errorDetailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to an update check. Success and ErrorMessage describe whether the call itself worked,
    ''' and the remaining properties describe the result. IsUpdateAvailable reads False whenever the
    ''' reply omits it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/webservices")>  _
    Public Class CheckForUpdatesResponse
        
        Private successField As Boolean
        
        Private errorMessageField As String
        
        Private isUpdateAvailableField As Boolean
        
        Private newestVersionAvailableField As String
        
        Private updateMessageField As String
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property IsUpdateAvailable() As Boolean
            Get
                Return Me.isUpdateAvailableField
            End Get
            Set
                Me.isUpdateAvailableField = value
            End Set
        End Property
        
        Public Property NewestVersionAvailable() As String
            Get
                Return Me.newestVersionAvailableField
            End Get
            Set
                Me.newestVersionAvailableField = value
            End Set
        End Property
        
        Public Property UpdateMessage() As String
            Get
                Return Me.updateMessageField
            End Get
            Set
                Me.updateMessageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Update-check request. CurrentVersion is a string, so the service, not this client, decides
    ''' how it is compared with the newest version.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/webservices")>  _
    Public Class CheckForUpdatesRequest
        
        Private productNameField As String
        
        Private currentVersionField As String
        
        Private communicationKeyField As String
        
        Private licenseKeyField As String
        
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property
        
        Public Property CurrentVersion() As String
            Get
                Return Me.currentVersionField
            End Get
            Set
                Me.currentVersionField = value
            End Set
        End Property
        
        Public Property CommunicationKey() As String
            Get
                Return Me.communicationKeyField
            End Get
            Set
                Me.communicationKeyField = value
            End Set
        End Property
        
        Public Property LicenseKey() As String
            Get
                Return Me.licenseKeyField
            End Get
            Set
                Me.licenseKeyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to an exception report: a Success flag plus optional Message text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/webservices")>  _
    Public Class ReportApplicationExceptionResponse
        
        Private successField As Boolean
        
        Private messageField As String
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Hands the outcome of an asynchronous exception report to completion handlers. It follows the
    ''' same pattern as the update-check event arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReportApplicationExceptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. The results array is stored by
        ''' reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ReportApplicationExceptionResponse
            Get
                ' Throws if the call failed or was cancelled, so a handler must read Error or
                ' Cancelled first to avoid an exception here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReportApplicationExceptionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for ReportApplicationExceptionCompleted; sender is the SupportManager
    ''' instance that made the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ReportApplicationExceptionCompletedEventHandler(ByVal sender As Object, ByVal e As ReportApplicationExceptionCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for CheckForUpdatesCompleted; sender is the SupportManager instance that
    ''' made the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub CheckForUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForUpdatesCompletedEventArgs)
    
    ''' <summary>
    ''' Hands the outcome of an asynchronous update check to completion handlers. The base class
    ''' holds the error, cancellation and user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckForUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CheckForUpdatesResponse
            Get
                ' Throws a TargetInvocationException wrapping Error, or an
                ' InvalidOperationException on cancellation, before the results array is read.
                Me.RaiseExceptionIfNecessary
                ' The single return value sits at index 0 of the array supplied by the completion
                ' callback.
                Return CType(Me.results(0),CheckForUpdatesResponse)
            End Get
        End Property
    End Class
    
End Namespace
