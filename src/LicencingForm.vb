''' <summary>
''' Shows the licence status and lets the user register a new licence key. On load it sets the
''' form's size and resource texts, then calls CheckLicence, which asks Licencing for the current
''' status and passes it to one of the display routines. The Validate button parses the text box as
''' a GUID and registers a key that differs from ApplicationState.LicenceKey. On success it writes
''' the key and shows the upgrade counts. A WebException from either path shows a Retry/Cancel box,
''' and Retry reruns CheckLicence. Exit reruns the start form's licence check and hides this form.
''' </summary>
Public Class LicencingForm
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 670
        Me.Height = 380
        Me.CenterToScreen()
        Me.icoConnected.Visible = False
        Me.lblCustomerSupport.Visible = False
        Me.lblInfo.Text = My.Resources.LicenceWarning
        Me.lblLicenceKey.Text = My.Resources.lblLicenceKey
        Me.btnValidate.Text = My.Resources.btnRegister
        ' CheckLicence runs last so the status text it sets is not overwritten by the resource
        ' texts assigned above.
        CheckLicence()
    End Sub

    Public Sub CheckLicence()
        Try
            Dim licencing As New Licencing
            Dim licenceStatus As webReference.LicenceStatus = licencing.CheckLicence

            ' Any status not listed here, such as SuccessfullyRegistered, leaves the labels
            ' unchanged.
            Select Case licenceStatus
                Case webReference.LicenceStatus.NotFound
                    RegisterLicenceKey()
                Case webReference.LicenceStatus.Deactivated
                    ShowLicenceDeactivated()
                Case webReference.LicenceStatus.InUse
                    ShowLicencingInfo(ApplicationState.LicenceKey)
            End Select
        Catch ex As Net.WebException
            If MessageBox.Show(My.Resources.NoInternetConnectionBody, My.Resources.NoInternetConnectionTitle, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                ' Retry calls this method again, so the prompt keeps returning until the check
                ' gets past the network error or the user picks Cancel.
                CheckLicence()
            End If
        End Try
    End Sub

    Private Sub ShowLicencingInfo(ByVal key As Guid)
        Try
            Dim licencing As New Licencing
            Dim licenceInfo As webReference.LicenceInfoDto = licencing.GetLicenceInfo(key)
            ' With zero upgrades remaining, the text turns orange-red and the support label asks
            ' for a new licence. For example, 0 of 3 left gives orange-red, and 2 of 3 left gives
            ' green with the support label hidden.
            If licenceInfo.NumberOfUpgradesRemaining = 0 Then
                Me.lblLicenceInfo.ForeColor = Color.OrangeRed
                Me.lblLicenceInfo.Text = String.Format(My.Resources.LicenceRegistered, licenceInfo.NumberOfUpgradesRemaining, licenceInfo.NumberOfUpgrades)
                Me.txtLicenceKey.Text = key.ToString
                Me.lblCustomerSupport.Text = My.Resources.NewLicenceRequired
                Me.lblCustomerSupport.Visible = True
            Else
                Me.lblLicenceInfo.ForeColor = Color.ForestGreen
                Me.lblLicenceInfo.Text = String.Format(My.Resources.LicenceRegistered, licenceInfo.NumberOfUpgradesRemaining, licenceInfo.NumberOfUpgrades)
                Me.txtLicenceKey.Text = key.ToString
                Me.lblCustomerSupport.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LicenceKeyNotFound()
        Me.lblLicenceInfo.ForeColor = Color.OrangeRed
        Me.lblLicenceInfo.Text = My.Resources.LicenceNotFound
        Me.txtLicenceKey.Text = String.Empty
        Me.lblCustomerSupport.Visible = False
    End Sub

    ''' <summary>
    ''' Gives the same display as LicenceKeyNotFound, but with the not-registered text; CheckLicence
    ''' uses it when the status comes back NotFound.
    ''' </summary>
    Private Sub RegisterLicenceKey()
        Me.lblLicenceInfo.ForeColor = Color.OrangeRed
        Me.lblLicenceInfo.Text = My.Resources.LicenceNotRegistered
        Me.txtLicenceKey.Text = String.Empty
        Me.lblCustomerSupport.Visible = False
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        MiniCDStartForm.CheckLicence()
        MiniCDStartForm.Show()
        Me.Hide()
    End Sub

    Private Sub btnValidate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' Assigning Nothing to a Guid gives Guid.Empty.
        Dim key As Guid = Nothing
        Try
            ' The Boolean result is ignored. A failed parse leaves key as Guid.Empty, and the
            ' check below reports that as an invalid format.
            LicencingForm.TryParseGuid(Me.txtLicenceKey.Text.Trim, key)
            If key = Guid.Empty Then
                Me.lblLicenceInfo.ForeColor = Color.OrangeRed
                Me.lblLicenceInfo.Text = "Invalid Format"
                Exit Sub
            End If

            ' Re-entering the key already held in ApplicationState makes no server call and
            ' changes no label.
            If ApplicationState.LicenceKey <> key Then
                Dim licencing As New Licencing
                Select Case licencing.RegisterLicenceKey(key)
                    Case webReference.LicenceStatus.SuccessfullyRegistered
                        ' The key is written only after the server reports a successful
                        ' registration.
                        licencing.WriteLicenceKey(key)
                        ShowLicencingInfo(key)
                    Case webReference.LicenceStatus.NotFound
                        LicenceKeyNotFound()
                    Case webReference.LicenceStatus.Deactivated
                        ShowLicenceDeactivated()
                    Case webReference.LicenceStatus.InUse
                        ShowLicenceInUse(licencing)
                End Select
            End If
        Catch ex As Net.WebException
            If MessageBox.Show(My.Resources.NoInternetConnectionBody, My.Resources.NoInternetConnectionTitle, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                ' Retry reruns the status check, not the registration of the typed key.
                CheckLicence()
            End If
        End Try
    End Sub

    Private Sub ShowLicenceInUse(ByVal lic As Licencing)
        ' The locally read key is compared as text with the trimmed input. On a match, the licence
        ' info is shown instead of the already-in-use warning.
        If lic.ReadLicenceKey = Me.txtLicenceKey.Text.Trim Then
            ShowLicencingInfo(ApplicationState.LicenceKey)
        Else
            Me.lblLicenceInfo.ForeColor = Color.OrangeRed
            Me.lblLicenceInfo.Text = My.Resources.LicenceAlreadyInUse
            Me.lblCustomerSupport.Text = My.Resources.txtCustomerSupport
            Me.lblCustomerSupport.Visible = True
        End If
    End Sub

    Private Sub ShowLicenceDeactivated()
        Me.lblLicenceInfo.ForeColor = Color.OrangeRed
        Me.lblLicenceInfo.Text = My.Resources.LicenceDeactivated
        Me.lblCustomerSupport.Text = My.Resources.txtCustomerSupport
        Me.lblCustomerSupport.Visible = True
    End Sub

    ''' <summary>
    ''' Matches five hex groups of 8-4-4-4-12 digits joined by hyphens, with an optional opening and
    ''' closing brace.
    ''' </summary>
    Private Shared isGuid As New System.Text.RegularExpressions.Regex("^(\{){0,1}[0-9a-fA-F]{8}\-[0-9a-fA-F]{4}\-[0-9a-fA-F]{4}\-[0-9a-fA-F]{4}\-[0-9a-fA-F]{12}(\}){0,1}$", System.Text.RegularExpressions.RegexOptions.Compiled)
    ''' <summary>
    ''' Returns True and sets output only when the regex matches. Null or non-matching input returns
    ''' False, with output left as Guid.Empty.
    ''' </summary>
    Friend Shared Function TryParseGuid(ByVal candidate As String, ByRef output As Guid) As Boolean
        Dim isValid As Boolean = False
        output = Guid.Empty
        If candidate IsNot Nothing Then
            If isGuid.IsMatch(candidate) Then
                output = New Guid(candidate)
                isValid = True
            End If
        End If
        Return isValid
    End Function
End Class
