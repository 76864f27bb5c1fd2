Option Strict On
Option Explicit On 

Imports System.IO.StringWriter
Imports System.Xml.Serialization
Imports System.IO
Imports System.Collections.CollectionBase
Imports System.Security.Cryptography
''' <summary>
''' Edits the program's settings file through a tabbed dialog covering news servers, proxy,
''' auto-reconnect and logging. On load, LoadNewsServers fills the server list from the file.
''' LoadSettings then copies one server plus the global values into the controls, and choosing
''' another server re-runs LoadSettings, which replaces oSettings with a fresh read each time.
''' Saving validates the selected server, copies every control back into oSettings and writes it
''' through SerializeProgramSettings. Every close request is cancelled once and replaced by a
''' timer-driven fade that sets blnClose before the real close.
''' </summary>
Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the settings last read from the file by LoadSettings. SaveSettings and the delete
    ''' handler change it and write it back, so any change made here without serializing is lost on
    ''' the next LoadSettings.
    ''' </summary>
    Private oSettings As New ProgramSettings.Settings

    ''' <summary>
    ''' Drives the closing fade. frmSettings_Closing sets its interval and starts it, and
    ''' Timer_Elapsed lowers the opacity on each tick.
    ''' </summary>
    Private WithEvents Timer As New System.Timers.Timer


    ''' <summary>
    ''' Each tick removes 0.1 opacity, so at a 60 ms interval a fully opaque form fades in roughly
    ''' ten ticks, about 0.6 seconds.
    ''' </summary>
    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        'this sub handles the "fade" part of the form unload.

        On Error Resume Next
        Me.Opacity = Me.Opacity - 0.1
        ' Opacity cannot go below 0, so once the steps reach it this branch closes for real.
        ' Setting blnClose first lets frmSettings_Closing allow this close instead of cancelling
        ' it and restarting the fade.
        If Me.Opacity = 0 Then
            'close the form after the opacity translucency has reached 0
            Timer.Enabled = False
            blnClose = True
            Me.Close()
        End If
    End Sub
