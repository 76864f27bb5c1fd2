Imports Post_Assistant.ProgramSettings

Module Settings
    ''' <summary>
    ''' Shared values that LoadSettings fills in, read by the rest of the program; they keep their
    ''' earlier contents whenever loading returns early.
    ''' </summary>
    Public FirewallType, FirewallPort As Short
    Public FirewallHost, FirewallUsername, FirewallPassword As String
    Public UseAutoReconnect As Boolean
    Public MaxAttempts, MinBetweenAttempts As Short
    Public LogFolderPath As String
    Public LogPostProgress, LogServerLogs, LogSendingEvents As Boolean

    Public NewsServerName, NewsServerAddress As String
    Public Port, TimeOut As Short
    Public UseAuthentication As Boolean
    Public UserName, PassWord As String

    ''' <summary>
    ''' Pass -1 to load the server saved as selected; any other value picks that position in
    ''' NewsServers, e.g. 2 loads the third server.
    ''' </summary>
    Public Sub LoadSettings(ByVal NewsServerIndex As Short)
        Dim Settings As New ProgramSettings.Settings
        ' Any failing statement is skipped and the next one runs; if a server lookup fails,
        ' NewsServer stays the new, empty instance.
        On Error Resume Next
        Dim StartupSettingsLocation As String = Application.StartupPath & "\settings.ini"
        ' Without settings.ini beside the executable, nothing is changed.
        If Not System.IO.File.Exists(StartupSettingsLocation) Then Return
        Settings = DeserializeProgramSettings()

        'Use a temp news server settings variable, this value will be used to populate the variables below.
        Dim NewsServer As New NewsServerSettings
        If NewsServerIndex = LoadSettingsToLoad.LoadSettingsOnly Then
            NewsServer = Settings.NewsServers(Settings.SelectedNewsServerIndex)
        Else
            NewsServer = Settings.NewsServers(NewsServerIndex)
        End If
        NewsServerName = NewsServer.NewsServerDisplayName
        NewsServerAddress = NewsServer.NewsServerAddress
        Port = NewsServer.Port
        TimeOut = NewsServer.TimeOut
        UserName = NewsServer.UserName
        PassWord = NewsServer.Password
        UseAuthentication = NewsServer.UseAuthentication

        ' Firewall and reconnection values are shared by all servers.
        FirewallType = Settings.FirewallType
        FirewallHost = Settings.FirewallHost
        FirewallPort = Settings.FirewallPort
        FirewallUsername = Settings.FirewallUsername
        FirewallPassword = Settings.FirewallPassword

        UseAutoReconnect = Settings.UseAutoReconnect
        ' Both come from the saved auto-reconnect settings, whether or not UseAutoReconnect is
        ' set.
        MaxAttempts = Settings.AutoReconnectMaxAttempts
        MinBetweenAttempts = Settings.AutoReconnectTimeBetweenAttempts


        LogFolderPath = Settings.LogFolderPath
        LogPostProgress = Settings.LogPostProgress
        LogServerLogs = Settings.LogServerLogs
        LogSendingEvents = Settings.LogSendingEvents
    End Sub
End Module
