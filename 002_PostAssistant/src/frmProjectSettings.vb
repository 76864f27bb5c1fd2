Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Edits one project and stores it as an .ini file named after the project in the program's
''' startup folder. The caller sets ProjectListView, NewProject and, for an edit, SelectedIndex
''' before showing the form; Load then reads the existing file into the controls. Save checks the
''' name, writes the file and adds (new) or updates (edit) the project's row: name, from name, from
''' e-mail, group count and message count, the columns frmMain reads back after the dialog.
''' </summary>
Partial Public Class frmProjectSettings

#Region " Declarations "
    ''' <summary>
    ''' The projects list of the main window; each item's Text is the project name, which is also
    ''' the .ini file name.
    ''' </summary>
    Public ProjectListView As New ListView
    Public NewProject As Boolean = False
    ''' <summary>
    ''' Only used when NewProject is False: the row of ProjectListView that is edited.
    ''' </summary>
    Public SelectedIndex As Integer = 0
#End Region

#Region " Event Handlers "
    Private Sub frmProjectSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The choice between the project's groups and a custom list belongs to messages only.
        NewsGroups1.Panel2.Visible = False
        cboRandomCharsSubjectType.SelectedIndex = ProjectSettings.RandomCharsType.NUMBERS
        cboRandomCharsMessageType.SelectedIndex = ProjectSettings.RandomCharsType.NUMBERS
        If NewProject = False Then
            LoadProject()
            Me.Text = "Edit Project Settings"
        Else
            Me.Text = "Create New Project"
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If ValidateForm() = True Then
            SaveProject()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
#End Region

