''' <summary>
''' Shows the completion form and raises no further transition.
''' </summary>
Public Class UpgradeCompleteState
    Inherits ApplicationState


    Public Overrides Sub Start()
        UpgradeCompleteForm.Show()
    End Sub
End Class
