''' <summary>
''' The codes that DLoad's RunAlice returns.
''' </summary>
Public Enum DLoadErrorCode
    Success = 0
    PortOpenFailed = 1
    ImageOpenFailed = 2
    WriteFailed = 3
End Enum