#Region "Save/Reset current settings"
    ''' <summary>
    ''' Validation runs only when at least one server exists. It stops at the first failure,
    ''' switching to the first tab and focusing the box at fault. An empty port, "abc" or "119x",
    ''' which is not a number, is rejected, as is 0.
    ''' </summary>
    Private Sub SaveSettings()
        'this sub validates the settings on the form and then writes them to the hard drive.

        'this sub does not handle the serialization/deserialization of settings; it calls modProgramSettings sub

        On Error Resume Next
        Dim intSelectedNewsServerIndex As Integer


        '--data validation checks-------
        If Me.cboNewsServers.Items.Count > 0 Then

            If txtNewsServerAddress.Text = "" Then
                TabControl1.SelectedIndex = 0
                txtNewsServerAddress.Select()
                MsgBox("Please enter the news server address")
                Exit Sub
            ElseIf Val(txtPort.Text) = 0 OrElse Not IsNumeric(txtPort.Text) Then
                TabControl1.SelectedIndex = 0
                txtPort.Select()
                MsgBox("Please enter a numerical value for the news server port number", MsgBoxStyle.Information)
                Exit Sub
            ElseIf chkUseAuthentication.Checked = True Then
                If txtUserName.Text = "" Then
                    TabControl1.SelectedIndex = 0
                    txtUserName.Select()
                    MsgBox("Please enter the username", MsgBoxStyle.Information)
                    Exit Sub
                ElseIf txtPassword.Text = "" Then
                    TabControl1.SelectedIndex = 0
                    txtPassword.Select()
                    MsgBox("Please enter the password", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
        End If

        If Me.cboNewsServers.Items.Count > 0 Then

            ' Only the server currently shown is written back; the other entries in oSettings keep
            ' whatever LoadSettings last read from the file.
            intSelectedNewsServerIndex = Me.cboNewsServers.SelectedIndex
            oSettings.SelectedNewsServerIndex = intSelectedNewsServerIndex

            ' With a drop-down list the combo's Text is the selected item's text, so the display
            ' name is rewritten unchanged.
            oSettings.NewsServers(intSelectedNewsServerIndex).NewsServerDisplayName = Me.cboNewsServers.Text
            oSettings.NewsServers(intSelectedNewsServerIndex).NewsServerAddress = txtNewsServerAddress.Text
            oSettings.NewsServers(intSelectedNewsServerIndex).Port = CType(txtPort.Text, Integer)
            oSettings.NewsServers(intSelectedNewsServerIndex).TimeOut = CType(numTimeOut.Value, Integer)
            oSettings.NewsServers(intSelectedNewsServerIndex).UseAuthentication = chkUseAuthentication.Checked
            oSettings.NewsServers(intSelectedNewsServerIndex).UserName = txtUserName.Text
            oSettings.NewsServers(intSelectedNewsServerIndex).Password = txtPassword.Text


        End If

        ' The combo's items run None, Tunnel, SOCKS4, SOCKS5, so the stored type is that index, 0
        ' to 3.
        oSettings.FirewallType = CType(cboFirewallType.SelectedIndex, Short)
        oSettings.FirewallHost = txtFirewallHost.Text
        ' With type None the port box is empty and this conversion fails. On Error Resume Next
        ' then leaves the previously stored FirewallPort in place.
        oSettings.FirewallPort = CType(txtFirewallPort.Text, Integer)
        oSettings.FirewallUsername = txtFirewallUsername.Text
        oSettings.FirewallPassword = txtFirewallPassword.Text
        oSettings.UseAutoReconnect = chkUseAutoReconnect.Checked
        oSettings.AutoReconnectMaxAttempts = CType(numMaxAttempts.Value, Integer)
        oSettings.AutoReconnectTimeBetweenAttempts = CType(numMinBetweenAttempts.Value, Integer)
        oSettings.LogFolderPath = txtLogPath.Text
        oSettings.LogPostProgress = chkLogPostProgress.Checked
        oSettings.LogSendingEvents = chkLogSendingEvents.Checked
        oSettings.LogServerLogs = chkLogServerLogs.Checked

        ' SerializeProgramSettings writes the whole object to the file. Close then starts the fade
        ' through frmSettings_Closing rather than closing at once.
        SerializeProgramSettings(oSettings)

        Me.Close()
    End Sub
    ''' <summary>
    ''' Does nothing when settings.ini is missing beside the executable, leaving the designer
    ''' defaults. Each call re-reads the file into oSettings, so switching servers discards edits
    ''' that were not yet saved.
    ''' </summary>
    Private Sub LoadSettings(Optional ByVal NewsServerIndex As Integer = -1)
        'this sub loads settings from settings.ini into the form.
        'deserialization is performed by the DeserializeProgramSettings()
        'function in modProgramSettings.

        'if no index number is passed (parameter of -1), then the currently selected news server is loaded.  if an index
        'number is passed in belonging to a the program settings object, then that settings object is loaded.

        Dim strSettings As String
        On Error Resume Next
        strSettings = System.Windows.Forms.Application.StartupPath & "\settings.ini"

        If File.Exists(strSettings) = False Then Exit Sub

        oSettings = DeserializeProgramSettings()

        Dim nsscurrentNewsServer As New ProgramSettings.NewsServerSettings

        ' -1 means use the saved selection. An index outside the list makes the lookup fail, and
        ' On Error Resume Next then fills the controls from the new NewsServerSettings created
        ' above.
        If NewsServerIndex = -1 Then
            nsscurrentNewsServer = oSettings.NewsServers(oSettings.SelectedNewsServerIndex)
        Else
            nsscurrentNewsServer = oSettings.NewsServers(NewsServerIndex)
        End If


        txtNewsServerAddress.Text = nsscurrentNewsServer.NewsServerAddress
        txtPort.Text = CType(nsscurrentNewsServer.Port, String)
        numTimeOut.Value = nsscurrentNewsServer.TimeOut
        txtUserName.Text = nsscurrentNewsServer.UserName
        txtPassword.Text = nsscurrentNewsServer.Password
        ' Set after the user name and password, so that when this unchecks the box the
        ' CheckedChanged handler clears and disables those two boxes.
        chkUseAuthentication.Checked = nsscurrentNewsServer.UseAuthentication
        ' When the index changes, cboFirewallType_SelectedIndexChanged fills a default port or
        ' clears the fields. The saved host, port and login are copied only afterwards, so they
        ' win.
        cboFirewallType.SelectedIndex = oSettings.FirewallType
        txtFirewallHost.Text = oSettings.FirewallHost
        txtFirewallPort.Text = CType(oSettings.FirewallPort, String)
        txtFirewallUsername.Text = oSettings.FirewallUsername
        txtFirewallPassword.Text = oSettings.FirewallPassword
        chkUseAutoReconnect.Checked = oSettings.UseAutoReconnect
        ' numMaxAttempts keeps the default range of 1 to 100, numMinBetweenAttempts 1 to 60 and
        ' numTimeOut 1 to 120. A stored value outside its range raises an error, the line is
        ' skipped, and the control keeps its previous value.
        numMaxAttempts.Value = oSettings.AutoReconnectMaxAttempts
        numMinBetweenAttempts.Value = oSettings.AutoReconnectTimeBetweenAttempts
        txtLogPath.Text = oSettings.LogFolderPath
        chkLogPostProgress.Checked = oSettings.LogPostProgress
        chkLogSendingEvents.Checked = oSettings.LogSendingEvents
        chkLogServerLogs.Checked = oSettings.LogServerLogs

    End Sub
