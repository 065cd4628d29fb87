Option Strict On
Option Explicit On

Namespace My

    '''<summary>The program's settings (Settings.settings): connection string, trade-area, layer and outlet options.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),
         Global.System.Configuration.DefaultSettingValueAttribute("server=localhost;database=dranenix;user id=dranenix;password=dranenix;SslMode=None;Allow User Variables=True")>
        Public ReadOnly Property DRANENIXConnectionString() As String
            Get
                Return CType(Me("DRANENIXConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("3")>
        Public Property ATCF() As Integer
            Get
                Return CType(Me("ATCF"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ATCF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("3")>
        Public Property TA_Distance() As Double
            Get
                Return CType(Me("TA_Distance"), Double)
            End Get
            Set(ByVal value As Double)
                Me("TA_Distance") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("KM")>
        Public Property TA_UNIT() As String
            Get
                Return CType(Me("TA_UNIT"), String)
            End Get
            Set(ByVal value As String)
                Me("TA_UNIT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property TA_Source() As Integer
            Get
                Return CType(Me("TA_Source"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TA_Source") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("80")>
        Public Property TA_Transparency() As Integer
            Get
                Return CType(Me("TA_Transparency"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TA_Transparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Blue")>
        Public Property TA_COLOR() As System.Drawing.Color
            Get
                Return CType(Me("TA_COLOR"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("TA_COLOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SettingPermissFolder() As String
            Get
                Return CType(Me("SettingPermissFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("SettingPermissFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property GET_PHOTOS_WEB_WAY() As Boolean
            Get
                Return CType(Me("GET_PHOTOS_WEB_WAY"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("GET_PHOTOS_WEB_WAY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SettingTrafficPrevious() As Boolean
            Get
                Return CType(Me("SettingTrafficPrevious"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingTrafficPrevious") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SettingTrafficGasolina() As Boolean
            Get
                Return CType(Me("SettingTrafficGasolina"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingTrafficGasolina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SettingTrafficDSL() As Boolean
            Get
                Return CType(Me("SettingTrafficDSL"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingTrafficDSL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SettingTrafficGNV() As Boolean
            Get
                Return CType(Me("SettingTrafficGNV"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingTrafficGNV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property TrafficStacked() As Boolean
            Get
                Return CType(Me("TrafficStacked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TrafficStacked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DemogStacked() As Boolean
            Get
                Return CType(Me("DemogStacked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DemogStacked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property DemogOnMseOver() As Integer
            Get
                Return CType(Me("DemogOnMseOver"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DemogOnMseOver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property Demog_1() As Integer
            Get
                Return CType(Me("Demog_1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Demog_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Demog_2() As Boolean
            Get
                Return CType(Me("Demog_2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Demog_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Demog_3() As Boolean
            Get
                Return CType(Me("Demog_3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Demog_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Demog_4() As Boolean
            Get
                Return CType(Me("Demog_4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Demog_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ShowClosedOUTL() As Boolean
            Get
                Return CType(Me("ShowClosedOUTL"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowClosedOUTL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OUTL_FILTER() As String
            Get
                Return CType(Me("OUTL_FILTER"), String)
            End Get
            Set(ByVal value As String)
                Me("OUTL_FILTER") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://maps.googleapis.com/maps/api/streetview")>
        Public Property StreetView_URL() As String
            Get
                Return CType(Me("StreetView_URL"), String)
            End Get
            Set(ByVal value As String)
                Me("StreetView_URL") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DRANENIX.My.MySettings
            Get
                Return Global.DRANENIX.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
