''' <summary>
''' Third upgrade step, run before the firmware upgrade and again after one fails. Start attaches
''' handlers to the step 3 form and shows it. Next proceeds only once the tool is no longer
''' detected, then tears down and raises OnNext toward ToolUpgrader. Cancel asks for confirmation
''' before tearing down and raising OnCancel.
''' </summary>
Public Class UpgradeProcessStep3State
    Inherits ApplicationState

#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "StateMachine Flow"
    Private Sub OnCancelRequested()
        Dim result As DialogResult = MessageBox.Show(My.Resources.CancelConfirm, My.Resources.ApplicationName, MessageBoxButtons.YesNo)
        If result = Windows.Forms.DialogResult.Yes Then
            TearDown()
            RaiseCancel(Me, Nothing)
        End If
    End Sub

    Private Sub OnNextRequested()
        ' This is the reverse of step 1: a tool that is still found blocks progress with a
        ' message.
        If DriveFinder.Found() Then
            MessageBox.Show(My.Resources.ToolStillConnected)
        Else
            TearDown()
            RaiseNext(Me, New StateMachineEventArgs With {.StateEvent = StateEvent.OnNext.ToString})
        End If
    End Sub
#End Region

    Public Overloads Overrides Sub Start()
        AddHandler UpgradeProcessStep3Form.OnCancelRequested, AddressOf OnCancelRequested
        AddHandler UpgradeProcessStep3Form.OnNextRequested, AddressOf OnNextRequested
        UpgradeProcessStep3Form.Show()
    End Sub

    Public Sub TearDown()
        RemoveHandler UpgradeProcessStep3Form.OnCancelRequested, AddressOf OnCancelRequested
        RemoveHandler UpgradeProcessStep3Form.OnNextRequested, AddressOf OnNextRequested
        UpgradeProcessStep3Form.Hide()
    End Sub
End Class
