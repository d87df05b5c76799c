''' <summary>
''' Selects where PassportCertificate reads licence values: environment variables or registry.
''' </summary>
Public Enum PassportSourceType
    WrappedDLL = 0
    Registry = 1
End Enum