#Region " Helper Methods "
    ''' <summary>
    ''' Returns False at the first failing check after showing a message: an empty name, a name
    ''' that can't be a file name, or the name of another project in the list.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim i As Integer
        If txtProjectName.Text.Length = 0 Then
            MsgBox("Project name is required!", MsgBoxStyle.Exclamation)
            tabProjectSettings.SelectedTabPageIndex = 0
            txtProjectName.Select()
            Return False
        End If
        ' The name is checked because SaveProject uses it as the .ini file name.
        If Not IsLegalFileName(txtProjectName.Text, False) Then
            MsgBox("Project name can't contain any of the following caracters: /\:*?<>|", MsgBoxStyle.Exclamation)
            tabProjectSettings.SelectedTabPageIndex = 0
            txtProjectName.Select()
            Return False
        End If
        For i = 0 To ProjectListView.Items.Count - 1
            If (NewProject = True OrElse i <> SelectedIndex) AndAlso txtProjectName.Text = ProjectListView.Items(i).Text Then
                MsgBox("The project name " + txtProjectName.Text + " already exists!  Please choose another name.", MsgBoxStyle.OkOnly, Nothing)
                tabProjectSettings.SelectedTabPageIndex = 0
                txtProjectName.Select()
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Builds a ProjectSettings from every control, serializes it to StartupPath\&lt;name&gt;.ini,
    ''' adds or updates the list row and closes the form. When an edit changes the name, the old
    ''' file is deleted first.
    ''' </summary>
    Private Sub SaveProject()
        On Error Resume Next
        Dim ProjectFile As String = Application.StartupPath + "\" + txtProjectName.Text + ".ini"
        If NewProject = False Then
            If ProjectListView.Items(SelectedIndex).Text <> txtProjectName.Text Then
                Kill(Application.StartupPath + "\" + ProjectListView.Items(SelectedIndex).Text + ".ini")
            End If
        End If

        Dim oSettings As New ProjectSettings
        With oSettings
            .ProjectName = txtProjectName.Text
            .NewsServerIndex = NewsGroups1.NewsServerListIndex
            .SelectedGroupsList = NewsGroups1.SelectedGroupsList
            .FromName = txtFromName.Text
            .FromEmail = txtFromEmail.Text
            .Organization = txtOrganization.Text
            .ReplyToEmail = txtReplyToEmail.Text
            .Xposter = txtXposter.Text
            .DelayBeftweenPosts = nudDelayBetweenPosts.Value
            .DisconnectAfterEachPost = chkDisconnectAfterEachPost.Checked
            .RandomCharsPrependSubject = nudRandomCharsPrependSubject.Value
            .RandomCharsAppendSubject = nudRandomCharsAppendSubject.Value
            .RandomCharsSubjectType = cboRandomCharsSubjectType.SelectedIndex
            .RandomCharsAppendMessage = nudRandomCharsAppendMessage.Value
            .RandomCharsMessageType = cboRandomCharsMessageType.SelectedIndex
        End With

        SerializeSettings(ProjectFile, oSettings)

        ' Columns: name, from name, from e-mail, group count, message count (none yet for a new
        ' project; an edit keeps the row's count).
        If NewProject = True Then
            Dim apItem As ListViewItem = New ListViewItem
            apItem.ImageIndex = 0
            apItem.StateImageIndex = 0
            apItem.Text = txtProjectName.Text
            apItem.SubItems.Add(txtFromName.Text)
            apItem.SubItems.Add(txtFromEmail.Text)
            apItem.SubItems.Add(CStr(oSettings.SelectedGroupsList.Count))
            apItem.SubItems.Add("0")
            ProjectListView.Items.Add(apItem)
        Else
            ProjectListView.Items(SelectedIndex).Text = txtProjectName.Text
            ProjectListView.Items(SelectedIndex).SubItems(1).Text = txtFromName.Text
            ProjectListView.Items(SelectedIndex).SubItems(2).Text = txtFromEmail.Text
            ProjectListView.Items(SelectedIndex).SubItems(3).Text = CStr(oSettings.SelectedGroupsList.Count)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the controls from the .ini file named by the text of row SelectedIndex; without such
    ''' a file only the row's name, from name and from e-mail are shown.
    ''' </summary>
    Private Sub LoadProject()
        On Error Resume Next
        Dim ProjectFile As String = Application.StartupPath + "\" + ProjectListView.Items(SelectedIndex).Text + ".ini"
        txtProjectName.Text = ProjectListView.Items(SelectedIndex).Text
        txtFromName.Text = ProjectListView.Items(SelectedIndex).SubItems(1).Text
        txtFromEmail.Text = ProjectListView.Items(SelectedIndex).SubItems(2).Text
        If Not File.Exists(ProjectFile) Then Exit Sub

        Dim ps As ProjectSettings = DeserializeSettings(ProjectFile)
        txtFromName.Text = ps.FromName
        txtFromEmail.Text = ps.FromEmail
        txtOrganization.Text = ps.Organization
        txtReplyToEmail.Text = ps.ReplyToEmail
        txtXposter.Text = ps.Xposter
        NewsGroups1.NewsServerListIndex = ps.NewsServerIndex
        NewsGroups1.SelectedGroupsList = ps.SelectedGroupsList
        nudDelayBetweenPosts.Value = ps.DelayBeftweenPosts
        chkDisconnectAfterEachPost.Checked = ps.DisconnectAfterEachPost
        nudRandomCharsPrependSubject.Value = ps.RandomCharsPrependSubject
        nudRandomCharsAppendSubject.Value = ps.RandomCharsAppendSubject
        cboRandomCharsSubjectType.SelectedIndex = ps.RandomCharsSubjectType
        nudRandomCharsAppendMessage.Value = ps.RandomCharsAppendMessage
        cboRandomCharsMessageType.SelectedIndex = ps.RandomCharsMessageType
    End Sub
#End Region

#Region " Serialization "
    ''' <summary>
    ''' Writes the ProjectSettings in .NET binary format, replacing any earlier file. A
    ''' SerializationException is shown in a message box and not rethrown.
    ''' </summary>
    Public Shared Sub SerializeSettings(ByVal strPath As String, ByVal myProps As ProjectSettings)
        Dim myFileStream As New FileStream(strPath, FileMode.Create)
        Try
            Dim myBinaryFormatter As New BinaryFormatter
            myBinaryFormatter.Serialize(myFileStream, myProps)
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            myFileStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads a project file written by SerializeSettings. On a SerializationException the message
    ''' is shown and an empty ProjectSettings is returned.
    ''' </summary>
    Public Shared Function DeserializeSettings(ByVal strPath As String) As ProjectSettings
        Dim myFileStream As New FileStream(strPath, FileMode.Open)
        Dim myProps As New ProjectSettings
        Try
            Dim myBinaryFormatter As New BinaryFormatter
            myBinaryFormatter.Binder = New SettingsBinder
            myProps = CType(myBinaryFormatter.Deserialize(myFileStream), ProjectSettings)
            Return myProps
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return myProps
        Finally
            myFileStream.Close()
        End Try
    End Function
#End Region

End Class
