''' <summary>
''' Writes a one-line batch script into the temp folder that formats a given drive using the file
''' system, volume label and allocation size from settings, and deletes that script later; an empty
''' string from CreateFile means failure.
''' </summary>
Public Class FormatFileHandler
    Implements IFormatFileHandler

    Public Function CreateFile(ByVal driveLetter As String) As String Implements IFormatFileHandler.CreateFile
        ' The pattern takes exactly one letter plus a colon, so "E:" passes while "E:\" or "E" is
        ' rejected.
        If Not (driveLetter Like "[A-Za-z]:") Then
            TraceLogger.LogError("Invalid drive letter: " & driveLetter, Nothing)
            Return ""
        End If

        ' Piping y answers format's confirmation prompt; /X forces a dismount first.
        Dim batchContent As String = "echo y|format " & driveLetter & " /FS:" & My.Settings.FILE_SYSTEM & " /V:" & My.Settings.VOLUME_NAME & " /A:" & My.Settings.ALLOCATION_UNIT_SIZE & " /X /Q"
        Dim tempFolder As String = My.Computer.FileSystem.SpecialDirectories.Temp
        Dim fileName As String = tempFolder & "\FormatTool.bat"

        Try
            IO.File.WriteAllText(fileName, batchContent)
        Catch ex As Exception
            TraceLogger.LogError("Cannot write " & fileName & " into the " & tempFolder & " folder. Please check permissions.", ex)
            Return ""
        End Try

        Return fileName

    End Function

    Public Sub DeleteFile(ByVal fileName As String) Implements IFormatFileHandler.DeleteFile
        Try
            IO.File.Delete(fileName)
        Catch ex As Exception
            TraceLogger.LogError("Could not delete " & fileName & ".", ex)
        End Try
    End Sub
End Class
