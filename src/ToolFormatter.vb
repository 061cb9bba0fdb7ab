''' <summary>
''' Formats the connected tool's drive and carries its settings across the format. A waiting dialog
''' runs on its own thread while the tool is located. Settings.dat and configuration are then read
''' into Tool, the format process runs on a generated file that is deleted afterwards, and both are
''' written back. Every exit closes the dialog, sets mre and joins the thread; failures raise
''' OnError and success raises OnNext.
''' </summary>
Public Class ToolFormatter
    Inherits ApplicationState

    Dim driveFinder As IDriveFinder
    Dim formatFileHandler As IFormatFileHandler
    Dim formatProcess As IProcess

    Public Sub New(ByVal _driveFinder As IDriveFinder, _
                   ByVal _formatFileHandler As IFormatFileHandler, _
                   ByVal _formatProcess As IProcess)
        driveFinder = _driveFinder
        formatFileHandler = _formatFileHandler
        formatProcess = _formatProcess
    End Sub

    Public Overrides Sub Start()
        Dim waiterFormState As WaitingFormState = New WaitingFormState("toolFormatter")
        Dim waiterThread As New Threading.Thread(AddressOf waiterFormState.ShowDialog)
        mre.Reset()
        waiterThread.Start()

        Tool.IsConnected = driveFinder.Found()
        Tool.DriveLetter = driveFinder.GetToolDriveLetter()

        ' Closed by hand here because the Finally below only guards the Try block.
        If Not (Tool.IsConnected) Then
            Dim closeForm As MiniCD.closeForm
            closeForm = AddressOf waiterForm.Close
            waiterForm.Invoke(closeForm)

            mre.Set()
            waiterThread.Join()
            MessageBox.Show(My.Resources.UnableToLocateTool)
            RaiseError(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnError.ToString()})
            Exit Sub
        End If

        Try
            ' Read only logs a warning if settings.dat can't be read, so formatting still goes on.
            SettingsFileHandler.Read()
            ConfigFileHandler.Read()

            Dim formatFile As String = formatFileHandler.CreateFile(Tool.DriveLetter)
            formatProcess.Start(formatFile)
            formatFileHandler.DeleteFile(formatFile)

            SettingsFileHandler.Write()
            ConfigFileHandler.Write()
        Catch ex As Exception
            TraceLogger.LogError("Error while formatting the tool, check log for other errors.", ex)
            MessageBox.Show(My.Resources.ErrorFormatting)
            RaiseError(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnError.ToString(), _
                                                             .RaisedException = ex})
            Exit Sub
        Finally

            Dim closeForm As MiniCD.closeForm
            closeForm = AddressOf waiterForm.Close
            waiterForm.Invoke(closeForm)

            mre.Set()
            waiterThread.Join()
        End Try

        ' Reached only on success, since the Catch exits early; the Finally has already closed the
        ' dialog.
        RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnNext.ToString()})

    End Sub


End Class
