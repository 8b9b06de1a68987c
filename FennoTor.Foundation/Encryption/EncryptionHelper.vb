' NOTE: this class holds NO cipher. The program's hidden configuration values are not decoded here:
' EncryptString128Bit and DecryptString128Bit return the value they are given, unchanged, and the
' key is ignored. Configuration holds plain placeholder values.
Namespace Encryption

    Public Class EncryptionHelper

        ''' <summary>
        ''' Returns Value unchanged (no encryption; see the note at the top of this file).
        ''' </summary>
        Public Function EncryptString128Bit(ByVal Value As String, ByVal Key As String) As String
            Return Value
        End Function

        ''' <summary>
        ''' Returns Value unchanged (no decryption; see the note at the top of this file).
        ''' </summary>
        Public Function DecryptString128Bit(ByVal Value As String, ByVal Key As String) As String
            Return Value
        End Function

    End Class

End Namespace
