Imports System.IO

''' <summary>
''' Handles writing/reading settings.dat
''' </summary>
''' <remarks>
''' File initializations:
''' First time the tool is used (tool is blank)- all settings are 0x00.
''' Format- settings are 0x00 except +6 since it is the first in the list ("YES").
''' </remarks>
Public Class SettingsFileHandler
    ''' <summary>
    ''' If the file cannot be read, a warning is logged and Tool.Settings is left unchanged. Read
    ''' only selects settings and never clears them.
    ''' </summary>
    Public Shared Sub Read()

        Dim sBuffer() As Byte

        'read file bytes to array
        Try
            sBuffer = File.ReadAllBytes(Tool.DriveLetter & "\settings.dat")
        Catch ex As Exception
            TraceLogger.LogWarning("Error when reading settings.dat file", ex)
            Return
        End Try

        'analyze tool state
        For i As Integer = 0 To UBound(sBuffer) - 1
            Select Case sBuffer(i)
                Case 1, 3 To 6
                    ' Every code from 1 to 6 also selects Settings(0). Each code found must exist
                    ' in Tool.Settings.
                    Tool.Settings(0).IsSelected = True
                    Tool.Settings.Find(Function(x As SpecialDownloadSetting) x.Code = sBuffer(i)).IsSelected = True
                Case 2
                    'special case - periodic activities download
                    'Note: special case where 0x02 value is followed by a 9 byte structure:
                    ' 0x02 FF FF FF FF 0x00 00 00 00
                    ' | |---------| |--------|
                    ' | | seconds   | seconds
                    ' | from        | until
                    ' disabled     epoch-based
                    Tool.Settings(0).IsSelected = True
                    Tool.Settings.Find(Function(x As SpecialDownloadSetting) x.Code = sBuffer(i)).IsSelected = True

                    'get 8 bytes that follow the 0x02
                    Dim periodicBytes As String = ""
                    For j As Integer = 1 To 8
                        ' Bytes are joined most significant first. Eight bytes must follow the
                        ' 0x02.
                        periodicBytes += Hex(sBuffer(i + j)).PadLeft(2, "0")
                    Next
                    'convert that to an 8-byte integer number
                    Dim periodicValue As Long = Int64.Parse(periodicBytes, Globalization.NumberStyles.HexNumber)
                    ' &HFFFFFFFF is the Integer -1, so this branch matches only when all eight
                    ' bytes are FF.
                    If periodicValue = &HFFFFFFFF Then
                        'Special Download shows only activities since last device connection
                        Tool.DownloadableActivities.Type = SpecialDownloadType.PARTIAL
                        Tool.DownloadableActivities.ActivitiesStartDate = DateTime.MinValue
                        Tool.DownloadableActivities.ActivitiesEndDate = DateTime.MinValue
                    ElseIf periodicValue = &H0 Then
                        'Special Download will download all activities
                        Tool.DownloadableActivities.Type = SpecialDownloadType.FULL
                        Tool.DownloadableActivities.ActivitiesStartDate = DateTime.MaxValue
                        Tool.DownloadableActivities.ActivitiesEndDate = DateTime.MaxValue
                    Else
                        'everything else but 0x00000000 or 0xFFFFFFFF is considered as a range of activities
                        'starting from specific time until specific time
                        Tool.DownloadableActivities.Type = SpecialDownloadType.RANGE
                        'get starting time
                        periodicBytes = ""
                        For j As Integer = 1 To 4
                            periodicBytes += Hex(sBuffer(i + j)).PadLeft(2, "0")
                        Next
                        ' The four bytes are read as a signed Int32. Example: 00 00 0E 10 is 3600,
                        ' one hour after the epoch.
                        periodicValue = Int32.Parse(periodicBytes, Globalization.NumberStyles.HexNumber)
                        Tool.DownloadableActivities.ActivitiesStartDate = CDate("1/1/1970").AddSeconds(periodicValue)
                        'get ending time
                        periodicBytes = ""
                        For j As Integer = 5 To 8
                            periodicBytes += Hex(sBuffer(i + j)).PadLeft(2, "0")
                        Next
                        periodicValue = Int32.Parse(periodicBytes, Globalization.NumberStyles.HexNumber)
                        Tool.DownloadableActivities.ActivitiesEndDate = CDate("1/1/1970").AddSeconds(periodicValue)
                    End If
                    'fast forward the index
                    i += 8
                ' Settings(0) is not selected here. The following extra byte (11, 13 or 14)
                ' matches no case and is passed over.
                Case &HE0, &HE1, &HE2
                    Tool.Settings.Find(Function(x As SpecialDownloadSetting) x.Code = sBuffer(i)).IsSelected = True
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds the settings.dat image: selected codes, an optional 9-byte time block, and zero
    ''' padding up to 30 bytes.
    ''' </summary>
    Public Shared Sub Write()

        Dim sBuffer As New List(Of Byte)


        Dim selectedSettingsCount As Integer = 0
        For i As Integer = 0 To UBound(Tool.Settings.ToArray())
            If Tool.Settings(i).IsSelected = True Then
                selectedSettingsCount += 1
            End If
        Next
        'special case
        'here we only have 2 settings
        'if setting[0] and setting[5] are selected then the
        'setting[0] will be set to false since setting[5] depends on it.
        If selectedSettingsCount = 2 Then
            If (Tool.Settings(0).IsSelected = True And Tool.Settings(5).IsSelected = True) Then
                Tool.Settings(0).IsSelected = False
            End If
        End If

        'build array to save to tool's flash file
        'loop through array of settings we can change
        For i As Integer = 0 To UBound(Tool.Settings.ToArray())
            'check if each is selected
            If Tool.Settings(i).IsSelected Then
                'if selected, add byte to an array we will pass to the writefile module
                Select Case Tool.Settings(i).Code
                    Case 1
                        ' Code 1 always goes first. Code 5 goes to index 1, behind whatever is
                        ' first when it is reached.
                        sBuffer.Insert(0, 1)
                    Case 2
                        sBuffer.Add(2)
                    Case 3
                        sBuffer.Add(3)
                    Case 4
                        sBuffer.Add(4)
                    Case 5
                        sBuffer.Insert(1, 5)
                    Case 6
                        sBuffer.Add(6)
                    Case &HE0, &HE1, &HE2
                        sBuffer.Add(Tool.Settings(i).Code)
                        sBuffer.Add(Tool.Settings(i).AdditionalCode())
                End Select
            End If
        Next

        'special case- for day range settings (ablebletsettings)
        If sBuffer.Contains(2) Then
            ' The eight time bytes are inserted after the first 0x02 and the 0x02 stays, giving
            ' the 9-byte block that Read expects.
            Dim indexOfFirstOne As Integer = sBuffer.FindIndex(Function(x As Byte) x = 2)
            'we'll replace the 0x02 with hex values of the timespan
            'from the activitiesStartDT and activitiesEndDT datetimes
            '1/1/1970 is the epoch used in Unix-based computer systems, it's the number of seconds since this date
            Dim activitiesStartTime As Integer = 0
            Dim activitiesEndTime As Integer = 0
            'Special Download downloads all activities
            If Tool.DownloadableActivities.Type = SpecialDownloadType.FULL Then
                activitiesStartTime = 0
                activitiesEndTime = 0
            End If
            'Special Download downloads only activities since last device connection
            If Tool.DownloadableActivities.Type = SpecialDownloadType.PARTIAL Then
                ' As an Integer this is -1, and Hex gives "FFFFFFFF", so all eight bytes become
                ' FF, matching Read.
                activitiesStartTime = &HFFFFFFFF
                activitiesEndTime = &HFFFFFFFF
            End If
            'Special Download download ranged activities
            If Tool.DownloadableActivities.Type = SpecialDownloadType.RANGE Then
                ' Example: a start one day after the epoch gives 86400, padded hex "00015180",
                ' bytes 00 01 51 80.
                activitiesStartTime = DateDiff(DateInterval.Second, CDate("1/1/1970"), Tool.DownloadableActivities.ActivitiesStartDate)
                activitiesEndTime = DateDiff(DateInterval.Second, CDate("1/1/1970"), Tool.DownloadableActivities.ActivitiesEndDate)
            End If
            '32 bits per integer (4 bytes x 8 bits)
            'converted the valus of start and end times into an array of 4 bytes
            For i As Integer = (indexOfFirstOne + 1) To (indexOfFirstOne + 4)
                ' Bytes are written most significant first, the same order Read uses. A negative
                ' value is written as its 8-digit two's complement.
                sBuffer.Insert(i, Byte.Parse(Hex(activitiesStartTime).PadLeft(8, "0").Substring((i - indexOfFirstOne - 1) * 2, 2), Globalization.NumberStyles.HexNumber))
            Next
            For i As Integer = (indexOfFirstOne + 5) To (indexOfFirstOne + 8)
                sBuffer.Insert(i, Byte.Parse(Hex(activitiesEndTime).PadLeft(8, "0").Substring((i - indexOfFirstOne - 5) * 2, 2), Globalization.NumberStyles.HexNumber))
            Next

        End If


        'should have 30 bytes so we populate with 0's until we have 30
        For i As Integer = UBound(sBuffer.ToArray()) + 1 To 29
            sBuffer.Add(0)
        Next


        For i As Integer = 0 To 29
            Console.WriteLine(CInt(sBuffer(i)))
        Next
        ' Overwrites settings.dat on the tool drive.
        File.WriteAllBytes(Tool.DriveLetter & "\settings.dat", sBuffer.ToArray())

    End Sub
End Class
