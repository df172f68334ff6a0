''' <summary>
''' User privilege levels; its only member starts at 1, so unset fields hold unnamed 0.
''' </summary>
Public Enum PrivLevel
    Standard = 1
End Enum
