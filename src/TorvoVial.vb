''' <summary>
''' Holds the settings for one removable drive: format parameters defaulted from application
''' settings, a list of selectable download options, and a connection flag. Setting the connection
''' flag raises ToolConnectionChanged only when the value actually changes. Both constructors create
''' the options list before calling Reset, which refills it.
''' </summary>
Public Class TorvoVial

#Region "Model Properties"

    Public Property DriveLetter As String

    Public Property VolumeLabel As String = My.Settings.VOLUME_NAME

    Public Property FileSystem As String = My.Settings.FILE_SYSTEM

    ''' <summary>
    ''' The stored setting goes through CInt and then to the enum, so it must hold a number.
    ''' </summary>
    Public Property AllocationUnitSize As eAllocationSize = CInt(My.Settings.ALLOCATION_UNIT_SIZE)

    Public Property Settings As List(Of SpecialDownloadSetting)

    Public Property DownloadableActivities As SpecialDownloadActivitiesSettings = New SpecialDownloadActivitiesSettings

    Public Property ConfigurationDat As ConfigurationDat = New ConfigurationDat

#End Region

#Region "Properties"

    Public Event ToolConnectionChanged As EventHandler(Of ToolConnectedEventArgs)

    Private _isConnected As Boolean = False

    Public Property IsConnected As Boolean
        Get
            Return _isConnected
        End Get
        Set(value As Boolean)
            ' Because of this comparison, assigning the current value again raises no event.
            If _isConnected <> value Then
                _isConnected = value
                ' The event carries the new state and whatever DriveLetter holds at that moment.
                RaiseEvent ToolConnectionChanged(Me, New ToolConnectedEventArgs(_isConnected, Me.DriveLetter))
            End If
        End Set
    End Property

#End Region

#Region "Constructor"
    Public Sub New()
        ' The field already starts False, so this raises no event.
        Me.IsConnected = False
        Settings = New List(Of SpecialDownloadSetting)

        Me.Reset()
    End Sub

    Public Sub New(ByVal driveLetter As String)
        Me.DriveLetter = driveLetter

        ' This raises the event, but no handler can be attached yet during construction.
        Me.IsConnected = True
        ' The list must exist before Reset, which calls Clear on it.
        Settings = New List(Of SpecialDownloadSetting)

        Me.Reset()
    End Sub
#End Region

#Region "Methods"

    Public Sub Reset()

        With Settings

            ' Clearing first makes Reset repeatable: the list always ends with nine entries, only
            ' Overview selected.
            .Clear()

            .Add(New SpecialDownloadSetting With {.Code = 1, .Value = My.Resources.Overview, .IsSelected = True})
            .Add(New SpecialDownloadSetting With {.Code = 2, .Value = My.Resources.Activities, .IsSelected = False})
            .Add(New SpecialDownloadSetting With {.Code = 3, .Value = My.Resources.EventsFaults, .IsSelected = False})
            .Add(New SpecialDownloadSetting With {.Code = 4, .Value = My.Resources.DetailedSpeed, .IsSelected = False})
            .Add(New SpecialDownloadSetting With {.Code = 5, .Value = My.Resources.TechnicalData, .IsSelected = False})
            .Add(New SpecialDownloadSetting With {.Code = 6, .Value = My.Resources.CardData, .IsSelected = False})

            ' These codes jump to 226 and run downward, and the list keeps this insertion order.
            .Add(New SpecialDownloadSetting With {.Code = 226, .Value = My.Resources.VehicleSpeed, .IsSelected = False})
            .Add(New SpecialDownloadSetting With {.Code = 225, .Value = My.Resources.EngineSpeed, .IsSelected = False})
            .Add(New SpecialDownloadSetting With {.Code = 224, .Value = My.Resources.D1D2Status, .IsSelected = False})

        End With

    End Sub

#End Region

End Class
