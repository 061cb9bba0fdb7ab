''' <summary>
''' A wizard step. The manager starts it and listens to its events to pick the next step.
''' </summary>
Public Interface IApplicationState
    Property Name() As String
    Sub Start()
    Event OnNext(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
    Event OnCancel(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
    Event OnCompleted(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
    Event OnExit(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
    Event OnError(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
End Interface
