' Stand-in for System.Management.ManagementObject, ManagementClass, ManagementObjectCollection, PropertyData and
' PropertyDataCollection (WMI, absent here). Only what part 011 calls: an object read from its WMI path
' ("Class.Key=""value"""), its property values by name, and the instances of a class.

Namespace System.Management

    Public Class ManagementObject
        Implements IDisposable

        Private ReadOnly _properties As PropertyDataCollection

        ''' <summary>
        ''' The instance that a WMI object path names, e.g. Win32_LogicalDisk.DeviceID="C:". One that this machine
        ''' lacks has no properties.
        ''' </summary>
        Public Sub New(ByVal path As String)
            _properties = New PropertyDataCollection(LocalMachine.InstanceAt(path))
        End Sub

        Friend Sub New(ByVal values As IDictionary(Of String, Object))
            _properties = New PropertyDataCollection(values)
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Dim data As PropertyData = _properties(propertyName)
                Return If(data Is Nothing, Nothing, data.Value)
            End Get
        End Property

        Public ReadOnly Property Properties() As PropertyDataCollection
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>
        ''' Holds nothing to release; callers dispose it as they would a WMI object.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Private ReadOnly _className As String

        Public Sub New(ByVal path As String)
            MyBase.New(New Dictionary(Of String, Object))
            _className = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection(LocalMachine.Instances(_className))
        End Function

    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly _objects As New List(Of ManagementObject)

        Friend Sub New(ByVal instances As IEnumerable(Of IDictionary(Of String, Object)))
            For Each values As IDictionary(Of String, Object) In instances
                _objects.Add(New ManagementObject(values))
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _objects.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _objects.GetEnumerator()
        End Function

        ''' <summary>
        ''' Holds nothing to release; callers dispose it as they would a WMI object.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class PropertyData

        Private ReadOnly _name As String
        Private ReadOnly _value As Object

        Friend Sub New(ByVal name As String, ByVal value As Object)
            _name = name
            _value = value
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Value() As Object
            Get
                Return _value
            End Get
        End Property

    End Class

    Public Class PropertyDataCollection

        Private ReadOnly _values As IDictionary(Of String, Object)

        Friend Sub New(ByVal values As IDictionary(Of String, Object))
            _values = New Dictionary(Of String, Object)(values, StringComparer.OrdinalIgnoreCase)
        End Sub

        ''' <summary>
        ''' The named property, or Nothing when the object has no such property.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                If Not _values.ContainsKey(propertyName) Then Return Nothing
                Return New PropertyData(propertyName, _values(propertyName))
            End Get
        End Property

    End Class

End Namespace
