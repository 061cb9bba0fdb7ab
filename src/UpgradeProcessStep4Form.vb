' Final upgrade step. On load it reports the finished upgrade through Licencing.CompleteUpgrade,
' sending the upgrade id, licence key and firmware file name. The Next button only raises
' OnNextRequested for a listener to handle.
Imports MiniCD.webReference

Public Class UpgradeProcessStep4Form
    Public Event OnNextRequested()

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent OnNextRequested()
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
        Me.icoConnected.Visible = False

        ' An UpgradeId of zero means there is no upgrade to report, so nothing is sent.
        If ApplicationState.UpgradeId = 0 Then
            Exit Sub
        End If

        Dim licencing As New Licencing
        Dim upgradeDto As New UpgradeResultsDto
        upgradeDto.Id = ApplicationState.UpgradeId
        upgradeDto.LicenceKey = ApplicationState.LicenceKey
        upgradeDto.UpgradeResult = True

        ' Wolf controllers report one file name, and every other controller type reports the
        ' other.
        If ApplicationState.ControllerType = ControllerTypes.Wolf Then
            upgradeDto.FileName = "optac.mot"
        Else
            upgradeDto.FileName = "Rxoptac.mot"
        End If

        licencing.CompleteUpgrade(upgradeDto)
    End Sub
End Class
