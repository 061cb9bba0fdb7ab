''' <summary>
''' Shows the options form and turns its cancel and next requests into state transitions. Start
''' subscribes to both form events. Cancel asks for a Yes/No confirmation and does nothing on No.
''' Yes, or a next request, unsubscribes both handlers, hides the form and raises cancel or next, so
''' a later Start adds the handlers afresh without duplicates.
''' </summary>
Public Class OptionSelectorState
    Inherits ApplicationState

    Public Overrides Sub Start()
        OptionsSelector.Show()
        AddHandler OptionsSelector.OnCancelRequested, AddressOf OnCancelRequested
        AddHandler OptionsSelector.OnNextRequested, AddressOf OnNextRequested
    End Sub

    Private Sub OnCancelRequested()
        Dim result As DialogResult = MessageBox.Show(My.Resources.CancelConfirm, My.Resources.ApplicationName, MessageBoxButtons.YesNo)
        If result = Windows.Forms.DialogResult.Yes Then
            RemoveHandler OptionsSelector.OnCancelRequested, AddressOf Me.OnCancelRequested
            RemoveHandler OptionsSelector.OnNextRequested, AddressOf Me.OnNextRequested
            OptionsSelector.Hide()
            RaiseCancel(Me, Nothing)
        End If
    End Sub

    Private Sub OnNextRequested()
        RemoveHandler OptionsSelector.OnCancelRequested, AddressOf Me.OnCancelRequested
        RemoveHandler OptionsSelector.OnNextRequested, AddressOf Me.OnNextRequested
        OptionsSelector.Hide()
        RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnNext.ToString})
    End Sub
End Class
