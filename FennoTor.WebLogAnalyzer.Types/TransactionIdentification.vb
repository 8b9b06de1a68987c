''' <summary>
''' Serializable description of a transaction: a set of entry pages plus a URL parameter name, with
''' a default indexer that tests whether two descriptions match. The indexer hands both objects to
''' Compare, which handles Nothing on either side first. It then treats the page lists as sets and
''' compares the parameter names without regard to case. Because the indexer is the default
''' property, a test reads as t1(t2).
''' </summary>
<Serializable()> _
Public Class TransactionIdentification

	Public Property EntryPages() As ArrayList = New ArrayList
	Public Property UrlParameterName() As String

	Default Public ReadOnly Property [Equals](ByVal T2 As TransactionIdentification) As Boolean
		Get
			Return Compare(Me, T2)
		End Get
	End Property

       Private Function Compare(ByVal T1 As TransactionIdentification, ByVal T2 As TransactionIdentification) As Boolean

           If T1 Is Nothing AndAlso T2 Is Nothing Then Return True
           If T1 Is Nothing AndAlso Not T2 Is Nothing OrElse Not T1 Is Nothing AndAlso T2 Is Nothing Then Return False
           If T1.EntryPages Is Nothing AndAlso T2.EntryPages Is Nothing Then Return True
           If T1.EntryPages Is Nothing AndAlso Not T2.EntryPages Is Nothing OrElse Not T1.EntryPages Is Nothing AndAlso T2.EntryPages Is Nothing Then Return False

           Dim page As String
           ' Containment is checked in both directions, so order and repeats do not matter: pages
           ' {a, a, b} match {b, a}, but {a, b} does not match {a}.
           For Each page In T1.EntryPages
               If Not T2.EntryPages.Contains(page) Then Return False
           Next

           For Each page In T2.EntryPages
               If Not T1.EntryPages.Contains(page) Then Return False
           Next

           ' The third argument True makes the name test case-insensitive, so "SessionID" and
           ' "sessionid" match.
           If String.Compare(T1.UrlParameterName, T2.UrlParameterName, True) <> 0 Then Return False
           Return True
       End Function
   End Class
