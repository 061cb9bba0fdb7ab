' A start form that shows the version of the launching program and the licence state, and passes
' its button clicks to its owner as events. On load it sizes and centres the window, then calls
' CheckLicence. That method asks a Licencing object for the status and sets the link text. An
' in-use licence goes on to LicenceRegistered, which fetches the upgrade counts and enables or
' disables the upgrade button. A network failure in either step offers a retry that starts again
' from CheckLicence.
Imports System.Reflection

Public Class MiniCDStartForm
    Public Event SerialFormRequested()
    Public Event ConfigToolRequested()
    Public Event ViewDocsRequested()
    Public Event ExitRequested()


    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'make our window a manageable size
        Me.Width = 650
        Me.Height = 380

        Me.CenterToScreen()

        Me.icoConnected.Visible = False

        ' The version comes from the entry assembly, so it shows the launching executable's
        ' version, not necessarily this form's assembly.
        Dim version As System.Version = System.Reflection.Assembly.GetEntryAssembly().GetName().Version()
        lblVersionNo.Text = version.ToString()

        ' This runs last, so the version label is already filled in if the licence check shows a
        ' dialog.
        CheckLicence()


    End Sub

    Public Sub CheckLicence()

        Try

            Dim licenceManager As New Licencing()
            Dim status As webReference.LicenceStatus = licenceManager.CheckLicence()

            ' Any status other than these three leaves the link text as it was.
            Select Case status
                Case webReference.LicenceStatus.NotFound
                    lnkLicenceKeyInfo.Text = My.Resources.LicenceNotRegistered
                Case webReference.LicenceStatus.Deactivated
                    lnkLicenceKeyInfo.Text = My.Resources.LicenceDeactivated
                Case webReference.LicenceStatus.InUse
                    LicenceRegistered()
            End Select

        Catch ex As Net.WebException

            If (MessageBox.Show(My.Resources.NoInternetConnectionBody, My.Resources.NoInternetConnectionTitle, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = _
                Windows.Forms.DialogResult.Retry) Then
                ' Each retry calls this method again, adding a call frame until the check succeeds
                ' or the user cancels.
                CheckLicence()
            End If

        End Try

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
        ' This ends the message loop for every open form, including any hidden ones.
        Application.Exit()

    End Sub

    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click

        RaiseEvent SerialFormRequested()

    End Sub

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click

        RaiseEvent ConfigToolRequested()

    End Sub

    Private Sub btnViewDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocs.Click

        RaiseEvent ViewDocsRequested()

    End Sub

    Private Sub lnkLicenceKeyInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLicenceKeyInfo.LinkClicked

        ' The licencing form refreshes its status before it is shown. This form is only hidden,
        ' not closed, so it stays alive.
        My.Forms.LicencingForm.CheckLicence()
        My.Forms.LicencingForm.Show()
        Me.Hide()

    End Sub

    Private Sub LicenceRegistered()

        Dim licenceKey As Guid = ApplicationState.LicenceKey

        Try

            Dim licenceManager As New Licencing()
            Dim licenceInfo As webReference.LicenceInfoDto = licenceManager.GetLicenceInfo(licenceKey)

            ' The remaining count is format argument 0 and the total is argument 1.
            lnkLicenceKeyInfo.Text = String.Format(My.Resources.LicenceRegistered, licenceInfo.NumberOfUpgradesRemaining, licenceInfo.NumberOfUpgrades)

            ' Both branches set the image, the link colour and the enabled state, so a later check
            ' can re-enable a button that was disabled when the remaining count was exactly zero.
            If (licenceInfo.NumberOfUpgradesRemaining = 0) Then

                btnUpgrade.BackgroundImage = My.Resources.torvoviaWarn
                btnUpgrade.Enabled = False
                lnkLicenceKeyInfo.LinkColor = Color.OrangeRed

            Else

                btnUpgrade.BackgroundImage = My.Resources.torvovia
                lnkLicenceKeyInfo.LinkColor = Color.FromArgb(0, 0, 255)
                btnUpgrade.Enabled = True

            End If

        Catch ex As Net.WebException

            If (MessageBox.Show(My.Resources.NoInternetConnectionBody, My.Resources.NoInternetConnectionTitle, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = _
                Windows.Forms.DialogResult.Retry) Then
                ' A retry goes back through CheckLicence rather than this method, so the status is
                ' queried again before the licence info.
                CheckLicence()
            End If

        End Try

    End Sub


End Class
