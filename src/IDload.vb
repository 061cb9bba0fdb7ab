Public Interface IDload
    ''' <summary>
    ''' Returns the DLoadErrorCode of the download, 0 on success.
    ''' </summary>
    Function PerformUpgrade(ByVal portNumber As Integer, ByVal pfile As String) As ULong
End Interface
