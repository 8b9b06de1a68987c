' Defines the XML-serializable messages exchanged with the license service: a user registration
' record, the request and reply for obtaining an evaluation key, the reply to a license
' activation, and the event arguments that deliver an evaluation-key result from an asynchronous
' call. Each message class is a set of private fields exposed through public read/write
' properties. XmlSerializer uses those properties to map each object to and from SOAP elements in
' the namespace given by XmlTypeAttribute. GetEvaluationKeyRequest holds a
' UserRegistrationInformation, so the registration data travels as a nested element inside the
' same request. The completed-event arguments keep the raw result array from the SOAP client and
' expose its first entry as a GetEvaluationKeyResponse.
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
    ''' Contact and address details of the registering user, all held as free-form strings with no
    ''' validation in this class. XmlSerializer leaves out a string property that is still Nothing
    ''' instead of writing an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/2009/07")>  _
    Public Class UserRegistrationInformation
        
        Private companyNameField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private addressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipCodeField As String
        
        Private phoneField As String
        
        Private emailField As String
        
        Private countryField As String
        
        ''' <summary>
        ''' Both contact-preference flags are value types, so they are always written to the XML.
        ''' They read as False when the caller never sets them.
        ''' </summary>
        Private fennotorContactPreferenceField As Boolean
        
        Private partnerContactPreferenceField As Boolean
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property Address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property ZipCode() As String
            Get
                Return Me.zipCodeField
            End Get
            Set
                Me.zipCodeField = value
            End Set
        End Property
        
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        Public Property FennotorContactPreference() As Boolean
            Get
                Return Me.fennotorContactPreferenceField
            End Get
            Set
                Me.fennotorContactPreferenceField = value
            End Set
        End Property
        
        Public Property PartnerContactPreference() As Boolean
            Get
                Return Me.partnerContactPreferenceField
            End Get
            Set
                Me.partnerContactPreferenceField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to an evaluation-key request. Success is the flag to test, and Message carries text
    ''' from the service. CustomerId stays 0 when the reply does not include it, so 0 does not by
    ''' itself identify a customer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/2009/07")>  _
    Public Class GetEvaluationKeyResponse
        
        Private successField As Boolean
        
        Private messageField As String
        
        Private customerIdField As Integer
        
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
        
        Public Property CustomerId() As Integer
            Get
                Return Me.customerIdField
            End Get
            Set
                Me.customerIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for an evaluation key. It identifies the caller through CommunicationKey, the user
    ''' through UserInformation, the machine through ComputerId and ComputerName, and the exact
    ''' product and version being evaluated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/2009/07")>  _
    Public Class GetEvaluationKeyRequest
        
        Private communicationKeyField As String
        
        ''' <summary>
        ''' Serialized as a nested element built from this UserRegistrationInformation. If the
        ''' property is Nothing, the element is omitted, so the user details are simply missing from
        ''' the request.
        ''' </summary>
        Private userInformationField As UserRegistrationInformation
        
        Private computerIdField As String
        
        Private computerNameField As String
        
        Private productIdField As Integer
        
        Private productNameField As String
        
        ''' <summary>
        ''' Major and minor version are separate integers. For example, version 2.1 is sent as
        ''' MajorVersion 2 and MinorVersion 1. Either part that is never set goes out as 0.
        ''' </summary>
        Private majorVersionField As Integer
        
        Private minorVersionField As Integer
        
        ''' <summary>
        ''' EncryptionKey and PersistenceKey are passed through as opaque strings; nothing in this
        ''' class reads or checks them.
        ''' </summary>
        Private encryptionKeyField As String
        
        Private persistenceKeyField As String
        
        Public Property CommunicationKey() As String
            Get
                Return Me.communicationKeyField
            End Get
            Set
                Me.communicationKeyField = value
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
    End Class
    
    ''' <summary>
    ''' Reply to a license activation. Unlike the evaluation-key reply, it also returns LicenseKey,
    ''' and the support-service requests in this project carry a LicenseKey string of their own.
    ''' CustomerId is 0 when the reply does not include it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3074"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://vendor.example/2009/07")>  _
    Public Class ActivateLicenseResponse
        
        Private successField As Boolean
        
        Private licenseKeyField As String
        
        Private messageField As String
        
        Private customerIdField As Integer
        
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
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
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property CustomerId() As Integer
            Get
                Return Me.customerIdField
            End Get
            Set
                Me.customerIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Hands the outcome of an asynchronous evaluation-key call to completion handlers. The base
    ''' class stores the error, the cancelled flag and the user state, while results holds the
    ''' object array returned by the SOAP call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEvaluationKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. The array reference is stored as
        ''' given, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetEvaluationKeyResponse
            Get
                ' Throws before the array is touched if the call failed or was cancelled.
                ' AsyncCompletedEventArgs raises a TargetInvocationException wrapping Error, or an
                ' InvalidOperationException on cancellation, so results is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                ' The operation has a single return value, which sits at index 0 of the results
                ' array.
                Return CType(Me.results(0),GetEvaluationKeyResponse)
            End Get
        End Property
    End Class
    
End Namespace
