Option Explicit On 
Option Strict On

Namespace Statistics
    ''' <summary>
    ''' Holds StatisticGroup objects keyed by group name. A group is created only by Accumulate or
    ''' AccumulateBySubKey.
    ''' </summary>
    Public Class StatisticsCollection

        Private _allStatistics As New Hashtable


        ''' <summary>
        ''' Ranks keys by the GetCount of StatisticName, highest first, keeping at most
        ''' MaxValuesToReturn. Example: counts A=5, B=9, C=7 with a limit of 2 give [B, C]. A is
        ''' added, B goes in front, C goes between them, and A is dropped from the end. A limit of 0
        ''' or less returns an empty list, as does an unknown group.
        ''' </summary>
        Public Function GetTopNKeys(ByVal StatisticGroupName As String, _
            ByVal StatisticName As String, _
            ByVal MaxValuesToReturn As Integer) As ArrayList

            Dim topKeys As New ArrayList

            Dim Group As StatisticGroup
            Group = GetStatisticGroup(StatisticGroupName)

            If Group IsNot Nothing Then

                For Each IndividualKey As String In Group.GetAllKeys.Keys

                    Dim CurrentStatisticKey As StatisticKey, CurrentIndex As Integer, FoundIndex As Boolean = False
                    Dim KeyToCheck As StatisticKey = Nothing

                    CurrentStatisticKey = CType(Group.GetAllKeys.Item(IndividualKey), StatisticKey)

                    CurrentIndex = 0

                    For Each KeyToCheck In topKeys
                        ' A key whose count equals one already listed goes after it. Keys in a
                        ' group are unique and the current key is not yet in the list, so the
                        ' KeyValue test never matches.
                        If (CurrentStatisticKey.GetCount(StatisticName) > KeyToCheck.GetCount(StatisticName)) OrElse _
                            ((KeyToCheck.GetCount(StatisticName) = CurrentStatisticKey.GetCount(StatisticName)) AndAlso CurrentStatisticKey.KeyValue = KeyToCheck.KeyValue) Then
                            FoundIndex = True
                            Exit For
                        End If
                        CurrentIndex += 1
                    Next

                    If FoundIndex = True AndAlso KeyToCheck IsNot Nothing Then
                        topKeys.Insert(index:=CurrentIndex, value:=CurrentStatisticKey)
                        ' Inserting can push the list one past the limit, so the lowest entry at
                        ' the end is dropped.
                        If topKeys.Count > MaxValuesToReturn Then
                            topKeys.RemoveAt(index:=topKeys.Count - 1)
                        End If
                    Else
                        ' CurrentIndex equals the list length here, so a smaller key is appended
                        ' only while there is room.
                        If CurrentIndex < MaxValuesToReturn Then
                            topKeys.Add(CurrentStatisticKey)
                        End If
                    End If
                Next

            End If

            Return topKeys

        End Function

        ''' <summary>
        ''' Ranks by GetSum rather than GetCount, with no limit on length. Keys that miss the cut
        ''' are folded into one "Others" entry.
        ''' </summary>
        Public Function GetTopKeysGreaterThanMinPercentOfTotal(ByVal StatisticGroupName As String, _
                ByVal StatisticName As String, _
                ByVal MinimumPercent As Double, _
                ByRef TotalValue As Double _
            ) As ArrayList

            Dim AllValuesLargerThanMin As New ArrayList
            Dim AllOthers As New StatisticKey("Others")

            Dim Group As StatisticGroup
            Group = GetStatisticGroup(StatisticGroupName)

            If Group IsNot Nothing Then

                For Each IndividualKey As String In Group.GetAllKeys.Keys
                    Dim TempKey As StatisticKey = CType(Group.GetAllKeys.Item(IndividualKey), StatisticKey)
                    ' TotalValue is added to, not reset. Callers must pass 0 unless the value they
                    ' pass should count toward the denominator. On return it holds that total.
                    TotalValue += TempKey.GetSum(StatisticName)
                Next

                For Each IndividualKey As String In Group.GetAllKeys.Keys

                    Dim CurrentStatisticKey As StatisticKey, CurrentIndex As Integer, FoundIndex As Boolean = False
                    Dim KeyToCheck As StatisticKey = Nothing

                    CurrentStatisticKey = CType(Group.GetAllKeys.Item(IndividualKey), StatisticKey)

                    CurrentIndex = 0

                    ' A key is kept only if its share is strictly above MinimumPercent and its key
                    ' is neither empty nor "-". Example: a sum of 30 out of a total of 200 is 15%,
                    ' so with MinimumPercent 15 it goes to Others. When the total is 0 or less,
                    ' every key goes to Others.
                    If TotalValue > 0 AndAlso (((CurrentStatisticKey.GetSum(StatisticName) / TotalValue) * 100) > MinimumPercent) AndAlso _
                            (CurrentStatisticKey.KeyValue.Equals(String.Empty) = False) AndAlso _
                            (CurrentStatisticKey.KeyValue.Trim().Equals("-") = False) _
                    Then
                        For Each KeyToCheck In AllValuesLargerThanMin
                            If (CurrentStatisticKey.GetSum(StatisticName) > KeyToCheck.GetSum(StatisticName)) OrElse _
                                ((KeyToCheck.GetSum(StatisticName) = CurrentStatisticKey.GetSum(StatisticName)) AndAlso CurrentStatisticKey.KeyValue = KeyToCheck.KeyValue) Then
                                FoundIndex = True
                                Exit For
                            End If
                            CurrentIndex += 1
                        Next

                        If FoundIndex = True AndAlso KeyToCheck IsNot Nothing Then
                            AllValuesLargerThanMin.Insert(index:=CurrentIndex, value:=CurrentStatisticKey)
                        Else
                            AllValuesLargerThanMin.Add(CurrentStatisticKey)
                        End If
                    Else
                        ' Each folded key adds its sum as one value, so the Others count equals
                        ' the number of keys folded in.
                        AllOthers.Accumulate(StatisticName, CurrentStatisticKey.GetSum(StatisticName))
                    End If
                Next

                ' Others is a new key that is not in the group. It is appended only when at least
                ' one key was folded in, and it always comes last whatever its size.
                If AllOthers.GetCount(StatisticName) > 0 Then
                    AllValuesLargerThanMin.Add(AllOthers)
                End If

            End If

            Return AllValuesLargerThanMin

        End Function

        'This should be used only in rare instances where needed, most functions should use the other two Get Top methods above
        Public Function GetAllValuesInStatisticGroup(ByVal StatisticGroupName As String) As ArrayList

            ' Sorts every key by KeyValue, descending, compared as strings rather than numbers.
            ' "B", "9" and "10" come out in that order, because "9" is greater than "10" as text.
            ' An unknown group gives an empty list.
            Dim AllKeys As New ArrayList

            Dim Group As StatisticGroup
            Group = GetStatisticGroup(StatisticGroupName)

            If Group IsNot Nothing Then

                For Each IndividualKey As String In Group.GetAllKeys.Keys

                    Dim CurrentStatisticKey As StatisticKey, CurrentIndex As Integer, FoundIndex As Boolean = False
                    Dim KeyToCheck As StatisticKey = Nothing

                    CurrentStatisticKey = CType(Group.GetAllKeys.Item(IndividualKey), StatisticKey)

                    CurrentIndex = 0

                    For Each KeyToCheck In AllKeys

                        If (CurrentStatisticKey.KeyValue > KeyToCheck.KeyValue) OrElse _
                            ((KeyToCheck.KeyValue = CurrentStatisticKey.KeyValue) AndAlso CurrentStatisticKey.KeyValue = KeyToCheck.KeyValue) Then
                            FoundIndex = True
                            Exit For
                        End If
                        CurrentIndex += 1
                    Next

                    If FoundIndex = True AndAlso KeyToCheck IsNot Nothing Then
                        AllKeys.Insert(index:=CurrentIndex, value:=CurrentStatisticKey)
                    Else
                        AllKeys.Add(CurrentStatisticKey)
                    End If

                Next

            End If

            Return AllKeys

        End Function

        ''' <summary>
        ''' PROCEDURE ACCUMULATESTATISTIC
        ''' Adds a given statistic to a given statistic group
        ''' </summary>
        ''' <param name="StatisticGroupName"></param>
        ''' <param name="Key"></param>
        ''' <param name="args"></param>
        ''' <remarks></remarks>
        Public Sub Accumulate( _
            ByVal StatisticGroupName As String, _
            ByVal Key As String, _
            ByVal ParamArray args() As Object _
            )
            Dim Group As StatisticGroup
            ' Writes create the group on first use. The read methods never create one and return
            ' 0, Nothing or an empty list for an unknown group.
            Group = GetStatisticGroup(StatisticGroupName, True)
            Group.Accumulate(Key, args)
        End Sub

        ''' <summary>
        ''' PROCEDURE ACCUMULATESTATISTIC
        ''' Adds a given statistic to a given statistic group, operates on a subset value
        ''' of a statistic - ie adding a valued based on the date instead of the
        ''' statistic group of statistic.
        ''' </summary>
        ''' <param name="StatisticGroupName"></param>
        ''' <param name="Key"></param>
        ''' <param name="SubKeyValue"></param>
        ''' <param name="args"></param>
        ''' <remarks></remarks>
        Public Sub AccumulateBySubKey( _
            ByVal StatisticGroupName As String, _
            ByVal Key As String, _
            ByVal SubKeyValue As String, _
            ByVal ParamArray args() As Object _
            )
            Dim Group As StatisticGroup
            Group = GetStatisticGroup(StatisticGroupName, True)
            Group.AccumulateBySubKey(Key, SubKeyValue, args)
        End Sub

        ''' <summary>
        ''' PROCEDURE GETSUM
        ''' Returns the sum of statistic based on its name and the group
        ''' name it is contained by.
        ''' </summary>
        ''' <param name="StatisticGroupName">group that contains our statistic</param>
        ''' <param name="StatisticName">name of statistic</param>
        ''' <returns>
        ''' sum of values in the statisticgroup; returns 0 based on StatisticGroupName 
        ''' name not being found.
        ''' </returns>
        ''' <remarks></remarks>
        Public Function GetSum( _
                ByVal StatisticGroupName As String, _
                ByVal StatisticName As String _
            ) As Double

            ' Totals the key-level statistic only. Values recorded through AccumulateBySubKey are
            ' not included.
            Dim RunningSum As Double = 0.0#
            Dim item As StatisticGroup

            'sanity check
            item = GetStatisticGroup(StatisticGroupName)
            If item IsNot Nothing Then
                'calculate overall sum
                Dim key As String
                For Each key In item.GetUniqueKeys
                    RunningSum += item.GetSum(key, StatisticName)
                Next

            End If

            Return RunningSum

        End Function

        ''' <summary>
        ''' PROCEDURE GETAVERAGE
        ''' Returns the average of a statistic based on its name and the group
        ''' name it is contained by.
        ''' </summary>
        ''' <param name="StatisticGroupName">group that contains our statistic</param>
        ''' <returns>
        ''' average of values in the statisticgroup; returns 0 based on StatisticGroupName 
        ''' name not being found.
        ''' </returns>
        ''' <remarks></remarks>
        Public Function GetAverage(ByVal StatisticGroupName As String) As Double

            ' This is a pooled average: the total sum over the total count across all keys, not
            ' the mean of per-key averages. Example: sums 10 and 30 with counts 2 and 1 give 40 /
            ' 3, about 13.33, not 17.5.
            Dim RunningSum As Double = 0.0#, RunningCount As Integer = 0
            Dim item As StatisticGroup

            'sanity check
            item = GetStatisticGroup(StatisticGroupName)
            If item IsNot Nothing Then
                'calculate overall sum
                Dim key As String
                For Each key In item.GetUniqueKeys
                    ' The statistic read here is the one whose name equals the group name.
                    RunningSum += item.GetSum(key, StatisticGroupName)
                    RunningCount = CType(RunningCount + item.GetCount(key, StatisticGroupName), Integer)
                Next

                If RunningCount > 0 Then
                    Return RunningSum / RunningCount
                End If

            End If

            Return 0.0#
        End Function

        ''' <summary>
        ''' PROCEDURE GETALLKEYS
        ''' Returns all keys in the given statistic group
        ''' </summary>
        ''' <returns>returns a Hashtable containing all of the statisticKeys (which hold all the data)
        ''' for an entire group</returns>
        ''' <remarks></remarks>
        Public Function GetAllKeys(ByVal StatisticGroupName As String) As Hashtable

            Dim item As StatisticGroup
            item = GetStatisticGroup(StatisticGroupName)
            If item IsNot Nothing Then
                ' Returns the group's live table, not a copy.
                Return item.GetAllKeys
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Returns the number of unique keys in a statistic group.  Requires a 
        ''' StatisticGroupName to run.
        ''' </summary>
        ''' <param name="Name"></param>
        ''' <returns>The number of unique keys in the group; 0 if the group does not exist</returns>
        ''' <remarks></remarks>
        Public Function GetUniqueKeyCount(ByVal Name As String) As Integer
            Dim item As StatisticGroup
            item = GetStatisticGroup(Name)
            If item IsNot Nothing Then
                Return item.GetUniqueKeys.GetLength(0)
            Else
                Return 0
            End If
        End Function

        Public Function GetSubKeyCount( _
            ByVal StatisticGroupName As String, _
            ByVal Key As String) As Double

            Dim item As StatisticGroup
            item = GetStatisticGroup(StatisticGroupName)

            If item IsNot Nothing Then
                Return item.GetSubKeyCount(Key)
            Else
                Return 0.0#
            End If

        End Function

        Public Sub CreateStatisticFromSubKeyValues( _
            ByVal StatisticGroupName As String, _
            ByVal StatisticName As String _
            )
            Dim item As StatisticGroup
            item = GetStatisticGroup(StatisticGroupName)

            If item IsNot Nothing Then
                item.CreateStatisticFromSubKeyValues(StatisticName)
            End If
        End Sub


#Region " private methods "

        ''' <summary>
        ''' PROCEDURE GETSTATISTICGROUP
        ''' locates a statistic group based on the name of the group.
        ''' optionally creates the statistic group if it does not exist
        ''' </summary>
        ''' <param name="StatisticGroupName">name of the statistic group being searched</param>
        ''' <param name="CreateIfNotExists">create the statistic group if it does not exist</param>
        ''' <returns>
        ''' instance of the statistic group if found; 
        ''' nothing if the group is not found and CreateIfNotExists is false.
        ''' new instance of the statistic group if not found and CreateIfNotExists is true.
        ''' </returns>
        ''' <remarks></remarks>
        Private Function GetStatisticGroup( _
            ByVal StatisticGroupName As String, _
            Optional ByVal CreateIfNotExists As Boolean = False _
            ) As StatisticGroup

            Dim Group As StatisticGroup
            Group = CType(_allStatistics.Item(StatisticGroupName), StatisticGroup)
            If Group Is Nothing AndAlso CreateIfNotExists = True Then
                Group = New StatisticGroup(StatisticGroupName)
                _allStatistics.Item(StatisticGroupName) = Group
            End If

            Return Group

        End Function

#End Region

    End Class


End Namespace
