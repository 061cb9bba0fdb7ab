Imports MiniCD
Imports MiniCD.webReference
Imports Xunit

''' <summary>
''' Licencing through the real ODTWebService against the stand-in service (stubs/ODTService),
''' which refuses every licence.
''' </summary>
Public Class LicencingTests

    <Fact>
    Public Sub CheckLicenceIsNotFound()
        Using New StandInServiceScope()
            Assert.Equal(LicenceStatus.NotFound, New Licencing().CheckLicence())
        End Using
    End Sub

    ''' <summary>
    ''' The first two keys are listed in stubs/ODTService/odt-data.xml.
    ''' </summary>
    <Theory>
    <InlineData("11111111-1111-1111-1111-111111111111", LicenceStatus.Deactivated)>
    <InlineData("22222222-2222-2222-2222-222222222222", LicenceStatus.InUse)>
    <InlineData("5f0c8a3e-7b1d-4c2a-9e6f-0a1b2c3d4e5f", LicenceStatus.NotFound)>
    Public Sub RegisterLicenceKeyIsRefused(key As String, expected As LicenceStatus)
        Using New StandInServiceScope()
            Assert.Equal(expected, New Licencing().RegisterLicenceKey(New Guid(key)))
        End Using
    End Sub

    <Fact>
    Public Sub SetGlobalFirmwareVersionsStoresTheServiceVersions()
        ' Clears the four versions first, so the assertion can pass only if the call sets them.
        ApplicationState.MajorVersion = Nothing
        ApplicationState.MinorVersion = Nothing
        ApplicationState.RxMajorVersion = Nothing
        ApplicationState.RxMinorVersion = Nothing
        Using New StandInServiceScope()
            Call New Licencing().SetGlobalFirmwareVersions()
        End Using
        ' The order is major, minor, Rx major, Rx minor.
        Assert.Equal({"3", "5", "4", "2"}, {ApplicationState.MajorVersion, ApplicationState.MinorVersion, ApplicationState.RxMajorVersion, ApplicationState.RxMinorVersion})
    End Sub

    <Fact>
    Public Sub StartUpgradeGivesNoUpgradeId()
        ' A serial number is placed in the shared state before the service is asked for an upgrade
        ' id.
        ApplicationState.SerialNumber = "SN-1"
        Using New StandInServiceScope()
            ' 0 is what the call returns when the service gives no upgrade id.
            Assert.Equal(0, New Licencing().StartUpgrade("3.4"))
        End Using
    End Sub

    <Fact>
    Public Sub CheckLicenceThrowsWhenNothingAnswers()
        PointAtStoppedService()
        Assert.Throws(Of Net.WebException)(Function() New Licencing().CheckLicence())
    End Sub

    <Fact>
    Public Sub UpgradeFailedLogsWhenNothingAnswers()
        PointAtStoppedService()
        Dim log As New IO.StringWriter
        ' Collects Trace output in a StringWriter, the only view the test has of what
        ' UpgradeFailed logs.
        Dim listener As New Diagnostics.TextWriterTraceListener(log)
        Diagnostics.Trace.Listeners.Add(listener)
        Try
            Call New Licencing().UpgradeFailed("Upgrade failed with error: WriteFailed")
        Finally
            ' Removed in Finally so the listener does not outlive the test.
            Diagnostics.Trace.Listeners.Remove(listener)
        End Try
        Assert.Contains("Upgrade failed with error: WriteFailed", log.ToString())
        ' Both the message being reported and the failure to report it reach the trace.
        Assert.Contains("Error reporting the upgrade result", log.ToString())
    End Sub

    ''' <summary>
    ''' Leaves the service address on the port of a stand-in that has stopped.
    ''' </summary>
    Private Shared Sub PointAtStoppedService()
        Using New StandInServiceScope()
        End Using
    End Sub

End Class
