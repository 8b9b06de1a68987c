Imports Xunit
Imports FennoTor.Foundation.SystemInterfaces

' The licence code reads the stored key through RegistryHelper (HKLM, Mono keeps it in a folder of its own).
Public Class RegistryHelperTests

    <Fact>
    Public Sub StoredValueIsReadBackAndMissingOnesAreNothingOrEmpty()
        Dim keyPath As String = "SOFTWARE\FennoTor Tests\" & Guid.NewGuid().ToString("N")
        RegistryHelper.SetRegistryStringValue(keyPath, "License Key", "ABCDE-12345")
        Assert.Equal("ABCDE-12345", RegistryHelper.GetRegistryStringValue(keyPath, "License Key", False))
        Assert.Null(RegistryHelper.GetRegistryStringValue(keyPath, "Computer Key", False))
        Assert.Equal(String.Empty, RegistryHelper.GetRegistryStringValue(keyPath & "\Absent", "License Key", False))
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(keyPath)
    End Sub

End Class
