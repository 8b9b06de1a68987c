' Stand-in for InteractiveStudios.QlmLicenseLib.ELicenseStatus (commercial licence library, not to be had).
' The caller only tests flag bits of it; the stand-in only ever answers Invalid (no flag of a valid licence).

Public Enum ELicenseStatus
    Invalid = 0
End Enum
