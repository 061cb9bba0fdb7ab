''' <summary>
''' Decides whether the connected tool needs a firmware upgrade, sets ControllerType, and raises
''' exactly one of NoNeedUpgrade, NeedUpgrade or OnError.
''' </summary>
Public Class ToolAnalysis
    Inherits ApplicationState

    Public Sub New()
    End Sub

    Public Overrides Sub Start()
        Dim waiterFormState As WaitingFormState = New WaitingFormState("toolAnalysis")
        ' The waiting dialog runs on its own thread so it stays up while the version check runs on
        ' this one.
        Dim waiterThread As New Threading.Thread(AddressOf waiterFormState.ShowDialog)

        ' mre is reset before the waiter thread starts and set again only in Finally, after the
        ' form has been closed.
        mre.Reset()
        waiterThread.Start()

        Dim latestMajorVersion As String = ApplicationState.MajorVersion
        Dim latestMinorVersion As String = ApplicationState.MinorVersion
        Dim latestRxMajorVersion As String = ApplicationState.RxMajorVersion
        Dim latestRxMinorVersion As String = ApplicationState.RxMinorVersion
        Dim toolMinorVersion As Byte = Tool.ConfigurationDat.MinorVersion

        Try
            ' Example: minor version 16 gives Hex "10", read back as 10; 21 becomes 15. A minor
            ' version whose hex has a letter (11 to 15, 26 to 31, ...) cannot be read back and ends
            ' in OnError.
            If (toolMinorVersion > 10) Then
                'BugFix for issue #19   -----------------------------------------------------
                'There is an issue with TPMS firmware and the counting progress of Minor version field.
                'After we choose the firmware version "F" or "G", the system will stop counting
                'the version using the decimal representation but use the Hexadecimal representation
                'instead.
                toolMinorVersion = CInt(Hex(toolMinorVersion))
            End If

            If (Tool.ConfigurationDat.MajorVersion < 4) Then
                'tool version is less than 4.A so it proably needs upgrade and
                'must be a cd/ce controlled tool.
                ApplicationState.ControllerType = ControllerTypes.Wolf
                ' Minor versions are compared only when the major versions are equal. Example:
                ' tool 3.5 against application 3.4 needs no upgrade.
                If ((Tool.ConfigurationDat.MajorVersion > latestMajorVersion)) Or _
                   ((Tool.ConfigurationDat.MajorVersion = latestMajorVersion) And (toolMinorVersion >= latestMinorVersion)) Then
                    'tool has the latest or a newest version (dev purposes)
                    RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = ToolAnalysisCustomEvents.NoNeedUpgrade.ToString()})
                Else
                    'tool needs upgrade
                    RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = ToolAnalysisCustomEvents.NeedUpgrade.ToString()})
                End If
            Else
                'tool version is greater than 4.A so it proably needs upgrade and must be 
                'a rcd/rce controlled tool.
                ApplicationState.ControllerType = 1
                If ((Tool.ConfigurationDat.MajorVersion > latestRxMajorVersion)) Or _
                   ((Tool.ConfigurationDat.MajorVersion = latestRxMajorVersion) And (toolMinorVersion >= latestRxMinorVersion)) Then
                    'tool has the latest or a newest version (dev purposes)
                    RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = ToolAnalysisCustomEvents.NoNeedUpgrade.ToString()})
                Else
                    'tool needs upgrade
                    RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = ToolAnalysisCustomEvents.NeedUpgrade.ToString()})
                End If
            End If
        Catch ex As Exception
            RaiseError(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnError.ToString(), _
                                                             .RaisedException = ex})
        Finally
            ' Finally always runs, so the form closes on success and on error. Close goes through
            ' Invoke so it runs on the thread that owns the form.
            Dim closeForm As MiniCD.closeForm
            closeForm = AddressOf waiterForm.Close
            waiterForm.Invoke(closeForm)

            mre.Set()
            ' Start returns only after the waiter thread has ended.
            waiterThread.Join()
        End Try
    End Sub

End Class
