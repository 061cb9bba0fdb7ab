''' <summary>
''' Shows step four's form and advances on a next request only once the drive finder reports the
''' tool found. Otherwise it shows a message and stays subscribed, so the user can try again.
''' </summary>
Public Class UpgradeProcessStep4State
    Inherits ApplicationState

    Private Sub OnNextRequested()
        If Not DriveFinder.Found Then
            MessageBox.Show(My.Resources.UnableToLocateTool)
            Exit Sub
        End If

        RemoveHandler UpgradeProcessStep4Form.OnNextRequested, AddressOf Me.OnNextRequested
        UpgradeProcessStep4Form.Hide()
        RaiseNext(Me, New StateMachineEventArgs() With {.StateEvent = StateEvent.OnNext.ToString})
    End Sub


    Public Overrides Sub Start()
        AddHandler UpgradeProcessStep4Form.OnNextRequested, AddressOf OnNextRequested
        UpgradeProcessStep4Form.Show()
    End Sub
End Class
