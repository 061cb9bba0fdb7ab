Imports System.Runtime.InteropServices


Public Class DloadWrapper
    Implements IDload

    ' RunAlice downloads the image to the device.
    ' It takes two arguments. The first argument is the serial port number.
    ' The second is the full path to the encoded image file.
    Private Declare Function RunAlice Lib "DLoad.dll" (ByVal serialPortNumber As Integer, ByVal pFile As String) As Integer

    ' Optional logging.  SetLogFile sets the location of the log file.
    ' It takes only one argument: Path to the logfile.
    Public Declare Function SetLogFile Lib "DLoad.dll" (ByVal pFile As String) As Integer

    Public Function PerformUpgrade(ByVal portNumber As Integer, ByVal pfile As String) As ULong Implements IDload.PerformUpgrade
        ' There is one log file per day of the year, for example Temp\Logfile45.txt on day 45. The
        ' same day in another year reuses that name.
        Dim logFilePath As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "Logfile" & Now.DayOfYear & ".txt"
        ' This is set before RunAlice so the download is logged to this file.
        SetLogFile(logFilePath)
        Return RunAlice(portNumber, pfile)
    End Function
End Class