#End Region

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadNewsServers must run first so the combo holds items before anything selects one.
        Me.LoadNewsServers()
        Me.LoadSettings()
        On Error Resume Next
        ' Setting SelectedIndex fires cboNewsServers_SelectedIndexChanged, which loads the same
        ' server again through LoadSettings. On Error Resume Next covers a saved index that the
        ' list doesn't have.
        cboNewsServers.SelectedIndex = oSettings.SelectedNewsServerIndex
    End Sub


    ''' <summary>
    ''' The dialog is modal, so this returns only after frmNewsServerConfig closes.
    ''' cmdAddServer_Click then reloads the list from the file.
    ''' </summary>
    Private Sub AddNewsServer()
        'this sub handles adding a new news server to settings.ini:

        Dim frmAddNewsServer As New frmNewsServerConfig
        frmAddNewsServer.InitFormForNewServer()
        frmAddNewsServer.ShowDialog()
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from a separate read of the file, so item i matches NewsServers(i) in
    ''' oSettings only while both came from the same file contents. A missing file leaves the list
    ''' as it was.
    ''' </summary>
    Private Sub LoadNewsServers()
        'this sub loads the setup news servers into the dropdown box on the form.
        'for information on serialization/deserialization, see modProgramSettings.vb

        Dim strSettings As String
        Dim settings As New ProgramSettings.Settings
        Dim intIndex As Integer

        On Error Resume Next
        strSettings = System.Windows.Forms.Application.StartupPath & "\settings.ini"

        If File.Exists(strSettings) = False Then Exit Sub

        settings = DeserializeProgramSettings()

        Me.cboNewsServers.Items.Clear()
        For intIndex = 0 To (settings.NewsServers.Count - 1)
            Me.cboNewsServers.Items.Add(settings.NewsServers(intIndex).NewsServerDisplayName)
        Next
    End Sub

    ''' <summary>
    ''' Set only by Timer_Elapsed once the fade has finished; until then every close request is
    ''' cancelled and turned into the fade.
    ''' </summary>
    Private blnClose As Boolean = False

    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.blnClose = False Then
            'if the "close" button is clicked, run the animated close.  If blnClose is set to true by the 
            'animation, then don't run the animation again (which is to say, close normally).

            e.Cancel = True
            ' Because the close is cancelled here, Cancel, Save and the window's close box all
            ' reach this path and fade the same way.
            Timer.SynchronizingObject = Me
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub
    Private Sub cboNewsServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewsServers.SelectedIndexChanged
        'when a different news server is selected from the drop-down box, the relevant
        'properties are loaded into the form.
        Me.LoadSettings(cboNewsServers.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Setting the checkbox to False fires chkUseAuthentication_CheckedChanged, which also clears
    ''' the user name and password. With no servers, every server field and the delete button are
    ''' disabled. Otherwise the fields are enabled with a port of 119 and a timeout of 30, and the
    ''' address is left as it was.
    ''' </summary>
    Private Sub ResetFormFields()
        'this sub resets the form fields to their default states when a new server is added
        'or deleted.
        On Error Resume Next
        If Me.cboNewsServers.Items.Count = 0 Then
            txtNewsServerAddress.Text = ""
            txtNewsServerAddress.Enabled = False
            txtPort.Text = "119"
            txtPort.Enabled = False
            chkUseAuthentication.Checked = False
            chkUseAuthentication.Enabled = False
            txtUserName.Text = ""
            txtUserName.Enabled = False
            txtPassword.Text = ""
            txtPassword.Enabled = False
            numTimeOut.Value = 30
            cmdDeleteServer.Enabled = False
            numTimeOut.Enabled = False

        Else
            txtNewsServerAddress.Enabled = True
            txtPort.Enabled = True
            chkUseAuthentication.Checked = False
            chkUseAuthentication.Enabled = True
            txtUserName.Enabled = False
            txtPassword.Enabled = False
            cmdDeleteServer.Enabled = True
            numTimeOut.Enabled = True
            txtPort.Text = "119"
            numTimeOut.Value = 30
        End If
    End Sub
    ''' <summary>
    ''' Unchecking always wipes the user name and password, so toggling the box off and on loses
    ''' them.
    ''' </summary>
    Private Sub chkUseAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseAuthentication.CheckedChanged
        'handles the checked status being changed on the authentication checkbox.
        If chkUseAuthentication.Checked = True Then
            txtUserName.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserName.Text = ""
            txtUserName.Enabled = False
            txtPassword.Text = ""
            txtPassword.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each proxy type enables the fields and sets a default port: 80 for Tunnel and 1080 for both
    ''' SOCKS types. None clears and disables them. Host and login text are kept when switching
    ''' between proxy types.
    ''' </summary>
    Private Sub cboFirewallType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFirewallType.SelectedIndexChanged
        'sets default firewall port when selected from dropdown
        On Error Resume Next
        Select Case cboFirewallType.SelectedIndex
            Case 0
                'none
                txtFirewallHost.Text = ""
                txtFirewallPassword.Text = ""
                txtFirewallPort.Text = ""
                txtFirewallUsername.Text = ""

                txtFirewallHost.Enabled = False
                txtFirewallPassword.Enabled = False
                txtFirewallPort.Enabled = False
                txtFirewallUsername.Enabled = False
            Case 1
                'tunnel
                txtFirewallPort.Text = "80"
                txtFirewallHost.Enabled = True
                txtFirewallPassword.Enabled = True
                txtFirewallPort.Enabled = True
                txtFirewallUsername.Enabled = True
            Case 2
                'socks4
                txtFirewallPort.Text = "1080"
                txtFirewallHost.Enabled = True
                txtFirewallPassword.Enabled = True
                txtFirewallPort.Enabled = True
                txtFirewallUsername.Enabled = True
            Case 3
                'socks5
                txtFirewallPort.Text = "1080"
                txtFirewallHost.Enabled = True
                txtFirewallPassword.Enabled = True
                txtFirewallPort.Enabled = True
                txtFirewallUsername.Enabled = True
        End Select
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'when the save button is clicked, the settings on the form are validated and then saved
        'to the hard drive.
        SaveSettings()

    End Sub

    Private Sub cmdAddServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddServer.Click
        'creates a new news server config form and then launches it in
        'add new server mode:
        AddNewsServer()
        LoadNewsServers()
        ' Runs after the reload, so its enable/disable branch reflects the list with the addition.
        ResetFormFields()
        'select the last item in the news servers combo:
        On Error Resume Next
        ' Picks the last item, which fires SelectedIndexChanged and loads that server into the
        ' fields.
        cboNewsServers.SelectedIndex = cboNewsServers.Items.Count - 1

    End Sub
    ''' <summary>
    ''' An empty combo text means nothing is selected, so there is nothing to delete. The removal is
    ''' applied to oSettings, whose NewsServers came from the last LoadSettings read, and is written
    ''' to the file before the list is rebuilt. Selecting index 0 afterwards loads the first
    ''' remaining server.
    ''' </summary>
    Private Sub cmdDeleteServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteServer.Click
        'this sub handles deleting a news server from the program settings file.
        If Me.cboNewsServers.Text = "" Then Exit Sub

        Try
            If MsgBox("Are you sure you want to delete the selected news server.  The current operation cannot be undone!", MsgBoxStyle.YesNo, "Confirm Delete") = MsgBoxResult.Yes Then

                'get news servers
                'remove server from list of news servers:
                oSettings.NewsServers.RemoveAt(Me.cboNewsServers.SelectedIndex)
                'serialize out the settings data


                SerializeProgramSettings(oSettings)
                'reset form fields:
                ResetFormFields()
                'reload news servers:
                LoadNewsServers()
                LoadSettings()
                If cboNewsServers.Items.Count >= 1 Then
                    'select the first item in the news servers combo:
                    Me.cboNewsServers.SelectedIndex = 0
                End If


            End If
        Catch
            ' Err.Description reports whatever failed inside the Try, such as an index outside
            ' NewsServers.
            MsgBox(Err.Description)
        End Try


    End Sub

    Private Sub cmdBrowseLogFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseLogFolder.Click
        On Error Resume Next

        Dim objOpenFolder As clsBrowseForFolder
        objOpenFolder = New clsBrowseForFolder()

        With objOpenFolder
            .StartLocation = clsBrowseForFolder.eStartLocation.Desktop
            .Style = clsBrowseForFolder.eStyle.BrowseForComputer

            .Description = "Browse For Folder..."

            .ShowDialog()

            ' Comparing a string with Nothing treats Nothing as an empty string, so a dialog
            ' closed without a choice leaves the log path untouched.
            If .Filename <> Nothing Then

                ' A trailing backslash is added when missing, so the stored folder always ends in
                ' one.
                If .Filename.EndsWith("\") Then
                    Me.txtLogPath.Text = .Filename
                Else
                    Me.txtLogPath.Text = .Filename & "\"
                End If

            End If

        End With

        objOpenFolder = Nothing

    End Sub

End Class
