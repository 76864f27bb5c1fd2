''' <summary>
''' Lets the user pick a configured news server, shows that server's full newsgroup list from a text
''' cache beside the executable, and builds a separate list of selected groups that can be saved to
''' or opened from .nws files. Downloading is driven by timers. DownloadGroups starts an NNTP
''' connection, tmrConnectStatus waits for it and calls ListGroups, OnGroupList collects each group
''' into NewsGroupList, and tmrLoadList waits for the component to go idle before writing the cache
''' and filling the grid. Loading a cached list starts on a worker thread, which hands the grid fill
''' to the UI thread with BeginInvoke.
''' </summary>
Public Class NewsGroups
    Private GroupCount As Long
    ''' <summary>
    ''' Shared buffer. A download fills it one group at a time. Reading SelectedGroupsList clears
    ''' and refills it, so that getter must not run while a download is collecting into it.
    ''' </summary>
    Private NewsGroupList As New System.Collections.Generic.List(Of String)
    ''' <summary>
    ''' Set by DownloadGroups. When true it stops tmrLoadList and makes SaveGroups skip, so a
    ''' cancelled download never overwrites the cache file with a partial list.
    ''' </summary>
    Private ListDownloadCanceled As Boolean
    Private mbConnectedToServer As Boolean
    ''' <summary>
    ''' Tick counter for tmrTimeOut. It is reset to 0 on a successful connect and when the timeout
    ''' gives up.
    ''' </summary>
    Private miServerConnectTO As Integer
    ''' <summary>
    ''' Index shared by the server combo box and the NewsServers collection in the settings. It is
    ''' applied to the combo in the Load handler, because the combo is empty before LoadNewsServers
    ''' runs.
    ''' </summary>
    Private miSelectedNewsServerIndex As Int16

