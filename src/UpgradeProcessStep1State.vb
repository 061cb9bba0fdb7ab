''' <summary>
''' First upgrade step. Start attaches handlers to the step 1 form and shows it. Next proceeds only
''' when the tool drive is found: it records the connection and drive letter, tears down and raises
''' OnNext toward the formatter. Cancel asks for confirmation and raises OnCancel, which leads back
''' to serial entry. TearDown runs before either event so the form stops calling this state.
''' </summary>
Public Class UpgradeProcessStep1State
    Inherits ApplicationState

    Public Sub New()
    End Sub

#Region "StateMachine Flow"
    Private Sub OnCancelRequested()
        ' Answering No leaves the form shown and the handlers attached.
        Dim result As DialogResult = MessageBox.Show(My.Resources.CancelConfirm, My.Resources.ApplicationName, MessageBoxButtons.YesNo)
        If result = Windows.Forms.DialogResult.Yes Then
            TearDown()
            RaiseCancel(Me, Nothing)
        End If

    End Sub

    Private Sub OnNextRequested()
        If Not DriveFinder.Found Then
            MessageBox.Show(My.Resources.UnableToLocateTool)
        Else
            Tool.IsConnected = DriveFinder.Found
            Tool.DriveLetter = DriveFinder.GetToolDriveLetter
            TearDown()

            RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnNext.ToString})
        End If

    End Sub
#End Region

    Public Overloads Overrides Sub Start()
        AddHandler UpgradeProcessStep1Form.OnCancelRequested, AddressOf OnCancelRequested
        AddHandler UpgradeProcessStep1Form.OnNextRequested, AddressOf OnNextRequested
        UpgradeProcessStep1Form.Show()
    End Sub

    Public Sub TearDown()
        RemoveHandler UpgradeProcessStep1Form.OnCancelRequested, AddressOf OnCancelRequested
        RemoveHandler UpgradeProcessStep1Form.OnNextRequested, AddressOf OnNextRequested
        UpgradeProcessStep1Form.Hide()
    End Sub
End Class
