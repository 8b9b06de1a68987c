Namespace Analysis.EntityItems

	''' <summary>
	''' Single server entry.
	''' </summary>
	Public Class Server
		Inherits DataEntityItem

		Private _serverName As String
		''' <summary>
		''' Created up front because GetServerKeyValue reads its Address. Assigning Nothing to
		''' ServerIpAddress makes GetKeyValue throw.
		''' </summary>
		Private _serverIpAddress As New Types.IPAddress
		''' <summary>
		''' The counters are ULong, so they can never hold a negative value.
		''' </summary>
		Private _numberOfHits As ULong
		Private _inboundBytes As ULong
		Private _outboundBytes As ULong
		Private _processingTimeSeconds As Double

		Public Property ServerName() As String
			Get
				Return Me._serverName
			End Get

			Set(ByVal Value As String)
				Me._serverName = Value
			End Set
		End Property

		Public Property ServerIpAddress() As Types.IPAddress
			Get
				Return Me._serverIpAddress
			End Get

			Set(ByVal Value As Types.IPAddress)
				Me._serverIpAddress = Value
			End Set
		End Property

		Public Property NumberOfHits() As ULong
			Get
				Return Me._numberOfHits
			End Get

			Set(ByVal Value As ULong)
				Me._numberOfHits = Value
			End Set
		End Property

		Public Property InboundBytes() As ULong
			Get
				Return Me._inboundBytes
			End Get

			Set(ByVal Value As ULong)
				Me._inboundBytes = Value
			End Set
		End Property

		Public Property OutboundBytes() As ULong
			Get
				Return Me._outboundBytes
			End Get

			Set(ByVal Value As ULong)
				Me._outboundBytes = Value
			End Set
		End Property

		Public Property ProcessingTime() As Double
			Get
				Return Me._processingTimeSeconds
			End Get

			Set(ByVal Value As Double)
				Me._processingTimeSeconds = Value
			End Set
		End Property

		''' <summary>
		''' The key joins the name and the address, so two servers with the same name but different
		''' addresses get different keys.
		''' </summary>
		Public Overrides Function GetKeyValue() As String
			Return Me.GetServerKeyValue
		End Function

		''' <summary>
		''' The name is upper-cased before matching, so the match is case-insensitive. A Nothing or
		''' unknown name returns Nothing.
		''' </summary>
		Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object

			If FieldName IsNot Nothing Then
				Select Case FieldName.ToUpper
					Case "ServerName".ToUpper
						Return Me.ServerName
					Case "NumberOfHits".ToUpper
						Return Me.NumberOfHits
					Case "ServerIpAddress".ToUpper
						' Returns the IPAddress object itself, not the Address string that is used
						' in the key.
						Return Me.ServerIpAddress
					Case "InboundBytes".ToUpper
						Return Me.InboundBytes
					Case "OutboundBytes".ToUpper
						Return Me.OutboundBytes
					Case "ProcessingTime".ToUpper
						Return Me.ProcessingTime
				End Select
			End If

			Return Nothing

		End Function

		Private Function GetServerKeyValue() As String
			' Reads the fields directly, so the result matches what the Shared overload gives for
			' the same name and address.
			Return Server.GetServerKeyValue(Me._serverName, Me._serverIpAddress.Address)
		End Function

		Public Shared Function GetServerKeyValue(ByVal ServerName As String, ByVal IpAddress As String) As String
			Return String.Format("{0} ({1})", ServerName, IpAddress)
		End Function

	End Class

End Namespace
