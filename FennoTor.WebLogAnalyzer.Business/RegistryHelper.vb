' Keeps license and activation data in string values under
' HKEY_LOCAL_MACHINE\SOFTWARE\<MANUFACTURER>\<software title>. The public accessors choose a value
' name from the constants below and call GetRegistryStringValue or SetRegistryStringValue. Both of
' those go through GetRegistryKey, which opens the key writable and creates it if needed. Reads
' also ask for creation, so even a read creates the key when it is missing, and every call needs
' write access to that part of HKEY_LOCAL_MACHINE. The first execution date is stored as a count
' of days since 1900-01-01 rather than as a date.
Imports Microsoft.Win32

''' <summary>
''' Private methods for reading/writing registry Items
''' </summary>
''' <remarks>
''' Needs a separate helper class for the Log Detective product.
'''
''' </remarks>
Public Module RegistryHelper

    Private Const REG_KEY_NAME As String = ""
    Private Const MANUFACTURER As String = "Fabrikam Software Ltd."
    Private Const SOFTWARE_TITLE As String = "Log Detective"

    Private Const SERIAL_NUMBER As String = "Serial Number"
    Private Const LICENSE_KEY As String = "License Key"
    Private Const COMPUTER_KEY As String = "Computer Key"
    Private Const FIRST_EXECUTION_DATE As String = "FEDT"

#Region " License Info "

    Public Function GetLicenseKey(ByVal ProductName As String) As String
        Return GetRegistryStringValue(ProductName, LICENSE_KEY, True)
    End Function

    Public Function GetComputerKey(ByVal ProductName As String) As String
        Return GetRegistryStringValue(ProductName, COMPUTER_KEY, True)
    End Function

    Public Sub SetLicenseKey(ByVal SoftwareTitle As String, ByVal Value As String)
        SetRegistryStringValue(SoftwareTitle, LICENSE_KEY, Value)
    End Sub

    Public Sub SetComputerKey(ByVal SoftwareTitle As String, ByVal Value As String)
        SetRegistryStringValue(SoftwareTitle, COMPUTER_KEY, Value)
    End Sub

    ''' <summary>
    ''' Reads both values in two separate registry lookups and returns them through the ByRef
    ''' arguments.
    ''' </summary>
    Public Sub GetLicenseAndActivationKeys(ByVal ProductName As String, _
                            ByRef LicenseKey As String, _
                            ByRef ComputerKey As String)
        LicenseKey = GetLicenseKey(ProductName)
        ComputerKey = GetComputerKey(ProductName)

    End Sub
    ''' <summary>
    ''' Parses the stored text as a whole number of days after 1900-01-01, so "31" gives 1900-02-01.
    ''' A missing, blank or non-integer value gives Date.MinValue.
    ''' </summary>
    Public Function GetFirstExecutionDate(ByVal SoftwareTitle As String) As Date
        Dim DateStr As String
        Dim DateInt As Integer
        Dim BaseDate As Date

        DateStr = GetRegistryStringValue(SoftwareTitle, FIRST_EXECUTION_DATE, True)
        If Not DateStr Is Nothing AndAlso DateStr.Trim.Length > 0 Then
            DateInt = 0
            BaseDate = New Date(1900, 1, 1)
            If Int32.TryParse(DateStr, DateInt) Then
                Return BaseDate.AddDays(DateInt)
            End If
        End If
        Return Date.MinValue
    End Function
    Public Sub SetFirstExecutionDate(ByVal SoftwareTitle As String, ByVal ExecutionDate As Date)
        Dim BaseDate As Date
        Dim Dif As TimeSpan

        ' Date.MinValue is stored as an empty string, which GetFirstExecutionDate maps back to
        ' Date.MinValue.
        If ExecutionDate = Date.MinValue Then
            'If the date has not been set, first set the date to era
            SetRegistryStringValue(SoftwareTitle, FIRST_EXECUTION_DATE, String.Empty)
        Else
            'if the first execution date is defined, store it in the registry. This will
            'only happen once on a given installation
            BaseDate = New Date(1900, 1, 1)
            ' Example: an ExecutionDate of 1900-02-01 gives a TotalDays of 31, which is stored as
            ' "31".
            Dif = ExecutionDate.Subtract(BaseDate)
            SetRegistryStringValue(SoftwareTitle, FIRST_EXECUTION_DATE, Dif.TotalDays.ToString)
        End If

    End Sub

#End Region

#Region " Retrieve Registry Value "

    ''' <summary>
    ''' Retrieves the requested registry Item
    ''' </summary>
    ''' <returns>Registry Item</returns>
    Private Function GetRegistryKey(ByVal SoftwareTitle As String, _
            ByVal CreateIfNotExists As Boolean) As RegistryKey

        ' With SoftwareTitle "X" this builds SOFTWARE\<MANUFACTURER>\X under the LocalMachine
        ' hive.
        Dim KeyName As String = String.Format("SOFTWARE\{0}\{1}", MANUFACTURER, SoftwareTitle)

        ' OpenSubKey returns Nothing when the key is absent; the True argument opens it for
        ' writing, which SetRegistryStringValue relies on.
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyName, True)
        If key Is Nothing AndAlso CreateIfNotExists Then
            key = Registry.LocalMachine.CreateSubKey(KeyName)
        End If

        Return key

    End Function

    Private Function GetRegistryStringValue(ByVal SoftwareTitle As String, _
            ByVal KeyName As String, ByVal CreateRegistryKeyIfNotExists As Boolean) As String

        Dim key As RegistryKey = GetRegistryKey(SoftwareTitle, CreateRegistryKeyIfNotExists)
        If Not key Is Nothing Then
            ' A value that is not present comes back from GetValue as Nothing, so callers can see
            ' either Nothing or String.Empty for "not set".
            Return CStr(key.GetValue(KeyName))
        End If
        Return String.Empty

    End Function

#End Region

#Region " Set Registry Value "

    ''' <summary>
    ''' Sets the requested value
    ''' </summary>
    ''' <param name="KeyName">Value Name</param>
    ''' <param name="Value">Value</param>
    ''' <remarks></remarks>
    Private Sub SetRegistryStringValue(ByVal SoftwareTitle As String, _
                ByVal KeyName As String, ByVal Value As String)
        Dim key As RegistryKey
        ' Always asks for creation, so the first write of any value also creates the product key.
        key = GetRegistryKey(SoftwareTitle, True)
        If Not key Is Nothing Then
            key.SetValue(KeyName, Value)
        End If
    End Sub

#End Region

End Module
