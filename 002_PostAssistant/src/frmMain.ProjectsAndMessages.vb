#Region "Imports"

Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraBars
Imports nsoftware.IPWorks
Imports Xceed.Zip

#End Region

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm


#Region "FrmMain"

#Region "Declares"
#End Region

#Region "Logging Helper functions"

#Region "Logging Event"

    ''' <summary>
    ''' Puts "&lt;timestamp&gt; " before each entry and separates entries with CRLF, with no leading
    ''' line break for the first entry. The whole Text is rewritten on every call, so the cost grows
    ''' with the log's length. Any error is dropped silently because of On Error Resume Next.
    ''' </summary>
    Protected Sub AddToLog(ByVal log As String)
        On Error Resume Next
        If txtLogs.txtTextMessage.TextLength = 0 Then
            Me.txtLogs.txtTextMessage.Text = "<" + GetTimeStamp() + "> " + log
        Else
            Me.txtLogs.txtTextMessage.Text = Me.txtLogs.txtTextMessage.Text + vbCrLf + "<" + GetTimeStamp() + "> " + log
        End If
        ' Lets the box repaint while a long posting loop keeps the UI thread busy.
        System.Windows.Forms.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Puts the text in a one-element argument array and queues AddToLog on the form's UI thread
    ''' with BeginInvoke. It returns without waiting, so worker threads can log without touching the
    ''' text box directly. Entries appear in the order they were queued.
    ''' </summary>
    Protected Sub CrossThreadAddToLog(ByVal log As String)
        On Error Resume Next
        Dim args(0) As Object
        args(0) = log
        Dim s As AddToLogDelegate = AddressOf Me.AddToLog
        Me.BeginInvoke(s, args)
    End Sub


#End Region

#End Region

#Region "FrmMain Form Functions"


