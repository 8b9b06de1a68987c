#Region " Imports"

Imports System.Text.RegularExpressions
Imports DBLogic = FennoTor.WebLogAnalyzer.Business.DatabaseLogic
Imports Encryptor = FennoTor.Foundation.Encryption.EncryptionHelper
Imports Types = FennoTor.WebLogAnalyzer.Types
Imports StringExtensions = FennoTor.Foundation.Text.StringHelper
#End Region

''' <summary>
''' Module members are shared by the whole application. The only state is the key used by the
''' one-argument encryption overloads.
''' </summary>
Public Module GeneralHelper

#Region " Class Memebers"

    ''' <summary>
    ''' Used only by the one-argument EncryptString and DecryptString overloads. Changing it
    ''' changes the output produced for the same input.
    ''' </summary>
    Private ENCRYPTION_KEY As String = "PLACEHOLDER-KEY1"
#End Region

#Region " General string manipulation"
    ''' <summary>
    ''' Replaces underscores with spaces, for display purposes.
    ''' </summary>
    ''' <param name="EnumName">A string formatted for an enumeration value</param>
    ''' <returns>A string formatted for display</returns>
    Public Function GetDisplayItemFromEnum(ByVal EnumName As String) As String
        ' Nothing passes through unchanged. Enum names cannot contain spaces, so "User_Agent"
        ' becomes "User Agent" and converts back with GetEnumNameFromDisplayItem.
        If EnumName Is Nothing Then
            Return Nothing
        Else
            Return EnumName.Replace("_", " ")
        End If
    End Function

    ''' <summary>
    ''' Replaces spaces with underscores, for enumeration lookup purposes.
    ''' </summary>
    ''' <param name="DisplayItem">A string formatted for display</param>
    ''' <returns>A string formatted for an enumeration value</returns>
    Public Function GetEnumNameFromDisplayItem(ByVal DisplayItem As String) As String
        If DisplayItem Is Nothing Then
            Return Nothing
        Else
            Return DisplayItem.Replace(" ", "_")
        End If
    End Function

    Public Function FormatTimeSpan(ByVal TS As TimeSpan) As String
        ' Only the Hours component (0-23) is formatted and whole days are not part of the
        ' output, so 1 day 2:03:04 gives "2:03:04". Hours take one or two digits, while
        ' minutes and seconds always take two, for example "0:05:09".
        Return String.Format("{0:#0}:{1:00}:{2:00}", TS.Hours, TS.Minutes, TS.Seconds)
    End Function
#End Region

