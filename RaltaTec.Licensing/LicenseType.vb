''' <summary>
''' The licence the program runs under. Viewers limit what they show while it is Demo.
''' </summary>
Public Enum LicenseType
    Demo
    Full
End Enum
