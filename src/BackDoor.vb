''' <summary>
''' Hidden maintenance window that runs one of three jobs on an attached tool: formatting it,
''' changing its region settings, or restoring its firmware. Each job, once it goes ahead, hides
''' this form, creates a new state object, attaches handlers to its OnNext and OnError events (and
''' OnToolNotFound for region changes), and then starts it. The matching success or failure handler
''' detaches those handlers and shows the form again. The fields keep the current state object so
''' the handlers detach from the same instance they were attached to. Closing the form ends the
''' whole application.
''' </summary>
Public Class BackDoor
    Private toolUpgrader As ToolUpgrader
    Private toolFormatter As IApplicationState
    Private regionSelection As RegionSelectionState

    Private Sub BackDoor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 450
        Me.Height = 250
        Me.CenterToScreen()
    End Sub

#Region "Firmware Upgrade"
    Private Sub UpgradeComplete(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        RemoveHandler toolUpgrader.OnNext, AddressOf UpgradeComplete
        RemoveHandler toolUpgrader.OnError, AddressOf UpgradeFailed
        MsgBox(My.Resources.UpgradeSuccessful)
        Me.Show()
    End Sub

    Private Sub UpgradeFailed(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        RemoveHandler toolUpgrader.OnNext, AddressOf UpgradeComplete
        RemoveHandler toolUpgrader.OnError, AddressOf UpgradeFailed
        Me.Show()
    End Sub

    Private Sub btnFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormat.Click
        Using warn As New WarningForm
            warn.ShowDialog()
            ' Only a RetValue of 1 starts the format; any other value leaves this form visible and
            ' nothing is created.
            If warn.RetValue = 1 Then
                Me.Hide()
                toolFormatter = New ToolFormatter(MiniCD.DriveFinder, New FormatFileHandler(), New FormatProcess)
                ' Handlers are attached before Start so that any event raised while Start is
                ' running still reaches this form.
                AddHandler toolFormatter.OnNext, AddressOf FormatComplete
                AddHandler toolFormatter.OnError, AddressOf FormatFailed
                toolFormatter.Start()
            End If
        End Using
    End Sub

    Private Sub FormatComplete(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        ' Both outcome handlers detach both events, so a finished formatter no longer calls back
        ' into this form.
        RemoveHandler toolFormatter.OnNext, AddressOf FormatComplete
        RemoveHandler toolFormatter.OnError, AddressOf FormatFailed
        MsgBox(My.Resources.FormatSuccessful)
        Me.Show()
    End Sub

    Private Sub FormatFailed(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        RemoveHandler toolFormatter.OnNext, AddressOf FormatComplete
        RemoveHandler toolFormatter.OnError, AddressOf FormatFailed
        MsgBox(My.Resources.ErrorFormatting)
        Me.Show()
    End Sub
#End Region

#Region "Alter Locale"

    Private Sub btnAlterLocale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterLocale.Click
        ' The check runs before Hide, so a missing tool leaves the form on screen with only a
        ' message.
        If DriveFinder.Found = False Then
            MessageBox.Show(My.Resources.UnableToLocateTool)
            Exit Sub
        End If

        Me.Hide()
        regionSelection = New RegionSelectionState()
        AddHandler regionSelection.OnNext, AddressOf AlterLocaleComplete
        ' A missing tool and an error both go to AlterLocaleFailed, which detaches all three
        ' handlers.
        AddHandler regionSelection.OnToolNotFound, AddressOf AlterLocaleFailed
        AddHandler regionSelection.OnError, AddressOf AlterLocaleFailed
        ' The drive letter is set and the config file is read before Start, so the region state is
        ' started last.
        MiniCD.Tool.DriveLetter = DriveFinder.GetToolDriveLetter
        
        'Get the Config File
        ConfigFileHandler.Read()
        regionSelection.Start()
    End Sub

    Private Sub AlterLocaleComplete(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        RemoveHandler regionSelection.OnNext, AddressOf AlterLocaleComplete
        RemoveHandler regionSelection.OnError, AddressOf AlterLocaleFailed
        RemoveHandler regionSelection.OnToolNotFound, AddressOf AlterLocaleFailed
        MsgBox(My.Resources.UpdateSuccessful)
        ' RegionSelectionForm is hidden on both success and failure before this form returns.
        RegionSelectionForm.Hide()
        Me.Show()
    End Sub

    Private Sub AlterLocaleFailed(ByVal sender As IApplicationState, ByVal e As StateMachineEventArgs)
        RemoveHandler regionSelection.OnNext, AddressOf AlterLocaleComplete
        RemoveHandler regionSelection.OnError, AddressOf AlterLocaleFailed
        RemoveHandler regionSelection.OnToolNotFound, AddressOf AlterLocaleFailed
        RegionSelectionForm.Hide()
        Me.Show()
    End Sub

#End Region

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Application.Exit()
    End Sub

    Private Sub btnUpgrade3x_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade3x.Click
        ' The 3x restore passes ControllerTypes.Wolf, while the 4x restore passes the literal 1,
        ' and each sends its own firmware file name.
        RestoreFirmware("optac.mot", ControllerTypes.Wolf)
    End Sub

    Private Sub btnUpgrade4x_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade4x.Click
        RestoreFirmware("Rxoptac.mot", 1)
    End Sub

    Private Sub RestoreFirmware(ByVal fileName As String, ByVal controllerType As Integer)
        ' This pause blocks the UI thread for two seconds before any upgrade work begins.
        Threading.Thread.Sleep(2000)

        toolUpgrader = New ToolUpgrader()

        AddHandler toolUpgrader.OnNext, AddressOf UpgradeComplete
        AddHandler toolUpgrader.OnError, AddressOf UpgradeFailed

        'get path to default firmware folder
        Dim Path As String = CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\OPTAC" & _
                    " Tool Configuration.exe", "", Nothing))
        ' With no such key or value there is no firmware folder, so nothing is written.
        If Path Is Nothing Then
            MsgBox(My.Resources.UpgradeFailed)
            Exit Sub
        End If
        ' Removing the executable name leaves its folder, so "C:\X\OPTAC Tool Configuration.exe"
        ' becomes "C:\X\", and Start then receives "C:\X\optac.mot".
        Path = Path.Replace("OPTAC Tool Configuration.exe", "")

        ' The controller type is stored in shared state before Start, which is where the upgrader
        ' can read it.
        ApplicationState.ControllerType = controllerType

        Me.Hide()
        toolUpgrader.Start(Path & fileName)

    End Sub

    Private Sub BackDoor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this window exits the whole application, not just this form.
        Application.Exit()
    End Sub
End Class
