''' <summary>
''' Program categories numbered from 1; an unassigned ProgType field defaults to 0, matching none.
''' </summary>
Public Enum ProgType
    Normal = 1
    Autorun = 2
    Whitelist = 3
    StartMenuPassRequired = 4
End Enum
