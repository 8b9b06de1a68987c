' Stand-in for InteractiveStudios.QlmLicenseLib.ILicenseInfo (commercial licence library, not to be had).
' The stand-in's QlmLicense never hands out one.

Public Interface ILicenseInfo

    ReadOnly Property ComputerKey() As String

End Interface
