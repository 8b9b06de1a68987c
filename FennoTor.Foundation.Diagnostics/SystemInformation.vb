''' <summary>
''' Collects machine details through WMI queries (operating system name, visible memory, processor
''' name and ID, and the C: volume serial number) and exposes them as shared read-only strings.
''' Every property except ComputerName checks a shared flag. On the first read it runs
''' InitializeEnvironmentInformation, which fills all cached fields in one pass, so later reads
''' return the cached strings. ComputerName reads Environment.MachineName on each call instead. A
''' field that a query cannot fill is left as Nothing or set to "Not Available".
''' </summary>
Public Class SystemInformation
    Public Shared ReadOnly Property CpuId() As String
        Get
            If Not _initialized Then
                InitializeEnvironmentInformation()
            End If

            Return _cpuId
        End Get
    End Property

    Public Shared ReadOnly Property HdSerialNumber() As String
        Get
            If Not _initialized Then
                InitializeEnvironmentInformation()
            End If

            Return _hdSerialNumber
        End Get
    End Property

    Public Shared ReadOnly Property CpuName() As String
        Get
            If Not _initialized Then
                InitializeEnvironmentInformation()
            End If

            Return _cpuName
        End Get
    End Property

    Public Shared ReadOnly Property ComputerName() As String
        Get
            Return Environment.MachineName
        End Get
    End Property

    Public Shared ReadOnly Property OperatingSystemName() As String
        Get
            If Not _initialized Then
                InitializeEnvironmentInformation()
            End If

            Return _operatingSystemName
        End Get
    End Property

    Public Shared ReadOnly Property RamInstalled() As String
        Get
            If Not _initialized Then
                InitializeEnvironmentInformation()
            End If

            Return _ramInstalled
        End Get
    End Property

    ''' <summary>
    ''' Each lookup writes only its own field, so their order does not matter. The flag is set last,
    ''' so if any query throws it stays False and the next property read repeats all four lookups.
    ''' </summary>
    Private Shared Sub InitializeEnvironmentInformation()
        GetOperatingSystemAndRamInformation()
        GetCPUName()
        GetCPUId()
        GetHDSerial()

        _initialized = True
    End Sub

    Private Shared Sub GetOperatingSystemAndRamInformation()
        Dim propertyValue As String = Nothing
        Dim querySelect As New Management.WqlObjectQuery("SELECT * from Win32_OperatingSystem")
        Using query As New Management.ManagementObjectSearcher(querySelect)
        Using results As Management.ManagementObjectCollection = query.Get

        ' Each instance returned overwrites the same two fields, so when several come back the
        ' last one's values are kept.
        For Each operatingSystemItem As Management.ManagementObject In results
            Using operatingSystemItem
            Dim operatingSystemText As New Text.StringBuilder
            Dim gotItem As Boolean

            ' Caption is needed for any name to be set. CSDVersion is appended after a space only
            ' when it is present: caption "X" with CSDVersion "SP1" gives "X SP1". If Caption is
            ' unavailable, _operatingSystemName is left unchanged.
            gotItem = PropertyIsAvailable(operatingSystemItem.Item("Caption"), propertyValue)
            If gotItem Then
                operatingSystemText.Append(propertyValue)
                gotItem = PropertyIsAvailable(operatingSystemItem.Item("CSDVersion"), propertyValue)
                If gotItem Then
                    operatingSystemText.Append(" " & propertyValue)
                End If

                ' The length is zero only when Caption is an empty string and CSDVersion adds
                ' nothing. In that case the name becomes "Not Available".
                If operatingSystemText.Length > 0 Then
                    _operatingSystemName = operatingSystemText.ToString()
                Else
                    _operatingSystemName = "Not Available"
                End If
            End If

            gotItem = PropertyIsAvailable(operatingSystemItem.Item("TotalVisibleMemorySize"), propertyValue)
            If gotItem Then
                Dim memoryIsNumeric As Boolean

                ' A numeric value is formatted; any other is shown as it is.
                If propertyValue Is Nothing OrElse Not IsNumeric(propertyValue) Then
                    memoryIsNumeric = False
                Else
                    memoryIsNumeric = True
                End If

                If memoryIsNumeric Then
                    ' The raw value counts kilobytes. N0 inserts group separators, so "8388608"
                    ' becomes "8,388,608 KB" under an en-US culture.
                    _ramInstalled = String.Format("{0:N0} KB", Int32.Parse(propertyValue))
                Else
                    _ramInstalled = propertyValue
                End If
            Else
                _ramInstalled = "Not Available"
            End If
            End Using
        Next
        End Using
        End Using
    End Sub

    Private Shared Sub GetCPUName()
        ' On the Win32Windows platform the name is reported as unavailable without querying WMI.
        ' Otherwise only the first processor's Name is kept, and Exit For skips the rest.
        If Environment.OSVersion.Platform = PlatformID.Win32Windows Then
            _cpuName = "Not Available"
        Else
            Dim queryProcessorSelect As New Management.WqlObjectQuery("SELECT * from Win32_Processor")
            Using queryProcessor As New Management.ManagementObjectSearcher(queryProcessorSelect), processors As Management.ManagementObjectCollection = queryProcessor.Get

            For Each processorItem As Management.ManagementObject In processors
                _cpuName = processorItem.Item("Name").ToString()
                Exit For
            Next
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Turns a WMI property value into text. For Nothing, for DBNull, or when ToString throws, it
    ''' returns False and sets the value to an empty string. This lets callers test availability and
    ''' take the value in one call.
    ''' </summary>
    Private Shared Function PropertyIsAvailable(ByVal PropertyObject As Object, ByRef PropertyValue As String) As Boolean
        Try
            If PropertyObject IsNot DBNull.Value AndAlso PropertyObject IsNot Nothing Then
                PropertyValue = PropertyObject.ToString()

                Return True
            End If
        Catch ex As Exception
        End Try

        PropertyValue = String.Empty

        Return False
    End Function

    ''' <summary>
    ''' Keeps the first non-empty ProcessorId found across all processors. If every processor
    ''' reports an empty string, _cpuId ends up empty.
    ''' </summary>
    Private Shared Sub GetCPUId()
        Dim processorId As String = String.Empty

        Dim managementClass As New Management.ManagementClass("Win32_Processor")
        Dim managementCollection As Management.ManagementObjectCollection = managementClass.GetInstances()

        For Each managementObject As Management.ManagementObject In managementCollection
            If processorId = String.Empty Then
                processorId = managementObject.Properties("ProcessorId").Value.ToString()
            End If
        Next

        _cpuId = processorId
    End Sub

    Private Shared Sub GetHDSerial()
        ' Only the volume with device ID C: is read. If its VolumeSerialNumber property is absent,
        ' _hdSerialNumber stays Nothing.
        Using volumeObject As New Management.ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")

        If volumeObject IsNot Nothing Then
            Dim volumeSerialNumberProp As Management.PropertyData

            volumeSerialNumberProp = volumeObject.Properties("VolumeSerialNumber")
            If volumeSerialNumberProp IsNot Nothing Then
                _hdSerialNumber = volumeSerialNumberProp.Value.ToString()
            End If
        End If
        End Using
    End Sub

    ''' <summary>
    ''' These cached values are shared by all callers and filled together. The flag is what stops
    ''' the WMI queries from running again.
    ''' </summary>
    Private Shared _initialized As Boolean = False
    Private Shared _operatingSystemName As String = Nothing
    Private Shared _ramInstalled As String = Nothing
    Private Shared _cpuName As String = Nothing
    Private Shared _cpuId As String = Nothing
    Private Shared _hdSerialNumber As String = Nothing
End Class
