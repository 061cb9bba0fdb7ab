''' <summary>
''' Shows UpgradeProcessStep2Form and subscribes to its Next event. On Next it unsubscribes first,
''' so a later Start does not add a second handler, then hides the form and raises OnNext.
''' </summary>
Public Class UpgradeProcessStep2State
    Inherits ApplicationState

    Private Sub OnNextRequested()
        RemoveHandler UpgradeProcessStep2Form.OnNextRequested, AddressOf Me.OnNextRequested
        UpgradeProcessStep2Form.Hide()
        RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnNext.ToString})
    End Sub

    Public Overrides Sub Start()
        AddHandler UpgradeProcessStep2Form.OnNextRequested, AddressOf OnNextRequested
        UpgradeProcessStep2Form.Show()
    End Sub
End Class
