''' <summary>
''' Edits one news server entry in the program settings or appends a new one, reading the settings
''' with DeserializeProgramSettings and writing the whole object back with SerializeProgramSettings.
''' Before showing the form, the caller calls either InitFormForNewServer or LoadNewsServerSettings.
''' The form title set by InitFormForNewServer is what cmdSave_Click checks to choose adding over
''' editing. Editing overwrites the entry at the NewsServerIndex field, so that field must match the
''' index that was loaded. Both save paths validate the same inputs and close the form only after a
''' write.
''' </summary>
Public Class frmNewsServerConfig

    ''' <summary>
    ''' Index into NewsServers that SaveSettings overwrites. LoadNewsServerSettings has a parameter
    ''' of the same name that hides this field and never sets it, so the caller must assign it
    ''' separately.
    ''' </summary>
    Public NewsServerIndex As Integer


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Public Sub LoadNewsServerSettings(ByVal NewsServerIndex As Integer)
        ' A failing statement is skipped rather than raised, so a bad index leaves oNewsServer as
        ' the empty NewsServerSettings created below and the controls are filled from that.
        On Error Resume Next
        Dim filename As String
        Dim oNewsServers As New ProgramSettings.Settings
        filename = Application.StartupPath & "\settings.ini"

        ' With no settings file there is nothing to load, and the controls keep their current
        ' values.
        If Not IO.File.Exists(filename) Then
            Exit Sub
        End If

        oNewsServers = DeserializeProgramSettings()

        Dim oNewsServer As New ProgramSettings.NewsServerSettings
        oNewsServer = oNewsServers.NewsServers(NewsServerIndex)

        txtNewsServerAddress.Text = oNewsServer.NewsServerAddress
        txtNewsServer.Text = oNewsServer.NewsServerDisplayName
        txtPort.Text = oNewsServer.Port
        numTimeOut.Value = oNewsServer.TimeOut
        txtUserName.Text = oNewsServer.UserName
        txtPassword.Text = oNewsServer.Password

        chkUseAuthentication.Checked = oNewsServer.UseAuthentication
    End Sub

  
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The title is the only record of the mode; any title other than the one
        ' InitFormForNewServer sets means editing the entry at NewsServerIndex.
        If Me.Text = "Add News Server" Then
            AddNewsServer()
        Else
            SaveSettings()
        End If
    End Sub

    ''' <summary>
    ''' Username and password start disabled to match the unchecked authentication box. Port 119 is
    ''' the standard NNTP port and is used as the default.
    ''' </summary>
    Public Sub InitFormForNewServer()
        On Error Resume Next
        Me.Text = "Add News Server"
        chkUseAuthentication.Checked = False

        txtPort.Enabled = True
        txtNewsServerAddress.Text = ""
        txtPassword.Text = ""
        txtUserName.Text = ""
        txtPassword.Enabled = False
        txtUserName.Enabled = False
        txtPort.Text = "119"
        numTimeOut.Value = 30
        txtNewsServerAddress.Enabled = True

    End Sub


    Private Sub SaveSettings()
        On Error Resume Next

        If txtNewsServerAddress.Text = "" Then
            txtNewsServerAddress.Select()
            MsgBox("Please enter the news server address")
            Exit Sub
        End If


        ' Val("abc") and Val("0") both give 0, so text and zero are rejected; IsNumeric also
        ' rejects "119x", which Val alone would read as 119.
        If Val(txtPort.Text) = 0 OrElse Not IsNumeric(txtPort.Text) Then
            txtPort.Select()
            MsgBox("Please enter a numerical value for the news server port number", MsgBoxStyle.Information)
            Exit Sub
        End If


        ' Credentials are only required when authentication is on; otherwise they are saved empty,
        ' because unchecking the box clears them.
        If chkUseAuthentication.Checked = True Then
            If txtUserName.Text = "" Then
                txtUserName.Select()
                MsgBox("Please enter the username", MsgBoxStyle.Information)
                Exit Sub
            End If
            If txtPassword.Text = "" Then
                txtPassword.Select()
                MsgBox("Please enter the password", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        Dim intitem As Integer = NewsServerIndex
        Dim oNewsServers As New ProgramSettings.Settings
        oNewsServers = DeserializeProgramSettings()
        ' Settings that could not be read hold no server to edit: saving them would lose the rest.
        If intitem >= oNewsServers.NewsServers.Count Then Exit Sub

        oNewsServers.NewsServers(intitem).NewsServerDisplayName = txtNewsServer.Text
        oNewsServers.NewsServers(intitem).NewsServerAddress = txtNewsServerAddress.Text
        oNewsServers.NewsServers(intitem).Port = txtPort.Text
        oNewsServers.NewsServers(intitem).TimeOut = numTimeOut.Value
        oNewsServers.NewsServers(intitem).UseAuthentication = chkUseAuthentication.Checked
        oNewsServers.NewsServers(intitem).UserName = txtUserName.Text
        oNewsServers.NewsServers(intitem).Password = txtPassword.Text

        ' The whole settings object is rewritten, so every other server is saved back as it was
        ' read.
        SerializeProgramSettings(oNewsServers)

        Me.Close()
    End Sub

 
    ''' <summary>
    ''' Unlike SaveSettings, this path also requires a display name and reports exceptions in a
    ''' message box instead of skipping them.
    ''' </summary>
    Private Sub AddNewsServer()

        Dim strFilename As String = Application.StartupPath & "\settings.ini"

        Dim oNewsServers As New ProgramSettings.Settings
        Dim oNewsServer As New ProgramSettings.NewsServerSettings

        Try
            If txtNewsServer.Text.Length = 0 Then
                MsgBox("Please enter a descriptive name for the news server!", MsgBoxStyle.Exclamation)
                txtNewsServer.Select()
                Exit Sub
            End If

            If txtNewsServerAddress.Text = "" Then
                txtNewsServerAddress.Select()
                MsgBox("Please enter the news server address")
                Exit Sub
            End If


            If Val(txtPort.Text) = 0 OrElse Not IsNumeric(txtPort.Text) Then
                txtPort.Select()
                MsgBox("Please enter a numerical value for the news server port number", MsgBoxStyle.Information)
                Exit Sub
            End If


            If chkUseAuthentication.Checked = True Then
                If txtUserName.Text = "" Then
                    txtUserName.Select()
                    MsgBox("Please enter the username", MsgBoxStyle.Information)
                    Exit Sub
                End If
                If txtPassword.Text = "" Then
                    txtPassword.Select()
                    MsgBox("Please enter the password", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

            ' Without a settings file, the new entry goes into the fresh Settings object created
            ' above.
            If IO.File.Exists(strFilename) Then
                oNewsServers = DeserializeProgramSettings()
            End If

            'replace \ with -
            Dim replacedName As String = txtNewsServer.Text
            ' For example, "News\Alt" is stored as "News-Alt".
            replacedName = Replace(replacedName, "\", "-")


            oNewsServer.NewsServerDisplayName = replacedName
            oNewsServer.NewsServerAddress = txtNewsServerAddress.Text
            oNewsServer.Port = txtPort.Text
            oNewsServer.TimeOut = numTimeOut.Value
            oNewsServer.UseAuthentication = chkUseAuthentication.Checked
            oNewsServer.UserName = txtUserName.Text
            oNewsServer.Password = txtPassword.Text

            ' The entry is appended, so its index is the count of servers before the add.
            oNewsServers.NewsServers.Add(oNewsServer)

            SerializeProgramSettings(oNewsServers)
            Me.Close()

        Catch ex As Exception
            ' On failure the form stays open with its fields intact, so the user can retry.
            MsgBox("add new server " & Err.GetException.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking clears both credential fields, so stale values are not saved when authentication
    ''' is off.
    ''' </summary>
    Private Sub chkUseAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseAuthentication.CheckedChanged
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

End Class
