' Supplies two UI helpers: a tab-aligned text summary of the operating system, installed RAM and
' CPU read from SystemInformation, and a routine that opens a purchase page whose address comes
' from application settings.
Imports FennoTor.WebLogAnalyzer.UI.Forms
Imports FennoTor.Foundation.Diagnostics
Namespace Global.FennoTor.WebLogAnalyzer.UI.UIProcess
Public Module UserInterfaceController

    ''' <summary>
    ''' Gets the system information.
    ''' </summary>
    Public Function GetSystemInformation() As String
        Dim sysBuilder As New System.Text.StringBuilder

        sysBuilder.Append("Operating System:" & vbTab & SystemInformation.OperatingSystemName & vbNewLine)
        sysBuilder.Append("Installed RAM: " & vbTab & SystemInformation.RamInstalled & vbNewLine)
        sysBuilder.Append("CPU:" & vbTab & vbTab & SystemInformation.CpuName & vbNewLine)

        Return sysBuilder.ToString
    End Function

    Public Sub OpenBuyNowLink()
        Dim buyNowPage As String = System.Configuration.ConfigurationManager.AppSettings("FennoTor_LogDetective_BuyNowURL")

        ' A built-in address is used only when the setting is absent; an empty setting is passed
        ' through unchanged.
        If buyNowPage Is Nothing Then buyNowPage = "http://www.vendor.example/web/Pricing/tabid/117/Default.aspx"

        Process.Start(buyNowPage)
    End Sub

End Module
End Namespace
