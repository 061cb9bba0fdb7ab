''' <summary>
''' Event names every state may raise; transitions are looked up by their ToString.
''' </summary>
Public Enum StateEvent
    OnNext
    OnCancel
    OnCompleted
    OnExit
    OnError
End Enum
