' Stores the items of one kind keyed by GetKeyValue, upper-casing keys unless built with
' PreserveCase. Each distinct key gets a sequence number in Index. Adding an item whose key is
' already present replaces the stored object but copies over the old Index, so the number survives
' updates. Lookups and removals fold the key the same way, and GetAllDataItems returns the stored
' items, optionally ordered by DataItemSorter.
Imports System
Imports System.Collections

Namespace Analysis
    Public Class DataEntity

        Private _values As Hashtable = New Hashtable()
        ''' <summary>
        ''' Next Index for a new key; it is never lowered. If keys A, B and C get 0, 1 and 2, and B
        ''' is removed, a new D gets 3, leaving a gap.
        ''' </summary>
        Private _indexAutoIncrement As Integer = 0

        Private _preserveCase As Boolean = False
        Public Sub New()
        End Sub

        Public Sub New(ByVal PreserveCase As Boolean)
            _preserveCase = PreserveCase
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _values.Count
            End Get
        End Property

        ''' <summary>
        ''' With default folding, adding "Firefox" and then "FIREFOX" maps both to key FIREFOX. The
        ''' second object replaces the first and keeps Index 0. When case is folded, a Nothing key
        ''' fails at ToUpper.
        ''' </summary>
        Public Sub AddDataItem(ByVal Value As DataEntityItem)
            Dim key As String = Value.GetKeyValue()
            If Not Me._preserveCase Then
                key = key.ToUpper()
            End If
            If _values(key) Is Nothing Then
                Value.Index = Me._indexAutoIncrement
                Me._indexAutoIncrement += 1
                _values(key) = Value
            Else
                Value.Index = CType(_values(key), DataEntityItem).Index
                _values(key) = Value
            End If
        End Sub

        Public Function FindItemByKeyValue(ByVal KeyValue As String) As DataEntityItem
            ' The Nothing check only skips upper-casing; the key is then passed to the Hashtable
            ' as is.
            If Not Me._preserveCase AndAlso Not KeyValue Is Nothing Then
                KeyValue = KeyValue.ToUpper()
            End If
            Dim res As Object = _values(KeyValue)
            If res Is Nothing Then
                Return Nothing
            Else
                Return CType(_values(KeyValue), DataEntityItem)
            End If
        End Function

        Public Sub RemoveDataItemByKeyValue(ByVal KeyValue As String)
            If Not Me._preserveCase Then
                KeyValue = KeyValue.ToUpper()
            End If
            If Not _values(KeyValue) Is Nothing Then
                _values.Remove(KeyValue)
            End If
        End Sub

        Public Function GetAllDataItems() As DataEntityItem()
            Return GetAllDataItems(Nothing)
        End Function

        ''' <summary>
        ''' A Nothing, empty or whitespace-only spec skips sorting and leaves Hashtable enumeration
        ''' order, which is neither adding order nor Index order.
        ''' </summary>
        Public Function GetAllDataItems(ByVal SortSpecification As String) As DataEntityItem()
            Dim res As New ArrayList()
            Dim k As String
            For Each k In _values.Keys
                res.Add(_values(k))
            Next
            If Not SortSpecification Is Nothing AndAlso SortSpecification.Trim().Length > 0 Then
                res.Sort(New DataItemSorter(SortSpecification))
            End If
            Return CType(res.ToArray(GetType(DataEntityItem)), DataEntityItem())
        End Function

    End Class
End Namespace
