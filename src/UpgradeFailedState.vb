''' <summary>
''' Shows the failure form. A restart request unsubscribes, hides the form and raises cancel with no
''' event arguments.
''' </summary>
Public Class UpgradeFailedState
    Inherits ApplicationState


    Public Overrides Sub Start()
        AddHandler UpgradeFailedForm.RestartRequested, AddressOf Restart
        UpgradeFailedForm.Show()
    End Sub

    Private Sub Restart()
        RemoveHandler UpgradeFailedForm.RestartRequested, AddressOf Restart
        UpgradeFailedForm.Hide()
        RaiseCancel(Me, Nothing)
    End Sub
End Class
