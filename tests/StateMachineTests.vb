Imports System.Reflection

''' <summary>
''' The wizard's transitions through the real TransitionMapper and ApplicationStateManager, and the
''' waiting form that the tool jobs open and close from another thread.
''' </summary>
Public Class StateMachineTests

    ''' <summary>
    ''' A start state that counts its starts.
    ''' </summary>
    Private Class StartStandIn
        Inherits ApplicationState
        Public Starts As Integer

        Public Overrides Sub Start()
            Starts += 1
        End Sub
    End Class

    Private ReadOnly start As New StartStandIn
    Private ReadOnly manager As New ApplicationStateManager(start)
    Private ReadOnly forms As Global.MiniCD.My.MyProject.MyForms = Global.MiniCD.My.MyProject.Forms

    Public Sub New()
        manager.Init()
    End Sub

    ''' <summary>
    ''' The manager's own instance of the state with this name.
    ''' </summary>
    Private Function StateNamed(ByVal name As String) As IApplicationState
        Dim field As FieldInfo = GetType(ApplicationStateManager).GetField("transitionManager", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CType(field.GetValue(manager), TransitionManager).GetAllStates().Single(Function(state) state.Name = name)
    End Function

    <Fact>
    Public Sub CancelOnStep1GoesBackToTheSerialNumberScreen()
        ' The serial number screen checks the licence once it is on screen. With no service
        ' listening it offers Retry/Cancel, and Cancel leaves the screen open.
        forms.SerialForm = Nothing
        Dim settings = Global.MiniCD.My.MySettings.Default
        Dim address As String = settings.MiniCD_webReference_ODTWebService
        settings.Item("MiniCD_webReference_ODTWebService") = "http://127.0.0.1:1/ODTWebService.asmx"
        Using answerer As New ModalAnswerer(DialogResult.Yes, DialogResult.Cancel)
            StateNamed("Upgrade Process Step 1").Start()
            forms.UpgradeProcessStep1Form.btnCancel.PerformClick()
            Application.DoEvents()

            Assert.Equal({Global.MiniCD.My.Resources.CancelConfirm, Global.MiniCD.My.Resources.NoInternetConnectionBody}, answerer.Texts)
        End Using
        Assert.False(forms.UpgradeProcessStep1Form.Visible)
        Assert.True(forms.SerialForm.Visible)
        Assert.Equal(0, start.Starts)
        settings.Item("MiniCD_webReference_ODTWebService") = address
        ' Drops the state's handler with the form.
        forms.SerialForm = Nothing
    End Sub

    <Fact>
    Public Sub CancelWithoutTransitionGoesBackToTheStart()
        Using answerer As New ModalAnswerer(DialogResult.Yes)
            StateNamed("Upgrade Process Step 3").Start()
            forms.UpgradeProcessStep3Form.btnCancel.PerformClick()
        End Using

        Assert.False(forms.UpgradeProcessStep3Form.Visible)
        Assert.Equal(1, start.Starts)
    End Sub

    <Fact>
    Public Sub AnalysisOfAnOldToolLeadsToStep2()
        ApplicationState.MajorVersion = "3"
        ApplicationState.MinorVersion = "5"
        Tool.ConfigurationDat = New ConfigurationDat With {.MajorVersion = 3, .MinorVersion = 4}

        StateNamed("ToolAnalysis").Start()

        Assert.True(forms.UpgradeProcessStep2Form.Visible)
        Assert.False(waiterForm.Visible)
        forms.UpgradeProcessStep2Form = Nothing
    End Sub

    <Fact>
    Public Sub WaitingFormOpensAndClosesTwice()
        For round As Integer = 1 To 2
            Dim waiterThread As New Threading.Thread(AddressOf New WaitingFormState("test").ShowDialog)
            mre.Reset()
            waiterThread.Start()
            waiterForm.Invoke(New closeForm(AddressOf waiterForm.Close))
            mre.Set()
            Assert.True(waiterThread.Join(10000))
        Next
        Assert.False(waiterForm.Visible)
    End Sub
End Class
