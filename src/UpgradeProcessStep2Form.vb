Public Class UpgradeProcessStep2Form
    ''' <summary>
    ''' Raised by Next; the hosting state decides what follows.
    ''' </summary>
    Public Event OnNextRequested()

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent OnNextRequested()
    End Sub
End Class
