''' <summary>
''' Handles writing/reading configuration.dat
''' </summary>
''' <remarks>
''' Layout (7 bytes): major version, minor version, region, then SetDate as seconds since
''' 1/1/1970 in four bytes, most significant first (the way settings.dat stores its times).
''' </remarks>
Public Class ConfigFileHandler
    ''' <summary>
    ''' If the file cannot be read, a warning is logged and Tool.ConfigurationDat is left unchanged.
    ''' </summary>
    Public Shared Sub Read()

        Dim sBuffer() As Byte

        'read file bytes to array
        Try
            sBuffer = IO.File.ReadAllBytes(Tool.DriveLetter & "\configuration.dat")
        Catch ex As Exception
            TraceLogger.LogWarning("Error when reading configuration.dat file", ex)
            Return
        End Try

        Dim seconds As Long = 0
        For i As Integer = 3 To 6
            seconds = seconds * 256 + sBuffer(i)
        Next

        Tool.ConfigurationDat = New ConfigurationDat With {.MajorVersion = sBuffer(0), _
                                                           .MinorVersion = sBuffer(1), _
                                                           .RegionConfiguration = sBuffer(2), _
                                                           .SetDate = #1/1/1970#.AddSeconds(seconds)}
    End Sub

    ''' <summary>
    ''' Overwrites configuration.dat on the tool drive; a failure throws.
    ''' </summary>
    Public Shared Sub Write()

        Dim sBuffer(6) As Byte

        With Tool.ConfigurationDat
            sBuffer(0) = .MajorVersion
            sBuffer(1) = .MinorVersion
            sBuffer(2) = .RegionConfiguration

            Dim seconds As Long = DateDiff(DateInterval.Second, #1/1/1970#, .SetDate)
            For i As Integer = 6 To 3 Step -1
                sBuffer(i) = seconds And &HFF
                seconds = seconds >> 8
            Next
        End With

        IO.File.WriteAllBytes(Tool.DriveLetter & "\configuration.dat", sBuffer)

    End Sub

    ''' <summary>
    ''' The options screen changes only SetDate, which Write saves with the rest.
    ''' </summary>
    Public Shared Sub WriteOptions()
        Write()
    End Sub
End Class
