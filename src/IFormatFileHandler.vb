Public Interface IFormatFileHandler
    ''' <summary>
    ''' Returns the path of the file that formats the drive, or an empty string on failure.
    ''' </summary>
    Function CreateFile(ByVal driveLetter As String) As String
    Sub DeleteFile(ByVal fileName As String)
End Interface