#Region " Public Properties"
    ''' <summary>
    ''' The getter rebuilds NewsGroupList from the "SelectedGroup" column of each node and returns
    ''' that same shared list. The setter appends each string as a new node and keeps the existing
    ''' ones, so assigning adds to the list rather than replacing it.
    ''' </summary>
    Public Property SelectedGroupsList() As System.Collections.Generic.List(Of String)
        Get
            On Error Resume Next
            Dim t As Long

            NewsGroupList.Clear()

            For t = 0 To (lvSelectedGroups.Nodes.Count - 1)
                Me.NewsGroupList.Add(CStr(lvSelectedGroups.Nodes.Item(CInt(t)).Item("SelectedGroup")))
            Next t
            Return NewsGroupList
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of String))
            On Error Resume Next
            Dim sTemp As String
            Dim nTemp As DevExpress.XtraTreeList.Nodes.TreeListNode
            Dim t As Long

            Me.Cursor = Cursors.WaitCursor

            lvSelectedGroups.BeginUpdate()

            With nTemp
                .ImageIndex = 1
                .StateImageIndex = 1
            End With

            For t = 0 To (value.Count - 1)
                sTemp = value(CInt(t))
                ' nTemp is never assigned, so every name is appended as a root node.
                lvSelectedGroups.AppendNode(New Object() {sTemp}, nTemp)
            Next t

            lvSelectedGroups.EndUpdate()

            lblSelectedGroupsCount.Text = lvSelectedGroups.Nodes.Count
            Me.Cursor = Cursors.Default
        End Set
    End Property


    ''' <summary>
    ''' Setting SelectedIndex raises SelectedIndexChanged when the combo has items. That handler
    ''' reloads the settings and starts a thread to load the chosen server's cached groups.
    ''' </summary>
    Public Property NewsServerListIndex() As Int32
        Get
            Return Me.miSelectedNewsServerIndex
        End Get
        Set(ByVal Value As Int32)
            miSelectedNewsServerIndex = Value
            Me.cboNewsServers.SelectedIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps onto two option buttons. If neither is checked, the getter falls through and returns
    ''' the Boolean default, False.
    ''' </summary>
    Public Property UseCustomGroupList() As Boolean
        Get
            If Me.optUseGroupsFromProject.Checked = True Then
                Return False
            ElseIf optUseCustomGroupList.Checked = True Then
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                optUseCustomGroupList.Checked = True
            Else
                optUseGroupsFromProject.Checked = True
            End If
        End Set
    End Property
#End Region

#Region " Delegates "
    ''' <summary>
    ''' Signatures used to marshal grid and status-bar updates from other threads onto the form's UI
    ''' thread.
    ''' </summary>
    Protected Delegate Sub PopulateGroupsListDelegate()
    Protected Delegate Sub SetStatusBarDownloadedGroupsValueDelegate(ByVal val As Integer)
#End Region

#Region " Private Functions "
    ''' <summary>
    ''' Fills lvGroups from &lt;StartupPath&gt;\&lt;NewsServerName&gt;.txt, one group per line, so
    ''' Settings must already be loaded for the right server. It is reached through BeginInvoke, so
    ''' it runs on the UI thread. The Load List button is disabled while nodes are added and enabled
    ''' again after the count label is updated.
    ''' </summary>
    Protected Sub PopulateGroupsList()
        Dim nTemp As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim lGroupCount As Long

        Try
            If IO.File.Exists(Application.StartupPath & "\" & Settings.NewsServerName & ".txt") = False Then
                Me.Cursor = Cursors.Default
                MsgBox("There is no news group list for the " & Settings.NewsServerName & " News Server." & vbNewLine & vbNewLine & "Press the 'Load List' button on the toolbar to download the complete list of news groups for the " & Settings.NewsServerName & " news server!", MsgBoxStyle.Exclamation, "Information")
                Exit Sub
            End If
            lGroupCount = 0
            cmdLoadList.Enabled = False

            Me.Cursor = Cursors.WaitCursor
            ' The grid is cleared first, so switching servers replaces the list instead of
            ' appending to it.
            lvGroups.Nodes.Clear()
            lvGroups.BeginUnboundLoad()

            Dim sTemp As String
            Dim FileStream As New System.IO.StreamReader(Application.StartupPath & "\" & Settings.NewsServerName & ".txt", False)

            ' Peek returns -1 only at the end of the stream. Every line, including an empty one,
            ' becomes a node.
            Do While FileStream.Peek <> -1
                sTemp = FileStream.ReadLine()
                lvGroups.AppendNode(New Object() {sTemp}, nTemp)
            Loop

            FileStream.Close()
            lvGroups.EndUnboundLoad()

            Me.Cursor = Cursors.Default
            cmdLoadList.Enabled = True
            lblNewsgroupCount.Text = lvGroups.Nodes.Count

            Me.lvGroups.Select()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' BeginInvoke queues PopulateGroupsList on the thread that owns the form and returns at once.
    ''' The worker thread running LoadGroups therefore never touches the grid itself.
    ''' </summary>
    Protected Sub CrossThreadPopulateGroupsList()
        On Error Resume Next
        Dim oTemp As NewsGroups.PopulateGroupsListDelegate
        oTemp = New NewsGroups.PopulateGroupsListDelegate(AddressOf PopulateGroupsList)
        Me.BeginInvoke(oTemp)
    End Sub

    Protected Sub SetStatusBarDownloadedGroupsValue(ByVal val As Integer)
        On Error Resume Next
        Me.sbGroups.Caption = "Downloaded Newsgroups: " & val.ToString
    End Sub

    ''' <summary>
    ''' The one-element args array carries the Integer in the position of the delegate's single
    ''' parameter.
    ''' </summary>
    Protected Sub CrossThreadSetStatusBarDownloadedGroupsValue(ByVal val As Integer)
        On Error Resume Next
        Dim args(0) As Object
        Dim oTemp As NewsGroups.SetStatusBarDownloadedGroupsValueDelegate

        args(0) = val
        oTemp = New NewsGroups.SetStatusBarDownloadedGroupsValueDelegate(AddressOf SetStatusBarDownloadedGroupsValue)
        Me.BeginInvoke(oTemp, args)
    End Sub
#End Region


    ''' <summary>
    ''' After the modal dialog closes, the combo is rebuilt so a newly added server appears. The
    ''' previous selection is not restored here.
    ''' </summary>
    Private Sub cmdAddServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddServer.Click
        On Error Resume Next
        Dim oFrm As New frmNewsServerConfig
        oFrm.InitFormForNewServer()
        oFrm.ShowDialog()
        Me.LoadNewsServers()
    End Sub

    ''' <summary>
    ''' Servers are loaded before the stored index is applied, so the index refers to a filled
    ''' combo. With the default index 0, the first server is shown. Changing SelectedIndex here can
    ''' also raise SelectedIndexChanged, which starts its own LoadGroups thread.
    ''' </summary>
    Private Sub NewsGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadNewsServers()
        If Me.cboNewsServers.Properties.Items.Count > 0 Then
            Me.cboNewsServers.SelectedIndex = Me.miSelectedNewsServerIndex
            Settings.LoadSettings(miSelectedNewsServerIndex)
            Dim loadgroupsthread As New System.Threading.Thread(AddressOf LoadGroups)
            loadgroupsthread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when settings.ini is absent. Display names are added in NewsServers order, so a
    ''' combo index equals a NewsServers index. LoadSettings, cmdEditServer and cmdDeleteServer all
    ''' rely on that match.
    ''' </summary>
    Private Sub LoadNewsServers()
        On Error Resume Next
        Dim sTemp As String
        Dim nCounter As Integer

        Dim ProgramSettings As New ProgramSettings.Settings

        sTemp = Application.StartupPath & "\settings.ini"

        If System.IO.File.Exists(sTemp) = False Then
            Exit Sub
        End If

        ProgramSettings = DeserializeProgramSettings()

        Me.cboNewsServers.Properties.Items.Clear()

        For nCounter = 0 To ProgramSettings.NewsServers.Count - 1
            cboNewsServers.Properties.Items.Add(ProgramSettings.NewsServers(nCounter).NewsServerDisplayName)
        Next nCounter
    End Sub

    ''' <summary>
    ''' Keeps the server panel at a fixed 285 pixels whatever the form size.
    ''' </summary>
    Private Sub NewsGroups_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        Me.NewsServerListPanel.Width = 285
    End Sub

    ''' <summary>
    ''' The button caption doubles as state. "Load List" means idle, so a click starts a download.
    ''' Any other caption means a download is running, so a click stops the timers, sets the cancel
    ''' flag and tears down the connection. If the component is still connected, the click only
    ''' disconnects, and the user must press again to start.
    ''' </summary>
    Private Sub DownloadGroups()
        ' The caption is compared literally, so it must match the text ResetFormControls writes.
        If Me.cmdLoadList.Text = "Load List" Then
            Me.cmdLoadList.Text = "Cancel"
            Me.ListDownloadCanceled = False
        Else
            Me.tmrConnectStatus.Enabled = False
            Me.tmrLoadList.Enabled = False
            Me.tmrTimeOut.Enabled = False
            Me.ResetFormControls()
            Me.ListDownloadCanceled = True
            Me.StopNNTP()
            Exit Sub
        End If

        Settings.LoadSettings(Me.cboNewsServers.SelectedIndex)


        Try
            Me.NewsGroupList.Clear()
        Catch ex As Exception
        End Try

        If Me.oNNTP.Connected = True Then
            Me.StopNNTP()
            Me.mbConnectedToServer = False
            Exit Sub
        End If

        Me.cmdAddServer.Enabled = False
        Me.cmdEditServer.Enabled = False
        Me.cmdDeleteServer.Enabled = False

        ' Lets the disabled buttons and status caption repaint before the possibly blocking
        ' Connect call.
        Application.DoEvents()

        ' oNNTP is the source of the Handles oNNTP.OnGroupList clause. Assigning a new instance to
        ' it moves that handler to the new component.
        oNNTP = New nsoftware.IPWorks.Nntp()

        Me.sbStatus.Caption = "Connecting to: " & Settings.NewsServerAddress

        ' The timeout timer starts before Connect, so its ticks count from the connection attempt.
        Me.tmrTimeOut.Enabled = True

        With oNNTP.Firewall
            .FirewallType = Settings.FirewallType
            .Host = Settings.FirewallHost
            .User = Settings.FirewallUsername
            .Password = Settings.FirewallPassword
            .Port = Settings.FirewallPort
        End With

        oNNTP.Timeout = Settings.TimeOut
        oNNTP.NewsPort = Settings.Port
        oNNTP.NewsServer = Settings.NewsServerAddress
        oNNTP.Config("InBufferSize=100")

        If Settings.UseAuthentication = True Then
            oNNTP.User = Settings.UserName
            oNNTP.Password = Settings.PassWord
        Else
            oNNTP.User = ""
            oNNTP.Password = ""
        End If

        Try
            oNNTP.Connect()
        Catch
            ' Err.Description is captured first, because the On Error Resume Next inside
            ' ResetFormControls resets the Err object.
            Dim sTemp As String = Err.Description
            ResetFormControls()
            Me.tmrTimeOut.Enabled = False
            MsgBox(sTemp, MsgBoxStyle.Critical, "Error Connecting To News Server")
            Exit Sub
        End Try

        ' Connect has returned, so tmrConnectStatus now polls Connected and issues ListGroups once
        ' the link is up.
        Me.tmrConnectStatus.Enabled = True
    End Sub

    Private Sub cmdLoadList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadList.Click
        DownloadGroups()
    End Sub

    ''' <summary>
    ''' Interrupts any pending command, disconnects, and replaces the component with a fresh
    ''' instance for the next download. If the grid is empty, it queues a reload of the cached list.
    ''' PopulateGroupsList sets the count label itself when that queued call runs.
    ''' </summary>
    Private Sub StopNNTP()
        On Error Resume Next
        Me.oNNTP.Interrupt()
        Me.oNNTP.Disconnect()
        Me.oNNTP = Nothing

        Me.oNNTP = New nsoftware.IPWorks.Nntp()

        Me.ResetFormControls()

        If Me.lvGroups.Nodes.Count = 0 Then
            LoadGroups()
            System.Threading.Thread.Sleep(500)
            Me.lblNewsgroupCount.Text = lvGroups.Nodes.Count
            Exit Sub
        End If

        Me.lblNewsgroupCount.Text = lvGroups.Nodes.Count
    End Sub

    ''' <summary>
    ''' Restores the idle "Load List" caption that DownloadGroups reads as its state, clears the
    ''' status captions and re-enables the server buttons.
    ''' </summary>
    Private Sub ResetFormControls()
        On Error Resume Next
        cmdLoadList.Text = "Load List"
        Me.sbStatus.Caption = "Disconnected"
        Me.sbGroups.Caption = ""

        Me.cmdAddServer.Enabled = True
        Me.cmdEditServer.Enabled = True
        Me.cmdDeleteServer.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on worker threads started by Load and SelectedIndexChanged. It loads settings for the
    ''' combo's index, so NewsServerName names the right cache file, then passes the grid fill to
    ''' the UI thread.
    ''' </summary>
    Private Sub LoadGroups()
        Settings.LoadSettings(Me.cboNewsServers.SelectedIndex)
        Me.CrossThreadPopulateGroupsList()
    End Sub

    ''' <summary>
    ''' Once connected, this timer stops itself and the timeout timer and starts tmrLoadList. It
    ''' empties the grid and re-enables the button, which now reads "Cancel", then requests the
    ''' group list. Groups then arrive through OnGroupList.
    ''' </summary>
    Private Sub tmrConnectStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrConnectStatus.Tick
        On Error Resume Next
        If Me.oNNTP.Connected = True Then
            Me.sbStatus.Caption = "Connected to: " & Settings.NewsServerAddress
            Me.tmrConnectStatus.Enabled = False
            Me.tmrTimeOut.Enabled = False
            Me.miServerConnectTO = 0
            Me.tmrLoadList.Enabled = True
            Me.lvGroups.Nodes.Clear()
            Me.cmdLoadList.Enabled = True
            Me.oNNTP.ListGroups()
        End If
    End Sub

    ''' <summary>
    ''' Counts ticks while a connection is pending. The counter climbs 1, 2, … 11, and on the
    ''' eleventh tick (greater than 10) polling stops and the controls reset.
    ''' </summary>
    Private Sub tmrTimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeOut.Tick
        On Error Resume Next
        Me.miServerConnectTO += 1
        If Me.miServerConnectTO > 10 Then
            Me.tmrTimeOut.Enabled = False
            Me.tmrConnectStatus.Enabled = False
            ResetFormControls()
            Me.miServerConnectTO = 0
        End If
    End Sub

    ''' <summary>
    ''' Appends each listed group to the buffer. The status bar is refreshed only when the count is
    ''' a multiple of 50 (50, 100, 150, …). tmrLoadList posts the final, unrounded total.
    ''' </summary>
    Private Sub oNNTP_OnGroupList(ByVal sender As Object, ByVal e As nsoftware.IPWorks.NntpGroupListEventArgs) Handles oNNTP.OnGroupList
        On Error Resume Next
        Me.NewsGroupList.Add(e.Group)
        If Me.NewsGroupList.Count Mod 50 = 0 Then
            Me.CrossThreadSetStatusBarDownloadedGroupsValue(Me.NewsGroupList.Count)
        End If
    End Sub

    ''' <summary>
    ''' The cancel check comes first, so a cancelled listing is neither saved nor shown. Idle means
    ''' ListGroups has finished. The groups are then saved to the cache file before the grid is
    ''' filled from memory, so the file and the grid hold the same list.
    ''' </summary>
    Private Sub tmrLoadList_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoadList.Tick
        On Error Resume Next
        If ListDownloadCanceled = True Then
            Me.tmrLoadList.Enabled = False
            Exit Sub
        End If

        If oNNTP.Idle = True Then
            Me.tmrLoadList.Enabled = False

            oNNTP.Disconnect()
            CrossThreadSetStatusBarDownloadedGroupsValue(NewsGroupList.Count)
            Me.sbStatus.Caption = "Disconnected"
            Me.cmdLoadList.Text = "Load List"
            SaveGroups()
            PopulateListFromMemory()
            Me.ResetFormControls()
            Sleep(800)
            Me.sbGroups.Caption = ""
            Me.sbStatus.Caption = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Appends the buffer to lvGroups. tmrConnectStatus_Tick emptied the grid when the listing
    ''' began, so the result is only the freshly downloaded list.
    ''' </summary>
    Private Sub PopulateListFromMemory()
        Dim sTemp As String
        Dim nTemp As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim nCounter As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            lvGroups.BeginUnboundLoad()

            For nCounter = 0 To Me.NewsGroupList.Count - 1
                sTemp = Me.NewsGroupList(nCounter).ToString
                lvGroups.AppendNode(New Object() {sTemp}, nTemp)
            Next nCounter

            lvGroups.EndUnboundLoad()
            Me.Cursor = Cursors.Default
            lblNewsgroupCount.Text = lvGroups.Nodes.Count
        Catch ex As Exception
            MsgBox(Err.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites &lt;StartupPath&gt;\&lt;NewsServerName&gt;.txt with one group per line, the
    ''' format PopulateGroupsList and SelectAllGroups read back.
    ''' </summary>
    Private Sub SaveGroups()
        Dim StreamWriter As System.IO.StreamWriter
        Dim t As Integer

        If Me.ListDownloadCanceled = True Then Exit Sub

        Try
            StreamWriter = New System.IO.StreamWriter(Application.StartupPath & "\" & Settings.NewsServerName & ".txt", False)

            For t = 0 To Me.NewsGroupList.Count - 1
                StreamWriter.WriteLine(Me.NewsGroupList(t))
            Next t
            StreamWriter.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Remembers the index for NewsServerListIndex, then loads that server's settings and cached
    ''' group list on a worker thread.
    ''' </summary>
    Private Sub cboNewsServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewsServers.SelectedIndexChanged
        If Me.cboNewsServers.Properties.Items.Count > 0 Then
            Me.miSelectedNewsServerIndex = Me.cboNewsServers.SelectedIndex
            Settings.LoadSettings(Me.cboNewsServers.SelectedIndex)
            Dim loadgroupsthread As New System.Threading.Thread(AddressOf LoadGroups)
            loadgroupsthread.Start()
        End If
    End Sub

    Private Sub cmdSelectGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectGroup.Click
        SelectGroups()
    End Sub

    ''' <summary>
    ''' Copies the "NewsGroup" text of each selected lvGroups node to the end of lvSelectedGroups.
    ''' Duplicates are not checked. The loop runs backwards through the selection, so a selection of
    ''' A, B, C is appended as C, B, A. The selection is cleared afterwards.
    ''' </summary>
    Private Sub SelectGroups()
        On Error Resume Next
        Dim sVals(0) As Object
        Dim t As Long
        Dim nIndex As Integer

        If Me.lvGroups.Selection.Count = 0 Then
            MsgBox("Please select the groups that you want to add to the selected groups list", MsgBoxStyle.Information, "Operator Error")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.lvSelectedGroups.BeginUpdate()

        For t = Me.lvGroups.Selection.Count - 1 To 0 Step -1
            sVals(0) = Me.lvGroups.Selection.Item(CInt(t)).GetDisplayText("NewsGroup")
            nIndex = Me.lvSelectedGroups.Nodes.Count
            Me.lvSelectedGroups.AppendNode(sVals, nIndex, 1, 0, 1)
        Next t
        Me.lvSelectedGroups.EndUpdate()
        Me.Cursor = Cursors.Default

        Me.lblSelectedGroupsCount.Text = lvSelectedGroups.Nodes.Count
        Me.lvGroups.Selection.Clear()
    End Sub

    Private Sub cmdSelectAllGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAllGroups.Click
        SelectAllGroups()
    End Sub

    ''' <summary>
    ''' With no groups loaded, it offers to start a download instead. Otherwise it replaces the
    ''' whole selected list with every line of the server's cache file, not with the grid contents.
    ''' </summary>
    Private Sub SelectAllGroups()
        Dim sTemp As String
        Dim nTemp As DevExpress.XtraTreeList.Nodes.TreeListNode
        Dim Answer As MsgBoxResult
        Dim lGroupCount As Long

        Try
            If Me.lvGroups.Nodes.Count = 0 Then
                Answer = MsgBox("Would you like to download the list of newsgroups for the '" & Settings.NewsServerName & "' News Server?" & vbNewLine & "You need to do this before you can extract any addresses." & vbNewLine & "You can do this at a later time by pressing the 'Load Groups' button!", MsgBoxStyle.YesNo, "Refresh List")

                If Answer = MsgBoxResult.Yes Then
                    Me.DownloadGroups()
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If
            lGroupCount = 0

            Me.Cursor = Cursors.WaitCursor
            Me.lvSelectedGroups.Nodes.Clear()
            Me.lvSelectedGroups.BeginUnboundLoad()

            Dim FileStream As New System.IO.StreamReader(Application.StartupPath & "\" & Settings.NewsServerName & ".txt", False)

            Do While FileStream.Peek <> -1
                sTemp = FileStream.ReadLine()
                lvSelectedGroups.AppendNode(New Object() {sTemp}, nTemp)
            Loop

            FileStream.Close()

            Me.lvSelectedGroups.EndUnboundLoad()
            Me.Cursor = Cursors.Default
            Me.lblSelectedGroupsCount.Text = Me.lvSelectedGroups.Nodes.Count
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub cmdRemoveSelectedGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveSelectedGroup.Click
        Me.RemoveSelectedGroup()
    End Sub

    ''' <summary>
    ''' Requires a non-empty list, a selection and a Yes answer. Removing a node shrinks Selection,
    ''' so walking from the last index down keeps the remaining indexes valid.
    ''' </summary>
    Private Sub RemoveSelectedGroup()
        On Error Resume Next
        If Me.lvSelectedGroups.Nodes.Count = 0 Then
            MsgBox("The selected groups list is empty!", MsgBoxStyle.Information, "Operator Error")
            Exit Sub
        End If

        If Me.lvSelectedGroups.Selection.Count = 0 Then
            MsgBox("Select the groups from the selected groups list that you want to remove", MsgBoxStyle.Information, "Operator Error")
            Exit Sub
        End If

        Dim ans As MsgBoxResult
        ans = MsgBox("Are you sure you want to delete the selected items?", MsgBoxStyle.YesNo, "Confirm Delete")

        If ans <> MsgBoxResult.Yes Then Exit Sub
        Dim t As Integer

        'Delete the items from the list
        Me.lvSelectedGroups.BeginUpdate()
        For t = Me.lvSelectedGroups.Selection.Count - 1 To 0 Step -1
            Me.lvSelectedGroups.Nodes.Remove(Me.lvSelectedGroups.Selection.Item(t))
        Next t
        Me.lblSelectedGroupsCount.Text = Me.lvSelectedGroups.Nodes.Count
        Me.lvSelectedGroups.EndUpdate()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        KeywordSearch()
    End Sub

    ''' <summary>
    ''' frmSearch receives the two grids and the count label and works on them directly. The count
    ''' is refreshed after the dialog closes, in case nodes were added.
    ''' </summary>
    Private Sub KeywordSearch()
        If Me.lvGroups.Nodes.Count = 0 Then
            MsgBox("You need to load the newsgroup list before performing a search", MsgBoxStyle.Information, "Message")
            Exit Sub
        End If
        Me.lvSelectedGroups.Select()
        Dim oFrm As New frmSearch
        oFrm.frmMain_lvGroups = Me.lvGroups
        oFrm.frmMain_lvSelGroups = Me.lvSelectedGroups
        oFrm.frmMain_lblSelectedGroupsCount = Me.lblSelectedGroupsCount
        oFrm.ShowDialog()
        Me.lblSelectedGroupsCount.Text = Me.lvSelectedGroups.Nodes.Count
    End Sub

    ''' <summary>
    ''' Empties the selected list only after confirmation, and sets the count label to "0" directly.
    ''' </summary>
    Private Sub ClearList()
        On Error Resume Next
        Dim ans As MsgBoxResult
        If Me.lvSelectedGroups.Nodes.Count = 0 Then
            MsgBox("The selected groups list is empty", MsgBoxStyle.Information, "Operator Error")
            Exit Sub
        End If
        ans = MsgBox("Are you sure you want to remove all of the selected items?", MsgBoxStyle.YesNo, "Confirm Delete")

        If ans <> MsgBoxResult.Yes Then Exit Sub

        Me.lvSelectedGroups.Nodes.Clear()
        Me.lblSelectedGroupsCount.Text = "0"
    End Sub

    Private Sub cmdSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveList.Click
        SaveList()
    End Sub

    ''' <summary>
    ''' Writes the "SelectedGroup" column of each node, one per line, to the chosen .nws file,
    ''' overwriting it. OpenList reads the same format back.
    ''' </summary>
    Private Sub SaveList()
        Dim x As Integer
        Dim FileStream As System.IO.StreamWriter
        Dim sFilename As String

        Try
            If Me.lvSelectedGroups.Nodes.Count = 0 Then
                MsgBox("There are no selected groups to save!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Me.SaveFileDialog1.Title = "Save Selected Newsgroups List"
            Me.SaveFileDialog1.Filter = "Selected Newsgroups List|*.nws"
            Me.SaveFileDialog1.FileName = "Selected Newsgroups List.nws"
            If Me.SaveFileDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
            sFilename = Me.SaveFileDialog1.FileName
            FileStream = New System.IO.StreamWriter(sFilename, False)

            For x = 0 To (Me.lvSelectedGroups.Nodes.Count - 1)
                FileStream.WriteLine(Me.lvSelectedGroups.Nodes(x).Item("SelectedGroup"))
            Next x

            FileStream.Close()
        Catch ex As Exception
            MsgBox(Err.ToString)
        End Try
    End Sub

    Private Sub cmdClearAllSelGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAllSelGroups.Click
        ClearList()
    End Sub

    Private Sub cmdOpenList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenList.Click
        OpenList()
    End Sub
    ''' <summary>
    ''' Appends each line of the chosen .nws file to the selected list without clearing it first, so
    ''' opening a file twice duplicates its groups.
    ''' </summary>
    Private Sub OpenList()
        Dim sTemp As String
        Dim sFileName As String
        Dim nTemp As DevExpress.XtraTreeList.Nodes.TreeListNode

        Try
            Me.OpenFileDialog1.Title = "Open Selected Newsgroups List"
            Me.OpenFileDialog1.Filter = "Selected Newsgroups List|*.nws"

            If Me.OpenFileDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
            sFileName = Me.OpenFileDialog1.FileName

            Me.Cursor = Cursors.WaitCursor
            Me.lvSelectedGroups.BeginUpdate()

            'Load the newsgroups into the listview where applicable
            If IO.File.Exists(sFileName) = False Then Exit Sub

            Dim FileStream As New System.IO.StreamReader(sFileName, False)

            Do While FileStream.Peek <> -1
                sTemp = FileStream.ReadLine()
                lvSelectedGroups.AppendNode(New Object() {sTemp}, nTemp)
            Loop

            FileStream.Close()

            Me.lvSelectedGroups.EndUpdate()
            Me.Cursor = Cursors.Default
            Me.lblSelectedGroupsCount.Text = lvSelectedGroups.Nodes.Count
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Err.ToString)
        End Try
    End Sub

    Private Sub lvGroups_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.SelectGroups()
    End Sub

    ''' <summary>
    ''' Opens the configuration dialog for the selected server with its name read-only. It then
    ''' rebuilds the combo and restores the same index, relying on the server order staying
    ''' unchanged.
    ''' </summary>
    Private Sub cmdEditServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditServer.Click
        On Error Resume Next
        Dim nIndex As Integer

        nIndex = Me.cboNewsServers.SelectedIndex

        Dim oFrm As New frmNewsServerConfig
        oFrm.LoadNewsServerSettings(Me.cboNewsServers.SelectedIndex)
        oFrm.NewsServerIndex = nIndex
        oFrm.txtNewsServer.ReadOnly = True

        oFrm.ShowDialog()
        LoadNewsServers()
        Me.cboNewsServers.SelectedIndex = nIndex
    End Sub

    ''' <summary>
    ''' Removes the NewsServers entry at the combo's index and writes the settings back. After the
    ''' reload, a selection is made only when exactly one server remains. An empty combo text makes
    ''' the click do nothing.
    ''' </summary>
    Private Sub cmdDeleteServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteServer.Click
        Dim nIndex As Integer

        If Me.cboNewsServers.Text = "" Then Exit Sub
        Try
            If MsgBox("Are you sure you want to delete the selected news server.  The current operation cannot be undone!", MsgBoxStyle.YesNo, "Confirm Delete") = MsgBoxResult.Yes Then
                Dim oSettings As New ProgramSettings.Settings
                oSettings = DeserializeProgramSettings()
                nIndex = Me.cboNewsServers.SelectedIndex
                oSettings.NewsServers.RemoveAt(nIndex)
                SerializeProgramSettings(oSettings)
                LoadNewsServers()
                If Me.cboNewsServers.Properties.Items.Count = 1 Then Me.cboNewsServers.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' The Delete key goes through the same checks and confirmation as the remove button.
    ''' </summary>
    Private Sub lvSelectedGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvSelectedGroups.KeyDown
        If e.KeyCode = Keys.Delete Then
            Me.RemoveSelectedGroup()
        End If
    End Sub

    Private Sub lvGroups_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvGroups.DoubleClick
        Me.SelectGroups()
    End Sub
End Class
