''' <summary>
''' Runs the wizard: listens to every state of the transition map and starts the state that the
''' raised event name leads to.
''' </summary>
Public Class ApplicationStateManager

    Private startState As IApplicationState
    Private transitionManager As TransitionManager

    Public Sub New(ByVal _startState As IApplicationState)
        startState = _startState
        transitionManager = New TransitionManager(New TransitionMapper(startState).GetTransitionsMap())
    End Sub

    ''' <summary>
    ''' Only states with outgoing transitions are listed, so a final state gets no handlers.
    ''' </summary>
    Public Sub Init()
        For Each state As IApplicationState In transitionManager.GetAllStates()
            AddHandler state.OnNext, AddressOf OnNext
            AddHandler state.OnError, AddressOf OnNext
            AddHandler state.OnCancel, AddressOf OnCancel
            AddHandler state.OnExit, AddressOf OnExit
        Next
    End Sub

    Public Sub Start()
        startState.Start()
    End Sub

    ''' <summary>
    ''' Serves OnNext and OnError alike; without a transition for the name nothing more starts.
    ''' </summary>
    Private Sub OnNext(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        Dim nextState As IApplicationState = transitionManager.GetNextState(sender, e.StateEvent)
        If nextState IsNot Nothing Then
            nextState.Start()
        End If
    End Sub

    ''' <summary>
    ''' The states raise cancel with no event arguments. Where the map has no cancel transition the
    ''' wizard returns to the start state.
    ''' </summary>
    Private Sub OnCancel(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        Dim nextState As IApplicationState = transitionManager.GetNextState(sender, StateEvent.OnCancel.ToString)
        If nextState Is Nothing Then
            nextState = startState
        End If
        nextState.Start()
    End Sub

    Private Sub OnExit(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        Application.Exit()
    End Sub
End Class
