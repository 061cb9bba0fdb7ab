''' <summary>
''' Contract for starting an external process from the file path passed to Start.
''' </summary>
Public Interface IProcess
    Sub Start(ByVal _file As String)
End Interface
