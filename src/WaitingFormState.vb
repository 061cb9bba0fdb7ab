''' <summary>
''' Shows module MiniCD's waiterForm modally on the thread that calls ShowDialog; the caller closes
''' it with waiterForm.Invoke.
''' </summary>
Public Class WaitingFormState

    Private caller As String

    Public Sub New(ByVal _caller As String)
        caller = _caller
    End Sub

    Public Sub ShowDialog()
        waiterForm.ShowDialog()
    End Sub
End Class
