' Keeps running statistics for one key: each statistic name maps to a GenericStatistic that
' absorbs values, and each sub-key value maps to a child StatisticKey built the same way, so the
' data forms a two-level tree. Writes that name a sub-key go through GetSubKey with creation
' enabled. Reads pass False, so looking up an unknown sub-key or statistic returns 0 instead of
' adding an empty entry. The sub-key table also supplies the distinct sub-key count and the
' sub-key listings.
Imports System.Math

Namespace Statistics
    ''' <summary>
    ''' a StatisticKey object stores the actual values of duplicate keys.
    ''' </summary>
    Public Class StatisticKey
        ''' <summary>
        ''' Set only by the constructor and exposed read-only, so a key's identity cannot change
        ''' after it is stored in a parent table.
        ''' </summary>
        Private _keyValue As String
        ''' <summary>
        ''' Maps a statistic name to its GenericStatistic; entries are added lazily on the first
        ''' Accumulate for that name.
        ''' </summary>
        Private _statisticsTable As New Hashtable
        ''' <summary>
        ''' Maps a sub-key value to a child StatisticKey, which holds the statistics accumulated for
        ''' that sub-key.
        ''' </summary>
        Private _subKeys As New Hashtable

        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <param name="Key">value of the key (unique live)</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal Key As String)
            MyBase.New()
            _keyValue = Key
        End Sub

        ''' <summary>
        ''' KeyValue
        ''' </summary>
        ''' <value>Read only value of key this statistic collection represents</value>
        ''' <remarks></remarks>
        Public ReadOnly Property KeyValue() As String
            Get
                Return _keyValue
            End Get
        End Property

        Public Sub Accumulate( _
            ByVal StatisticName As String, _
            ByVal Value As Double _
            )
            'does the statistic name exist?
            Dim item As GenericStatistic
            ' Hashtable.Item yields Nothing for an absent name, and that is the signal to create
            ' the statistic on first use.
            item = CType(_statisticsTable.Item(StatisticName), GenericStatistic)
            If item Is Nothing Then
                'item doesn't exist, add it
                item = New GenericStatistic(StatisticName)
                _statisticsTable.Item(StatisticName) = item
            End If
            item.Accumulate(Value)
        End Sub

        Public Sub Accumulate( _
            ByVal StatisticName As String, _
            ByVal SubKeyValue As String, _
            ByVal Value As Double _
            )

            ' Creates the child on first use, so the first value for sub-key "A" adds one entry to
            ' the sub-key table and later values for "A" reuse that entry.
            GetSubKey(SubKeyValue, True).Accumulate(StatisticName, Value)

        End Sub

        Public Function GetSum(ByVal StatisticName As String) As Double
            'does the statistic name exist?
            ' and return it 
            Dim item As GenericStatistic
            item = CType(_statisticsTable.Item(StatisticName), GenericStatistic)
            If item IsNot Nothing Then
                Return item.Sum
            Else
                Return 0.0#
            End If
        End Function

        Public Function GetSum( _
            ByVal StatisticName As String, _
            ByVal SubKeyValue As String _
            ) As Double

            Dim SubKey As StatisticKey
            ' False keeps reads from adding empty sub-keys; an unknown sub-key gives 0.
            SubKey = GetSubKey(SubKeyValue, False)
            If SubKey IsNot Nothing Then
                Return SubKey.GetSum(StatisticName)
            Else
                Return 0.0#
            End If

        End Function

        Public Function GetCount( _
            ByVal StatisticName As String _
            ) As Double
            'does the statistic name exist?
            ' and return it 
            Dim item As GenericStatistic

            item = CType(_statisticsTable.Item(StatisticName), GenericStatistic)
            If item IsNot Nothing Then
                Return item.Count
            Else
                Return 0.0#
            End If
        End Function
        ''' <summary>
        ''' Counts distinct sub-key values seen, e.g. values accumulated for "A", "B", "A" give 2;
        ''' returned as Double to match the other getters.
        ''' </summary>
        Public Function GetSubKeyCount() As Double
            Return _subKeys.Count
        End Function

        Public Function GetCount( _
            ByVal StatisticName As String, _
            ByVal SubKeyValue As String _
            ) As Double

            Dim SubKey As StatisticKey
            SubKey = GetSubKey(SubKeyValue, False)
            If SubKey IsNot Nothing Then
                Return SubKey.GetCount(StatisticName)
            Else
                Return 0.0#
            End If

        End Function

        Public Function GetAverage( _
            ByVal StatisticName As String _
            ) As Double
            'does the statistic name exist?
            ' and return it 
            Dim item As GenericStatistic

            item = CType(_statisticsTable.Item(StatisticName), GenericStatistic)
            If item IsNot Nothing Then
                Return item.Average
            Else
                Return 0.0#
            End If
        End Function

        Public Function GetAverage( _
            ByVal StatisticName As String, _
            ByVal SubKeyValue As String _
            ) As Double

            Dim SubKey As StatisticKey
            SubKey = GetSubKey(SubKeyValue, False)
            If SubKey IsNot Nothing Then
                Return SubKey.GetAverage(StatisticName)
            Else
                Return 0.0#
            End If

        End Function

        Public Function GetUniqueSubKeys() As String()

            Dim subkeylist As New ArrayList
            Dim key As String

            For Each key In _subKeys.Keys
                subkeylist.Add(key)
            Next

            ' ToArray with the String type gives a typed array; the order follows Hashtable
            ' enumeration rather than insertion, and a key with no sub-keys gives an empty array.
            Return CType(subkeylist.ToArray(GetType(String)), String())

        End Function

        Public Function GetAllSubKeys() As StatisticKey()

            Dim subkeylist As New ArrayList
            Dim key As String

            For Each key In _subKeys.Keys
                subkeylist.Add(_subKeys(key))
            Next

            ' The array holds the child objects from the table themselves, so changes made through
            ' them alter this key's data.
            Return CType(subkeylist.ToArray(GetType(StatisticKey)), StatisticKey())

        End Function

#Region " private methods "

        Private Function GetSubKey( _
            ByVal SubKeyValue As String, _
            ByVal CreateIfNotExists As Boolean _
            ) As StatisticKey

            Dim Key As StatisticKey
            Key = CType(_subKeys.Item(SubKeyValue), StatisticKey)
            ' Creation happens only when asked; otherwise a missing sub-key comes back as Nothing
            ' and the public getters turn that into 0.
            If Key Is Nothing AndAlso CreateIfNotExists = True Then
                Key = New StatisticKey(SubKeyValue)
                _subKeys.Item(SubKeyValue) = Key
            End If

            Return Key

        End Function

#End Region

    End Class
End Namespace
