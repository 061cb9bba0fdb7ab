''' <summary>
''' The wizard's final screen.
''' </summary>
Public Class UpgradeCompleteForm

    ''' <summary>
    ''' Sets a fixed 650 by 380 size and centres the form, the same as the other wizard screens.
    ''' </summary>
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        ' Ends the program directly instead of raising an event to a state.
        Application.Exit()
    End Sub
End Class
