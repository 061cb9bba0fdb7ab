''' <summary>
''' Builds the state machine's transition table. Each state object is created once as a field, and
''' the constructor links them by event name: start, then serial entry, step 1, formatting,
''' analysis, and then either steps 2 to 4 with the firmware upgrade or straight to region
''' selection, then completion. States are keyed by object instance, so the exact field objects must
''' be used when raising and looking up. GetTransitionsMap returns this dictionary itself for
''' TransitionManager.
''' </summary>
Public Class TransitionMapper

    Private m_transitionMap As New Dictionary(Of IApplicationState, Dictionary(Of String, IApplicationState))
    'start state
    Private startState As IApplicationState
    'State Machine States
    Private toolAnalyser As IApplicationState = New ToolAnalysis With {.Name = "ToolAnalysis"}
    Private toolUpgrader As IApplicationState = New ToolUpgrader With {.Name = "ToolUpgrader"}
    ''' <summary>
    ''' The formatter receives its drive finder, file handler and format process through its
    ''' constructor, unlike the other states.
    ''' </summary>
    Private toolFormatter As IApplicationState = New ToolFormatter(MiniCD.DriveFinder, New FormatFileHandler, New FormatProcess) With {.Name = "ToolFormatter"}
    Private enterSerialNumber As IApplicationState = New EnterSerialNumberState With {.Name = "Enter Serial Number"}

    'Region Download States
    Private upgradeProcessStep1 As IApplicationState = New UpgradeProcessStep1State With {.Name = "Upgrade Process Step 1"}
    Private upgradeProcessStep2 As IApplicationState = New UpgradeProcessStep2State With {.Name = "Upgrade Process Step 2"}
    Private upgradeProcessStep3 As IApplicationState = New UpgradeProcessStep3State With {.Name = "Upgrade Process Step 3"}
    Private upgradeProcessStep4 As IApplicationState = New UpgradeProcessStep4State With {.Name = "Upgrade Process Step 4"}
    Private regionSelectionState As IApplicationState = New RegionSelectionState With {.Name = "RegionSelection"}
    Private upgradeCompleteState As IApplicationState = New UpgradeCompleteState With {.Name = "Upgrade Complete"}
    Private upgradeFailedState As IApplicationState = New UpgradeFailedState With {.Name = "Upgrade Failed"}
    Private optionSelectionState As IApplicationState = New OptionSelectorState With {.Name = "Special Downloads Config"}

    Public Sub AddTransition(ByVal _applicationState As IApplicationState, ByVal _transitionName As String, ByVal _nextState As IApplicationState)
        ' The inner dictionary is created on the first transition added for a state.
        If Not m_transitionMap.ContainsKey(_applicationState) Then
            m_transitionMap.Add(_applicationState, New Dictionary(Of String, IApplicationState))
        End If
        ' Dictionary.Add throws if this state already has this event name, so each state and event
        ' pair leads to exactly one target.
        m_transitionMap.Item(_applicationState).Add(_transitionName, _nextState)
    End Sub

    Public Function GetTransitionsMap() As Dictionary(Of IApplicationState, Dictionary(Of String, IApplicationState))
        Return m_transitionMap
    End Function

    Public Sub New(ByVal _start As IApplicationState)
        startState = _start
        'Start state transitions
        AddTransition(startState, MiniCDStartStateCustomEvents.SerialNumber.ToString, enterSerialNumber)
        AddTransition(enterSerialNumber, MiniCDStartStateCustomEvents.UpgradeTool.ToString, upgradeProcessStep1)
        AddTransition(upgradeProcessStep1, StateEvent.OnNext.ToString, toolFormatter)
        AddTransition(upgradeProcessStep1, StateEvent.OnCancel.ToString, enterSerialNumber)
        AddTransition(toolFormatter, StateEvent.OnNext.ToString, toolAnalyser)
        ' Formatting and analysis errors both go back to step 1, where the tool must be found
        ' again before continuing.
        AddTransition(toolFormatter, StateEvent.OnError.ToString, upgradeProcessStep1)
        AddTransition(toolAnalyser, ToolAnalysisCustomEvents.NeedUpgrade.ToString, upgradeProcessStep2)
        ' When no upgrade is needed, the flow skips steps 2 to 4 and the firmware upgrade and goes
        ' straight to region selection.
        AddTransition(toolAnalyser, ToolAnalysisCustomEvents.NoNeedUpgrade.ToString, regionSelectionState)
        AddTransition(toolAnalyser, StateEvent.OnError.ToString, upgradeProcessStep1)

        'Download Complete 
        AddTransition(upgradeProcessStep2, StateEvent.OnNext.ToString, upgradeProcessStep3)
        AddTransition(upgradeProcessStep3, StateEvent.OnNext.ToString, toolUpgrader)
        AddTransition(toolUpgrader, StateEvent.OnNext.ToString, upgradeProcessStep4)
        ' A failed firmware upgrade returns to step 3, whose Next only proceeds once the tool is
        ' no longer detected.
        AddTransition(toolUpgrader, StateEvent.OnError.ToString, upgradeProcessStep3)


        'Download Complete
        AddTransition(upgradeProcessStep4, StateEvent.OnNext.ToString, regionSelectionState)

        'Step 4 Region Selection
        AddTransition(regionSelectionState, StateEvent.OnNext.ToString, upgradeCompleteState)
        ' A region selection error re-enters the same state, so it starts again.
        ' upgradeCompleteState has no outgoing entry, so a lookup from it returns Nothing.
        AddTransition(regionSelectionState, StateEvent.OnError.ToString, regionSelectionState)

        'Upgrade failed
        AddTransition(upgradeFailedState, StateEvent.OnNext.ToString, startState)

        'Config tool -  Will have multiple options in here for change region and configure format and disk info
        AddTransition(startState, MiniCDStartStateCustomEvents.ConfigTool.ToString, optionSelectionState)
        ' Returning here runs the start state's Start again; its TearDown call at the top avoids
        ' duplicate handlers.
        AddTransition(optionSelectionState, StateEvent.OnNext.ToString, startState)

    End Sub
End Class
