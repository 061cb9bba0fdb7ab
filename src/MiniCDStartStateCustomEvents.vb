''' <summary>
''' Event names raised by the start state, one for each way out of the start screen.
''' </summary>
Public Enum MiniCDStartStateCustomEvents
    SerialNumber
    LicenceInfo
    ConfigTool
    UpgradeTool
End Enum
