Namespace Statistics
    ''' <summary>
    ''' A StatisticGroup groups a number of related statistics keyed by
    ''' some unique identifier.
    ''' </summary>
    ''' <remarks></remarks>
    Public Class StatisticGroup

        Private _statisticGroupName As String

        ''' <summary>
        ''' Maps each key string to its StatisticKey. A key is added on its first accumulation and
        ''' is never removed by this class.
        ''' </summary>
        Private _statisticGroupTable As New Hashtable

        ''' <summary>
        ''' Constructor.
        ''' </summary>
        ''' <param name="Name">name of the group; used to identify the group
        ''' inside the Statistic Collection</param>
        ''' <remarks>All parameters must be supplied</remarks>
        Public Sub New(ByVal Name As String)
            MyBase.New()
            _statisticGroupName = Name
        End Sub

        ''' <summary>
        ''' Name of the matric group
        ''' </summary>
        ''' <value>read write name of statistic group</value>
        ''' <remarks></remarks>
        Public Property StatisticGroupName() As String
            Get
                Return _statisticGroupName
            End Get
            Set(ByVal Value As String)
                _statisticGroupName = Value
            End Set
        End Property

        ''' <summary>
        ''' PROCEDURE ACCUMULATESTATISTIC
        ''' Accumulates a value for a unique key based on the description supplied
        ''' </summary>
        ''' <param name="Key">unique key (typically date, site, page traffic is pointing at</param>
        ''' <param name="args">array of name/value pair in which statistics are to be accumulated; 
        ''' ie. "sum", 7.5#, "count"(for count by 1 only), "min", 3#, "max", 6#</param>
        ''' <remarks>Can only be supplied in pairs of 2, name followed by value</remarks>
        Public Sub Accumulate(ByVal Key As String, ByVal ParamArray args() As Object)

            'sanity check
            If args IsNot Nothing Then
                'check invalid number of parameters
                Dim Remainder As Integer
                ' An odd number of arguments is rejected before the key is looked up, so a
                ' malformed call leaves the group unchanged.
                System.Math.DivRem(args.GetLength(0), 2, Remainder)
                If Remainder <> 0 Then
                    Throw New Exception("StatisticGroup.Accumulate: Invalid Number of parameters")
                End If
            End If

            'does key exist in our collection, if not, add it
            Dim StatKey As StatisticKey, i As Integer
            Dim StatName As String
            Dim StatValue As Double

            ' Hashtable.Item returns Nothing for a missing key, so this lookup does not throw. The
            ' key is created even when no name/value pairs follow.
            StatKey = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If StatKey Is Nothing Then
                StatKey = New StatisticKey(Key)
                _statisticGroupTable.Item(Key) = StatKey
            End If

            'Add accumulation item to either generic or specific item found
            For i = 0 To args.GetUpperBound(0) Step 2

                'sanity checks
                If IsNumeric(args(i + 1)) = False Then
                    ' Pairs are checked one at a time. When this throws, the pairs before the
                    ' non-numeric value have already been accumulated.
                    Throw New Exception(String.Format("StatisticGroup.Accumulate: Paramater {0} not numeric.", i + 1))
                End If

                StatName = CType(args(i), String)
                ' Any value that passes IsNumeric, numeric strings included, is converted to
                ' Double here.
                StatValue = CType(args(i + 1), Double)

                StatKey.Accumulate(StatName, StatValue)
            Next i

        End Sub

        ''' <summary>
        ''' PROCEDURE ACCUMULATESTATISTIC
        ''' Accumulates a value for a unique key based on the description supplied
        ''' </summary>
        ''' <param name="Key">unique key (typically date, site, page traffic is pointing at</param>
        ''' <param name="SubKeyValue">value of a subkey within Key value</param>
        ''' <param name="args">array of name/value pair in which statistics are to be accumulated; 
        ''' ie. "sum", 7.5#, "count"(for count by 1 only), "min", 3#, "max", 6#</param>
        ''' <remarks>Can only be supplied in pairs of 2, name followed by value</remarks>
        Public Sub AccumulateBySubKey(ByVal Key As String, ByVal SubKeyValue As String, ByVal ParamArray args() As Object)

            'sanity check
            If args IsNot Nothing Then
                'check invalid number of parameters
                Dim Remainder As Integer
                System.Math.DivRem(args.GetLength(0), 2, Remainder)
                If Remainder <> 0 Then
                    Throw New Exception("StatisticGroup.Accumulate: Invalid Number of parameters")
                End If
            End If

            'does key exist in our collection, if not, add it
            Dim StatKey As StatisticKey, i As Integer
            Dim StatName As String
            Dim StatValue As Double

            StatKey = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If StatKey Is Nothing Then
                StatKey = New StatisticKey(Key)
                _statisticGroupTable.Item(Key) = StatKey
            End If

            'Add accumulation item to either generic or specific item found
            For i = 0 To args.GetUpperBound(0) Step 2

                'sanity checks
                If IsNumeric(args(i + 1)) = False Then
                    Throw New Exception(String.Format("StatisticGroup.Accumulate: Paramater {0} not numeric.", i + 1))
                End If

                StatName = CType(args(i), String)
                StatValue = CType(args(i + 1), Double)

                ' Values go only into the sub-key's own statistics. GetSum, GetCount and
                ' GetAverage called without a sub-key do not see them.
                StatKey.Accumulate(StatName, SubKeyValue, StatValue)
            Next i

        End Sub

        ''' <summary>
        ''' PROCEDURE GETAVERAGE
        ''' retrieves the average value for a specific statistic based on the key value and 
        ''' the statistic name.  Checks these values so you don't have to...
        ''' </summary>
        ''' <param name="Key">unique key</param>
        ''' <param name="StatisticName">name of satistic used to accumulate data.</param>
        ''' <returns>
        ''' average of the values contained within the statistic; 0 based on empty key
        ''' </returns>
        ''' <remarks>Returns 0 if the key or statistic name are invalid</remarks>
        Public Function GetAverage(ByVal Key As String, ByVal StatisticName As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetAverage(StatisticName)
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        '''  PROCEDURE GETAVERAGE
        ''' retrieves the average value for a specific statistic based on the key value and 
        ''' the statistic name.  Checks these values so you don't have to...
        ''' </summary>
        ''' <param name="Key">unique key</param>
        ''' <param name="SubKeyValue">value of subkey to retrieve value for</param>
        ''' <param name="StatisticName">name of satistic used to accumulate data.</param>
        ''' <returns>
        ''' average of the values contained within the statistic; 0 based on empty key
        ''' </returns>
        ''' <remarks>Returns 0 if the key or statistic name are invalid</remarks>
        Public Function GetAverage(ByVal Key As String, ByVal SubKeyValue As String, ByVal StatisticName As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetAverage(StatisticName, SubKeyValue)
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        '''  PROCEDURE GETSUM
        ''' retrieves the sum value for a specific statistic based on the key value and 
        ''' the statistic name.  Checks these values so you don't have to...
        ''' </summary>
        ''' <param name="Key">unique key</param>
        ''' <param name="StatisticName">name of satistic used to accumulate data.</param>
        ''' <returns>sum of the values contained within the statistic; 0 based on empty key</returns>
        ''' <remarks>Returns 0 if the key or statistic name are invalid</remarks>
        Public Function GetSum(ByVal Key As String, ByVal StatisticName As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetSum(StatisticName)
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        ''' PROCEDURE GETSUM
        ''' retrieves the sum value for a specific statistic based on the key value and 
        ''' the statistic name.  Checks these values so you don't have to...
        ''' </summary>
        ''' <param name="Key">unique key</param>
        ''' <param name="SubKeyValue">value of subkey statistic sum will be returned for.</param>
        ''' <param name="StatisticName">name of satistic used to accumulate data.</param>
        ''' <returns>sum of the values contained within the statistic; 0 based on empty key</returns>
        ''' <remarks>Returns 0 if the key or statistic name are invalid</remarks>
        Public Function GetSum(ByVal Key As String, ByVal SubKeyValue As String, ByVal StatisticName As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetSum(StatisticName, SubKeyValue)
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        ''' PROCEDURE GETCOUNT
        ''' retrieves the number of observations recorded for the uniquekey based on
        ''' the statistic name
        ''' </summary>
        ''' <param name="Key">key in which statistic was accumulated</param>
        ''' <param name="StatisticName">name of statistic</param>
        ''' <returns>number of observations contained within the statistic</returns>
        ''' <remarks>Returns 0 if the key or statistic name is invalid</remarks>
        Public Function GetCount(ByVal Key As String, ByVal StatisticName As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetCount(StatisticName)
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        ''' PROCEDURE GETCOUNT
        ''' retrieves the number of observations recorded for the uniquekey based on
        ''' the statistic name
        ''' </summary>
        ''' <param name="Key">key in which the statistic was accumulated</param>
        ''' <param name="SubKeyValue">value of subkey for which count is needed</param>
        ''' <param name="StatisticName">name of statistic</param>
        ''' <returns>number of observations contained within the statistic for the subkey value</returns>
        ''' <remarks>Returns 0 if the key or statistic name is invalid</remarks>
        Public Function GetCount(ByVal Key As String, ByVal SubKeyValue As String, ByVal StatisticName As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetCount(StatisticName, SubKeyValue)
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        ''' for a given key, retrieves the number of subkeys that are stored by that key
        '''</summary>
        ''' <param name="Key">the unique key</param>
        ''' <returns>number of sub keys contained within the unique key</returns>
        ''' <remarks>returns 0 if the key is invalid</remarks>
        Public Function GetSubKeyCount(ByVal Key As String) As Double
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetSubKeyCount
            Else
                Return 0.0#
            End If
        End Function

        ''' <summary>
        ''' retrieve all unique keys inside the StatisticGroup , as an array
        ''' </summary>
        ''' <returns>all keys contained within the collection</returns>
        ''' <remarks></remarks>
        Public Function GetUniqueKeys() As String()

            ' With an empty table the upper bound is -1, which gives a zero-length array. The
            ' order follows Hashtable enumeration, not insertion.
            Dim All(_statisticGroupTable.Keys.Count - 1) As String, i As Integer, key As String

            For Each key In _statisticGroupTable.Keys
                All(i) = key
                i += 1
            Next

            Return All

        End Function

        ''' <summary>
        ''' retrieve all unique keys inside a unique key, as an array
        ''' </summary>
        ''' <returns>all keys contained within the collection; null if the key is not found</returns>
        ''' <remarks></remarks>
        Public Function GetUniqueSubKeys(ByVal Key As String) As String()

            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                ' An unknown key gives Nothing, while a known key without sub-keys gives an empty
                ' array. Callers must test for both.
                Return item.GetUniqueSubKeys
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' PROCEDURE GETALLKEYS
        ''' Returns all keys in the given statistic group
        ''' This method should only be used in the case where the function's
        ''' performance is very important.  Else, GetTopNKeys and 
        ''' GetTopKeysGreaterThanMinPercentOfTotal should be used.
        ''' </summary>
        ''' <returns>returns a Hashtable containing all of the statisticKeys (which hold all the data)
        ''' for an entire group</returns>
        ''' <remarks></remarks>
        Public Function GetAllKeys() As Hashtable
            ' This returns the live table itself, so changes made by the caller change this group.
            ' Adding a new key while a caller enumerates it makes the enumerator throw.
            Return _statisticGroupTable
        End Function

        ''' <summary>
        ''' PROCEDURE GETALLSUBKEYS
        ''' Returns an array of all subkeys for the given key
        ''' </summary>
        ''' <param name="Key">key in which subkeys will be returned</param>
        ''' <returns>returns an array containing all of the subkeys
        ''' for a given statisticKey, given the key name.</returns>
        ''' <remarks>This method is costly performance wise.
        ''' </remarks>
        Public Function GetAllSubKeys(ByVal Key As String) As StatisticKey()
            Dim item As StatisticKey
            item = CType(_statisticGroupTable.Item(Key), StatisticKey)
            If item IsNot Nothing Then
                Return item.GetAllSubKeys
            Else
                ' An unknown key gives Nothing rather than an empty array.
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Records each key's current number of sub-keys as one more value of StatisticName on that
        ''' key. Example: a key with 3 sub-keys receives the value 3. Running this twice feeds 3 in
        ''' a second time rather than replacing the first.
        ''' </summary>
        Public Sub CreateStatisticFromSubKeyValues( _
            ByVal StatisticName As String _
            )
            Dim key As StatisticKey
            Dim keyName As String

            For Each keyName In _statisticGroupTable.Keys
                key = CType(_statisticGroupTable.Item(keyName), StatisticKey)
                If key IsNot Nothing Then
                    ' This writes into each key's own statistics, never into the table being
                    ' enumerated. Adding to that table here would make the For Each throw.
                    key.Accumulate(StatisticName, key.GetSubKeyCount)
                End If
            Next
        End Sub


    End Class
End Namespace
