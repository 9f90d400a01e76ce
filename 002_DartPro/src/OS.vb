''' <summary>
''' Windows versions by the major version number that GetOS returns (Windows 2000 and XP both give 5).
''' </summary>
Public Enum OS
    Windows2000 = 5
End Enum
