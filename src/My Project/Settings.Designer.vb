Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("FAT")> _
        Public ReadOnly Property FILE_SYSTEM() As String
            Get
                Return CType(Me("FILE_SYSTEM"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("TOOL")> _
        Public ReadOnly Property VOLUME_NAME() As String
            Get
                Return CType(Me("VOLUME_NAME"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4096")> _
        Public ReadOnly Property ALLOCATION_UNIT_SIZE() As String
            Get
                Return CType(Me("ALLOCATION_UNIT_SIZE"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("USB Tool Device")> _
        Public ReadOnly Property OPTAC_MODEL() As String
            Get
                Return CType(Me("OPTAC_MODEL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://odt.example/ODTWebService.asmx")> _
        Public ReadOnly Property MiniCD_webReference_ODTWebService() As String
            Get
                Return CType(Me("MiniCD_webReference_ODTWebService"), String)
            End Get
        End Property

        ''' <summary>
        ''' The licence key registered on this computer, kept between runs by My.Settings.Save.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LicenceKey() As String
            Get
                Return CType(Me("LicenceKey"), String)
            End Get
            Set(ByVal value As String)
                Me("LicenceKey") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MiniCD.My.MySettings
            Get
                Return Global.MiniCD.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
