Public Class EnterSerialNumberState
    Inherits ApplicationState

    ''' <summary>
    ''' SerialForm's Exit button and its licence refusal return to the start screen without telling
    ''' this state, so the handler is removed before it is added and a second entry cannot run the
    ''' next step twice.
    ''' </summary>
    Public Overrides Sub Start()
        RemoveHandler SerialForm.UpgradeToolRequested, AddressOf UpgradeToolRequested
        AddHandler SerialForm.UpgradeToolRequested, AddressOf UpgradeToolRequested
        SerialForm.Show()
    End Sub

    Private Sub UpgradeToolRequested()
        RemoveHandler SerialForm.UpgradeToolRequested, AddressOf UpgradeToolRequested
        SerialForm.Hide()
        RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = MiniCDStartStateCustomEvents.UpgradeTool.ToString})
    End Sub
End Class
