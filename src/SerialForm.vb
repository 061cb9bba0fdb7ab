' A serial-number entry screen that sizes and centres itself, fills its labels from resources and
' keeps Continue disabled until the serial box has text. Each time it becomes visible it checks
' the licence. Any result other than InUse shows a notice, hides this screen and returns to
' MiniCDStartForm. A web failure offers Retry. Continue raises UpgradeToolRequested, and Exit goes
' back to the start form.
Imports MiniCD.webReference

Public Class SerialForm

  Public Event UpgradeToolRequested()
  Public Event OnCancelRequested()
  Public Event OnNextRequested()

  Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Width = 650
    Me.Height = 400
    CenterToScreen()

    icoConnected.Visible = False
    lblSerialInfo.Text = My.Resources.lblSerialInfo
    lblSerial.Text = My.Resources.lblSerialNumber

    btnSerialContinue.Text = My.Resources.btnContinue
    btnSerialContinue.Enabled = False
  End Sub
  ''' <summary>
  ''' Checks the licence each time the screen is shown, once it is on screen, so that a refusal can
  ''' hide it again.
  ''' </summary>
  Private Sub FormShown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
    ' VisibleChanged also fires on Hide, so the check runs only when visible. BeginInvoke lets the
    ' visibility change finish before CheckInternet may hide the form.
    If Me.Visible Then BeginInvoke(New MethodInvoker(AddressOf CheckInternet))
  End Sub
  Private Sub CheckInternet()
    Try
      Dim lc As New Licencing
      If lc.CheckLicence <> LicenceStatus.InUse Then
        LicenceNotRegistered()
      End If
    Catch ex As Net.WebException
      If MessageBox.Show(My.Resources.NoInternetConnectionBody, _
                         My.Resources.NoInternetConnectionTitle, _
                         MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = DialogResult.Retry Then
        ' Retry re-runs the whole check. Cancel leaves this screen shown with no licence result.
        CheckInternet()
      End If
    End Try
  End Sub
  Private Sub LicenceNotRegistered()
    If MessageBox.Show(My.Resources.NewLicenceRequired, _
                      "Licence Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then
      Me.Hide()
      MiniCDStartForm.Show()
    End If
  End Sub
  Private Sub LicenceKeyNotFound()
    txtSerialNumber.Text = String.Empty
  End Sub
  Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSerialContinue.Click
    ' Even when the box is empty the event is still raised, and the earlier
    ' ApplicationState.SerialNumber is kept.
    If txtSerialNumber.Text <> "" Then
      ApplicationState.SerialNumber = txtSerialNumber.Text
    End If
    RaiseEvent UpgradeToolRequested()
  End Sub

  Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
    MiniCDStartForm.Show()
    Me.Hide()
  End Sub
  Private Sub btnUpgrade_Click(ByVal sender As Object, ByVal e As EventArgs)
    Using w As New WarningForm()
      w.ShowDialog()
      ' Any RetValue other than 1 or 2 does nothing.
      Select Case w.RetValue
        '//if yes
        Case 1
          RaiseEvent UpgradeToolRequested()
          '//if no
        Case 2
          MsgBox(My.Resources.txtUpgradeCancelled, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Alert")
      End Select
    End Using
  End Sub

  Private Sub txtSerialNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.TextChanged
    ' Whitespace-only text counts as non-empty and enables Continue.
    If String.IsNullOrEmpty(txtSerialNumber.Text) Then
      btnSerialContinue.Enabled = False
    Else
      btnSerialContinue.Enabled = True
    End If
  End Sub

End Class
