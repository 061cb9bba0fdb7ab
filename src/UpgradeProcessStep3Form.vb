''' <summary>
''' Upgrade wizard screen, sized 650 by 380 and centred on load. Its Next and Cancel buttons only
''' raise OnNextRequested or OnCancelRequested. It neither hides itself nor moves on; the state
''' subscribed to those events does that.
''' </summary>
Public Class UpgradeProcessStep3Form
    ''' <summary>
    ''' Raised by the buttons; the hosting state decides what follows.
    ''' </summary>
    Public Event OnNextRequested()
    Public Event OnCancelRequested()

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent OnNextRequested()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent OnCancelRequested()
    End Sub
End Class
