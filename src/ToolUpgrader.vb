''' <summary>
''' Flashes firmware onto the connected tool. Start confirms that the configuration has been read,
''' then StartUpgrade asks the licensing service for an upgrade id, offering retry or cancel when
''' that fails. With a positive id, Start(filename) sends the firmware file from the temp folder to
''' the tool, running up to nine attempts while a waiting dialog runs on its own thread. Success
''' raises OnNext, which the mapper routes to step 4; any failure is reported to the licensing
''' service and raises OnError, which routes back to step 3.
''' </summary>
Public Class ToolUpgrader
    Inherits ApplicationState

    Public Overrides Sub Start()
        Threading.Thread.Sleep(500)

        If Tool.ConfigurationDat Is Nothing Then
            TraceLogger.LogError("configuration.dat has not been read", New Exception)
            Throw New Exception("configuration.dat has not been read")
        End If


        ' Use new service to get an upgrade Id
        StartUpgrade()

    End Sub

    Public Function GetFirmwareVersion() As String
        ' If MajorVersion is 2 and MinorVersion is 15, this returns "2.15", and that string is
        ' sent to the licensing service.
        Return String.Format("{0}.{1}", Tool.ConfigurationDat.MajorVersion, Tool.ConfigurationDat.MinorVersion)
    End Function

    Public Sub StartUpgrade()
        Dim licencing As New Licencing() ' NO NEED TO PASS ANYTHING TO ITS CONSTRUCTOR.... IT TAKES CARE OF INIT ITSELF.
        Dim firmWareVersion As String = GetFirmwareVersion()

        Try
            UpgradeId = licencing.StartUpgrade(firmWareVersion)
        Catch ex As Exception
            ' -1 makes the UpgradeId check below fail, which leads to the retry prompt.
            UpgradeId = -1
            TraceLogger.LogError("Error Getting Id from service to start upgrade", ex)
        End Try

        If UpgradeId > 0 Then
            ' Wolf controllers get optac.mot and every other controller type gets Rxoptac.mot;
            ' GetTempPath returns a path ending in a separator, so plain concatenation forms a
            ' valid path.
            If ControllerType = ControllerTypes.Wolf Then
                Start(IO.Path.GetTempPath() + "optac.mot")
            Else
                Start(IO.Path.GetTempPath() + "Rxoptac.mot")
            End If

        Else

            ' Retry calls StartUpgrade again recursively. Cancel raises OnError, which leads back
            ' to step 3.
            If MessageBox.Show(My.Resources.ServerConnectionFailed, My.Resources.ServerConnectionFailed, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                StartUpgrade()
            Else
                RaiseError(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnError.ToString})
            End If
        End If
    End Sub

    Public Overloads Sub Start(_filename As String)
        Dim dloadWrapper As DloadWrapper
        Dim storWareLastError As Int64
        Dim numberOfRetries As Integer = 0
        Dim finishedUpgrade As Boolean = False

        dloadWrapper = New DloadWrapper
        ' The dialog runs on its own thread so it keeps painting while PerformUpgrade blocks this
        ' one.
        Dim waiterThread As Threading.Thread = New Threading.Thread(AddressOf New WaitingFormState("toolUpgrader").ShowDialog)

        mre.Reset()
        waiterThread.Start()
        Try
            ' The counter is raised before each call, so PerformUpgrade receives 1 to 9. If the
            ' third attempt returns Success, it is called with 1, 2 and 3 and the loop stops;
            ' after nine failures finishedUpgrade stays False.
            While (numberOfRetries < 9) And Not finishedUpgrade
                numberOfRetries = numberOfRetries + 1
                storWareLastError = dloadWrapper.PerformUpgrade(numberOfRetries, _filename)
                If storWareLastError = DLoadErrorCode.Success Then
                    finishedUpgrade = True
                End If
            End While
        Catch ex As Exception
            Dim licencing As New Licencing
            ' This holds the code from the last attempt that returned; if the first call threw, it
            ' still holds its initial zero.
            Dim err As String = "Upgrade failed with error: " & CType(storWareLastError, DLoadErrorCode).ToString
            licencing.UpgradeFailed(err)
            TraceLogger.LogError(err, ex)

            'UPGRADE FAILED.. LOG THE RESULT.. AND NOTIFY USER IF NECESSARY
            MsgBox(My.Resources.UpgradeFailed)

            RaiseError(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnError.ToString, _
                                                          .RaisedException = ex})
            ' RaiseError runs before the Finally block, so the next state's Start begins while the
            ' waiting form is still open. Exit Sub then runs Finally and skips the outcome block
            ' below.
            Exit Sub
        Finally
            ' Close is marshalled through Invoke because the form belongs to the waiter thread,
            ' and Join waits for that thread to end before the outcome is reported.
            Dim closeForm As New closeForm(AddressOf waiterForm.Close)
            waiterForm.Invoke(closeForm)
            mre.Set()
            waiterThread.Join()
        End Try

        ' Reached when all nine attempts returned without Success and no exception was thrown.
        If Not finishedUpgrade Then
            Dim licencing As New Licencing
            Dim err As String = "Upgrade failed with error: " & CType(storWareLastError, DLoadErrorCode).ToString
            licencing.UpgradeFailed(err)
            MsgBox(My.Resources.UpgradeFailed)
            TraceLogger.LogError(err, Nothing)
            RaiseError(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnError.ToString})
        Else
            RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnNext.ToString})
        End If
    End Sub

End Class
