''' <summary>
''' Writes timestamped log entries through System.Diagnostics.Trace to SupportToolsLog.txt in the
''' temp folder. Init must run first to attach the file listener. Every level writes the same block:
''' a separator, the time, the message and an optional exception message, each tagged with a
''' category from resources, then the separator again.
''' </summary>
Public Class TraceLogger

    Private Const ERROR_SEPARATOR As String = "*******************************************************************"
    Private Const WARNING_SEPARATOR As String = "-------------------------------------------------------------------"
    Private Const MESSAGE_SEPARATOR As String = "..................................................................."

    Public Shared Sub Init()
        'Set the logger file into my computer\temp directory
        Trace.Listeners.Add(New System.Diagnostics.TextWriterTraceListener(My.Computer.FileSystem.SpecialDirectories.Temp & "\SupportToolsLog.txt", "MINICDLISTENER"))
        ' With AutoFlush on, each line reaches the file as it is written, so entries are not held
        ' in a buffer when the process ends.
        Trace.AutoFlush = True
    End Sub

    Public Shared Sub LogError(ByVal _message As String, ByVal _exception As Exception)
        Trace.WriteLine(ERROR_SEPARATOR)
        Trace.WriteLine(Date.Now.ToString(), My.Resources.TraceWriter_ERROR)
        Trace.WriteLine(_message, My.Resources.TraceWriter_ERROR)
        ' A null exception is allowed; the block then holds only the time and message.
        If (_exception IsNot Nothing) Then
            Trace.WriteLine(_exception.Message, My.Resources.TraceWriter_ERROR)
        End If
        Trace.WriteLine(ERROR_SEPARATOR)
    End Sub

    Public Shared Sub LogWarning(ByVal _message As String, ByVal _exception As Exception)
        Trace.WriteLine(WARNING_SEPARATOR)
        Trace.WriteLine(Date.Now.ToString(), My.Resources.TraceWriter_WARNING)
        Trace.WriteLine(_message, My.Resources.TraceWriter_WARNING)
        If (_exception IsNot Nothing) Then
            Trace.WriteLine(_exception.Message, My.Resources.TraceWriter_WARNING)
        End If
        Trace.WriteLine(WARNING_SEPARATOR)
    End Sub

    Public Shared Sub LogMessage(ByVal _message As String, ByVal _exception As Exception)
        Trace.WriteLine(MESSAGE_SEPARATOR)
        Trace.WriteLine(Date.Now.ToString(), My.Resources.TraceWriter_MESSAGE)
        Trace.WriteLine(_message, My.Resources.TraceWriter_MESSAGE)
        If (_exception IsNot Nothing) Then
            Trace.WriteLine(_exception.Message, My.Resources.TraceWriter_MESSAGE)
        End If
        Trace.WriteLine(MESSAGE_SEPARATOR)
    End Sub


End Class
