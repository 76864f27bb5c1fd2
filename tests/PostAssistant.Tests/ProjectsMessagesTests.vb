' Exercises project and message handling through the main window, its dialogs and the program's
' own files. ProgramFolder gives each test a folder without .ini or .txt files and restores the
' original files afterwards. Its shared helpers pump the message loop, hand key and mouse events
' to controls, answer file dialogs and restart the main window. A restart runs the save step by
' reflection and opens a new frmMain that reads the saved files, so whatever shows after it came
' from disk. The tests check the list rows and the .ini files, read with the program's
' deserializers, and also feed invalid input to the validations.
Imports System.Linq
Imports System.Reflection
Imports Post_Assistant
Imports PostAssistant.Tests.ProgramFolder

''' <summary>
''' The program keeps its files beside itself (beside the test host here). While one lives, no .ini
''' or .txt file is there; disposed, it closes the windows, removes what was written and puts back
''' what was there before.
''' </summary>
Friend Class ProgramFolder
    Implements IDisposable

    ''' <summary>
    ''' A field initializer runs before the body of Sub New, so Kept holds each file's bytes before
    ''' the constructor deletes it.
    ''' </summary>
    Private ReadOnly Kept As Dictionary(Of String, Byte()) = Files().ToDictionary(Function(f) f, Function(f) File.ReadAllBytes(f))

    Public Sub New()
        For Each f As String In Kept.Keys : File.Delete(f) : Next
    End Sub

    ''' <summary>
    ''' EndsWith here is case-sensitive, so a name ending in ".INI" is neither kept nor removed.
    ''' </summary>
    Private Shared Function Files() As List(Of String)
        Return Directory.GetFiles(Application.StartupPath).Where(Function(f) f.EndsWith(".ini") OrElse f.EndsWith(".txt")).ToList()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Lets what the program's threads queued for the window (its messages answered) finish first.
        Using New ModalDialogs()
            ' The pump runs while a ModalDialogs instance is alive, so message boxes raised in
            ' that time get answered.
            Pump(0.5)
        End Using
        ' ToList copies the open forms first, because disposing a form removes it from
        ' Application.OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
        ' Everything written is deleted before the kept bytes go back; in the other order the
        ' restored files would be deleted too.
        For Each f As String In Files() : File.Delete(f) : Next
        For Each k In Kept : File.WriteAllBytes(k.Key, k.Value) : Next
    End Sub

    Friend Shared Function Beside(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>
    ''' The wait is built on WaitFor, so a pump longer than its 20-second limit ends in a failed
    ''' assertion.
    ''' </summary>
    Friend Shared Sub Pump(seconds As Double)
        Dim t0 As Date = Now
        WaitFor(Function() (Now - t0).TotalSeconds > seconds)
    End Sub

    ''' <summary>settings.ini as saved, read while the program's threads may be reading it too.</summary>
    Friend Shared Function SavedSettings() As ProgramSettings.Settings
        ' FileShare.ReadWrite lets the file open while another handle still has it open for
        ' writing.
        Using f As New FileStream(Beside("settings.ini"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Return CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(f), ProgramSettings.Settings)
        End Using
    End Function

    Friend Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim t0 As Date = Now
        ' The wait gives up after 20 seconds, and the assertion after it then reports the timeout.
        Do Until condition() OrElse (Now - t0).TotalSeconds > 20
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(condition())
    End Sub

    ''' <summary>A key or a double-click: the user's input, which the test can only hand to the control's own event.</summary>
    Friend Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        ' Invoking the protected method found on Control dispatches to the control's override, so
        ' the list's own key and double-click handling runs. A misspelt name makes GetMethod
        ' return Nothing, and the Invoke then throws.
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Friend Shared Sub SelectRow(list As ListView, index As Integer)
        ' Every item is set, so only the row at index is left selected, and none is if the index
        ' is out of range.
        For Each item As ListViewItem In list.Items : item.Selected = (item.Index = index) : Next
    End Sub

    Friend Shared Function Rows(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Mono's file dialogs are forms: types the path in the file name box and presses Open / Save.</summary>
    Friend Shared Sub AnswerFileDialog(dialogs As ModalDialogs, pathToType As String)
        ' Returning False leaves forms other than the file dialog to other handlers.
        dialogs.OnForm(Function(f As Form)
            If f.GetType().Name <> "DialogForm" Then Return False
            ' The only combo box with DropDown style is taken as the file-name box, and Single
            ' fails if there is none or more than one.
            f.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pathToType
            f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            Return True
        End Function)
    End Sub

    ''' <summary>The close saves the projects and then ends the process (End): the test takes its save step.</summary>
    Friend Shared Function Restart(main As frmMain) As frmMain
        ' On the first start there is no window, so nothing is saved.
        If main IsNot Nothing Then
            ' SaveProjects is private and is reached by reflection; the new window then loads what
            ' it saved.
            GetType(frmMain).GetMethod("SaveProjects", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
            main.Dispose()
        End If
        main = New frmMain
        main.Show()
        Return main
    End Function

    ''' <summary>Adds a project through the Projects toolbar, its dialog filled by fill.</summary>
    Friend Shared Sub AddProject(main As frmMain, fill As Action(Of frmProjectSettings))
        Using dialogs As New ModalDialogs()
            dialogs.OnForm(Of frmProjectSettings)(Sub(p)
                fill(p)
                p.cmdSave.PerformClick()
            End Sub)
            main.ProjectsDisplay1.BarButtonItem1.PerformClick()
            ' No message box appearing means the save passed the dialog's checks.
            Assert.Empty(dialogs.Texts)
        End Using
    End Sub

End Class

' Projects and messages in the main window: the project dialog (frmProjectSettings) and the message dialog (frmMessage).
Public Class ProjectsMessagesTests

    <Fact>
    Public Sub ProjectAddEditDeleteThroughTheMainWindowSurvivesARestart()
        Using New ProgramFolder()
            ' Nothing is passed in because no window is open yet.
            Dim main As frmMain = Restart(Nothing)
            AddProject(main, Sub(p)
                p.txtProjectName.Text = "Alpha"
                p.txtFromName.Text = "Ann"
                p.txtFromEmail.Text = "ann@example.com"
                p.txtOrganization.Text = "Org"
                p.txtReplyToEmail.Text = "reply@example.com"
                p.txtXposter.Text = "Poster"
                p.nudDelayBetweenPosts.Value = 250
                p.chkDisconnectAfterEachPost.Checked = True
                p.nudRandomCharsPrependSubject.Value = 2
                p.nudRandomCharsAppendSubject.Value = 3
                p.cboRandomCharsSubjectType.SelectedIndex = 1
                p.nudRandomCharsAppendMessage.Value = 4
                ' The groups tab is made current before its group list is set.
                p.tabProjectSettings.SelectedTabPageIndex = 1
                p.NewsGroups1.SelectedGroupsList = New List(Of String) From {"local.test", "local.general"}
            End Sub)
            AddProject(main, Sub(p) p.txtProjectName.Text = "Beta")
            ' Beta's empty fields show as empty columns; the 2 matches Alpha's two groups, and the
            ' last column counts a project's messages.
            Assert.Equal({"Alpha|Ann|ann@example.com|2|0", "Beta|||0|0"}, Rows(main.ProjectsDisplay1.lvProjects))
            Dim s As ProjectSettings = frmProjectSettings.DeserializeSettings(Beside("Alpha.ini"))
            ' Combo index 1 is saved as ALL_CHARACTERS, and the message type, left untouched, is
            ' saved as NUMBERS.
            Assert.Equal("Alpha|Ann|ann@example.com|Org|reply@example.com|Poster|local.test,local.general|250|True|2|3|ALL_CHARACTERS|4|NUMBERS",
                String.Join("|", s.ProjectName, s.FromName, s.FromEmail, s.Organization, s.ReplyToEmail, s.Xposter, String.Join(",", s.SelectedGroupsList), s.DelayBeftweenPosts,
                    s.DisconnectAfterEachPost, s.RandomCharsPrependSubject, s.RandomCharsAppendSubject, s.RandomCharsSubjectType, s.RandomCharsAppendMessage, s.RandomCharsMessageType))

            ' Edit from the toolbar: the dialog shows the saved project; renamed, the old file goes.
            Dim shown As String = Nothing
            SelectRow(main.ProjectsDisplay1.lvProjects, 0)
            Using dialogs As New ModalDialogs()
                dialogs.OnForm(Of frmProjectSettings)(Sub(p)
                    shown = String.Join("|", p.txtOrganization.Text, p.nudDelayBetweenPosts.Value, p.chkDisconnectAfterEachPost.Checked,
                        p.cboRandomCharsSubjectType.SelectedIndex, String.Join(",", p.NewsGroups1.SelectedGroupsList))
                    p.txtProjectName.Text = "Alpha Two"
                    p.txtFromName.Text = "Ann B"
                    p.cmdSave.PerformClick()
                End Sub)
                ' BarButtonItem2 opens the selected project in the dialog.
                main.ProjectsDisplay1.BarButtonItem2.PerformClick()
            End Using
            ' The dialog shows the saved values, the combo back at index 1.
            Assert.Equal("Org|250|True|1|local.test,local.general", shown)
            Assert.False(File.Exists(Beside("Alpha.ini")))
            Assert.Equal("Ann B", frmProjectSettings.DeserializeSettings(Beside("Alpha Two.ini")).FromName)

            ' Delete key on the list, confirmed: the row and its file go.
            SelectRow(main.ProjectsDisplay1.lvProjects, 1)
            Using dialogs As New ModalDialogs("Yes")
                ' The Delete key can only be handed to the list's own key handler.
                Raise(main.ProjectsDisplay1.lvProjects, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                ' The single text is the confirmation that "Yes" answered.
                Assert.Single(dialogs.Texts)
            End Using
            Assert.False(File.Exists(Beside("Beta.ini")))

            ' After the restart only the renamed project remains, so both the rename and the
            ' delete reached disk.
            main = Restart(main)
            Assert.Equal({"Alpha Two|Ann B|ann@example.com|2|0"}, Rows(main.ProjectsDisplay1.lvProjects))

            ' The last project deleted, the next start shows none.
            SelectRow(main.ProjectsDisplay1.lvProjects, 0)
            Using dialogs As New ModalDialogs("Yes")
                Raise(main.ProjectsDisplay1.lvProjects, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            End Using
            main = Restart(main)
            ' Deleting the last project leaves nothing for the next start to load.
            Assert.Empty(main.ProjectsDisplay1.lvProjects.Items)
        End Using
    End Sub

    <Fact>
    Public Sub MessageAddEditDeleteKeepsItsFieldsInItsIniFileInItsOwnProject()
        ' Both paths must exist as files, because the message dialog refuses a signature path with
        ' no file.
        Dim signature As String = Path.GetTempFileName(), attachment As String = Path.GetTempFileName()
        Using New ProgramFolder()
            Dim main As frmMain = Restart(Nothing)
            AddProject(main, Sub(p) p.txtProjectName.Text = "P1")
            AddProject(main, Sub(p) p.txtProjectName.Text = "P2")
            ' At a start with saved projects, a message added to the second project is its own, not the first one's.
            main = Restart(main)
            ' The second project is selected, so the new message must land in P2 and not in P1.
            SelectRow(main.ProjectsDisplay1.lvProjects, 1)
            Using dialogs As New ModalDialogs()
                ' These handlers answer the subject and sender dialogs that the message dialog's
                ' own buttons open.
                dialogs.OnForm(Of frmSubjectList)(Sub(s)
                    s.txtSubjectList.Text = String.Join(Environment.NewLine, "Subject A", "Subject B")
                    s.cmdSave.PerformClick()
                End Sub)
                dialogs.OnForm(Of frmSendersList)(Sub(s)
                    s.txtSendersList.Text = String.Join(Environment.NewLine, "Ann <ann@example.com>", "Bob <bob@example.com>")
                    s.cmdSave.PerformClick()
                End Sub)
                ' The message dialog's own buttons open the subject and sender dialogs, so its steps run after the handler returns.
                dialogs.OnForm(Of frmMessage)(Sub(m) m.BeginInvoke(New MethodInvoker(Sub()
                    m.txtMessageName.Text = "Msg One"
                    ' This opens frmSubjectList, which the handler registered earlier fills with
                    ' two subjects.
                    m.cmdEditSubjectList.PerformClick()
                    m.txtSignatureFile.Text = signature
                    m.TextEditor1.DocumentText = "Text body"
                    m.HtmlEditor1.HTMLSource = "<b>Html body</b>"
                    ' Both formats are saved as HTML_AND_TEXT.
                    m.optBothHtmAndTextFormat.Checked = True
                    m.Attachments1.AttachmentList = New List(Of String) From {attachment}
                    m.Attachments1.chkyEncodeAttachments.Checked = True
                    m.Attachments1.chkLimitSizeYencodedFiles.Checked = True
                    m.Attachments1.nudEncodedMaxFileSize.Value = 250
                    ' Index 2 is saved as the file-size type value 2.
                    m.Attachments1.cboEncodedFileSize.SelectedIndex = 2
                    m.tabMessageSettings.SelectedTabPageIndex = 1
                    m.NewsGroups1.optUseCustomGroupList.Checked = True
                    m.NewsGroups1.SelectedGroupsList = New List(Of String) From {"local.test"}
                    m.tabMessageSettings.SelectedTabPageIndex = 3
                    m.nudPostNumber.Value = 3
                    m.chkUseCustomSendersList.Checked = True
                    ' This opens frmSendersList, which the other handler fills with two senders.
                    m.cmdEditSendersList.PerformClick()
                    m.txtOptionalNNTPHeaders.Text = "X-Test: yes"
                    m.tbSaveMessage.PerformClick()
                End Sub)))
                ' BarButtonItem1 adds a message to the selected project.
                main.MessageDisplay1.BarButtonItem1.PerformClick()
                Assert.Empty(dialogs.Texts)
            End Using
            ' The message name is stored with a leading space, while its file name is the trimmed
            ' text.
            Assert.Equal({" Msg One|Subject A|1|"}, Rows(main.MessageDisplay1.lvMessages))
            ' The last column of P2 now counts its one message.
            Assert.Equal({"P1|||0|0", "P2|||0|1"}, Rows(main.ProjectsDisplay1.lvProjects))
            Dim ms As MessageSettings = ProjectSerializer.Deserialize(Beside("Msg One.ini"))
            ' The HTML editor wraps the source in a body element when the message is saved.
            Assert.Contains("<body><b>Html body</b></body>", ms.HtmlMessage)
            ' The order of this list follows the concatenation below: subjects, signature, text,
            ' headers, attachments, groups, senders.
            Assert.Equal({"Subject A", "Subject B", signature, "Text body", "X-Test: yes", attachment, "local.test", "Ann <ann@example.com>", "Bob <bob@example.com>"},
                ms.SubjectList.Concat({ms.SignatureFile, ms.TextMessage, ms.OptionalHeaders}).Concat(ms.Attachments).Concat(ms.SelectedGroupsList).Concat(ms.SendersList))
            ' With yEnc on, the attachments go one by one (the Attachments control's rule).
            Assert.Equal("HTML_AND_TEXT|3|False|1|True|True|250|2|True|True", String.Join("|", ms.MessageFormat, ms.PostMessageXNumberOfTimes, ms.SendAllAttachmentsWithEachPost,
                ms.NumberOfAttachmentsWithEachPost, ms.yEncodeAttachments, ms.LimitSizeyEncodedFiles, ms.yEncodedMaxFileSize, CInt(ms.yEncodedFileSizeType), ms.UseCustomGroupList, ms.UseCustomeSendersList))

            ' Selecting a project lists its messages; selecting a message previews its bodies.
            SelectRow(main.ProjectsDisplay1.lvProjects, 0)
            ' P1 lists no messages, so the message was saved only under P2.
            Assert.Empty(main.MessageDisplay1.lvMessages.Items)
            SelectRow(main.ProjectsDisplay1.lvProjects, 1)
            SelectRow(main.MessageDisplay1.lvMessages, 0)
            Assert.Equal("Text body", main.txtTextMessage.Text)
            ' The HTML preview holds the saved markup.
            Assert.Contains("<b>Html body</b>", main.WebBrowserHtmlMess.InnerHtml)

            ' Edit by double-click: every field comes back; renamed, the old file goes.
            Dim shown As String = Nothing
            Using dialogs As New ModalDialogs()
                dialogs.OnForm(Of frmMessage)(Sub(m)
                    Dim a As Attachments = m.Attachments1
                    ' gSenderList holds the two senders loaded with the message.
                    shown = String.Join("|", m.txtMessageName.Text, m.cboSubjectList.Properties.Items.Count, m.txtSignatureFile.Text = signature, m.TextEditor1.DocumentText,
                        m.HtmlEditor1.HTMLSource.Contains("<b>Html body</b>"), m.optBothHtmAndTextFormat.Checked, a.AttachmentList.Single() = attachment, a.SendAllAttachmentsWithEachPost,
                        a.chkyEncodeAttachments.Checked, a.nudEncodedMaxFileSize.Value, a.cboEncodedFileSize.SelectedIndex, m.NewsGroups1.UseCustomGroupList,
                        m.NewsGroups1.SelectedGroupsList.Single(), m.nudPostNumber.Value, m.chkUseCustomSendersList.Checked, gSenderList.Count, m.txtOptionalNNTPHeaders.Text)
                    m.txtMessageName.Text = "Msg Two"
                    m.tbSaveMessage.PerformClick()
                End Sub)
                ' The double-click is handed to the list, which opens the message for editing.
                Raise(main.MessageDisplay1.lvMessages, "OnDoubleClick", EventArgs.Empty)
            End Using
            ' Every saved field comes back in the edit dialog before the rename.
            Assert.Equal("Msg One|2|True|Text body|True|True|True|False|True|250|2|True|local.test|3|True|2|X-Test: yes", shown)
            Assert.False(File.Exists(Beside("Msg One.ini")))
            ' The renamed file keeps the custom group list setting.
            Assert.True(ProjectSerializer.Deserialize(Beside("Msg Two.ini")).UseCustomGroupList)

            ' Checked, it stays checked in its project after a restart.
            main.MessageDisplay1.lvMessages.Items(0).Checked = True
            ' The checked state is saved, restored and shown after the restart.
            main = Restart(main)
            SelectRow(main.ProjectsDisplay1.lvProjects, 1)
            Assert.Equal({" Msg Two|Subject A|1|"}, Rows(main.MessageDisplay1.lvMessages))
            Assert.True(main.MessageDisplay1.lvMessages.Items(0).Checked)

            ' Delete from the toolbar, confirmed: the row, its file and the project's count go.
            SelectRow(main.MessageDisplay1.lvMessages, 0)
            Using dialogs As New ModalDialogs("Yes")
                ' BarButtonItem3 deletes the selected message after the confirmation.
                main.MessageDisplay1.BarButtonItem3.PerformClick()
            End Using
            Assert.Empty(main.MessageDisplay1.lvMessages.Items)
            Assert.False(File.Exists(Beside("Msg Two.ini")))
            ' The fifth column of P2 drops back to 0.
            Assert.Equal("0", main.ProjectsDisplay1.lvProjects.Items(1).SubItems(4).Text)
        End Using
        File.Delete(signature)
        File.Delete(attachment)
    End Sub

    <Fact>
    Public Sub MessageProjectAndSenderChecksRefuseBadInput()
        ' The path exists, so only the variant with ".missing" added fails the signature check.
        Dim signature As String = Path.GetTempFileName()
        Using New ProgramFolder()
            ' Subject, name, signature file: each try fails one check (a name taken in any case too).
            Dim m As New frmMessage With {.NewMessage = True}
            ' The row is stored with a leading space, as listed messages are, and both "Taken" and
            ' "TAKEN" are refused against it.
            m.MessageListView.Items.Add(" Taken")
            m.Show()
            Using dialogs As New ModalDialogs()
                ' Each row holds a subject, a name and a signature path, and each row fails
                ' exactly one check.
                For Each t As String() In {New String() {"", "Name", ""}, New String() {"Subject", "", ""}, New String() {"Subject", "a/b", ""},
                                           New String() {"Subject", "Taken", ""}, New String() {"Subject", "TAKEN", ""}, New String() {"Subject", "Name", signature & ".missing"}}
                    m.cboSubjectList.Text = t(0)
                    m.txtMessageName.Text = t(1)
                    m.txtSignatureFile.Text = t(2)
                    m.tbSaveMessage.PerformClick()
                Next
                ' Six saves give six texts in this order, so each save stops at its first failed
                ' check.
                Assert.Equal({"Subject missing! Please enter a subject for the message", "Messege name is required!",
                              "Message name can't contain any of the following caracters: /\:*?<>|",
                              "The message name Taken already exists!  Please choose another name.",
                              "The message name TAKEN already exists!  Please choose another name.",
                              "The signature file needs to point to an actual file!"}, dialogs.Texts)
            End Using
            ' The form stays open after every refused save.
            Assert.True(m.Visible)

            Dim p As New frmProjectSettings With {.NewProject = True}
            p.ProjectListView.Items.Add("Taken")
            p.Show()
            Using dialogs As New ModalDialogs()
                For Each name As String In {"", "a:b", "Taken"}
                    p.txtProjectName.Text = name
                    p.cmdSave.PerformClick()
                Next
                Assert.Equal({"Project name is required!", "Project name can't contain any of the following caracters: /\:*?<>|",
                              "The project name Taken already exists!  Please choose another name."}, dialogs.Texts)
            End Using
            ' Every project save was refused, so no .ini file was written.
            Assert.Empty(Directory.GetFiles(Application.StartupPath, "*.ini"))

            ' An edit may not rename to another message's name; a name the disk refuses keeps the form and the old file.
            ProjectSerializer.Serialize(Beside("Mine.ini"), New MessageSettings)
            ' SelectedIndex 1 makes this an edit of " Mine", so "taken" is compared with the other
            ' row.
            Dim edit As New frmMessage With {.SelectedIndex = 1}
            edit.MessageListView.Items.AddRange({New ListViewItem(" Taken"), New ListViewItem(" Mine")})
            edit.Show()
            Using dialogs As New ModalDialogs()
                For Each name As String In {"taken", New String("x"c, 300)}
                    edit.cboSubjectList.Text = "Subject"
                    edit.txtMessageName.Text = name
                    edit.tbSaveMessage.PerformClick()
                Next
                Assert.Equal("The message name taken already exists!  Please choose another name.", dialogs.Texts(0))
                ' The second text comes from the 300-character name failing to be written.
                Assert.Equal(2, dialogs.Texts.Count)
            End Using
            Assert.True(edit.Visible)
            ' The failed saves leave "Mine.ini" in place and write no other file.
            Assert.Equal({"Mine.ini"}, Directory.GetFiles(Application.StartupPath, "*.ini").Select(Function(f) Path.GetFileName(f)))

            ' Only "name <address>" lines with a real address are kept as senders.
            gSenderList = New List(Of String) From {"Old <old@example.com>"}
            Dim s As New frmSendersList
            s.Show()
            ' Only lines of the form "name <address>" with a dotted domain are kept. A bare
            ' address, an address without a name, an address without a dot in its domain and an
            ' empty line are dropped.
            s.txtSendersList.Text = String.Join(Environment.NewLine, "Ann <ann@example.com>", "ann@example.com", "<bob@example.com>", "Cy <cy@example>", "", "Di Doe <di@example.co.uk>")
            s.cmdSave.PerformClick()
            ' The old entry is replaced by the saved list, not kept beside it.
            Assert.Equal({"Ann <ann@example.com>", "Di Doe <di@example.co.uk>"}, gSenderList)
        End Using
        File.Delete(signature)
    End Sub

End Class
