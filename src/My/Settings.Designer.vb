Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.Configuration.SettingsProviderAttribute(GetType(Global.System.Configuration.LocalFileSettingsProvider))>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("en")>
        Public Property Language() As String
            Get
                Return CType(Me("Language"), String)
            End Get
            Set
                Me("Language") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SettingPath() As String
            Get
                Return CType(Me("SettingPath"), String)
            End Get
            Set
                Me("SettingPath") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("SAM_UserConfig.config")>
        Public Property SettingFileName() As String
            Get
                Return CType(Me("SettingFileName"), String)
            End Get
            Set
                Me("SettingFileName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ServerName() As String
            Get
                Return CType(Me("ServerName"), String)
            End Get
            Set
                Me("ServerName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ServerID() As String
            Get
                Return CType(Me("ServerID"), String)
            End Get
            Set
                Me("ServerID") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ServerRestartTime() As String
            Get
                Return CType(Me("ServerRestartTime"), String)
            End Get
            Set
                Me("ServerRestartTime") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DiscordLink() As String
            Get
                Return CType(Me("DiscordLink"), String)
            End Get
            Set
                Me("DiscordLink") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("t")>
        Public Property ChatLetter() As String
            Get
                Return CType(Me("ChatLetter"), String)
            End Get
            Set
                Me("ChatLetter") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SteamID() As String
            Get
                Return CType(Me("SteamID"), String)
            End Get
            Set
                Me("SteamID") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SteamName() As String
            Get
                Return CType(Me("SteamName"), String)
            End Get
            Set
                Me("SteamName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property JsonFilePath() As String
            Get
                Return CType(Me("JsonFilePath"), String)
            End Get
            Set
                Me("JsonFilePath") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LogFileFolderPath() As String
            Get
                Return CType(Me("LogFileFolderPath"), String)
            End Get
            Set
                Me("LogFileFolderPath") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(".samlist")>
        Public Property UserListExtension() As String
            Get
                Return CType(Me("UserListExtension"), String)
            End Get
            Set
                Me("UserListExtension") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AlwaysOnTop() As Boolean
            Get
                Return CType(Me("AlwaysOnTop"), Boolean)
            End Get
            Set
                Me("AlwaysOnTop") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AlwaysGetPlayerLocation() As Boolean
            Get
                Return CType(Me("AlwaysGetPlayerLocation"), Boolean)
            End Get
            Set
                Me("AlwaysGetPlayerLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DroneMode() As Boolean
            Get
                Return CType(Me("DroneMode"), Boolean)
            End Get
            Set
                Me("DroneMode") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property JsonFormIsRuning() As Boolean
            Get
                Return CType(Me("JsonFormIsRuning"), Boolean)
            End Get
            Set
                Me("JsonFormIsRuning") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property IncludeSubLogFolder() As Boolean
            Get
                Return CType(Me("IncludeSubLogFolder"), Boolean)
            End Get
            Set
                Me("IncludeSubLogFolder") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property MainViewX() As Integer
            Get
                Return CType(Me("MainViewX"), Integer)
            End Get
            Set
                Me("MainViewX") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property MainViewY() As Integer
            Get
                Return CType(Me("MainViewY"), Integer)
            End Get
            Set
                Me("MainViewY") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StandByX() As Integer
            Get
                Return CType(Me("StandByX"), Integer)
            End Get
            Set
                Me("StandByX") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StandByY() As Integer
            Get
                Return CType(Me("StandByY"), Integer)
            End Get
            Set
                Me("StandByY") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EcoManagerX() As Integer
            Get
                Return CType(Me("EcoManagerX"), Integer)
            End Get
            Set
                Me("EcoManagerX") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EcoManagerY() As Integer
            Get
                Return CType(Me("EcoManagerY"), Integer)
            End Get
            Set
                Me("EcoManagerY") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EcoToolsX() As Integer
            Get
                Return CType(Me("EcoToolsX"), Integer)
            End Get
            Set
                Me("EcoToolsX") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EcoToolsY() As Integer
            Get
                Return CType(Me("EcoToolsY"), Integer)
            End Get
            Set
                Me("EcoToolsY") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property JsonMngrX() As Integer
            Get
                Return CType(Me("JsonMngrX"), Integer)
            End Get
            Set
                Me("JsonMngrX") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property JsonMngrY() As Integer
            Get
                Return CType(Me("JsonMngrY"), Integer)
            End Get
            Set
                Me("JsonMngrY") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("50")>
        Public Property Radius() As Integer
            Get
                Return CType(Me("Radius"), Integer)
            End Get
            Set
                Me("Radius") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indeterminate")>
        Public Property GodeMode() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("GodeMode"), Global.System.Windows.Forms.CheckState)
            End Get
            Set
                Me("GodeMode") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indeterminate")>
        Public Property PlayerNames() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("PlayerNames"), Global.System.Windows.Forms.CheckState)
            End Get
            Set
                Me("PlayerNames") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indeterminate")>
        Public Property PlayerOnMap() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("PlayerOnMap"), Global.System.Windows.Forms.CheckState)
            End Get
            Set
                Me("PlayerOnMap") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Indeterminate")>
        Public Property ListPlayers() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("ListPlayers"), Global.System.Windows.Forms.CheckState)
            End Get
            Set
                Me("ListPlayers") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.battlemetrics.com/")>
        Public Property BattleMetricsUrl() As String
            Get
                Return CType(Me("BattleMetricsUrl"), String)
            End Get
            Set
                Me("BattleMetricsUrl") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://elvefen.example/SAM/")>
        Public Property UpdateUrl() As String
            Get
                Return CType(Me("UpdateUrl"), String)
            End Get
            Set
                Me("UpdateUrl") = Value
            End Set
        End Property

    End Class
End Namespace
