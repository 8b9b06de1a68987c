Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace LicenseManager
    
    ''' <summary>
    ''' Request body for the ActivateLicense operation, written by XmlSerializer as elements in the
    ''' service namespace. Strings and UserInformation left Nothing are left out of the XML.
    ''' ProductId, MajorVersion and MinorVersion are Integers, so they are always sent, as 0 when
    ''' never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://logtools.example/2009/07")>  _
    Public Class ActivateLicenseRequest
        
        Private communicationKeyField As String
        
        Private activationKeyField As String
        
        Private userInformationField As UserRegistrationInformation
        
        Private computerIdField As String
        
        Private computerNameField As String
        
        Private productIdField As Integer
        
        Private productNameField As String
        
        Private majorVersionField As Integer
        
        Private minorVersionField As Integer
        
        Private encryptionKeyField As String
        
        Private persistenceKeyField As String
        
        Private userDataField As String
        
        Public Property CommunicationKey() As String
            Get
                Return Me.communicationKeyField
            End Get
            Set
                Me.communicationKeyField = value
            End Set
        End Property
        
        Public Property ActivationKey() As String
            Get
                Return Me.activationKeyField
            End Get
            Set
                Me.activationKeyField = value
            End Set
        End Property
        
        Public Property UserInformation() As UserRegistrationInformation
            Get
                Return Me.userInformationField
            End Get
            Set
                Me.userInformationField = value
            End Set
        End Property
        
        Public Property ComputerId() As String
            Get
                Return Me.computerIdField
            End Get
            Set
                Me.computerIdField = value
            End Set
        End Property
        
        Public Property ComputerName() As String
            Get
                Return Me.computerNameField
            End Get
            Set
                Me.computerNameField = value
            End Set
        End Property
        
        Public Property ProductId() As Integer
            Get
                Return Me.productIdField
            End Get
            Set
                Me.productIdField = value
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
        
        Public Property MajorVersion() As Integer
            Get
                Return Me.majorVersionField
            End Get
            Set
                Me.majorVersionField = value
            End Set
        End Property
        
        Public Property MinorVersion() As Integer
            Get
                Return Me.minorVersionField
            End Get
            Set
                Me.minorVersionField = value
            End Set
        End Property
        
        Public Property EncryptionKey() As String
            Get
                Return Me.encryptionKeyField
            End Get
            Set
                Me.encryptionKeyField = value
            End Set
        End Property
        
        Public Property PersistenceKey() As String
            Get
                Return Me.persistenceKeyField
            End Get
            Set
                Me.persistenceKeyField = value
            End Set
        End Property
        
        Public Property UserData() As String
            Get
                Return Me.userDataField
            End Get
            Set
                Me.userDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SOAP client for the license service, with ActivateLicense and GetEvaluationKey each offered
    ''' as a blocking call and as an Async call that reports through a Completed event. The shadowed
    ''' Url and UseDefaultCredentials share one flag, so default credentials follow a local test
    ''' address until the caller decides otherwise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LicenseManagerSoap", [Namespace]:="http://logtools.example/2009/07")>  _
    Public Class LicenseManager
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each completion callback is created on the first Async call of its operation and reused
        ''' after that.
        ''' </summary>
        Private ActivateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEvaluationKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is False only while default credentials were switched on automatically for a
        ''' local starting URL. A caller assignment to UseDefaultCredentials, or a non-local
        ''' starting URL, sets it True, and nothing sets it back.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment runs the shadowed Url setter while the flag is still False, so
            ' credentials change only if the previous base address was already local. The settings
            ' value must be an absolute URI, or the local test throws.
            Me.Url = Global.My.MySettings.Default.FennoTor_WebLogAnalyzer_ServiceAgents_LicenseManager_LicenseManager
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed setter sets the flag True, so the reset to False has to come after
                ' it. Swapping the two lines would record the automatic choice as the caller's and
                ' freeze credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a remote starting address the flag is True at once, so later Url changes on
                ' this instance never touch credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing the base property instead of the shadow keeps the flag False, so the
                    ' choice still counts as automatic.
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
                ' Every assignment, even of the value already in place, counts as the caller's
                ' decision from then on.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ActivateLicenseCompleted As ActivateLicenseCompletedEventHandler
        
        Public Event GetEvaluationKeyCompleted As GetEvaluationKeyCompletedEventHandler
        
        ''' <summary>
        ''' The SOAPAction and namespaces must match the service description. Wrapped style sends
        ''' Request inside an ActivateLicense element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://logtools.example/2009/07/ActivateLicense", RequestNamespace:="http://logtools.example/2009/07", ResponseNamespace:="http://logtools.example/2009/07", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateLicense(ByVal Request As ActivateLicenseRequest) As ActivateLicenseResponse
            ' Invoke looks up the SOAP metadata by this operation name, so the string must equal
            ' the method name. A SOAP fault is thrown as a SoapException, and otherwise results(0)
            ' holds the deserialized reply.
            Dim results() As Object = Me.Invoke("ActivateLicense", New Object() {Request})
            Return CType(results(0),ActivateLicenseResponse)
        End Function
        
        Public Overloads Sub ActivateLicenseAsync(ByVal Request As ActivateLicenseRequest)
            Me.ActivateLicenseAsync(Request, Nothing)
        End Sub
        
        Public Overloads Sub ActivateLicenseAsync(ByVal Request As ActivateLicenseRequest, ByVal userState As Object)
            If (Me.ActivateLicenseOperationCompleted Is Nothing) Then
                Me.ActivateLicenseOperationCompleted = AddressOf Me.OnActivateLicenseOperationCompleted
            End If
            ' InvokeAsync returns at once, and the callback is posted to the synchronization
            ' context that was current at this call, so a call from a UI thread gets its event on
            ' that thread. CancelAsync matches on userState.
            Me.InvokeAsync("ActivateLicense", New Object() {Request}, Me.ActivateLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateLicenseOperationCompleted(ByVal arg As Object)
            ' ActivateLicenseCompletedEvent is the hidden backing field of the event. With no
            ' handler attached, both the reply and any error are discarded.
            If (Not (Me.ActivateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateLicenseCompleted(Me, New ActivateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP settings as ActivateLicense, with its own SOAPAction and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://logtools.example/2009/07/GetEvaluationKey", RequestNamespace:="http://logtools.example/2009/07", ResponseNamespace:="http://logtools.example/2009/07", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEvaluationKey(ByVal Request As GetEvaluationKeyRequest) As GetEvaluationKeyResponse
            Dim results() As Object = Me.Invoke("GetEvaluationKey", New Object() {Request})
            Return CType(results(0),GetEvaluationKeyResponse)
        End Function
        
        Public Overloads Sub GetEvaluationKeyAsync(ByVal Request As GetEvaluationKeyRequest)
            Me.GetEvaluationKeyAsync(Request, Nothing)
        End Sub
        
        Public Overloads Sub GetEvaluationKeyAsync(ByVal Request As GetEvaluationKeyRequest, ByVal userState As Object)
            If (Me.GetEvaluationKeyOperationCompleted Is Nothing) Then
                Me.GetEvaluationKeyOperationCompleted = AddressOf Me.OnGetEvaluationKeyOperationCompleted
            End If
            ' GetEvaluationKeyAsync follows the same posting and userState rules as
            ' ActivateLicenseAsync, with its own callback and event.
            Me.InvokeAsync("GetEvaluationKey", New Object() {Request}, Me.GetEvaluationKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEvaluationKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEvaluationKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEvaluationKeyCompleted(Me, New GetEvaluationKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call whose userState is the same object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for the host name localhost on port 1024 or higher. Nothing or the
        ''' empty string gives False before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here, so every Url
            ' assigned must be absolute.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ActivateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateLicenseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ActivateLicenseResponse
            Get
                ' This throws a TargetInvocationException wrapping Error after a failure, and an
                ' InvalidOperationException after cancellation. As a result, results(0) is read
                ' only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ActivateLicenseResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetEvaluationKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetEvaluationKeyCompletedEventArgs)
    
End Namespace
