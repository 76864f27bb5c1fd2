Imports System.Collections.Generic

''' <summary>
''' Serializable like its nested classes, so a Settings object and its server list can be saved and
''' restored as one graph.
''' </summary>
<Serializable()> _
Public Class ProgramSettings


    <Serializable()> _
    Public Class Settings
        Public NewsServers As New List(Of NewsServerSettings)()
        ''' <summary>
        ''' Index into NewsServers. It only points at a real server while the list holds more
        ''' entries than this value.
        ''' </summary>
        Public SelectedNewsServerIndex As Integer

        '------Firewall Settings--------
        Public FirewallType As Short
        Public FirewallHost As String
        Public FirewallPort As Integer
        Public FirewallUsername As String
        Public FirewallPassword As String

        '--------Auto Reconnection Settings-------
        Public UseAutoReconnect As Boolean
        Public AutoReconnectMaxAttempts As Integer
        Public AutoReconnectTimeBetweenAttempts As Integer
        '-----------------------------------------

        '---------Logging----------
        Public LogFolderPath As String
        Public LogPostProgress As Boolean
        Public LogServerLogs As Boolean
        Public LogSendingEvents As Boolean
        '--------------------------
    End Class

    <Serializable()> _
    Public Class NewsServerSettings
        Public NewsServerAddress As String
        Public NewsServerDisplayName As String

        Public Port As Integer
        Public TimeOut As Integer

        Public UserName As String
        Public Password As String
        ''' <summary>
        ''' Decides whether UserName and Password are meant to be used. They stay stored either way.
        ''' </summary>
        Public UseAuthentication As Boolean
    End Class

End Class
