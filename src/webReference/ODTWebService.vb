' Acts as a SOAP client for a remote service that reports its version, checks, registers and
' describes licence keys, looks up firmware, and starts and completes upgrades. Each operation has
' a blocking method and two Async overloads. The blocking method calls Invoke and casts the first
' result. The Async overloads call InvokeAsync with a callback created on first use, and that
' callback raises the matching Completed event. The credentials object held in
' WebServiceCredentialsValue goes out as a SOAP header on every operation except GetVersion. Url
' and UseDefaultCredentials shadow the base properties to track whether default credentials were
' chosen by a caller or turned on automatically for a localhost endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace webReference
    
    ''' <summary>
    ''' The binding attribute sets the binding name and XML namespace that every SOAP request and
    ''' response here is built with. DebuggerStepThrough makes the debugger step over these members
    ''' instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3190.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(name:="ODTWebServiceSoap", [Namespace]:="https://odt.example")>  _
    Public Class ODTWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for asynchronous GetVersion calls. It stays Nothing until
        ''' the first GetVersionAsync call, and later calls on this instance reuse it. The other
        ''' OperationCompleted fields work the same way for their own operations.
        ''' </summary>
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Backs WebServiceCredentialsValue, the one header object shared by all calls on this
        ''' instance. Assign it before calling any operation whose attribute names it, because each
        ''' of those calls reads this field when it builds the request.
        ''' </summary>
        Private webServiceCredentialsValueField As WebServiceCredentials
        
        Private CheckLicenceStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterLicenceKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LicenceInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLatestFirmwareOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLatestFirmwareNewVersionConventionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLatestFirmwareVersionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartUpgradeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompleteUpgradeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has decided about default credentials, or when the endpoint was not
        ''' localhost at construction. While it is False, the Url setter may clear default
        ''' credentials that the constructor turned on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. The assignment runs through the
            ' shadowed Url setter below. At this point the explicit flag still has its default
            ' value of False.
            Me.Url = Global.MiniCD.My.MySettings.Default.MiniCD_webReference_ODTWebService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, so it also sets the explicit flag to True
                ' as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above. It resets the flag that the setter just raised,
                ' so the default credentials count as automatic and a later move to a non-local
                ' Url turns them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, the current default-credentials setting counts as
                ' deliberate, so later Url changes never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes the header field by the name that each SoapHeaderAttribute here refers to.
        ''' Renaming this property breaks every operation that sends the header.
        ''' </summary>
        Public Property WebServiceCredentialsValue() As WebServiceCredentials
            Get
                Return Me.webServiceCredentialsValueField
            End Get
            Set
                Me.webServiceCredentialsValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows, not Overrides: this logic runs only when the proxy is used through an
        ''' ODTWebService reference. Code holding a base-class reference sets MyBase.Url directly
        ''' and skips the credentials check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three conditions hold: the old endpoint
                ' is local, the defaults were switched on automatically, and the new endpoint is
                ' not local. Example: moving from localhost on port 8080 to a remote host turns
                ' them off. Moving from one localhost port above 1023 to another leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Uri parsing happens inside IsLocalFileSystemWebService before this assignment,
                ' so a malformed new URL throws before the base Url changes.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the choice as explicit. After
                ' that, Url changes never alter default credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        Public Event CheckLicenceStatusCompleted As CheckLicenceStatusCompletedEventHandler
        
        Public Event RegisterLicenceKeyCompleted As RegisterLicenceKeyCompletedEventHandler
        
        Public Event LicenceInfoCompleted As LicenceInfoCompletedEventHandler
        
        Public Event GetLatestFirmwareCompleted As GetLatestFirmwareCompletedEventHandler
        
        Public Event GetLatestFirmwareNewVersionConventionCompleted As GetLatestFirmwareNewVersionConventionCompletedEventHandler
        
        Public Event GetLatestFirmwareVersionsCompleted As GetLatestFirmwareVersionsCompletedEventHandler
        
        Public Event StartUpgradeCompleted As StartUpgradeCompletedEventHandler
        
        Public Event CompleteUpgradeCompleted As CompleteUpgradeCompletedEventHandler
        
        ''' <summary>
        ''' Has no SoapHeaderAttribute, so the credentials header is not sent with this call.
        ''' Document/literal wrapped style puts the request and response inside elements named after
        ''' the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/GetVersion", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion() As String
            ' New Object(-1) {} is an empty array, so the operation takes no parameters. Invoke
            ' blocks until the response arrives and finds the SOAP metadata by this method's name,
            ' so the string must match the method.
            Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
            ' The first element of results holds the operation's return value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVersionAsync()
            Me.GetVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVersionAsync(ByVal userState As Object)
            ' The delegate is created once and cached, so repeated async calls don't allocate a
            ' new callback each time.
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            ' Returns at once. The base class later calls the cached callback with an
            ' InvokeCompletedEventArgs. Pass a distinct userState if this particular call may need
            ' to be cancelled with CancelAsync.
            Me.InvokeAsync("GetVersion", New Object(-1) {}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            ' With no subscriber to the event, nothing is raised and the result, error or
            ' cancellation is dropped.
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, so this cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results, error, cancellation flag and user state into the typed args.
                ' Subscribers should check Error and Cancelled before reading any result.
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends WebServiceCredentialsValue as a header. The Guid is passed as a value, so an empty
        ''' Guid is still sent as a key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/CheckLicenceStatus", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLicenceStatus(ByVal licenceKey As System.Guid) As LicenceStatus
            Dim results() As Object = Me.Invoke("CheckLicenceStatus", New Object() {licenceKey})
            ' The cast to LicenceStatus needs the serializer to have produced that type for the
            ' first result.
            Return CType(results(0),LicenceStatus)
        End Function
        
        Public Overloads Sub CheckLicenceStatusAsync(ByVal licenceKey As System.Guid)
            Me.CheckLicenceStatusAsync(licenceKey, Nothing)
        End Sub
        
        Public Overloads Sub CheckLicenceStatusAsync(ByVal licenceKey As System.Guid, ByVal userState As Object)
            If (Me.CheckLicenceStatusOperationCompleted Is Nothing) Then
                Me.CheckLicenceStatusOperationCompleted = AddressOf Me.OnCheckLicenceStatusOperationCompleted
            End If
            ' The key is boxed into the parameter array. Invoke and InvokeAsync map array
            ' positions to parameters in declaration order.
            Me.InvokeAsync("CheckLicenceStatus", New Object() {licenceKey}, Me.CheckLicenceStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLicenceStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLicenceStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLicenceStatusCompleted(Me, New CheckLicenceStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/RegisterLicenceKey", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterLicenceKey(ByVal licenceKey As System.Guid) As LicenceStatus
            Dim results() As Object = Me.Invoke("RegisterLicenceKey", New Object() {licenceKey})
            Return CType(results(0),LicenceStatus)
        End Function
        
        Public Overloads Sub RegisterLicenceKeyAsync(ByVal licenceKey As System.Guid)
            Me.RegisterLicenceKeyAsync(licenceKey, Nothing)
        End Sub
        
        Public Overloads Sub RegisterLicenceKeyAsync(ByVal licenceKey As System.Guid, ByVal userState As Object)
            If (Me.RegisterLicenceKeyOperationCompleted Is Nothing) Then
                Me.RegisterLicenceKeyOperationCompleted = AddressOf Me.OnRegisterLicenceKeyOperationCompleted
            End If
            Me.InvokeAsync("RegisterLicenceKey", New Object() {licenceKey}, Me.RegisterLicenceKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterLicenceKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterLicenceKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterLicenceKeyCompleted(Me, New RegisterLicenceKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/LicenceInfo", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LicenceInfo(ByVal licenceKey As System.Guid) As LicenceInfoDto
            Dim results() As Object = Me.Invoke("LicenceInfo", New Object() {licenceKey})
            Return CType(results(0),LicenceInfoDto)
        End Function
        
        Public Overloads Sub LicenceInfoAsync(ByVal licenceKey As System.Guid)
            Me.LicenceInfoAsync(licenceKey, Nothing)
        End Sub
        
        Public Overloads Sub LicenceInfoAsync(ByVal licenceKey As System.Guid, ByVal userState As Object)
            If (Me.LicenceInfoOperationCompleted Is Nothing) Then
                Me.LicenceInfoOperationCompleted = AddressOf Me.OnLicenceInfoOperationCompleted
            End If
            Me.InvokeAsync("LicenceInfo", New Object() {licenceKey}, Me.LicenceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnLicenceInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.LicenceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LicenceInfoCompleted(Me, New LicenceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/GetLatestFirmware", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestFirmware(ByVal currentODTVersion As String) As FirmwareDto
            Dim results() As Object = Me.Invoke("GetLatestFirmware", New Object() {currentODTVersion})
            Return CType(results(0),FirmwareDto)
        End Function
        
        Public Overloads Sub GetLatestFirmwareAsync(ByVal currentODTVersion As String)
            Me.GetLatestFirmwareAsync(currentODTVersion, Nothing)
        End Sub
        
        Public Overloads Sub GetLatestFirmwareAsync(ByVal currentODTVersion As String, ByVal userState As Object)
            If (Me.GetLatestFirmwareOperationCompleted Is Nothing) Then
                Me.GetLatestFirmwareOperationCompleted = AddressOf Me.OnGetLatestFirmwareOperationCompleted
            End If
            Me.InvokeAsync("GetLatestFirmware", New Object() {currentODTVersion}, Me.GetLatestFirmwareOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestFirmwareOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestFirmwareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestFirmwareCompleted(Me, New GetLatestFirmwareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/GetLatestFirmwareNewVersionConvention", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestFirmwareNewVersionConvention(ByVal currentODTVersion As String) As FirmwareDto
            Dim results() As Object = Me.Invoke("GetLatestFirmwareNewVersionConvention", New Object() {currentODTVersion})
            Return CType(results(0),FirmwareDto)
        End Function
        
        Public Overloads Sub GetLatestFirmwareNewVersionConventionAsync(ByVal currentODTVersion As String)
            Me.GetLatestFirmwareNewVersionConventionAsync(currentODTVersion, Nothing)
        End Sub
        
        Public Overloads Sub GetLatestFirmwareNewVersionConventionAsync(ByVal currentODTVersion As String, ByVal userState As Object)
            If (Me.GetLatestFirmwareNewVersionConventionOperationCompleted Is Nothing) Then
                Me.GetLatestFirmwareNewVersionConventionOperationCompleted = AddressOf Me.OnGetLatestFirmwareNewVersionConventionOperationCompleted
            End If
            Me.InvokeAsync("GetLatestFirmwareNewVersionConvention", New Object() {currentODTVersion}, Me.GetLatestFirmwareNewVersionConventionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestFirmwareNewVersionConventionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestFirmwareNewVersionConventionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestFirmwareNewVersionConventionCompleted(Me, New GetLatestFirmwareNewVersionConventionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/GetLatestFirmwareVersions", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestFirmwareVersions() As LatestFirmwareVersionsDto
            Dim results() As Object = Me.Invoke("GetLatestFirmwareVersions", New Object(-1) {})
            Return CType(results(0),LatestFirmwareVersionsDto)
        End Function
        
        Public Overloads Sub GetLatestFirmwareVersionsAsync()
            Me.GetLatestFirmwareVersionsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetLatestFirmwareVersionsAsync(ByVal userState As Object)
            If (Me.GetLatestFirmwareVersionsOperationCompleted Is Nothing) Then
                Me.GetLatestFirmwareVersionsOperationCompleted = AddressOf Me.OnGetLatestFirmwareVersionsOperationCompleted
            End If
            Me.InvokeAsync("GetLatestFirmwareVersions", New Object(-1) {}, Me.GetLatestFirmwareVersionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestFirmwareVersionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestFirmwareVersionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestFirmwareVersionsCompleted(Me, New GetLatestFirmwareVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/StartUpgrade", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartUpgrade(ByVal model As InitialUpgradeDTO) As Integer
            Dim results() As Object = Me.Invoke("StartUpgrade", New Object() {model})
            ' If the response carries no value, the first result may be Nothing. CType then
            ' converts it to 0 instead of throwing.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub StartUpgradeAsync(ByVal model As InitialUpgradeDTO)
            Me.StartUpgradeAsync(model, Nothing)
        End Sub
        
        Public Overloads Sub StartUpgradeAsync(ByVal model As InitialUpgradeDTO, ByVal userState As Object)
            If (Me.StartUpgradeOperationCompleted Is Nothing) Then
                Me.StartUpgradeOperationCompleted = AddressOf Me.OnStartUpgradeOperationCompleted
            End If
            Me.InvokeAsync("StartUpgrade", New Object() {model}, Me.StartUpgradeOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartUpgradeOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartUpgradeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartUpgradeCompleted(Me, New StartUpgradeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("WebServiceCredentialsValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://odt.example/CompleteUpgrade", RequestNamespace:="https://odt.example", ResponseNamespace:="https://odt.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompleteUpgrade(ByVal model As UpgradeResultsDto) As Boolean
            Dim results() As Object = Me.Invoke("CompleteUpgrade", New Object() {model})
            ' As with StartUpgrade, a first result of Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CompleteUpgradeAsync(ByVal model As UpgradeResultsDto)
            Me.CompleteUpgradeAsync(model, Nothing)
        End Sub
        
        Public Overloads Sub CompleteUpgradeAsync(ByVal model As UpgradeResultsDto, ByVal userState As Object)
            If (Me.CompleteUpgradeOperationCompleted Is Nothing) Then
                Me.CompleteUpgradeOperationCompleted = AddressOf Me.OnCompleteUpgradeOperationCompleted
            End If
            Me.InvokeAsync("CompleteUpgrade", New Object() {model}, Me.CompleteUpgradeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompleteUpgradeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompleteUpgradeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompleteUpgradeCompleted(Me, New CompleteUpgradeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending asynchronous call that was started with the same userState. Its
        ''' Completed event, if subscribed, then reports Cancelled instead of a result.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is "localhost", compared without case, and its
        ''' port is 1024 or higher. A localhost URL on default port 80 therefore returns False, and
        ''' so does a loopback IP address written in place of the name.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A null URL returns False before Uri parsing runs, which is why the constructor's
                ' first Url assignment can test the unset base value.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw. That exception leaves
            ' the constructor or the Url setter, and the Url is not changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri supplies the scheme's default port when none is written, so a localhost address
            ' without a port is judged on 80 or 443 and is not local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
