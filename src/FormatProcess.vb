' Runs a file as a hidden child process, without the shell, and turns a nonzero exit code into an
' exception.
Imports System.Diagnostics

Friend Class FormatProcess
    Implements IProcess

    Private proc As Process
    Private m_startinfo As ProcessStartInfo

    Public Sub New()
        MyBase.New()
        proc = New Process
        proc.EnableRaisingEvents = False
    End Sub

    Private Sub Start()
        proc.Start()
        ' If the process is still running after 60 seconds, reading ExitCode below throws instead.
        proc.WaitForExit(60000)

        If proc.ExitCode <> 0 Then
            Throw New Exception(String.Format(My.Resources.ErrorFormatting, proc.ExitCode))
        End If
    End Sub

    Public Sub Start(ByVal _file As String) Implements IProcess.Start
        m_startinfo = New System.Diagnostics.ProcessStartInfo(_file)
        m_startinfo.UseShellExecute = False
        m_startinfo.CreateNoWindow = True
        proc.StartInfo = m_startinfo
        Start()
    End Sub

End Class
