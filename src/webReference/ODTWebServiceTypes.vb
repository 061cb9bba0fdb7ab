Option Strict Off
Option Explicit On

Namespace webReference

    ''' <summary>
    ''' The types that ODTWebService sends and reads, in the XML namespace of the service. Each
    ''' element name is the member's name, and LicenceStatus values travel as their names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example")>  _
    Public Enum LicenceStatus
        ''' <summary>
        ''' Members take the implicit values 0 to 3, but the XML carries the names, so renaming a
        ''' member breaks replies from the service, while reordering only changes the numbers inside
        ''' the program.
        ''' </summary>
        NotFound
        Deactivated
        InUse
        SuccessfullyRegistered
    End Enum

    ''' <summary>
    ''' Sent as a SOAP header by every operation but GetVersion, when a caller sets it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://odt.example", IsNullable:=false)>  _
    Partial Public Class WebServiceCredentials
        Inherits System.Web.Services.Protocols.SoapHeader
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example")>  _
    Partial Public Class LicenceInfoDto
        ''' <summary>
        ''' Both counts are read from the LicenceInfo reply by element name; an element that is
        ''' absent leaves its count at the Integer default of 0.
        ''' </summary>
        Public Property NumberOfUpgrades As Integer
        ''' <summary>
        ''' Holds whatever the service reports; nothing here checks it against NumberOfUpgrades.
        ''' </summary>
        Public Property NumberOfUpgradesRemaining As Integer
    End Class

    ''' <summary>
    ''' The latest firmware versions: Major/Minor for the optac.mot controller, RxMajor/RxMinor
    ''' for the Rxoptac.mot one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example")>  _
    Partial Public Class LatestFirmwareVersionsDto
        ''' <summary>
        ''' Licencing.SetGlobalFirmwareVersions copies all four into ApplicationState; a reply that
        ''' lacks one of them leaves that version at 0.
        ''' </summary>
        Public Property MajorVersion As Integer
        Public Property MinorVersion As Integer
        Public Property RxMajorVersion As Integer
        Public Property RxMinorVersion As Integer
    End Class

    ''' <summary>
    ''' FirmwareVersion is the tool's version as "major.minor".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example")>  _
    Partial Public Class InitialUpgradeDTO
        ''' <summary>
        ''' Licencing.StartUpgrade fills the key and serial number from ApplicationState and the
        ''' version from its argument before sending this as the request.
        ''' </summary>
        Public Property LicenceKey As System.Guid
        ''' <summary>
        ''' A serial number left as Nothing is omitted from the request XML instead of being sent as
        ''' an empty element.
        ''' </summary>
        Public Property SerialNumber As String
        ''' <summary>
        ''' For a tool at major 3, minor 12 this holds "3.12"; nothing here checks the format.
        ''' </summary>
        Public Property FirmwareVersion As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example")>  _
    Partial Public Class UpgradeResultsDto
        ''' <summary>
        ''' Licencing.UpgradeFailed sets this to ApplicationState.UpgradeId, pairing the report with
        ''' the upgrade id the service gave.
        ''' </summary>
        Public Property Id As Integer
        ''' <summary>
        ''' Licencing.UpgradeFailed copies ApplicationState.LicenceKey here, the key that Licencing
        ''' loads or writes.
        ''' </summary>
        Public Property LicenceKey As System.Guid
        ''' <summary>
        ''' UpgradeFailed always sends False here; Licencing.CompleteUpgrade posts whatever value
        ''' its caller set.
        ''' </summary>
        Public Property UpgradeResult As Boolean
        ''' <summary>
        ''' UpgradeFailed sets this from ApplicationState.ControllerType: Wolf, value 0, gives
        ''' optac.mot, and any other value gives Rxoptac.mot.
        ''' </summary>
        Public Property FileName As String
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3190.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://odt.example")>  _
    Partial Public Class FirmwareDto
    End Class

#Region "Completion events of the Async operations"
    ''' <summary>
    ''' Result rethrows the call's Error (or reports its cancelling) before it reads the value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Values of the reply, with the operation's return value at index 0, the only entry Result
        ''' reads.
        ''' </summary>
        Private results() As Object
        ''' <summary>
        ''' The error, cancelled flag and user state pass to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As String
            Get
                ' This check runs before the array is touched, so after a failed or cancelled call
                ' the content of results is never read.
                Me.RaiseExceptionIfNecessary
                ' The service version arrives as text; a Nothing entry returns Nothing rather than
                ' throwing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handlers see the licence status only by reading e.Result, which is where a failed check
    ''' surfaces as an exception.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub CheckLicenceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As CheckLicenceStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CheckLicenceStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Same layout as the other completion classes: the reply values, with the return value
        ''' first.
        ''' </summary>
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As LicenceStatus
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing entry converts to 0, which is NotFound, so such a reply reads as an
                ' unknown key rather than as an error.
                Return CType(Me.results(0),LicenceStatus)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Used by handlers of the RegisterLicenceKey completion; the same LicenceStatus values as the
    ''' licence check come back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub RegisterLicenceKeyCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterLicenceKeyCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegisterLicenceKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As LicenceStatus
            Get
                Me.RaiseExceptionIfNecessary
                ' Same conversion as the licence check: the value is already a LicenceStatus, and
                ' Nothing would become NotFound.
                Return CType(Me.results(0),LicenceStatus)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' LicenceInfo completion handlers get the upgrade counts through e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub LicenceInfoCompletedEventHandler(ByVal sender As Object, ByVal e As LicenceInfoCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LicenceInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As LicenceInfoDto
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the reply object itself, and Nothing stays Nothing, so a handler that
                ' reads the counts from a Nothing result fails with NullReferenceException.
                Return CType(Me.results(0),LicenceInfoDto)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' GetLatestFirmware completion handlers; the reply is a FirmwareDto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetLatestFirmwareCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestFirmwareCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLatestFirmwareCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        ''' <summary>
        ''' Typed as FirmwareDto, the same as the NewVersionConvention completion below.
        ''' </summary>
        Public ReadOnly Property Result() As FirmwareDto
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FirmwareDto)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion of GetLatestFirmwareNewVersionConvention, which answers with the same FirmwareDto
    ''' type as GetLatestFirmware.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetLatestFirmwareNewVersionConventionCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestFirmwareNewVersionConventionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLatestFirmwareNewVersionConventionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As FirmwareDto
            Get
                ' Same order as the other completions: the error or cancel check comes first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FirmwareDto)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Async form of the operation behind Licencing.SetGlobalFirmwareVersions, which itself calls
    ''' the operation synchronously.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub GetLatestFirmwareVersionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestFirmwareVersionsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLatestFirmwareVersionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As LatestFirmwareVersionsDto
            Get
                Me.RaiseExceptionIfNecessary
                ' Hands back the same LatestFirmwareVersionsDto object each time, so repeated
                ' reads of Result see one instance.
                Return CType(Me.results(0),LatestFirmwareVersionsDto)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' StartUpgrade completion; e.Result is the upgrade id the service assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub StartUpgradeCompletedEventHandler(ByVal sender As Object, ByVal e As StartUpgradeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class StartUpgradeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Holds the boxed id at index 0.
        ''' </summary>
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Unboxes the id; a Nothing entry converts to 0 instead of throwing, so 0 is what
                ' a missing id reads as.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' CompleteUpgrade completion; Licencing.CompleteUpgrade calls the operation directly and logs
    ''' any failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0")>  _
    Public Delegate Sub CompleteUpgradeCompletedEventHandler(ByVal sender As Object, ByVal e As CompleteUpgradeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CompleteUpgradeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing entry converts to False, the same value as an explicit False reply.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
#End Region

End Namespace
