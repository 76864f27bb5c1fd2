' Drives the newsgroup list control, the search dialog, the news server dialog and the settings
' window end to end inside a ProgramFolder. Helpers such as Beside, WaitFor, Pump, SelectRow,
' Raise, AnswerFileDialog and SavedSettings come from the imported ProgramFolder. Each user step
' is a control click. The modal windows it opens are answered by a ModalDialogs created just
' before the click, and its Texts list shows which messages appeared. Results are checked both on
' screen and in the settings read back from settings.ini.
Imports System.Linq
Imports Post_Assistant
Imports PostAssistant.Tests.ProgramFolder

' The newsgroups lists (NewsGroups control, frmSearch, frmNewsServerConfig) against the local news
' server, and the program's settings (frmSettings, settings.ini).
Public Class NewsGroupsSettingsTests

    ''' <summary>Fills frmNewsServerConfig with the next "name|address|port" and saves.</summary>
    Private Shared Sub AnswerServerDialog(dialogs As ModalDialogs, ParamArray servers As String())
        ' Each time frmNewsServerConfig opens, the next queued entry is split on "|" into name,
        ' address and port. If the dialog opens more often than entries were given, Dequeue throws
        ' inside the handler.
        Dim queue As New Queue(Of String)(servers)
        dialogs.OnForm(Of frmNewsServerConfig)(Sub(c)
            Dim v As String() = queue.Dequeue().Split("|"c)
            c.txtNewsServer.Text = v(0)
            c.txtNewsServerAddress.Text = v(1)
            c.txtPort.Text = v(2)
            c.cmdSave.PerformClick()
        End Sub)
    End Sub

    ''' <summary>
    ''' Joins the item texts with commas in list order, so a whole list compares as one string.
    ''' </summary>
    Private Shared Function Groups(list As ListView) As String
        Return String.Join(",", list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Function

    Private Shared Function ShowGroupsPage() As NewsGroups
        ' With NewProject set and tab index 1 selected, the project settings form shows its
        ' newsgroups page, and that page's NewsGroups control is returned.
        Dim p As New frmProjectSettings With {.NewProject = True}
        p.Show()
        p.tabProjectSettings.SelectedTabPageIndex = 1
        Return p.NewsGroups1
    End Function

    <Fact>
    Public Sub NewsGroupsDownloadFromTheServerThenSearchSelectSaveAndOpen()
        ' A fresh .nws path in the temp folder, deleted once the ProgramFolder is gone.
        Dim saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".nws")
        Using New ProgramFolder()
            Dim ng As NewsGroups = ShowGroupsPage()
            Using dialogs As New ModalDialogs()
                AnswerServerDialog(dialogs, "Local INN|127.0.0.1|119")
                ng.cmdAddServer.PerformClick()
                ' Selecting a server that has no cached list brings up the message checked next.
                ' WaitFor lets ModalDialogs' timer answer it first.
                ng.cboNewsServers.SelectedIndex = 0
                WaitFor(Function() dialogs.Texts.Count > 0)
                Assert.StartsWith("There is no news group list for the Local INN News Server.", dialogs.Texts(0))
                ng.cmdLoadList.PerformClick()
                ' Waiting for both the items and the "Load List" caption means the download has
                ' finished, not just started.
                WaitFor(Function() ng.lvGroups.Items.Count > 0 AndAlso ng.cmdLoadList.Text = "Load List")
            End Using
            ' The downloaded groups are cached beside the program in a file named after the
            ' server. The list view and the count label must match that file exactly, in file
            ' order.
            Dim all As String() = File.ReadAllLines(Beside("Local INN.txt"))
            Assert.Contains("local.test", all)
            Assert.Contains("local.general", all)
            Assert.Equal({String.Join(",", all), CStr(all.Length)}, {Groups(ng.lvGroups), ng.lblNewsgroupCount.Text})

            ' Search: exact (sub) category, anywhere, at the beginning; the last results are added.
            Dim found As New List(Of String)
            Using dialogs As New ModalDialogs()
                dialogs.OnForm(Of frmSearch)(Sub(s)
                    ' Three search modes in turn: match on the sub category "test", "GEN" anywhere
                    ' in the name (found as local.general regardless of case), and "local" at the
                    ' beginning.
                    For Each way As Object() In {New Object() {s.optMatchSubCategoryName, "test"}, New Object() {s.optAnywhereInName, "GEN"}, New Object() {s.optBeginning, "local"}}
                        CType(way(0), RadioButton).Checked = True
                        s.txtTextToSearch.Text = CStr(way(1))
                        s.cmdSearch.PerformClick()
                        found.Add(Groups(s.lvGroups))
                    Next
                    ' Quit closes the search dialog, so the Search click returns.
                    s.cmdAddToSelGroups.PerformClick()
                    s.cmdQuit.PerformClick()
                End Sub)
                ng.cmdSearch.PerformClick()
                Assert.Empty(dialogs.Texts)
            End Using
            ' The added pair keeps the order of the last search's results.
            Assert.Equal({"local.test", "local.general", "local.general,local.test"}, found)

            ' Select one more, then remove it with the Delete key.
            SelectRow(ng.lvGroups, Array.IndexOf(all, "junk"))
            ' Select Group appends junk after the two groups taken from the search.
            ng.cmdSelectGroup.PerformClick()
            Assert.Equal({"local.general,local.test,junk", "3"}, {Groups(ng.lvSelectedGroups), ng.lblSelectedGroupsCount.Text})
            ' Row 2 is junk, the last selected row.
            SelectRow(ng.lvSelectedGroups, 2)
            Using dialogs As New ModalDialogs("Yes")
                ' The Delete key goes through the list's OnKeyDown, as a real key press would. The
                ' confirmation it asks for is answered Yes.
                Raise(ng.lvSelectedGroups, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                Assert.Equal({"Are you sure you want to delete the selected items?"}, dialogs.Texts)
            End Using
            Assert.Equal({"local.general,local.test", "2"}, {Groups(ng.lvSelectedGroups), ng.lblSelectedGroupsCount.Text})

            ' Save the list, clear it, open it again; Select All takes the whole list.
            Using dialogs As New ModalDialogs()
                AnswerFileDialog(dialogs, saved)
                ng.cmdSaveList.PerformClick()
            End Using
            ' The file holds one group per line, in selection order.
            Assert.Equal({"local.general", "local.test"}, File.ReadAllLines(saved))
            ' Clear All asks first, and the queued Yes lets it clear.
            Using dialogs As New ModalDialogs("Yes")
                ng.cmdClearAllSelGroups.PerformClick()
            End Using
            Assert.Equal({"", "0"}, {Groups(ng.lvSelectedGroups), ng.lblSelectedGroupsCount.Text})
            Using dialogs As New ModalDialogs()
                AnswerFileDialog(dialogs, saved)
                ng.cmdOpenList.PerformClick()
            End Using
            Assert.Equal({"local.general,local.test", "2"}, {Groups(ng.lvSelectedGroups), ng.lblSelectedGroupsCount.Text})
            ' Select All copies the whole downloaded list, in list order.
            ng.cmdSelectAllGroups.PerformClick()
            Assert.Equal({String.Join(",", all), CStr(all.Length)}, {Groups(ng.lvSelectedGroups), ng.lblSelectedGroupsCount.Text})
            ' The project settings form is disposed so the next ShowGroupsPage builds a new one.
            ng.ParentForm.Dispose()

            ' The next open lists the cached groups; the server is edited, then deleted.
            ng = ShowGroupsPage()
            ' The new page fills lvGroups from the cached file without Load List. Pump then lets
            ' pending messages run before the server dialog opens.
            WaitFor(Function() ng.lvGroups.Items.Count = all.Length)
            Pump(1)
            Dim shown As String = Nothing
            Using dialogs As New ModalDialogs()
                ' The edit dialog's fields are captured before the port is changed to 1119, so
                ' shown proves it opened with the stored values.
                dialogs.OnForm(Of frmNewsServerConfig)(Sub(c)
                    shown = c.txtNewsServer.Text & "|" & c.txtNewsServerAddress.Text & "|" & c.txtPort.Text
                    c.txtPort.Text = "1119"
                    c.cmdSave.PerformClick()
                End Sub)
                ng.cmdEditServer.PerformClick()
                Pump(1)
            End Using
            Assert.Equal("Local INN|127.0.0.1|119", shown)
            ' The edited port is already in settings.ini once the dialog saves.
            Assert.Equal(1119, SavedSettings().NewsServers.Single().Port)
            Using dialogs As New ModalDialogs("Yes")
                ' After the confirmed delete, the server is gone from both settings.ini and the
                ' combo box.
                ng.cmdDeleteServer.PerformClick()
            End Using
            Assert.Empty(SavedSettings().NewsServers)
            Assert.Equal(0, ng.cboNewsServers.Properties.Items.Count)
        End Using
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedToSettingsIniAndShownAgain()
        Using New ProgramFolder()
            ' frmSettings is shown without a modal loop. Its buttons open the dialogs that
            ' ModalDialogs answers.
            Dim s As New frmSettings
            s.Show()
            Dim ports As New List(Of String)
            Using dialogs As New ModalDialogs()
                ' One queued server for each of the two Add clicks.
                AnswerServerDialog(dialogs, "First|127.0.0.1|119", "Second|127.0.0.2|563")
                ' Mono's folder dialog is a form with the folders in a tree.
                dialogs.OnForm(Function(f As Form)
                    If f.GetType().Name <> "DialogForm" Then Return False
                    Dim tree As TreeView = f.Controls.OfType(Of TreeView).Single()
                    ' The Personal folder under the tree's first node is chosen. It comes back
                    ' below, with a trailing backslash, as the log folder.
                    tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Personal")
                    f.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
                    Return True
                End Function)
                s.cmdAddServer.PerformClick()
                ' After the first add, the combo box shows the new server with its address and
                ' port, and the address box stays editable.
                Assert.Equal("First|127.0.0.1|119|True", String.Join("|", s.cboNewsServers.Text, s.txtNewsServerAddress.Text, s.txtPort.Text, s.txtNewsServerAddress.Enabled))
                s.cmdAddServer.PerformClick()
                Assert.Equal("Second|127.0.0.2|563", String.Join("|", s.cboNewsServers.Text, s.txtNewsServerAddress.Text, s.txtPort.Text))

                ' Choose the first and edit it; each firewall type gives its default port.
                s.cboNewsServers.SelectedIndex = 0
                s.txtNewsServerAddress.Text = "localhost"
                s.numTimeOut.Value = 45
                s.chkUseAuthentication.Checked = True
                s.txtUserName.Text = "user"
                s.txtPassword.Text = "secret"
                ' Firewall types are tried in the order 1, 2, 3, 0, recording each default port
                ' and whether the host box is enabled. Type 0 leaves the port empty and the host
                ' box disabled.
                For Each i As Integer In {1, 2, 3, 0}
                    s.cboFirewallType.SelectedIndex = i
                    ports.Add(s.txtFirewallPort.Text & CStr(s.txtFirewallHost.Enabled))
                Next
                ' Type 1 is kept and shows as "Tunnel" when the window reopens.
                s.cboFirewallType.SelectedIndex = 1
                s.txtFirewallHost.Text = "proxy.example"
                s.txtFirewallPort.Text = "8080"
                s.txtFirewallUsername.Text = "fwuser"
                s.txtFirewallPassword.Text = "fwpass"
                s.chkUseAutoReconnect.Checked = True
                s.numMaxAttempts.Value = 5
                s.numMinBetweenAttempts.Value = 2
                s.TabControl1.SelectedIndex = 2
                ' The log page is selected first, then its browse button is found by name anywhere
                ' in the form.
                CType(s.Controls.Find("cmdBrowseLogFolder", True).Single(), Button).PerformClick()
                s.chkLogPostProgress.Checked = True
                s.chkLogServerLogs.Checked = True
                s.cmdSave.PerformClick()
                ' No message box may appear, so the save passed every check.
                Assert.Empty(dialogs.Texts)
            End Using
            Assert.Equal({"80True", "1080True", "1080True", "False"}, ports)
            ' Closing fades the window out before it goes.
            WaitFor(Function() s.Opacity < 1)
            WaitFor(Function() s.IsDisposed)

            Dim saved As ProgramSettings.Settings = SavedSettings()
            Dim logFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
            ' The second server was never edited, so it keeps a timeout of 30 and no
            ' authentication, with an empty user name and password.
            Assert.Equal({"First|localhost|119|45|True|user|secret", "Second|127.0.0.2|563|30|False||"},
                saved.NewsServers.Select(Function(n) String.Join("|", n.NewsServerDisplayName, n.NewsServerAddress, n.Port, n.TimeOut, n.UseAuthentication, n.UserName, n.Password)))
            ' Index 0 is the first server, and LogSendingEvents stays False because it was never
            ' checked.
            Assert.Equal("0|1|proxy.example|8080|fwuser|fwpass|True|5|2|" & logFolder & "|True|True|False", String.Join("|", saved.SelectedNewsServerIndex, saved.FirewallType,
                saved.FirewallHost, saved.FirewallPort, saved.FirewallUsername, saved.FirewallPassword, saved.UseAutoReconnect, saved.AutoReconnectMaxAttempts,
                saved.AutoReconnectTimeBetweenAttempts, saved.LogFolderPath, saved.LogPostProgress, saved.LogServerLogs, saved.LogSendingEvents))

            ' Reopened, it shows what was saved; the second server is chosen, then deleted.
            s = New frmSettings
            s.Show()
            ' The reopened window shows every saved value, with the firewall type given by its
            ' name rather than its index.
            Assert.Equal("First|localhost|119|45|True|user|secret|Tunnel|proxy.example|8080|fwuser|fwpass|True|5|2|" & logFolder & "|True|True|False",
                String.Join("|", s.cboNewsServers.Text, s.txtNewsServerAddress.Text, s.txtPort.Text, s.numTimeOut.Value, s.chkUseAuthentication.Checked, s.txtUserName.Text,
                    s.txtPassword.Text, s.cboFirewallType.Text, s.txtFirewallHost.Text, s.txtFirewallPort.Text, s.txtFirewallUsername.Text, s.txtFirewallPassword.Text,
                    s.chkUseAutoReconnect.Checked, s.numMaxAttempts.Value, s.numMinBetweenAttempts.Value, s.txtLogPath.Text, s.chkLogPostProgress.Checked,
                    s.chkLogServerLogs.Checked, s.chkLogSendingEvents.Checked))
            s.cboNewsServers.SelectedIndex = 1
            Assert.Equal("127.0.0.2|563", s.txtNewsServerAddress.Text & "|" & s.txtPort.Text)
            Using dialogs As New ModalDialogs("Yes")
                s.cmdDeleteServer.PerformClick()
            End Using
            ' Deleting the second server leaves only First in settings.ini.
            Assert.Equal({"First"}, SavedSettings().NewsServers.Select(Function(n) n.NewsServerDisplayName))
            ' The combo box drops the deleted server too.
            Assert.Equal(1, s.cboNewsServers.Items.Count)
            ' Cancel closes the window under WithThreadChecks, and the wait lasts until it is
            ' disposed.
            StartTests.WithThreadChecks(Sub()
                                            s.cmdCancel.PerformClick()
                                            WaitFor(Function() s.IsDisposed)
                                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub NewsServerChecksRefuseAnIncompleteServer()
        Using New ProgramFolder()
            Dim c As New frmNewsServerConfig
            ' InitFormForNewServer is called before Show, so the dialog's save adds a new server.
            c.InitFormForNewServer()
            c.Show()
            Using dialogs As New ModalDialogs()
                ' name|address|port|user,password (login asked for when given)
                For Each line As String In {"|h|119|", "S||119|", "S|h|abc|", "S|h|119|,", "S|h|119|user,"}
                    ' Each line lacks one thing, in the order the checks find them: name, address,
                    ' a numeric port, user name, password. A lone "," turns authentication on with
                    ' both fields empty.
                    Dim t As String() = line.Split("|"c)
                    c.txtNewsServer.Text = t(0)
                    c.txtNewsServerAddress.Text = t(1)
                    c.txtPort.Text = t(2)
                    c.chkUseAuthentication.Checked = t(3) <> ""
                    ' In a one-line If, both statements after the colon run only when a login is
                    ' given.
                    If t(3) <> "" Then c.txtUserName.Text = t(3).Split(","c)(0) : c.txtPassword.Text = t(3).Split(","c)(1)
                    c.cmdSave.PerformClick()
                Next
                ' Five saves give five messages, one per line and in order. The dialog stays open,
                ' and no settings.ini is written.
                Assert.Equal({"Please enter a descriptive name for the news server!", "Please enter the news server address",
                              "Please enter a numerical value for the news server port number", "Please enter the username", "Please enter the password"}, dialogs.Texts)
            End Using
            Assert.True(c.Visible)
            Assert.False(File.Exists(Beside("settings.ini")))

            ' A settings.ini that cannot be read: its read error is shown and an edit is not saved
            ' over it; a new server then replaces it.
            File.WriteAllText(Beside("settings.ini"), "damaged")
            ' A second dialog, not set up for a new server, whose save must show the read error,
            ' stay open and leave the damaged text in place.
            Dim edit As New frmNewsServerConfig
            edit.Show()
            edit.txtNewsServerAddress.Text = "h"
            edit.txtPort.Text = "119"
            Using dialogs As New ModalDialogs()
                edit.cmdSave.PerformClick()
                Assert.True(edit.Visible)
                Assert.Equal("damaged", File.ReadAllText(Beside("settings.ini")))
                ' The first dialog, still set up for a new server, now gets a complete server.
                c.txtNewsServer.Text = "S"
                c.txtNewsServerAddress.Text = "h"
                c.txtPort.Text = "119"
                c.chkUseAuthentication.Checked = False
                c.cmdSave.PerformClick()
                ' Two messages in all come from the two saves.
                Assert.Equal(2, dialogs.Texts.Count)
            End Using
            ' The complete server closes its dialog, and settings.ini now holds that one server
            ' alone.
            Assert.False(c.Visible)
            Assert.Equal("S|h|119", String.Join("|", SavedSettings().NewsServers.Select(Function(n) n.NewsServerDisplayName & "|" & n.NewsServerAddress & "|" & n.Port)))
        End Using
    End Sub

End Class