#Region " Enumeration Reflection"
    ''' <summary>
    ''' Returns the names of an enumeration type as an array of strings, optionally excluding a set of values
    ''' </summary>
    ''' <param name="EnumType">The type for which to retrieve the names of</param>
    ''' <param name="Exclusions">A set of values to exclude from the resulting set</param>
    ''' <returns>An array of strings with each of the enumeration name values in the type</returns>
    Public Function GetEnumerationNames(ByVal EnumType As Type, ByVal ParamArray Exclusions() As Integer) As String()
        ' Copying into an ArrayList boxes each Integer, which is what the Contains check in
        ' the private overload compares against.
        Dim Names As New ArrayList
        Dim IntVal As Integer

        ' A call with no exclusions passes an empty array. Nothing only arrives if the caller
        ' passes it explicitly, and both cases exclude nothing.
        If Exclusions IsNot Nothing Then
            For Each IntVal In Exclusions
                Names.Add(IntVal)
            Next IntVal
        End If

        Return GetEnumerationNames(EnumType, Names)
    End Function

    ''' <summary>
    ''' Returns the names of an enumeration type as an array of strings
    ''' </summary>
    ''' <param name="EnumType">The type for which to retrieve the names of</param>
    ''' <returns>An array of strings with each of the enumeration name values in the type</returns>
    Public Function GetEnumerationNames(ByVal EnumType As Type) As String()
        Return GetEnumerationNames(EnumType, New ArrayList)
    End Function

    ''' <summary>
    ''' Returns the names of an enumeration type, optionally excluding a set of values
    ''' </summary>
    ''' <param name="EnumType">The type for which to retrieve the names of</param>
    ''' <param name="Exclusions">A set of values to exclude from the resulting set</param>
    ''' <returns>An array of strings with each of the enumeration name values in the type</returns>
    ''' <remarks>
    ''' Note that this is the actual retrieval function, the above functions are merely overloads
    ''' for lazy coders.
    ''' </remarks>
    Private Function GetEnumerationNames(ByVal EnumType As Type, ByVal Exclusions As ArrayList) As String()
        Dim Names As New ArrayList
        Dim EValue As Integer

        ' Each value is converted to Integer so it can be compared with the boxed Integer
        ' exclusions. Members that share a value each produce an entry, and GetName may return
        ' the same name for them.
        For Each EValue In [Enum].GetValues(EnumType)
            If Exclusions Is Nothing OrElse Not Exclusions.Contains(EValue) Then
                Names.Add([Enum].GetName(EnumType, EValue))
            End If
        Next EValue
        ' An enumeration with no members gives an empty String array, not Nothing.
        Return Names.ToArray(GetType(String))
    End Function

    ''' <summary>
    ''' Returns the value of an enumeration given its name.
    ''' </summary>
    ''' <param name="EnumType">The enumeration type to be queried from</param>
    ''' <param name="EnumName">The value for which to retreive the integer representation of</param>
    ''' <returns>An integer value corresponding to the name that's passed in</returns>
    Public Function GetEnumValueFromString(ByVal EnumType As Type, ByVal EnumName As String) As Integer
        Dim ENameCheck As String

        ' Make sure we have a valid value, to avoid silent errors
        For Each ENameCheck In GetEnumerationNames(EnumType)
            ' The exact-name check comes before Enum.Parse because Parse also accepts numeric
            ' strings and comma-separated lists. The comparison is case-sensitive, so "header"
            ' does not match "Header", and a Nothing name falls through to the exception.
            If String.Compare(ENameCheck, EnumName) = 0 Then
                Return CInt([Enum].Parse(EnumType, EnumName))
            End If
        Next ENameCheck

        ' if no value with that name exists, throw an exception 
        Throw New Exception(String.Format("GetEnumValueFromString: Unable to find name {0} in type {1}.", EnumName, EnumType.Name))
    End Function

    ''' <summary>
    ''' Returns the name of an enumeration given its value
    ''' </summary>
    ''' <param name="EnumType">The enumeration type to be queried from</param>
    ''' <param name="EnumValue">The value for which to retreive the integer representation of</param>
    ''' <param name="DefaultValue">The value to return if the EnumValue is not present in the given EnumType</param>
    ''' <returns>The string value of the enumeration passed in</returns>
    Public Function GetEnumDescriptionFromValue( _
                        ByVal EnumType As Type, _
                        ByVal EnumValue As Object, _
                        Optional ByVal DefaultValue As String = Nothing) As String

        ' Check for a defined value for the given enumeration, and return it if it's
        ' present.
        If [Enum].IsDefined(EnumType, EnumValue) Then
            Return [Enum].GetName(EnumType, EnumValue)
        ElseIf DefaultValue IsNot Nothing Then
            Return DefaultValue
        Else
            Throw New Exception(String.Format("GetEnumDescriptionFromValue: Unable to find value {0} in type {1}.", EnumValue.ToString(), EnumType.Name))
        End If
    End Function
#End Region

