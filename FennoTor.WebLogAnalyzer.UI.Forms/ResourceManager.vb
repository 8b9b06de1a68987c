' Looks up strings in the resource named Text of the calling assembly, building a new manager on
' every call.
Imports System.Resources

Public Module ResourceManager

    Public Function GetString(ByVal KeyName As String) As String
        Dim resGetter As System.Resources.ResourceManager = New System.Resources.ResourceManager("Text", System.Reflection.Assembly.GetCallingAssembly)

        Return resGetter.GetString(KeyName)
    End Function

End Module
