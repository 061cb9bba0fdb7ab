''' <summary>
''' Which activities a special download takes: all, those since the last connection, or a range of
''' dates.
''' </summary>
Public Enum SpecialDownloadType
    FULL
    [PARTIAL]
    RANGE
End Enum
