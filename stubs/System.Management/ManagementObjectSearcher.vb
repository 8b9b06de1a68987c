' Stand-in for System.Management.ObjectQuery, WqlObjectQuery and ManagementObjectSearcher (WMI, absent here).
' Only the form that part 011 uses: "SELECT * FROM Class", answered with every instance of the class.

Namespace System.Management

    Public Class ObjectQuery

        Private ReadOnly _queryString As String

        Public Sub New(ByVal query As String)
            _queryString = query
        End Sub

        Public ReadOnly Property QueryString() As String
            Get
                Return _queryString
            End Get
        End Property

    End Class

    Public Class WqlObjectQuery
        Inherits ObjectQuery

        Public Sub New(ByVal query As String)
            MyBase.New(query)
        End Sub

    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly _query As ObjectQuery

        Public Sub New(ByVal query As ObjectQuery)
            _query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(_query.QueryString, "\bfrom\s+(\w+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Return New ManagementObjectCollection(LocalMachine.Instances(match.Groups(1).Value))
        End Function

        ''' <summary>
        ''' Holds nothing to release; callers dispose it as they would a WMI object.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
