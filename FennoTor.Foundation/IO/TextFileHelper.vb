Namespace IO

    Public Class TextFileHelper

        ''' <summary>
        ''' Returns the whole text of the file, or Nothing when the file does not exist.
        ''' </summary>
        Public Shared Function GetFileContents(ByVal FilePath As String) As String
            If Not System.IO.File.Exists(FilePath) Then
                Return Nothing
            End If

            Return System.IO.File.ReadAllText(FilePath)
        End Function

    End Class

End Namespace