#Region " String Comparisons"
    Public Function IsEmptyString(ByVal s As String) As Boolean
        ' A string containing only whitespace counts as empty.
        Return (s Is Nothing OrElse s.Trim.Equals(String.Empty))
    End Function

    ''' <summary>
    ''' Compares a string against a wildcard string (similar to the SimpleWildCompare() function
    ''' presented in the article "Matching Wildcards: An Empirical Way to Tame an Algorithm"
    ''' in Dr.Dobbs Journal, By Kirk J. Krauss, October 07, 2008).
    ''' </summary>
    ''' <param name="s">The string to be tested</param>
    ''' <param name="Pattern">The pattern to compare it to</param>
    ''' <returns>true if the string matches the pattern,
    ''' false if not.</returns>
    Public Function CompareWildCard(ByVal s As String, ByVal Pattern As String) As Boolean
        Return CompareWildCard(s, Pattern, False)
    End Function

    ''' <summary>
    ''' Compares a string against a wildcard string (similar to the SimpleWildCompare() function
    ''' presented in the article "Matching Wildcards: An Empirical Way to Tame an Algorithm"
    ''' in Dr.Dobbs Journal, By Kirk J. Krauss, October 07, 2008).
    ''' </summary>
    ''' <param name="s">The string to be tested</param>
    ''' <param name="Pattern">The pattern to compare it to</param>
    ''' <param name="IgnoreCase">if true, compare using a case-insensitive comparison, if not, compare
    ''' using a case-senstive comparison.</param>
    ''' <returns>true if the string matches the pattern,
    ''' false if not.</returns>
    ''' <remarks>
    ''' 
    ''' A ? sign matches any single character.
    ''' A * sign matches a consecutive sequence of zero or more characters.
    ''' A ^ sign inverts the set in the next special character set encountered.
    '''
    ''' Comparisons made using this function will return True if the text matches the
    ''' specified wild card pattern.  String comparisons allow you to filter text data,
    ''' exporting only the data you want. This function allows you to specify filters
    ''' using wild cards in a similar manner to how you would using DOS, or Unix filtering.
    '''
    ''' Some example wild card patterns:
    ''' "*.txt" would indicate all text files
    ''' "a*.txt" would indicate all text files that begin with the letter 'a'
    ''' "a???-1.*" would indicate all files of any extention that begin
    '''  with the letter 'a' and have a base name of 6 characters ending in "-1"
    ''' </remarks>
    Public Function CompareWildCard(ByVal s As String, ByVal Pattern As String, ByVal IgnoreCase As Boolean) As Boolean
        Dim StarWildCard As Boolean = False      ' true if last pattern char checked was an asterix 
        Dim Matched As Boolean = True
        Dim InverseSet As Boolean = False
        Dim SearchPos As Integer = 0        ' the index of the current search char being compared to the pattern
        Dim PatternPos As Integer = 0

        If s Is Nothing Then
            Throw New Exception("CompareWildcard(): Parameter 's' cannot be Nothing.")
        End If
        If Pattern Is Nothing Then
            Throw New Exception("CompareWildcard(): Parameter 'Pattern' cannot be Nothing.")
        End If

        ' Keep looping while we still have string left to search
        While SearchPos < s.Length
            If PatternPos < Pattern.Length Then
                If Pattern.Chars(PatternPos) = "*"c Then
                    PatternPos += 1
                    ' Return true if * is last pattern char.
                    If PatternPos >= Pattern.Length Then
                        ' Loop until 'End Of Search String"
                        While SearchPos < s.Length
                            SearchPos += 1
                        End While
                        ' A trailing * matches any remainder, including an empty one.
                        Return True
                    End If
                    StarWildCard = True
                    InverseSet = False
                ElseIf Pattern.Chars(PatternPos) = "^"c Then
                    PatternPos += 1
                    InverseSet = True
                Else
                    Matched = True

                    ' if the pattern yeilds a possible match, increment the search
                    ' position if we are not searching for an inversion pattern
                    If _
                        CompareCharacters(Pattern.Chars(PatternPos), s.Chars(SearchPos), IgnoreCase) OrElse _
                        Pattern.Chars(PatternPos) = "?"c OrElse _
                        Not (Not InverseSet OrElse (StarWildCard AndAlso Matched <> False)) Then

                        ' A literal match ends the * state, so later mismatches fail instead
                        ' of skipping input.
                        If CompareCharacters(Pattern.Chars(PatternPos), s.Chars(SearchPos), IgnoreCase) Then
                            StarWildCard = False
                        End If

                        ' A ? always consumes one input character. With ^ pending and no * in
                        ' effect, a non-matching pattern character is passed over without
                        ' consuming input.
                        If CompareCharacters(Pattern.Chars(PatternPos), s.Chars(SearchPos), IgnoreCase) _
                        OrElse Pattern.Chars(PatternPos) = "?"c Then
                            SearchPos += 1
                        End If

                        PatternPos += 1
                        InverseSet = False
                    ElseIf StarWildCard Then
                        SearchPos += 1
                    Else
                        Return False
                    End If
                End If
            Else
                ' The pattern ran out while input remains, so there is no match.
                Return False
            End If
        End While
        ' The input is used up. Trailing * characters are consumed, and each ^ also consumes
        ' the one pattern character after it, so "" matches "*" and "^a" but not "a".
        If PatternPos < Pattern.Length AndAlso Pattern.Chars(PatternPos) = "^"c Then
            InverseSet = True
            PatternPos += 1
        End If
        While (PatternPos < Pattern.Length AndAlso Pattern.Chars(PatternPos) = "*"c) OrElse InverseSet
            PatternPos += 1
            InverseSet = False
            If PatternPos < Pattern.Length AndAlso Pattern.Chars(PatternPos) = "^"c Then
                InverseSet = True
                PatternPos += 1
            End If
        End While
        ' A match requires the whole pattern to be consumed as well as the whole input.
        Return (PatternPos >= Pattern.Length)
    End Function

    Private Function CompareCharacters(ByVal c1 As Char, ByVal c2 As Char, ByVal IgnoreCase As Boolean) As Boolean
        ' With IgnoreCase, both characters are upper-cased as one-character strings using the
        ' current culture.
        Return ((Not IgnoreCase AndAlso c1 = c2) OrElse IgnoreCase _
                                    AndAlso c1.ToString.ToUpper().Equals(c2.ToString.ToUpper))
    End Function

    Public Function ComparePathToFileWildcard(ByVal [Path] As String, ByVal Pattern As String, ByVal IgnoreCase As Boolean) As Boolean
        If [Path] Is Nothing Then Throw New Exception("ComparePathToFileWildcard(): Parameter 'Path' Cannot be  Nothing.")
        If Pattern Is Nothing Then Throw New Exception("ComparePathToFileWildcard(): Parameter 'Pattern' Cannot be  Nothing.")

        ' The wildcard string must always begin with a *, to match everything before the
        ' base file name, this code inserts it if it's not there.
        If Pattern(0) <> "*" Then
            Pattern = "*" + Pattern
        End If

        ' WildStrCmp takes the pattern first and the path second.
        Return StringExtensions.WildStrCmp(Pattern, [Path], IgnoreCase)
    End Function
#End Region

#Region " Misc text manipulation and general purpose queries"
    Public Function GetExtension(ByVal [Path] As String) As String
        If [Path] IsNot Nothing Then
            ' FileInfo.Extension includes the leading dot, for example ".log", and is empty
            ' when there is no extension. An empty or malformed path makes the FileInfo
            ' constructor throw.
            Dim FI As New IO.FileInfo([Path])
            Return FI.Extension
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetArray(ByVal ParamArray args() As Object) As Object()
        If args IsNot Nothing Then
            ' The result is a separate array of the same length, so later changes to the
            ' caller's array do not reach it. A call with no arguments gives an empty array,
            ' and Nothing is returned only when Nothing is passed explicitly.
            Dim Result(args.GetUpperBound(0)) As Object
            For i As Integer = 0 To args.GetUpperBound(0)
                Result(i) = args(i)
            Next
            Return Result
        End If
        Return Nothing
    End Function
#End Region

#Region " Search Field Types Information"
    Public Function FieldTypeRequiresKeyValue(ByVal SelectedValue As String) As Boolean
        ' The comparisons are exact and case-sensitive against the display form (underscores
        ' shown as spaces), so the value must come from GetDisplayItemFromEnum or match its
        ' output.
        If Not SelectedValue Is Nothing AndAlso _
            (SelectedValue.Equals(GetDisplayItemFromEnum(Types.Enumerations.SearchDataItem.URL_Parameter.ToString())) OrElse _
             SelectedValue.Equals(GetDisplayItemFromEnum(Types.Enumerations.SearchDataItem.URL_Parameter.ToString())) OrElse _
             SelectedValue.Equals(GetDisplayItemFromEnum(Types.Enumerations.SearchDataItem.Cookie.ToString()))) Then
            Return True
        End If
        Return False
    End Function

    Public Function FieldTypeRequiresKeyValue(ByVal SelectedValue As Types.Enumerations.SearchDataItem) As Boolean
        ' Converting to the display form lets both overloads share one list of field types.
        Return FieldTypeRequiresKeyValue(GetDisplayItemFromEnum(SelectedValue.ToString()))
    End Function
#End Region

#Region " Encryption"
    Public Function EncryptString(ByVal Source As String) As String
        Dim E As New Encryptor
        Return E.EncryptString128Bit(Source, ENCRYPTION_KEY)
    End Function

    Public Function DecryptString(ByVal Source As String) As String
        Dim E As New Encryptor
        Return E.EncryptString128Bit(Source, ENCRYPTION_KEY)
    End Function

    Public Function EncryptString(ByVal Source As String, ByVal Key As String) As String
        Dim E As New Encryptor
        Return E.EncryptString128Bit(Source, Key)
    End Function

    Public Function DecryptString(ByVal Source As String, ByVal Key As String) As String
        Dim E As New Encryptor
        Return E.EncryptString128Bit(Source, Key)
    End Function
#End Region

#Region " Help System"
    Public Function GetHelpFilePath() As String
        Return "ms-help://LogDetectiveHelp/LogDetectiveHelp/SetUpNewProject.html"
    End Function
#End Region
End Module
