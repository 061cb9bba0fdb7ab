''' <summary>
''' Contract for finding the tool's drive: whether it is present, and its letter.
''' </summary>
Public Interface IDriveFinder
    Function Found() As Boolean
    Function GetToolDriveLetter() As String
End Interface
