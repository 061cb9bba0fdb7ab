''' <summary>
''' Event names raised by ToolAnalysis after comparing the tool's firmware with the latest one.
''' </summary>
Public Enum ToolAnalysisCustomEvents
    NeedUpgrade
    NoNeedUpgrade
End Enum
