''' <summary>
''' Carries a state-machine event name and, for errors, the raised exception.
''' </summary>
Public Class StateMachineEventArgs
    Inherits EventArgs
    Public Property StateEvent() As String
    Public Property RaisedException() As Exception
End Class
