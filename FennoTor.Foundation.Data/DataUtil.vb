' Converts values going into and coming out of SqlClient parameters and result columns. On the way
' in, a Nothing string becomes DBNull; on the way out, DBNull or Nothing becomes Integer.MinValue,
' Date.MinValue, or an empty string or Nothing rather than throwing.
Imports System.Data.SqlClient

Public Class DataUtil
  ''' <summary>
  ''' Only the String overload checks for Nothing, because Integer and Date are value types and can
  ''' never be Nothing.
  ''' </summary>
  Public Shared Sub SetSafeValue(ByRef param As SqlParameter, ByVal Value As String)
    If (Value Is Nothing) Then
      param.Value = Convert.DBNull
    Else
      param.Value = Value
    End If
  End Sub

  Public Shared Sub SetSafeValue(ByRef param As SqlParameter, ByVal Value As Integer)
    param.Value = Value
  End Sub

  Public Shared Sub SetSafeValue(ByRef param As SqlParameter, ByVal Value As Date)
    param.Value = Value
  End Sub

  Public Shared Sub SetSafeNullValue(ByRef param As SqlParameter)
    param.Value = Convert.DBNull
  End Sub

  Public Shared Function GetSafeInteger(ByVal value As Object) As Integer
    ' A stored Integer.MinValue reads back the same as a missing value.
    If value Is Nothing OrElse value Is Convert.DBNull Then
      Return Integer.MinValue
    End If

    ' CInt rounds fractional numbers to even, so 2.5 gives 2, and it throws for text that isn't
    ' numeric.
    Return CInt(value)
  End Function

  Public Shared Function GetSafeString(ByVal value As Object, ByVal NothingAsEmptyString As Boolean) As String
    If value Is Nothing OrElse value Is Convert.DBNull Then
      If (NothingAsEmptyString = True) Then
        Return String.Empty
      Else
        Return Nothing
      End If
    End If

    Return CStr(value)
  End Function

  Public Shared Function GetSafeString(ByVal value As Object) As String
    ' Missing values become String.Empty here, never Nothing.
    Return GetSafeString(value, True)
  End Function

  Public Shared Function GetSafeDate(ByVal value As Object) As Date
    If value Is Nothing OrElse value Is Convert.DBNull Then
      Return Date.MinValue
    End If

    Return CDate(value)
  End Function

End Class
