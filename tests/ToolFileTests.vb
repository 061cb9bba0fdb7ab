''' <summary>
''' The tool's files: configuration.dat through the region screen, the version check of
''' ToolAnalysis, and settings.dat, also through the options screen.
''' </summary>
Public Class ToolFileTests

    <Fact>
    Public Sub RegionScreenWritesOnlyTheRegionByte()
        ' Region France on a 3.4 tool; Plug writes configuration.dat as major, minor, region, then
        ' four zeros.
        StandInTool.Plug(3, 4, RegionConfiguration.FRANCE)
        Dim file As String = IO.Path.Combine(StandInTool.Folder, "E:", "configuration.dat")
        ' The whole file before the change, to show below that only one byte differs.
        Dim before() As Byte = IO.File.ReadAllBytes(file)
        ' The drive is found, its letter set and configuration.dat read before the screen starts,
        ' and the screen shows what was read.
        DriveFinder.Found()
        Tool.DriveLetter = DriveFinder.GetToolDriveLetter()
        ConfigFileHandler.Read()

        Dim raised As String = Nothing
        Dim state As New RegionSelectionState()
        ' Both events write the same variable, so an OnError shows up as a failed assertion
        ' instead of passing silently.
        AddHandler state.OnNext, Sub(s, e) raised = e.StateEvent
        AddHandler state.OnError, Sub(s, e) raised = e.StateEvent
        state.Start()
        Dim form As RegionSelectionForm = Global.MiniCD.My.MyProject.Forms.RegionSelectionForm
        ' The welcome text names the region read from the file.
        Assert.Contains("France", form.lblWelcome.Text)
        form.btnSpain.PerformClick()
        form.btnFinish.PerformClick()

        Assert.Equal("OnNext", raised)
        ' Index 2 is the region byte in Plug's layout; every other byte must be as it was.
        before(2) = RegionConfiguration.SPAIN
        Assert.Equal(before, IO.File.ReadAllBytes(file))
    End Sub

    ''' <summary>
    ''' The service's versions are 3.minor and Rx 4.minor. A missing (empty) minor cannot be
    ''' compared and ends in OnError.
    ''' </summary>
    <Theory>
    <InlineData(2, 9, "5", "NeedUpgrade")>
    <InlineData(3, 5, "5", "NoNeedUpgrade")>
    <InlineData(3, 4, "5", "NeedUpgrade")>
    <InlineData(3, 16, "12", "NeedUpgrade")>
    <InlineData(4, 1, "2", "NeedUpgrade")>
    <InlineData(5, 0, "2", "NoNeedUpgrade")>
    <InlineData(3, 4, "", "OnError")>
    Public Sub ToolAnalysisComparesTheToolWithTheServiceVersions(toolMajor As Integer, toolMinor As Integer, serviceMinor As String, expected As String)
        ' Rows with major 4 or more are measured against the Rx versions: tool 4.1 gives
        ' NeedUpgrade only because it is compared with Rx 4.2, not with 3.2.
        Tool.ConfigurationDat = New ConfigurationDat With {.MajorVersion = toolMajor, .MinorVersion = toolMinor}
        ApplicationState.MajorVersion = "3"
        ApplicationState.MinorVersion = serviceMinor
        ApplicationState.RxMajorVersion = "4"
        ApplicationState.RxMinorVersion = serviceMinor

        Dim raised As String = Nothing
        Dim analysis As New ToolAnalysis()
        AddHandler analysis.OnNext, Sub(s, e) raised = e.StateEvent
        AddHandler analysis.OnError, Sub(s, e) raised = e.StateEvent
        analysis.Start()

        Assert.Equal(expected, raised)
        ' ControllerType follows the tool's major: 0 below 4, 1 from 4 up.
        Assert.Equal(If(toolMajor < 4, 0, 1), ApplicationState.ControllerType)
    End Sub

    <Fact>
    Public Sub ToolAnalysisEndsInErrorForAMinorVersionWithAHexLetter()
        ' Tool minor 11 against service 3.5 ends in OnError, not in NeedUpgrade or NoNeedUpgrade.
        Tool.ConfigurationDat = New ConfigurationDat With {.MajorVersion = 3, .MinorVersion = 11}
        ApplicationState.MajorVersion = "3"
        ApplicationState.MinorVersion = "5"

        Dim raised As String = Nothing
        Dim analysis As New ToolAnalysis()
        AddHandler analysis.OnError, Sub(s, e) raised = e.StateEvent
        analysis.Start()

        Assert.Equal("OnError", raised)
        ' The waiting form must be closed again after the error.
        Assert.False(waiterForm.Visible)
    End Sub

    <Fact>
    Public Sub OptionsScreenWritesTheChosenSettingsAndMovesOn()
        StandInTool.Plug(3, 4, RegionConfiguration.FRANCE)
        Tool = New TorvoVial("E:")
        Dim raised As String = Nothing
        Dim state As New OptionSelectorState()
        AddHandler state.OnNext, Sub(s, e) raised = e.StateEvent
        state.Start()
        Dim form As OptionsSelector = Global.MiniCD.My.MyProject.Forms.OptionsSelector
        ' The list leaves out code 1, so its second item is "Events and faults", code 3.
        form.optionList.SetItemChecked(1, True)
        Using answerer As New ModalAnswerer(DialogResult.OK)
            form.btnNext.PerformClick()
            ' UpdateSuccessful must be the only dialog shown on Next.
            Assert.Equal({Global.MiniCD.My.Resources.UpdateSuccessful}, answerer.Texts)
        End Using

        Assert.Equal("OnNext", raised)
        Dim written() As Byte = IO.File.ReadAllBytes(IO.Path.Combine(StandInTool.Folder, "E:", "settings.dat"))
        ' Only the first three bytes are checked: 1, 3, then 0.
        Assert.Equal(New Byte() {1, 3, 0}, written.Take(3).ToArray())
        ' Drops the form so the next test gets a new one.
        Global.MiniCD.My.MyProject.Forms.OptionsSelector = Nothing
    End Sub

    <Theory>
    <InlineData(SpecialDownloadType.FULL)>
    <InlineData(SpecialDownloadType.PARTIAL)>
    <InlineData(SpecialDownloadType.RANGE)>
    Public Sub SettingsActivitiesBlockReadsBackAsWritten(type As SpecialDownloadType)
        StandInTool.Plug(3, 4, RegionConfiguration.FRANCE)
        Tool = New TorvoVial("E:")
        ' Selects Settings(1) so the read can show that the selection survives beside the
        ' activities block.
        Tool.Settings(1).IsSelected = True
        Tool.DownloadableActivities = New SpecialDownloadActivitiesSettings With {
            .Type = type, .ActivitiesStartDate = #3/1/2024#, .ActivitiesEndDate = #3/8/2024#}
        SettingsFileHandler.Write()

        ' A new TorvoVial holds none of the values set before Write, so they can come back only
        ' from the file.
        Tool = New TorvoVial("E:")
        ' Start from another type, so that only Read can bring the written one back.
        Tool.DownloadableActivities.Type = (type + 1) Mod 3
        SettingsFileHandler.Read()

        Assert.Equal(type, Tool.DownloadableActivities.Type)
        Assert.True(Tool.Settings(1).IsSelected)
        ' The dates are checked for RANGE only.
        If type = SpecialDownloadType.RANGE Then
            Assert.Equal(#3/1/2024#, Tool.DownloadableActivities.ActivitiesStartDate)
            Assert.Equal(#3/8/2024#, Tool.DownloadableActivities.ActivitiesEndDate)
        End If
    End Sub

    <Fact>
    Public Sub SettingsWriteDropsTheFirstWhenOnlyItAndTheSixthAreSelected()
        StandInTool.Plug(3, 4, RegionConfiguration.FRANCE)
        Tool = New TorvoVial("E:")
        ' With the sixth setting, index 5, selected, the written file starts with 6.
        Tool.Settings(5).IsSelected = True
        SettingsFileHandler.Write()

        Dim written() As Byte = IO.File.ReadAllBytes(IO.Path.Combine(StandInTool.Folder, "E:", "settings.dat"))
        Assert.Equal(6, written(0))
        ' No byte 1 appears anywhere in the file, so the first setting is dropped.
        Assert.DoesNotContain(CByte(1), written)
    End Sub

End Class
