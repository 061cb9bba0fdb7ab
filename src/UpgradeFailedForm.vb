''' <summary>
''' Form that is shown if the upgrade fails
''' </summary>
Public Class UpgradeFailedForm
    Public Event RestartRequested()

    Private Sub btnRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestart.Click
        Me.Hide()
        ' The form hides first, so whatever handles RestartRequested takes over with this form
        ' already off screen.
        RaiseEvent RestartRequested()
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()

        ' The failure is reported through Licencing only when an upgrade id has been recorded.
        If ApplicationState.UpgradeId <> Nothing Then
            Dim lic As New Licencing
            lic.UpgradeFailed("No Error Available")
        End If

    End Sub

End Class