#Region "Post Progress List View functions"

    ''' <summary>
    ''' The last AppendNode argument picks the row's image: 0 for a successful post and 1 for a
    ''' failed one. The current node count is passed as the second argument. Errors are ignored, so
    ''' a failed append leaves the list unchanged.
    ''' </summary>
    Protected Sub AddToPostProgressList(ByVal Line() As Object, ByVal PostedOK As Boolean)

        On Error Resume Next
        Dim index As Integer = 0

        index = Me.lvPostProgress.Nodes.Count

        If PostedOK = True Then
            Me.lvPostProgress.AppendNode(Line, index, -1, -1, 0)
        Else
            Me.lvPostProgress.AppendNode(Line, index, -1, -1, 1)
        End If

    End Sub

#End Region

#Region "Form events"

#End Region

#End Region

#Region "Project"

#Region "Manage Projects"

#Region "FileMenu Items"

    Private Sub mnuRegistration_ItemClick(ByVal sender As System.Object, _
                                                      ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                        Handles mnuRegistration.ItemClick
        Dim Reg As New Register()
        Reg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing through Close rather than ending the program makes frmMain_FormClosing run, with its
    ''' connected-session check and its save steps.
    ''' </summary>
    Private Sub mnuFileExit_ItemClick(ByVal sender As System.Object, _
                                      ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                        Handles mnuFileExit.ItemClick
        On Error Resume Next
        Me.Close()
    End Sub

#End Region

#Region "Setting Menu Items"

    Private Sub mnuSettingsConfig_ItemClick(ByVal sender As System.Object, _
                                                 ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                   Handles mnuSettingsConfig.ItemClick

        Dim frmSetting As New frmSettings
        frmSetting.ShowDialog()
    End Sub

#End Region

#Region "Help Menu Items"

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim tips As New frmTips()
        tips.ShowDialog()

    End Sub
    Private Sub mnuAboutPostAssistant_ItemClick(ByVal sender As System.Object, _
                                                ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                    Handles mnuAboutPostAssistant.ItemClick

        Dim frmAbout As New frmAboutUs()
        frmAbout.ShowDialog()
    End Sub

#End Region

#Region "Toolbar Items"

#Region "General"

    ''' <summary>
    ''' Goes through Close for the same reason as the File menu exit: the FormClosing checks and
    ''' saves still run.
    ''' </summary>
    Private Sub tbExitProgram_ItemClick(ByVal sender As System.Object, _
                                            ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                Handles tbExitProgram.ItemClick
        Me.Close()
    End Sub
    Private Sub tbSettings_ItemClick(ByVal sender As System.Object, _
                                   ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                         Handles tbSettings.ItemClick

        Dim frmSetting As New frmSettings()
        frmSetting.ShowDialog()
    End Sub


#End Region


#Region "Manage Projects"
#Region "Functions"

    ''' <summary>
    ''' Works out whether the dialog added a project by comparing the row count before and after
    ''' ShowDialog. If the count is unchanged (for example, the dialog was cancelled), nothing is
    ''' added. Otherwise the last row is read back, which relies on the dialog appending at the end.
    ''' Example: 2 rows before and 3 after means row index 2 is read. Column 0 is the name, 1 the
    ''' sender name, 2 the sender email and 3 the group count.
    ''' </summary>
    Private Sub AddProject()
        Dim NewItemIndex As Integer = 0
        Dim OldItemIndex As Integer = ProjectsDisplay1.lvProjects.Items.Count
        Dim frmProjectEditor As New frmProjectSettings

        frmProjectEditor.ProjectListView = ProjectsDisplay1.lvProjects
        frmProjectEditor.NewProject = True
        frmProjectEditor.ShowDialog()

        Dim CurrentProject As ProjectLists.Project


        ' Comes after ShowDialog, so errors while the dialog runs still surface. If column 3 is
        ' not numeric, CLng fails and its statement is skipped, but the project is still added
        ' with its default PostGroupCount.
        On Error Resume Next
        NewItemIndex = ProjectsDisplay1.lvProjects.Items.Count
        If OldItemIndex = NewItemIndex Then
            Exit Sub
        End If

        CurrentProject = New ProjectLists.Project
        CurrentProject.ProjectName = ProjectsDisplay1.lvProjects.Items(NewItemIndex - 1).Text
        CurrentProject.FromName = ProjectsDisplay1.lvProjects.Items(NewItemIndex - 1).SubItems(1).Text
        CurrentProject.FromEmail = ProjectsDisplay1.lvProjects.Items(NewItemIndex - 1).SubItems(2).Text
        CurrentProject.PostGroupCount = CLng(ProjectsDisplay1.lvProjects.Items(NewItemIndex - 1).SubItems(3).Text)

        oProjects.Projects.Add(CurrentProject)
    End Sub

    ''' <summary>
    ''' Works only when at least one project exists and one is selected, and only the first selected
    ''' row is used. The same SelectedIndex addresses both the list row and oProjects.Projects, so
    ''' the two must stay in the same order.
    ''' </summary>
    Private Sub DeleteProject()


        On Error Resume Next
        If ProjectsDisplay1.lvProjects.Items.Count = 0 Then
            MsgBox("There are no projects to delete.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If ProjectsDisplay1.lvProjects.SelectedItems.Count = 0 Then
            MsgBox("Please select a projects to delete.", MsgBoxStyle.Information)
            Exit Sub
        End If


        If MsgBox("Are you sure you want to delete the selected project.  All of the messages belonging to this project will be deleted.", _
                  MsgBoxStyle.YesNo, "Confirm Delete") = MsgBoxResult.Yes Then




            Dim i As Integer
            Dim SelectedIndex As Integer
            'delete the ini file
            SelectedIndex = ProjectsDisplay1.lvProjects.SelectedIndices(0)

            ' Must run before the row is removed, because the file name comes from the row's text:
            ' "<project name>.ini" in the startup folder.
            FileSystem.Kill(Application.StartupPath & "\" & ProjectsDisplay1.lvProjects.Items(SelectedIndex).Text & ".ini")


            ProjectsDisplay1.lvProjects.Items.RemoveAt(SelectedIndex)

            'delete all messages that belong to this project
            For i = 0 To oProjects.Projects(SelectedIndex).Messages.Count - 1
                ' Each message file is named "<MessageName>.ini" (trimmed). If a file is already gone, On
                ' Error Resume Next skips it and the loop continues.
                FileSystem.Kill(Application.StartupPath & "\" & Trim(oProjects.Projects(SelectedIndex).Messages(i).MessageName) & ".ini")
            Next

            oProjects.Projects.RemoveAt(SelectedIndex)
            ' LoadMessages clears lvMessages first and then refills it from the project at
            ' ProjectListViewIndex.
            LoadMessages(0) 'clear the lvmessages view

        End If

    End Sub

    ''' <summary>
    ''' Precondition: a project row must be selected, because SelectedIndices(0) is read before On
    ''' Error Resume Next takes effect. ShowNewsGroupTab opens the dialog on tab page 1. After the
    ''' dialog closes, columns 0 to 3 of the still-selected row are copied back into the project at
    ''' the same index.
    ''' </summary>
    Private Sub EditProject(Optional ByVal ShowNewsGroupTab As Boolean = False)

        Dim frmProjectEditor As New frmProjectSettings

        frmProjectEditor.NewProject = False
        frmProjectEditor.ProjectListView = ProjectsDisplay1.lvProjects
        frmProjectEditor.SelectedIndex = ProjectsDisplay1.lvProjects.SelectedIndices(0)

        If ShowNewsGroupTab = True Then
            frmProjectEditor.tabProjectSettings.SelectedTabPageIndex = 1 'show the NewsGroups tab
        End If

        frmProjectEditor.ShowDialog()

        Dim i As Int16

        On Error Resume Next

        i = ProjectsDisplay1.lvProjects.SelectedIndices(0)
        oProjects.Projects(i).ProjectName = ProjectsDisplay1.lvProjects.Items(i).Text()
        oProjects.Projects(i).FromName = ProjectsDisplay1.lvProjects.Items(i).SubItems(1).Text
        oProjects.Projects(i).FromEmail = ProjectsDisplay1.lvProjects.Items(i).SubItems(2).Text
        oProjects.Projects(i).PostGroupCount = CLng(ProjectsDisplay1.lvProjects.Items(i).SubItems(3).Text)

    End Sub

#End Region

#Region "Toolbar"

#End Region
#End Region


#Region "Manage Messages"
#Region "Functions"

    ''' <summary>
    ''' Follows the same pattern as DeleteProject, applied to messages of the project at
    ''' ProjectListViewIndex. Afterwards, column 4 of that project's row shows the remaining message
    ''' count. Example: with 5 messages, deleting one sets it to "4".
    ''' </summary>
    Private Sub DeleteMessage()
        On Error Resume Next
        If MessageDisplay1.lvMessages.Items.Count = 0 Then
            MsgBox("There are no messages to delete.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MessageDisplay1.lvMessages.SelectedItems.Count = 0 Then
            MsgBox("Please select a message to delete.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Are you sure you want to delete the selected message. ", _
                  MsgBoxStyle.YesNo, "Confirm Delete") = MsgBoxResult.Yes Then
          

            Dim SelectedIndex As Integer

            'delete the ini file
            SelectedIndex = MessageDisplay1.lvMessages.SelectedIndices(0)

            FileSystem.Kill(Application.StartupPath & "\" & Trim(MessageDisplay1.lvMessages.Items(SelectedIndex).Text) & ".ini")

            MessageDisplay1.lvMessages.Items.RemoveAt(SelectedIndex)

            'remove it from the messages collection
            oProjects.Projects(ProjectListViewIndex).Messages.RemoveAt(SelectedIndex)

            'update the postcount in the projects listview
            ProjectsDisplay1.lvProjects.Items(ProjectListViewIndex).SubItems(4).Text = MessageDisplay1.lvMessages.Items.Count
        End If

    End Sub

    ''' <summary>
    ''' Precondition: a message must be selected, because SelectedIndices(0) is read before errors
    ''' are suppressed. The project combo is filled in row order, so a combo index equals a project
    ''' row index, and then ProjectListViewIndex is preselected.
    ''' </summary>
    Private Sub EditMessage(Optional ByVal SelectGroupsTab As Boolean = False)

        Dim oMessageEditor As New frmMessage
        Dim s As Short


        oMessageEditor.NewMessage = False
        oMessageEditor.MessageListView = MessageDisplay1.lvMessages
        oMessageEditor.SelectedIndex = MessageDisplay1.lvMessages.SelectedIndices(0)

        'Add projects to the combobox
        On Error Resume Next

        For s = 0 To ProjectsDisplay1.lvProjects.Items.Count - 1
            oMessageEditor.cboProjectName.Properties.Items.Add(ProjectsDisplay1.lvProjects.Items(s).Text)
        Next

        oMessageEditor.cboProjectName.SelectedIndex = ProjectListViewIndex


        If SelectGroupsTab = True Then
            oMessageEditor.tabMessageSettings.SelectedTabPageIndex = 1  'Show the groups tab
        End If

        oMessageEditor.ShowDialog()


        ' The selection is read again after the dialog. The edited row's name, subject and group
        ' count are then copied into the message at the same index in the current project.
        Dim ss As Short = CShort(MessageDisplay1.lvMessages.SelectedIndices(0))

        oProjects.Projects(ProjectListViewIndex).Messages(ss).MessageName = MessageDisplay1.lvMessages.Items(ss).Text
        oProjects.Projects(ProjectListViewIndex).Messages(ss).Subject = MessageDisplay1.lvMessages.Items(ss).SubItems(1).Text
        oProjects.Projects(ProjectListViewIndex).Messages(ss).PostGroupCount = CLng(MessageDisplay1.lvMessages.Items(ss).SubItems(2).Text)


    End Sub

    ''' <summary>
    ''' Refuses to run until a project exists. It uses the same before-and-after row count check as
    ''' AddProject to see whether the dialog added a row. Any exception is shown in full through
    ''' ex.ToString.
    ''' </summary>
    Private Sub AddMessage()
        Dim NewItemIndex As Short
        Dim OldItemIndex As Integer

        Try


            If ProjectsDisplay1.lvProjects.Items.Count = 0 Then
                MsgBox("You have to create a project before you can add any messages!", MsgBoxStyle.Exclamation)
                Exit Sub
            Else

                OldItemIndex = MessageDisplay1.lvMessages.Items.Count

                Dim oMessageEditor As New frmMessage
                Dim s As Short

                oMessageEditor.NewMessage = True
                oMessageEditor.MessageListView = MessageDisplay1.lvMessages

                For s = 0 To ProjectsDisplay1.lvProjects.Items.Count - 1
                    oMessageEditor.cboProjectName.Properties.Items.Add(ProjectsDisplay1.lvProjects.Items(s).Text)
                Next

                oMessageEditor.cboProjectName.SelectedIndex = ProjectListViewIndex


                oMessageEditor.ShowDialog()

                NewItemIndex = MessageDisplay1.lvMessages.Items.Count


                ' Example: 3 rows before and 4 after means row index 3 is read, and column 4 of
                ' the project row becomes "4".
                If OldItemIndex <> NewItemIndex Then

                    'Add Item to our collection
                    Dim CurrentMessage As New ProjectLists.Message
                    Dim CurrentItemIndex As Integer

                    CurrentItemIndex = MessageDisplay1.lvMessages.Items.Count - 1
                    CurrentMessage.MessageName = MessageDisplay1.lvMessages.Items(CurrentItemIndex).Text
                    CurrentMessage.Subject = MessageDisplay1.lvMessages.Items(CurrentItemIndex).SubItems(1).Text
                    CurrentMessage.PostGroupCount = CLng(MessageDisplay1.lvMessages.Items(CurrentItemIndex).SubItems(2).Text)
                    CurrentMessage.LastRunTime = ""
                    CurrentMessage.ProjectName = ProjectsDisplay1.lvProjects.Items(ProjectListViewIndex).Text


                    ' The new message goes into the current project's own Messages list.
                    oProjects.Projects(ProjectListViewIndex).Messages.Add(CurrentMessage)

                    'update the postcount in the projects listview
                    ProjectsDisplay1.lvProjects.Items(ProjectListViewIndex).SubItems(4).Text = NewItemIndex.ToString

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region

#End Region


#Region "ProjectSerialization"

    ''' <summary>
    ''' Writes the whole ProjectLists object graph in .NET binary format, so ProjectLists and
    ''' everything it holds must be marked Serializable. A SerializationException is shown in a
    ''' message box, with the stack trace as text and the message as caption, and is not rethrown.
    ''' </summary>
    Private Sub SerializeProjectListSettings(ByVal strPath As String, ByVal myProps As ProjectLists)

        'Serializes an object that's marked <Serializable()>.
        Dim myFileStream As New FileStream(strPath, FileMode.OpenOrCreate)


        Dim myBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Try
            myBinaryFormatter.Serialize(myFileStream, myProps)

        Catch ex As System.Runtime.Serialization.SerializationException

            System.Windows.Forms.MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            myFileStream.Close()
        End Try

    End Sub

    ''' <summary>
    ''' FileMode.Open needs an existing file, so LoadProjects checks for one first. On a
    ''' SerializationException the empty ProjectLists created before the Try is returned, so the
    ''' caller gets an object rather than Nothing.
    ''' </summary>
    Private Function DeserializeProjectListSettings(ByVal strPath As String) As ProjectLists

        'Deserializes an object that's marked <Serializable()>.
        Dim myFileStream As New FileStream(strPath, FileMode.Open)

        Dim myProps As New ProjectLists

        Try
            'Deserialize the file's contents to the myProps instance of the ProjectLists structure. Then close the stream.
            Dim myBinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            myBinaryFormatter.Binder = New SettingsBinder
            myProps = CType(myBinaryFormatter.Deserialize(myFileStream), ProjectLists)
            'Return the myProps ProjectLists object to the caller of this method.
            Return myProps

        Catch ex As System.Runtime.Serialization.SerializationException

            System.Windows.Forms.MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            'Return a new ProjectLists object.
            Return myProps
        Finally
            myFileStream.Close()
        End Try
    End Function

#End Region


#Region "Saving Projects"

    ''' <summary>
    ''' Saves to projects.ini in the startup folder; with no project rows left, the empty list is
    ''' written, so a deleted last project does not come back.
    ''' </summary>
    Private Sub SaveProjects()
        On Error Resume Next
        Dim strFile As String

        strFile = Application.StartupPath & "\projects.ini"

        SerializeProjectListSettings(strFile, oProjects)

    End Sub

#End Region
#End Region


#Region "Load Projects"

    ''' <summary>
    ''' Clears lvMessages, then builds one row per message of the project at ProjectListViewIndex.
    ''' Each row holds the name, subject, group count and last run time, with its check box taken
    ''' from IsChecked. Any exception ends the fill silently through the empty Catch.
    ''' </summary>
    Private Sub LoadMessages(ByVal SelectedProject As Int32)

        Try
            Dim i As Int16
            Dim MessageItem As ListViewItem

            MessageDisplay1.lvMessages.Items.Clear()

            If oProjects.Projects(ProjectListViewIndex).Messages.Count = 0 Then Exit Sub

            For i = 0 To oProjects.Projects(ProjectListViewIndex).Messages.Count - 1
                MessageItem = New ListViewItem

                MessageItem.ImageIndex = 0
                MessageItem.StateImageIndex = 0
                MessageItem.Text = oProjects.Projects(ProjectListViewIndex).Messages(i).MessageName
                MessageItem.SubItems.Add(oProjects.Projects(ProjectListViewIndex).Messages(i).Subject)
                MessageItem.SubItems.Add(CStr(oProjects.Projects(ProjectListViewIndex).Messages(i).PostGroupCount))
                MessageItem.SubItems.Add(oProjects.Projects(ProjectListViewIndex).Messages(i).LastRunTime)
                MessageItem.Checked = oProjects.Projects(ProjectListViewIndex).Messages(i).IsChecked

                MessageDisplay1.lvMessages.Items.Add(MessageItem)

            Next i
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' If projects.ini is missing or holds no projects, the list view is left untouched. Rows get
    ''' five columns: name, sender name, sender email, group count and message count. AddProject and
    ''' EditProject read this same column order back.
    ''' </summary>
    Private Sub LoadProjects()
        Dim strFile As String

        strFile = Application.StartupPath & "\projects.ini"

        On Error Resume Next
        If Not (IO.File.Exists(strFile)) Then Exit Sub

        oProjects = DeserializeProjectListSettings(strFile)
        If oProjects.Projects.Count = 0 Then Exit Sub

        ProjectLists.Project.MessagesShared = oProjects.Projects(ProjectListViewIndex).Messages


        Dim i As Short
        Dim ProjectItem As ListViewItem
        Dim sProject As ProjectLists.Project

        ProjectsDisplay1.lvProjects.Items.Clear()


        For i = 0 To oProjects.Projects.Count - 1
            sProject = New ProjectLists.Project

            ProjectItem = New ListViewItem

            sProject = oProjects.Projects(i)

            ProjectItem.ImageIndex = 0
            ProjectItem.StateImageIndex = 0
            ProjectItem.Text = sProject.ProjectName
            ProjectItem.SubItems.Add(sProject.FromName)
            ProjectItem.SubItems.Add(sProject.FromEmail)
            ProjectItem.SubItems.Add(CStr(sProject.PostGroupCount))
            ProjectItem.SubItems.Add(CStr(sProject.Messages.Count))
            ProjectsDisplay1.lvProjects.Items.Add(ProjectItem)

        Next

        ' Row 0 is selected and the list focused only when the project at ProjectListViewIndex has
        ' messages.
        If oProjects.Projects(ProjectListViewIndex).Messages.Count > 0 Then
            ProjectsDisplay1.lvProjects.Items(0).Selected = True
            ProjectsDisplay1.lvProjects.Select()
        End If


    End Sub

#End Region


#Region "Form Events"

    ''' <summary>
    ''' Activated fires every time the form gains focus, so the FormLoaded flag limits this block to
    ''' the first time. The ShowTips setting defaults to True when nothing is stored, and the tips
    ''' form opens without blocking.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        If FormLoaded = False Then
            MainFormLoaded = True
            Application.DoEvents()

            Dim ShowTips As Boolean = CBool(GetSetting("PostAssistant", "Settings", "ShowTips", "True"))
            If ShowTips = True Then
                Dim frmTipsShow As New frmTips()
                frmTipsShow.Show()
            End If

            FormLoaded = True
        End If
    End Sub


    ''' <summary>
    ''' Cancels closing while oNNTP is connected. Otherwise it saves the theme, projects, server
    ''' logs and event log in that order, and then End stops the whole application at once.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If oNNTP.Connected = True Then
            MsgBox("You must stop the posting session, before exiting the program.", MsgBoxStyle.Exclamation)
            e.Cancel = True
        Else
            'Save the theme
            SaveTheme()

            'SaveProject
            SaveProjects()

            'Save the server communications logs
            Save_ServerCommunications_Logs()

            'Save the event log 
            Log_Sending_Events()

            End
        End If
    End Sub


    ''' <summary>
    ''' LoadTheme runs before LoadProjects, and On Error Resume Next starts only after both, so
    ''' errors in them still propagate. Both log boxes are made read-only with their bars hidden.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set the key for Xceed
        Licenser.LicenseKey = "YOUR-XCEED-LICENSE-KEY"
        ' Starting unpaused means the first send button click chooses the SendingMethod.
        PostingPaused = False

        'Load the theme
        LoadTheme()

        'Load Projects
        LoadProjects()

        On Error Resume Next
        'Hide bars on the Logs
        Me.txtServerLogs.Bar1.Visible = False
        Me.txtServerLogs.txtTextMessage.ReadOnly = True
        Me.txtLogs.Bar1.Visible = False
        Me.txtLogs.txtTextMessage.ReadOnly = True
        Me.WebBrowserHtmlMess.ToolbarVisible = False
    End Sub

#End Region

#Region "LoadAndSave Theme"

    ''' <summary>
    ''' Stores the active skin name under PostAssistant\Settings\Theme, which is where LoadTheme
    ''' reads it back.
    ''' </summary>
    Private Sub SaveTheme()
        On Error Resume Next

        SaveSetting("PostAssistant", "Settings", "Theme", Me.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName)
    End Sub

    ''' <summary>
    ''' Only sets the Checked state of the menu item whose skin name matches. "Office 2007 Blue" is
    ''' used when nothing is stored, and an unknown name ticks no item.
    ''' </summary>
    Private Sub LoadTheme()
        On Error Resume Next

        Dim CurrTheme As String

        CurrTheme = GetSetting("PostAssistant", "Settings", "Theme", "Office 2007 Blue")

        Select Case CurrTheme
            Case "Carmel"
                Me.mnuThemeCarmel.Checked = True

            Case "Lilian"
                Me.mnuThemeLilian.Checked = True

            Case "Office 2007 Blue"
                Me.mnuThemeOffice2007Blue.Checked = True

            Case "Office 2007 Black"
                Me.mnuThemeOffice2007Black.Checked = True

            Case "Office 2007 Silver"
                Me.mnuThemeOffice2007Silver.Checked = True

            Case "Black"
                Me.mnuThemeBlack.Checked = True

            Case "Blue"
                Me.mnuThemeBlue.Checked = True

            Case "The Asphalt World"
                Me.mnuThemeTheAsphaltWorld.Checked = True

            Case "iMaginary"
                Me.mnuThemeiMaginary.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Sets the clicked theme's skin (the name LoadTheme matches for its item), ticks that item and
    ''' unticks the others. SaveTheme keeps it at close.
    ''' </summary>
    Private Sub mnuTheme_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles mnuThemeCarmel.ItemClick, mnuThemeLilian.ItemClick, mnuThemeOffice2007Blue.ItemClick, _
        mnuThemeOffice2007Black.ItemClick, mnuThemeOffice2007Silver.ItemClick, mnuThemeBlack.ItemClick, _
        mnuThemeBlue.ItemClick, mnuThemeTheAsphaltWorld.ItemClick, mnuThemeiMaginary.ItemClick
        On Error Resume Next
        Dim ThemeItems() As BarCheckItem = {mnuThemeCarmel, mnuThemeLilian, mnuThemeOffice2007Blue, mnuThemeOffice2007Black, _
            mnuThemeOffice2007Silver, mnuThemeBlack, mnuThemeBlue, mnuThemeTheAsphaltWorld, mnuThemeiMaginary}
        Dim ThemeNames() As String = {"Carmel", "Lilian", "Office 2007 Blue", "Office 2007 Black", _
            "Office 2007 Silver", "Black", "Blue", "The Asphalt World", "iMaginary"}

        For i As Integer = 0 To ThemeItems.Length - 1
            ThemeItems(i).Checked = ThemeItems(i) Is e.Item
            If ThemeItems(i) Is e.Item Then Me.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(ThemeNames(i))
        Next
    End Sub

#End Region

#Region "Load Message Preview"

    ''' <summary>
    ''' Clears both previews first, so a missing file or an error leaves them blank. It then reads
    ''' "&lt;trimmed name&gt;.ini" for the row at MessageListViewIndex and shows its text and HTML
    ''' bodies.
    ''' </summary>
    Private Sub LoadMessagePreview()
        On Error Resume Next
        Dim strMess As String
        Dim strFile As String

        Me.txtTextMessage.Text = ""
        Me.txtTextMessage.Text = ""
        Me.WebBrowserHtmlMess.NavigateToUrl("about:blank")

        strMess = Trim(MessageDisplay1.lvMessages.Items(MessageListViewIndex).Text)
        strFile = Application.StartupPath & "\" & strMess & ".ini"

        If Not (IO.File.Exists(strFile)) Then Exit Sub

        Dim myMessage As New MessageSettings
        myMessage = ProjectSerializer.Deserialize(strFile)

        Me.txtTextMessage.Text = myMessage.TextMessage
        Me.WebBrowserHtmlMess.InnerHtml = myMessage.HtmlMessage
    End Sub

#End Region

#Region "Sending Toolbar"
    ''' <summary>
    ''' While posting is paused, SendingMethod is left as it was, so StartPosting carries on with
    ''' the earlier method. Otherwise every message is chosen.
    ''' </summary>
    Private Sub tbStartPost_ItemClick(ByVal sender As System.Object, _
        ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbStartPost.ItemClick
        If PostingPaused = False Then
            SendingMethod = SendMethod.SEND_ALL_MESSAGES
        End If

        StartPosting()
    End Sub
    Private Sub tbSendAllMessages_ItemClick(ByVal sender As System.Object, _
                                       ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                         Handles tbSendAllMessages.ItemClick
        If PostingPaused = False Then
            SendingMethod = SendMethod.SEND_ALL_MESSAGES
        End If

        StartPosting()

    End Sub


    ''' <summary>
    ''' Picks the checked messages unless posting is paused, in which case the earlier method is
    ''' kept.
    ''' </summary>
    Private Sub tbSendCheckedMessages_ItemClick(ByVal sender As System.Object, _
                                      ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                        Handles tbSendCheckedMessages.ItemClick
        If PostingPaused = False Then
            SendingMethod = SendMethod.SEND_CHECKED_MESSAGES
        End If

        StartPosting()

    End Sub

    ''' <summary>
    ''' Picks the selected message unless posting is paused, in which case the earlier method is
    ''' kept.
    ''' </summary>
    Private Sub tbSendSelectedMessage_ItemClick(ByVal sender As System.Object, _
                                    ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                      Handles tbSendSelectedMessage.ItemClick
        If PostingPaused = False Then
            SendingMethod = SendMethod.SEND_SELECTED_MESSAGE
        End If

        StartPosting()

    End Sub


#End Region


#Region "Toolbar Extra Features"
    Private Sub tbNewsReader_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbNewsReader.ItemClick

        Dim frmReadDemo As New NntpReadDemo
        frmReadDemo.ShowDialog()

    End Sub

    ''' <summary>
    ''' Overwrites the shared PostCount and TotalPostCount and shows their percentage. The /
    ''' operator divides in floating point: 1 / 2 = 0.5, times 100 is 50, and CInt gives 50, shown
    ''' as "50".
    ''' </summary>
    Private Sub tbYEncoder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbYEncoder.ItemClick
        PostCount = 1
        TotalPostCount = 2
        Dim y As Integer
        Try
            y = CInt(PostCount / TotalPostCount * 100)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        MsgBox(y.ToString)
    End Sub

    ''' <summary>
    ''' Opens Help.chm from the startup folder, as frmMessage.RunHelp does.
    ''' </summary>
    Private Sub mnuUserManual_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUserManual.ItemClick, tbHelp.ItemClick
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath + "\Help.chm")
    End Sub

    Private Sub mnuOrderInfo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOrderInfo.ItemClick
        On Error Resume Next
        Process.Start("http://vendor.example/purchase.aspx")
    End Sub

    Private Sub mnuHomePage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuHomePage.ItemClick, tbHome.ItemClick
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example/VisitWebsite.aspx")
    End Sub

    ''' <summary>
    ''' Shows the operating system as VistaDHMLInstallerHelper names it (nothing off Windows),
    ''' with the version the framework reports.
    ''' </summary>
    Private Sub mnuSystemInformation_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSystemInformation.ItemClick
        MsgBox("Operating System: " & VistaDHMLInstallerHelper.modMain.OS_Version() & vbNewLine _
            & "Version: " & Environment.OSVersion.ToString, MsgBoxStyle.Information, "System Information")
    End Sub

    ''' <summary>
    ''' Tools > yEnc File Encoder: encodes the chosen file as one yEnc part and saves the text where
    ''' the user chooses. Cancel at either dialog does nothing.
    ''' </summary>
    Private Sub mnuyEncoding_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuyEncoding.ItemClick
        On Error GoTo ErrorHandler
        ' The dialogs are shared with Backup and Restore Settings, which leave their own title, filter and name.
        OpenFileDialog1.Title = "Select File to yEncode"
        OpenFileDialog1.Filter = "All Files|*.*"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        SaveFileDialog1.Title = "Save yEncoded File"
        SaveFileDialog1.Filter = "yEnc Files|*.yenc"
        SaveFileDialog1.FileName = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName) & ".yenc"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim yEncodedParts() As String = oYenc.Encode(OpenFileDialog1.FileName, 80, 1, Yenc.yencVersion.Version1_1)
        ' Each character of a part stands for one byte.
        File.WriteAllText(SaveFileDialog1.FileName, yEncodedParts(0), System.Text.Encoding.GetEncoding(28591))
        sbProgressBar1.EditValue = 0
        Exit Sub
ErrorHandler:
        MsgBox("yEncoding: " & Err.Description)
    End Sub

    Private WithEvents tmrSchedule As New System.Windows.Forms.Timer With {.Interval = 1000}
    Private ScheduledStart As Date

    ''' <summary>
    ''' Schedule: asks for the date and time to start, refuses one that is not a date or is past,
    ''' and at that time starts Send All.
    ''' </summary>
    Private Sub BarLargeButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        Dim strStart As String = InputBox("Start posting all messages at (date and time):", "Schedule", Now.AddHours(1).ToString)
        If strStart = "" Then Exit Sub

        If Not IsDate(strStart) OrElse CDate(strStart) <= Now Then
            MsgBox("Enter a date and time that is still to come.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ScheduledStart = CDate(strStart)
        tmrSchedule.Enabled = True
        AddToLog("Posting scheduled for: " & ScheduledStart.ToString)
    End Sub

    Private Sub tmrSchedule_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSchedule.Tick
        If Now < ScheduledStart Then Exit Sub
        tmrSchedule.Enabled = False
        tbSendAllMessages_ItemClick(tbSendAllMessages, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the number of configured news servers. When settings.ini is missing, Exit Function
    ''' returns the Short default of 0. Any exception, including CShort overflow above 32767, also
    ''' returns 0.
    ''' </summary>
    Private Function GetNewsServerCount() As Short
        Try
            Dim strFile As String = Application.StartupPath & "\settings.ini"
            Dim s As New ProgramSettings.Settings

            'Initialize the PostingTo postion
            If Not (File.Exists(strFile)) Then Exit Function
            s = DeserializeProgramSettings()
            Return CShort(s.NewsServers.Count)

        Catch
            Return 0
        End Try

    End Function

  
#End Region

#End Region

#End Region

#End Region


End Class
