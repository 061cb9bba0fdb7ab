''' <summary>
''' Shows the region form and, when the user finishes, stores the chosen region in the tool's
''' configuration. If the drive finder has not found the tool, it shows a message and raises both
''' OnToolNotFound and the error transition. Otherwise it marks the tool connected, sets its drive
''' letter, reads the configuration, replaces the region and writes it back. Any exception there is
''' logged and raised as an error carrying that exception. TearDown runs on every outcome,
''' unsubscribing and hiding the form.
''' </summary>
Public Class RegionSelectionState
    Inherits ApplicationState

    Public Event OnToolNotFound(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)

    Public Overrides Sub Start()
        AddHandler RegionSelectionForm.OnFinishRequested, AddressOf OnFinishRequested
        RegionSelectionForm.Show()
    End Sub

    Public Sub TearDown()
        RemoveHandler RegionSelectionForm.OnFinishRequested, AddressOf Me.OnFinishRequested
        RegionSelectionForm.Hide()
    End Sub


    Private Sub OnFinishRequested(ByVal _selectedRegion As RegionConfiguration)
        If Not DriveFinder.Found Then
            Me.TearDown()
            MessageBox.Show(My.Resources.UnableToLocateTool)
            RaiseEvent OnToolNotFound(Me, New StateMachineEventArgs)
            RaiseError(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnError.ToString})
            Exit Sub
        End If

        Try
            With Tool
                .IsConnected = DriveFinder.Found
                .DriveLetter = DriveFinder.GetToolDriveLetter()
                ConfigFileHandler.Read()
                .ConfigurationDat.RegionConfiguration = _selectedRegion
                ConfigFileHandler.Write()
            End With
        Catch ex As Exception
            TraceLogger.LogError("Unable to write configuration.dat file", ex)
            Me.TearDown()
            RaiseError(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnError.ToString, .RaisedException = ex})
            Exit Sub
        End Try
        Me.TearDown()
        RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnNext.ToString})
    End Sub
End Class
