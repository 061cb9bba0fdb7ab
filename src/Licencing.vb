''' <summary>
''' The program's side of the licence and upgrade service. The service's address is the setting
''' MiniCD_webReference_ODTWebService; the licence key is the user-scoped setting LicenceKey.
''' </summary>
Public Class Licencing

    Private service As New webReference.ODTWebService

    ''' <summary>
    ''' Loads the stored key into ApplicationState.LicenceKey, Guid.Empty when none is stored.
    ''' </summary>
    Public Sub New()
        Dim key As Guid
        Guid.TryParse(ReadLicenceKey(), key)
        ApplicationState.LicenceKey = key
    End Sub

#Region "Calls whose Net.WebException the callers catch"
    Public Function CheckLicence() As webReference.LicenceStatus
        Return service.CheckLicenceStatus(ApplicationState.LicenceKey)
    End Function

    Public Function GetLicenceInfo(ByVal key As Guid) As webReference.LicenceInfoDto
        Return service.LicenceInfo(key)
    End Function

    Public Function RegisterLicenceKey(ByVal key As Guid) As webReference.LicenceStatus
        Return service.RegisterLicenceKey(key)
    End Function

    ''' <summary>
    ''' The service's upgrade id for this licence key and serial number; firmwareVersion is the
    ''' tool's "major.minor".
    ''' </summary>
    Public Function StartUpgrade(ByVal firmwareVersion As String) As Integer
        Dim model As New webReference.InitialUpgradeDTO
        model.LicenceKey = ApplicationState.LicenceKey
        model.SerialNumber = ApplicationState.SerialNumber
        model.FirmwareVersion = firmwareVersion
        Return service.StartUpgrade(model)
    End Function
#End Region

#Region "Stored key"
    Public Sub WriteLicenceKey(ByVal key As Guid)
        My.Settings.LicenceKey = key.ToString
        My.Settings.Save()
        ApplicationState.LicenceKey = key
    End Sub

    Public Function ReadLicenceKey() As String
        Return My.Settings.LicenceKey
    End Function
#End Region

#Region "Calls whose callers catch nothing: a failure is logged"
    Public Sub SetGlobalFirmwareVersions()
        Try
            Dim versions As webReference.LatestFirmwareVersionsDto = service.GetLatestFirmwareVersions()
            ApplicationState.MajorVersion = versions.MajorVersion
            ApplicationState.MinorVersion = versions.MinorVersion
            ApplicationState.RxMajorVersion = versions.RxMajorVersion
            ApplicationState.RxMinorVersion = versions.RxMinorVersion
        Catch ex As Exception
            TraceLogger.LogError("Error getting the latest firmware versions from the service", ex)
        End Try
    End Sub

    Public Sub CompleteUpgrade(ByVal dto As webReference.UpgradeResultsDto)
        Try
            service.CompleteUpgrade(dto)
        Catch ex As Exception
            TraceLogger.LogError("Error reporting the upgrade result to the service", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reports ApplicationState.UpgradeId as failed, with the firmware file of the controller type.
    ''' </summary>
    Public Sub UpgradeFailed(ByVal message As String)
        TraceLogger.LogError(message, Nothing)
        Dim dto As New webReference.UpgradeResultsDto
        dto.Id = ApplicationState.UpgradeId
        dto.LicenceKey = ApplicationState.LicenceKey
        dto.UpgradeResult = False
        If ApplicationState.ControllerType = ControllerTypes.Wolf Then
            dto.FileName = "optac.mot"
        Else
            dto.FileName = "Rxoptac.mot"
        End If
        CompleteUpgrade(dto)
    End Sub
#End Region

End Class
