Namespace My

    ''' <summary>
    ''' Smartstock's settings: the indicator lengths, the last traded symbol, and the addresses of the
    ''' web site, the exchange's files, the connectivity check and the forum database.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then My.Settings.Save()
        End Sub

        Shared Sub New()
            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property lasttraded() As String
            Get
                Return CType(Me("lasttraded"), String)
            End Get
            Set(ByVal value As String)
                Me("lasttraded") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("12")> _
        Public ReadOnly Property MACDlen1() As Integer
            Get
                Return CType(Me("MACDlen1"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("26")> _
        Public ReadOnly Property MACDlen2() As Integer
            Get
                Return CType(Me("MACDlen2"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9")> _
        Public ReadOnly Property MACDlen3() As Integer
            Get
                Return CType(Me("MACDlen3"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("14")> _
        Public ReadOnly Property ccilen() As Integer
            Get
                Return CType(Me("ccilen"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public ReadOnly Property ROClen() As Integer
            Get
                Return CType(Me("ROClen"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("14")> _
        Public ReadOnly Property rsilen() As Integer
            Get
                Return CType(Me("rsilen"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public ReadOnly Property stochslow() As Integer
            Get
                Return CType(Me("stochslow"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("21")> _
        Public ReadOnly Property Avglen1() As Integer
            Get
                Return CType(Me("Avglen1"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public ReadOnly Property Avglen2() As Integer
            Get
                Return CType(Me("Avglen2"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8088")> _
        Public ReadOnly Property smartstockweb() As String
            Get
                Return CType(Me("smartstockweb"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8088")> _
        Public ReadOnly Property nseweb() As String
            Get
                Return CType(Me("nseweb"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8088/")> _
        Public ReadOnly Property checkurl() As String
            Get
                Return CType(Me("checkurl"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Server=127.0.0.1;Database=C00000_sampledb;Uid=C00000_sampleuser;Pwd=<password>;")> _
        Public ReadOnly Property forumdb() As String
            Get
                Return CType(Me("forumdb"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Smartstock.My.MySettings
            Get
                Return Global.Smartstock.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
