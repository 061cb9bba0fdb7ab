''' <summary>
''' Base class for every step of the upgrade state machine. The Shared fields hold process-wide
''' data, so every state reads and writes the same controller type, licence key, serial numbers,
''' upgrade id, configuration and version strings; only Name belongs to one instance. A derived
''' state implements Start, shows its form or does its work, and reports the outcome through the
''' protected Raise helpers. The event args carry a StateEvent string, and TransitionMapper uses
''' that same string to choose the next state.
''' </summary>
Public MustInherit Class ApplicationState
    Implements IApplicationState


#Region "Fields"
    ''' <summary>
    ''' Per-instance display name set by TransitionMapper, for example "Upgrade Process Step 1";
    ''' every other field is Shared.
    ''' </summary>
    Protected _name As String
    Protected Shared _controllerType As Integer
    Protected Shared _licenceKey As Guid
    Protected Shared _serialNumber As String
    Protected Shared _originalSerialNumber As String
    ''' <summary>
    ''' ToolUpgrader sets this to -1 when the service call throws and treats only values above zero
    ''' as a started upgrade, so 0 also counts as failure.
    ''' </summary>
    Protected Shared _upgradeId As Integer
    ''' <summary>
    ''' Shared configuration object, so a value one state stores is seen by every later state
    ''' without passing it along.
    ''' </summary>
    Protected Shared _toolConfig As ConfigurationDat
    Protected Shared _majorVersion As String
    Protected Shared _minorVersion As String
    Protected Shared _rxmajorVersion As String
    Protected Shared _rxminorVersion As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' ToolUpgrader compares this with ControllerTypes.Wolf to pick which firmware file to flash,
    ''' so it must be set before that state runs.
    ''' </summary>
    Public Shared Property ControllerType() As Integer
        Get
            Return _controllerType
        End Get
        Set(value As Integer)
            _controllerType = value
        End Set
    End Property

    Public Shared Property LicenceKey() As Guid
        Get
            Return _licenceKey
        End Get
        Set(value As Guid)
            _licenceKey = value
        End Set
    End Property

    Public Shared Property SerialNumber() As String
        Get
            Return _serialNumber
        End Get
        Set(value As String)
            _serialNumber = value
        End Set
    End Property

    Public Shared Property OriginalSerialNumber() As String
        Get
            Return _originalSerialNumber
        End Get
        Set(value As String)
            _originalSerialNumber = value
        End Set
    End Property

    Public Shared Property UpgradeId() As Integer
        Get
            Return _upgradeId
        End Get
        Set(value As Integer)
            _upgradeId = value
        End Set
    End Property

    Public Shared Property ToolConfig() As ConfigurationDat
        Get
            Return _toolConfig
        End Get
        Set(value As ConfigurationDat)
            _toolConfig = value
        End Set
    End Property

    Public Shared Property MajorVersion() As String
        Get
            Return _majorVersion
        End Get
        Set(value As String)
            _majorVersion = value
        End Set
    End Property

    Public Shared Property MinorVersion() As String
        Get
            Return _minorVersion
        End Get
        Set(value As String)
            _minorVersion = value
        End Set
    End Property

    Public Shared Property RxMajorVersion() As String
        Get
            Return _rxmajorVersion
        End Get
        Set(value As String)
            _rxmajorVersion = value
        End Set
    End Property

    Public Shared Property RxMinorVersion() As String
        Get
            Return _rxminorVersion
        End Get
        Set(value As String)
            _rxminorVersion = value
        End Set
    End Property


#End Region

#Region "IApplicationState Implementation"
    Public Property Name() As String Implements IApplicationState.Name
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    ''' <summary>
    ''' Each concrete state supplies its entry point here; it is called when the machine moves into
    ''' the state.
    ''' </summary>
    Public MustOverride Sub Start() Implements IApplicationState.Start

#Region "Events"
    ''' <summary>
    ''' Visual Basic allows RaiseEvent only inside the class that declares the event, so derived
    ''' states raise OnNext, OnCancel, OnError and OnExit through these helpers.
    ''' </summary>
    Protected Sub RaiseNext(sender As IApplicationState, e As StateMachineEventArgs)
        RaiseEvent OnNext(sender, e)
    End Sub
    Protected Sub RaiseCancel(sender As IApplicationState, e As StateMachineEventArgs)
        RaiseEvent OnCancel(sender, e)
    End Sub
    Protected Sub RaiseError(sender As IApplicationState, e As StateMachineEventArgs)
        RaiseEvent OnError(sender, e)
    End Sub
    Protected Sub RaiseExit(sender As IApplicationState, e As StateMachineEventArgs)
        RaiseEvent OnExit(sender, e)
    End Sub
    ''' <summary>
    ''' The sender is the state itself, which is the outer key TransitionManager.GetNextState looks
    ''' up.
    ''' </summary>
    Public Event OnNext(sender As IApplicationState, e As StateMachineEventArgs) Implements IApplicationState.OnNext
    Public Event OnCancel(sender As IApplicationState, e As StateMachineEventArgs) Implements IApplicationState.OnCancel
    Public Event OnCompleted(sender As IApplicationState, e As StateMachineEventArgs) Implements IApplicationState.OnCompleted
    Public Event OnExit(sender As IApplicationState, e As StateMachineEventArgs) Implements IApplicationState.OnExit
    Public Event OnError(sender As IApplicationState, e As StateMachineEventArgs) Implements IApplicationState.OnError
#End Region
#End Region
End Class
