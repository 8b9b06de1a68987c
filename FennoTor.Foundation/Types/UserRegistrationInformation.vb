Namespace Types

    ''' <summary>
    ''' Registration details of the user, kept in RegInfo.xml (through
    ''' Business.VersionedClasses.UserRegistrationInformationV1) and sent to the licence service.
    ''' </summary>
    <Serializable()> _
    Public Class UserRegistrationInformation

        ''' <summary>
        ''' -1 until the licence service assigns a customer id, as in UserRegistrationInformationV1.
        ''' </summary>
        Public Property CustomerId As Integer = -1
        Public Property CompanyName As String
        Public Property FirstName As String
        Public Property LastName As String
        Public Property Address As String
        Public Property Address2 As String
        Public Property City As String
        Public Property State As String
        Public Property Country As String
        Public Property ZipCode As String
        Public Property Phone As String
        Public Property Email As String
        Public Property FennotorContactPreference As Boolean
        Public Property PartnerContactPreference As Boolean

        ''' <summary>
        ''' Returns a copy; every member is a value or an immutable String, so the copy shares nothing
        ''' that can change.
        ''' </summary>
        Public Function Duplicate() As UserRegistrationInformation
            Return CType(Me.MemberwiseClone(), UserRegistrationInformation)
        End Function

    End Class

End Namespace
