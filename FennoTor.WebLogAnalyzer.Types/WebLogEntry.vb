' Represents one request from a web server log, with its addresses, method, URI stem and query,
' status, byte counts, timing, agent, cookies and referrer. The constructor gives every
' reference-typed field an empty or neutral value, so a fresh entry holds no Nothing fields.
' Assigning UriQuery splits the query into a name/value table. The case-tolerant lookups read that
' table, and both GetFieldValue overloads use them to turn a chosen search or comparison field
' into the string used for matching.
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

Public Class WebLogEntry
	Public EntryDate As Date
	Public ClientIPAddress As IPAddress

	Public AuthenticatedUserName As String
	Public ServerIPAddress As IPAddress
	Public Method As Enumerations.RequestMethod
	Public UriStem As String

	Public Status As HttpRequestStatus
	Public SourceClientBytes As Int32
	Public ClientToServerBytes As Int32
	Public TimeTaken As Int32
	Public HttpVersion As String
	Public Host As String
	Public UserAgent As String
	Public Cookies As Hashtable
	Public Referrer As String

	Public OperatingSystem As String
	Public BrowserTypeVersion As String
	Public ServerPort As String
	Public SubStatus As String
	Public Win32Status As String
	Public ServerSiteName As String
	Public ServerComputerName As String

	Public FileType As FileTypeEnum

	Private _uriQuery As String
	Private _uriQueryValues As Hashtable

	''' <summary>
	''' Shared by every new entry, so all unset entries refer to one and the same status object.
	''' </summary>
	Private Shared DEFAULT_HTTP_REQUEST_STATUS As New HttpRequestStatus(999)
	''' <summary>
	''' Shared like the status above: fresh entries all point to this single address object.
	''' </summary>
	Private Shared EMPTY_IP_ADDRESS As New IPAddress("0.0.0.0")

	Public ReadOnly Property UriQueryValues() As Hashtable
		Get
			Return _uriQueryValues
		End Get
	End Property

	''' <summary>
	''' Setting the query also parses it into _uriQueryValues, so the two stay in step only when
	''' changes go through this property.
	''' </summary>
	Public Property UriQuery() As String
		Get
			Return _uriQuery
		End Get
		Set(ByVal Value As String)
			_uriQuery = Value
			SetUriQueryValues(Value)
		End Set
	End Property

	Public ReadOnly Property ObjectName() As String
		Get
			Return GetObjectName(UriStem)
		End Get
	End Property

	''' <summary>
	''' This is an exact-case lookup that gives Nothing for an absent key. Use GetUriQueryValue for
	''' case-insensitive matching.
	''' </summary>
	Default Public ReadOnly Property UriQueryValue(ByVal Key As String) As String
		Get
			Return CType(_uriQueryValues(Key), String)
		End Get
	End Property

	Public Sub New()

		Me.EntryDate = DateTime.MinValue
		Me.ClientIPAddress = EMPTY_IP_ADDRESS
		Me.AuthenticatedUserName = String.Empty
		Me.ServerIPAddress = EMPTY_IP_ADDRESS
		Me.Method = Enumerations.RequestMethod.UNDEFINED
		Me.UriStem = String.Empty
		Me.Status = DEFAULT_HTTP_REQUEST_STATUS
		Me.SourceClientBytes = 0
		Me.ClientToServerBytes = 0
		Me.TimeTaken = 0
		Me.HttpVersion = String.Empty
		Me.Host = String.Empty
		Me.UserAgent = String.Empty
		Me.Cookies = New Hashtable
		Me.Referrer = String.Empty
		Me.OperatingSystem = String.Empty
		Me.BrowserTypeVersion = String.Empty
		Me.ServerPort = String.Empty
		Me.SubStatus = String.Empty
		Me.Win32Status = String.Empty
		Me.ServerSiteName = String.Empty
		Me.ServerComputerName = String.Empty
		_uriQuery = String.Empty
		_uriQueryValues = New Hashtable
	End Sub

	Public Sub Parse(ByVal s As String)
	End Sub

	''' <summary>
	''' Tries an exact key first, then scans for a case-insensitive match and returns the first one
	''' found in hashtable order. It returns Nothing when no key matches.
	''' </summary>
	Public Function GetCookieValue(ByVal CookieName As String) As String
		Dim Result As String
		Result = CType(Me.Cookies(CookieName), String)
		If Result IsNot Nothing Then Return Result
		For Each S As String In Cookies.Keys
			If String.Compare(CookieName, S, True) = 0 Then Return CType(Me.Cookies(S), String)
		Next
		Return Nothing
	End Function

	Public Function GetUriQueryValue(ByVal ParameterName As String) As String
		Dim Result As String
		Result = CType(UriQueryValues(ParameterName), String)
		If Result IsNot Nothing Then Return Result
		For Each S As String In UriQueryValues.Keys
			If String.Compare(ParameterName, S, True) = 0 Then Return CType(Me.UriQueryValues(S), String)
		Next
		Return Nothing
	End Function

	''' <summary>
	''' Maps a search field type to the entry's matching value. Types not listed leave Result as
	''' Nothing, which becomes String.Empty when EmptyStringIfNothing is set.
	''' </summary>
	Public Function GetFieldValue(ByVal Field As FieldIdentification, ByVal EmptyStringIfNothing As Boolean) As String
		Dim Result As String = Nothing
		Select Case Field.FieldType
			Case Enumerations.SearchDataItem.Cookie
				Result = GetCookieValue(Field.KeyValue)
			Case Enumerations.SearchDataItem.IP_Address
				Result = Me.ClientIPAddress.Address
			Case Enumerations.SearchDataItem.URL_Parameter
				Result = GetUriQueryValue(Field.KeyValue)
			Case Enumerations.SearchDataItem.Hit_Date
				Result = Me.EntryDate.ToShortDateString
			Case Enumerations.SearchDataItem.Object_Name
				Result = GetObjectName(UriStem)
		End Select
		If Result Is Nothing AndAlso EmptyStringIfNothing Then Return String.Empty
		Return Result
	End Function

	''' <summary>
	''' Works like the overload above for comparison fields. It also covers the URI stem, the status
	''' code as digits, and the method as its enum member name, for example "GET" if such a member
	''' exists.
	''' </summary>
	Public Function GetFieldValue(ByVal Field As ValueSelection, ByVal EmptyStringIfNothing As Boolean) As String
		Dim Result As String = Nothing
		Select Case Field.ValueField
			Case Enumerations.ComparisonDataItem.Cookie
				Result = GetCookieValue(Field.KeyValue)
			Case Enumerations.ComparisonDataItem.Client_IP_Address
				Result = Me.ClientIPAddress.Address
			Case Enumerations.ComparisonDataItem.URL_Parameter
				Result = GetUriQueryValue(Field.KeyValue)
			Case Enumerations.ComparisonDataItem.Hit_Date
				Result = Me.EntryDate.ToShortDateString
			Case Enumerations.ComparisonDataItem.URI_Stem
				Result = Me.UriStem
			Case Enumerations.ComparisonDataItem.Object_Name
				Result = Me.ObjectName
			Case Enumerations.ComparisonDataItem.HTTP_Request_Status
				Result = Me.Status.Code.ToString
			Case Enumerations.ComparisonDataItem.HTTP_Request_Method
				Result = System.Enum.GetName(GetType(Enumerations.RequestMethod), Me.Method)
		End Select
		If Result Is Nothing AndAlso EmptyStringIfNothing Then Return String.Empty
		Return Result
	End Function

	''' <summary>
	''' "a=1&amp;b=2&amp;c&amp;d=1=2" stores a:1 and b:2. "c" splits into one part and "d=1=2" into
	''' three, so both are skipped. A repeated name keeps its later value.
	''' </summary>
	Private Sub SetUriQueryValues(ByVal Values As String)
		If Values Is Nothing Then Exit Sub
		Dim nameValue As String()
		For Each S As String In Values.Split("&"c)
			nameValue = S.Split("="c)
			If Not nameValue Is Nothing AndAlso nameValue.GetLength(0) = 2 Then _uriQueryValues(nameValue(0)) = nameValue(1)
		Next
	End Sub

	''' <summary>
	''' "/dir/page.aspx" gives "page.aspx" and "/dir/" gives an empty string. A value with no slash,
	''' or Nothing, is returned unchanged. Trimming happens only after the slash check, so a value
	''' with a slash comes back without surrounding spaces.
	''' </summary>
	Private Function GetObjectName(ByVal Uri As String) As String
		GetObjectName = Uri
		If Uri Is Nothing OrElse Uri.IndexOf("/") <= -1 Then Exit Function
		Uri = Uri.Trim
		Dim lastSlash As Int32 = Uri.LastIndexOf("/"c)
		If lastSlash < Uri.Length - 1 Then
			Return Uri.Substring(lastSlash + 1)
		Else
			Return String.Empty
		End If
	End Function

End Class
