' Runs the opening screen of the tool. Start refreshes the detected tool, wires the start form's
' four request events to this state and shows the form. Choosing a serial number moves the flow to
' serial entry, configuring moves it to the option selector only when a tool drive is found, and
' exit raises OnExit. TearDown removes the same four handlers and hides the form; both Start and
' the leaving paths call it.
Imports System.Management

Public Class MiniCDStartState
    Inherits ApplicationState

    Public Sub New()
    End Sub

#Region "StateMachine Flow"
    Public Overloads Overrides Sub Start()
        Tool.Reset()
        Tool.IsConnected = DriveFinder.Found()
        Tool.DriveLetter = DriveFinder.GetToolDriveLetter()
        ' The state is entered again when other states transition back to startState, so removing
        ' the handlers first keeps each one from being attached twice.
        TearDown()
        AddHandler MiniCDStartForm.SerialFormRequested, AddressOf SerialFormLoad
        AddHandler MiniCDStartForm.ConfigToolRequested, AddressOf ConfigTool
        AddHandler MiniCDStartForm.ViewDocsRequested, AddressOf ViewDocs
        AddHandler MiniCDStartForm.ExitRequested, AddressOf ExitApplication

        MiniCDStartForm.Show()
    End Sub

    Private Sub SerialFormLoad()
        Using warningF As New WarningForm
            warningF.ShowDialog()
            ' A RetValue of 1 hides the form and moves to serial entry, 2 only shows the cancelled
            ' message, and any other value leaves the start form as it is.
            Select Case warningF.RetValue
                Case 1
                    'cancel current form ... this gives a jump out of the single application thread
                    MiniCDStartForm.Hide()
                    RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = MiniCDStartStateCustomEvents.SerialNumber.ToString})
                Case 2
                    MsgBox(My.Resources.txtUpgradeCancelled, MsgBoxStyle.Information, "Alert")
            End Select
        End Using
    End Sub

    Private Sub LicenceFormLoad()
        RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = MiniCDStartStateCustomEvents.LicenceInfo.ToString})
    End Sub

    Private Sub ExitApplication()
        TearDown()
        RaiseExit(Me, Nothing)
    End Sub

    Private Sub TearDown()
        RemoveHandler MiniCDStartForm.SerialFormRequested, AddressOf SerialFormLoad
        RemoveHandler MiniCDStartForm.ConfigToolRequested, AddressOf ConfigTool
        RemoveHandler MiniCDStartForm.ViewDocsRequested, AddressOf ViewDocs
        RemoveHandler MiniCDStartForm.ExitRequested, AddressOf ExitApplication
        MiniCDStartForm.Hide()
    End Sub
#End Region

    Private Sub ConfigTool()
        ' The drive is probed again because the tool may have been plugged in after Start last
        ' checked.
        Tool.IsConnected = DriveFinder.Found
        Tool.DriveLetter = DriveFinder.GetToolDriveLetter
        If Not Tool.IsConnected Then
            MessageBox.Show(My.Resources.UnableToLocateTool)
        Else
            TearDown()
            RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = MiniCDStartStateCustomEvents.ConfigTool.ToString})
        End If
    End Sub

    Private Sub ViewDocs()
        Call DocsHandler.ShowDocs()
    End Sub

    Private w As ManagementEventWatcher
End Class
