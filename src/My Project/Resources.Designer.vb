Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings and images.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MiniCD.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture for all resource lookups using this class.
        '''</summary>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Activities() As String
            Get
                Return ResourceManager.GetString("Activities", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ApplicationName() As String
            Get
                Return ResourceManager.GetString("ApplicationName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CancelConfirm() As String
            Get
                Return ResourceManager.GetString("CancelConfirm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CardData() As String
            Get
                Return ResourceManager.GetString("CardData", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property D1D2Status() As String
            Get
                Return ResourceManager.GetString("D1D2Status", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DetailedSpeed() As String
            Get
                Return ResourceManager.GetString("DetailedSpeed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EngineSpeed() As String
            Get
                Return ResourceManager.GetString("EngineSpeed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorFormatting() As String
            Get
                Return ResourceManager.GetString("ErrorFormatting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EventsFaults() As String
            Get
                Return ResourceManager.GetString("EventsFaults", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormatSuccessful() As String
            Get
                Return ResourceManager.GetString("FormatSuccessful", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IncorrectPartitions() As String
            Get
                Return ResourceManager.GetString("IncorrectPartitions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LicenceAlreadyInUse() As String
            Get
                Return ResourceManager.GetString("LicenceAlreadyInUse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LicenceDeactivated() As String
            Get
                Return ResourceManager.GetString("LicenceDeactivated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LicenceNotFound() As String
            Get
                Return ResourceManager.GetString("LicenceNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LicenceNotRegistered() As String
            Get
                Return ResourceManager.GetString("LicenceNotRegistered", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LicenceRegistered() As String
            Get
                Return ResourceManager.GetString("LicenceRegistered", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LicenceWarning() As String
            Get
                Return ResourceManager.GetString("LicenceWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewLicenceRequired() As String
            Get
                Return ResourceManager.GetString("NewLicenceRequired", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoInternetConnectionBody() As String
            Get
                Return ResourceManager.GetString("NoInternetConnectionBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoInternetConnectionTitle() As String
            Get
                Return ResourceManager.GetString("NoInternetConnectionTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoLogicalDisk() As String
            Get
                Return ResourceManager.GetString("NoLogicalDisk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoPartitions() As String
            Get
                Return ResourceManager.GetString("NoPartitions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Overview() As String
            Get
                Return ResourceManager.GetString("Overview", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProblemRetrievingDrivesData() As String
            Get
                Return ResourceManager.GetString("ProblemRetrievingDrivesData", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RegionSelectionWelcomeText() As String
            Get
                Return ResourceManager.GetString("RegionSelectionWelcomeText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ServerConnectionFailed() As String
            Get
                Return ResourceManager.GetString("ServerConnectionFailed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TechnicalData() As String
            Get
                Return ResourceManager.GetString("TechnicalData", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToolStillConnected() As String
            Get
                Return ResourceManager.GetString("ToolStillConnected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TraceWriter_ERROR() As String
            Get
                Return ResourceManager.GetString("TraceWriter_ERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TraceWriter_MESSAGE() As String
            Get
                Return ResourceManager.GetString("TraceWriter_MESSAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TraceWriter_WARNING() As String
            Get
                Return ResourceManager.GetString("TraceWriter_WARNING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UnableToLocateTool() As String
            Get
                Return ResourceManager.GetString("UnableToLocateTool", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdateSuccessful() As String
            Get
                Return ResourceManager.GetString("UpdateSuccessful", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpgradeFailed() As String
            Get
                Return ResourceManager.GetString("UpgradeFailed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpgradeSuccessful() As String
            Get
                Return ResourceManager.GetString("UpgradeSuccessful", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VehicleSpeed() As String
            Get
                Return ResourceManager.GetString("VehicleSpeed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WrongDates() As String
            Get
                Return ResourceManager.GetString("WrongDates", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnContinue() As String
            Get
                Return ResourceManager.GetString("btnContinue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRegister() As String
            Get
                Return ResourceManager.GetString("btnRegister", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLicenceKey() As String
            Get
                Return ResourceManager.GetString("lblLicenceKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSerialInfo() As String
            Get
                Return ResourceManager.GetString("lblSerialInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblSerialNumber() As String
            Get
                Return ResourceManager.GetString("lblSerialNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property txtCustomerSupport() As String
            Get
                Return ResourceManager.GetString("txtCustomerSupport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property txtUpgradeCancelled() As String
            Get
                Return ResourceManager.GetString("txtUpgradeCancelled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Disconnected() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Disconnected", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ErrorImage() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ErrorImage", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FenmerexLogo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FenmerexLogo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property USB_in() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("USB_in", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eu", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property france() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("france", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help_icon", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property manual() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("manual", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smallfra() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallfra", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smallger() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallger", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smallita() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallita", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smallnet() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallnet", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smallspa() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallspa", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smallswe() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smallswe", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smalluk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smalluk", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property spain() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("spain", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property specialConfig() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("specialConfig", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property torvovia() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("torvovia", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property torvoviaWarn() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("torvoviaWarn", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
