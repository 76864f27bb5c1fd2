Imports System.IO

''' <summary>
''' Edits one message job and stores it as an .ini file named after the message in the program's
''' startup folder. The caller fills MessageListView, sets NewMessage and, for an edit,
''' SelectedIndex before showing the form; Load then reads the existing file into the controls
''' through LoadMessage. Save runs ValidateForm. For a new message, UpdateMessageList rejects
''' duplicate names and adds a list row before SaveMessage writes the file; for an edit, SaveMessage
''' writes the file and refreshes the existing row. The sender list travels through the shared
''' modMain.gSenderList rather than through a control on this form.
''' </summary>
Public Class frmMessage


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Declarations "
    ''' <summary>
    ''' List of existing messages supplied by the caller; each item's Text is the message name with
    ''' a leading space, which is why comparisons here Trim it and names are stored as " " plus the
    ''' name.
    ''' </summary>
    Public MessageListView As New ListView
    ''' <summary>
    ''' True selects the create path (duplicate check, new list row); False selects the edit path,
    ''' which loads and may rename the file at SelectedIndex.
    ''' </summary>
    Public NewMessage As Boolean = False 'Flag to denote whether this is a new massage
    ''' <summary>
    ''' Only used when NewMessage is False; it indexes MessageListView both to find the .ini file to
    ''' load and to update or rename that row on save.
    ''' </summary>
    Public SelectedIndex As Integer = 0 'The seleted message's index in the messages list view
    ''' <summary>
    ''' Read after the subject list dialog closes; when True the subject combo is left as it was.
    ''' </summary>
    Public Shared CanceledSubjectListSave As Boolean
#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Sets the Attachments control's CancelThumbnailLoad flag whenever the form closes, including
    ''' through the window's close button, just as Save and Cancel do before closing.
    ''' </summary>
    Private Sub frmMessage_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Attachments1.CancelThumbnailLoad = True
    End Sub

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Shifts the tab control 5 pixels right of its designer position.
        Me.tabMessageSettings.Left = Me.tabMessageSettings.Left + 5
        If NewMessage = False Then
            LoadMessage()
            Me.Text = "Edit Message Settings"
        Else
            Me.Text = "Create New Message"
            ' New messages start with kilobytes as the size type and size limiting unchecked; edits
            ' take these values from the saved file instead.
            Attachments1.cboEncodedFileSize.SelectedIndex = MessageSettings.FILE_SIZE_TYPE.KILOBYTES
            Attachments1.chkLimitSizeYencodedFiles.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Layout is derived from the form's outer width and height rather than from anchoring. For
    ''' example, a form 850 wide gives the settings tab 835, the subject and signature boxes 625,
    ''' the name and project boxes 714, and places both side buttons at 735. A control resized in
    ''' the designer must be changed here too, because this handler overrides its size.
    ''' </summary>
    Private Sub frmMessage_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        tabMessageSettings.Width = Me.Width - 15
        tabMessageSettings.Height = Me.Height - 68
        tabMessage.Width = tabMessageSettings.Width - 15
        tabMessage.Height = Me.Height - 240 - 20
        cboSubjectList.Width = Me.Width - 225
        txtSignatureFile.Width = Me.Width - 225
        txtMessageName.Width = Me.Width - 136
        cboProjectName.Width = Me.Width - 136
        cmdBrowseForSigFile.Left = Me.Width - 115
        cmdEditSubjectList.Left = Me.Width - 115
    End Sub

#End Region

#Region " Helper Methods "
    ''' <summary>
    ''' Returns False at the first failing check after showing a message and, for most checks,
    ''' focusing the offending field. An empty subject is rejected only when the subject combo holds
    ''' at most one item; with two or more items the list supplies the subjects, so the text may be
    ''' empty.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        On Error Resume Next
        If cboSubjectList.Text.Length = 0 Then
            If cboSubjectList.Properties.Items.Count <= 1 Then
                If cboSubjectList.Text.Length = 0 Then
                    MsgBox("Subject missing! Please enter a subject for the message", MsgBoxStyle.Exclamation)
                    cboSubjectList.Select()
                    Return False
                End If
            End If
        End If
        If txtMessageName.Text.Length = 0 Then
            MsgBox("Messege name is required!", MsgBoxStyle.Exclamation)
            txtMessageName.Select()
            Return False
        End If
        ' The name is checked because SaveMessage uses it as the .ini file name.
        If Not IsLegalFileName(txtMessageName.Text, False) Then
            Dim msg As String = "Message name can't contain any of the following caracters: /\:*?<>|"
            MsgBox(msg, MsgBoxStyle.Exclamation)
            Return False
        End If
        ' An empty signature path is allowed; a non-empty one must name a file that exists at save
        ' time.
        If txtSignatureFile.Text <> "" Then
            If File.Exists(txtSignatureFile.Text) = False Then
                MsgBox("The signature file needs to point to an actual file!", MsgBoxStyle.Exclamation)
                txtSignatureFile.Select()
                Return False
            End If
        End If
        Return True
    End Function

    Public Function GetHtml() As String
        On Error Resume Next
        Return HtmlEditor1.HTMLSource
    End Function

    ''' <summary>
    ''' Writes the current HTML to temp.htm in the startup folder, overwriting any earlier preview,
    ''' and opens it with the shell's default handler; any failure is swallowed.
    ''' </summary>
    Private Sub PreviewMessage()
        Dim Html As String
        Dim strExePath As String = Application.StartupPath
        Try
            Html = GetHtml()
            Dim sw As New StreamWriter(strExePath & "\temp.htm", False)
            sw.Write(Html)
            sw.Close()
            System.Diagnostics.Process.Start(strExePath & "\" & "temp.htm")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both paths validate first; the new-message path goes through UpdateMessageList so that a
    ''' duplicate name stops the save before any file is written.
    ''' </summary>
    Private Sub tbSaveMessage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSaveMessage.ItemClick
        Attachments1.CancelThumbnailLoad = True
        If NewMessage = True Then
            If ValidateForm() = True Then
                UpdateMessageList()
            End If
        Else
            If ValidateForm() = True Then
                SaveMessage()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name matching ignores case against the trimmed row text, so "Post" and "post" count as the
    ''' same name: on Windows both name one .ini file.
    ''' </summary>
    Private Sub UpdateMessageList()
        On Error Resume Next
        Dim Found As Boolean = False
        Dim i As Integer
        For i = 0 To MessageListView.Items.Count - 1
            If StrComp(txtMessageName.Text, Trim(MessageListView.Items.Item(i).Text), CompareMethod.Text) = 0 Then
                Found = True
            End If
        Next
        If Found = True Then
            MsgBox("The message name " + txtMessageName.Text + " already exists!  Please choose another name.", MsgBoxStyle.OkOnly, Nothing)
            txtMessageName.Select()
            Exit Sub
        End If
        'Update the messages list view
        Dim apItem As ListViewItem = New ListViewItem
        ' The new row's columns are the name, the subject text, the number of selected groups and
        ' an empty fourth column, the same columns SaveMessage refreshes for edits.
        apItem.ImageIndex = 0
        apItem.StateImageIndex = 0
        apItem.Text = " " + txtMessageName.Text
        apItem.SubItems.Add(cboSubjectList.Text)
        apItem.SubItems.Add(NewsGroups1.lvSelectedGroups.Nodes.Count)
        apItem.SubItems.Add("")
        MessageListView.Items.Add(apItem)
        'then save the new message
        SaveMessage()
    End Sub

    ''' <summary>
    ''' Builds a MessageSettings from every control, serializes it to StartupPath\&lt;name&gt;.ini
    ''' and closes the form. Subjects come from the combo items only when there are two or more;
    ''' otherwise only the typed text is saved, so one item "A" with the text changed to "B" stores
    ''' just "B". An edit may not take the name of another listed message. When an edit changes the
    ''' name, the old file is deleted after the new one is written; a failed write is shown and keeps
    ''' the form open, the old file and the list as they were.
    ''' </summary>
    Private Sub SaveMessage()
        On Error Resume Next
        Dim MessageName As String
        Dim intLoop As Short
        If NewMessage = True Then
            MessageName = Application.StartupPath + "\" + txtMessageName.Text + ".ini"
        Else
            If Trim(MessageListView.Items(SelectedIndex).Text) <> txtMessageName.Text Then
                For intLoop = 0 To MessageListView.Items.Count - 1
                    If intLoop <> SelectedIndex And StrComp(txtMessageName.Text, Trim(MessageListView.Items.Item(intLoop).Text), CompareMethod.Text) = 0 Then
                        MsgBox("The message name " + txtMessageName.Text + " already exists!  Please choose another name.", MsgBoxStyle.OkOnly, Nothing)
                        txtMessageName.Select()
                        Exit Sub
                    End If
                Next
            End If
            MessageName = Application.StartupPath + "\" + txtMessageName.Text + ".ini"
        End If
        Dim MessageSettings As New MessageSettings
        With MessageSettings
            .MessageName = " " + txtMessageName.Text
            .ProjectListIndex = cboProjectName.SelectedIndex
            If cboSubjectList.Properties.Items.Count > 1 Then
                For intLoop = 0 To cboSubjectList.Properties.Items.Count - 1
                    .SubjectList.Add(cboSubjectList.Properties.Items.Item(intLoop))
                Next
            Else
                .SubjectList.Clear()
                .SubjectList.Add(cboSubjectList.Text)
            End If
            .SignatureFile = txtSignatureFile.Text
            .TextMessage = TextEditor1.DocumentText
            .HtmlMessage = HtmlEditor1.HTMLSource
            'Message format
            If optTextFormat.Checked = True Then
                .MessageFormat = MessageSettings.Message_Format.Text
            ElseIf optHtmlFormat.Checked = True Then
                .MessageFormat = MessageSettings.Message_Format.Html
            Else
                .MessageFormat = MessageSettings.Message_Format.Html_and_Text
            End If

            ' Newsgroup choices are copied from the same three NewsGroups properties that
            ' LoadMessage writes back.
            .NewsServerIndex = NewsGroups1.NewsServerListIndex
            .SelectedGroupsList = NewsGroups1.SelectedGroupsList
            .UseCustomGroupList = NewsGroups1.UseCustomGroupList

            .PostMessageXNumberOfTimes = nudPostNumber.Value
            .UseCustomeSendersList = chkUseCustomSendersList.Checked
            .OptionalHeaders = Me.txtOptionalNNTPHeaders.Text
            ' Senders come from the shared modMain.gSenderList, not from this form's controls.
            .SendersList = modMain.gSenderList

            .Attachments = Attachments1.AttachmentList

            .NumberOfAttachmentsWithEachPost = Attachments1.NumberOfAttachmentsWithEachPost
            .SendAllAttachmentsWithEachPost = Attachments1.SendAllAttachmentsWithEachPost

            .yEncodeAttachments = Attachments1.chkyEncodeAttachments.Checked
            .LimitSizeyEncodedFiles = Attachments1.chkLimitSizeYencodedFiles.Checked
            .yEncodedMaxFileSize = Attachments1.nudEncodedMaxFileSize.Value
            .yEncodedFileSizeType = Attachments1.cboEncodedFileSize.SelectedIndex
        End With

        Err.Clear()
        ProjectSerializer.Serialize(MessageName, MessageSettings)
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            If NewMessage = True Then MessageListView.Items.RemoveAt(MessageListView.Items.Count - 1)
            Exit Sub
        End If
        If NewMessage = False And StrComp(Trim(MessageListView.Items(SelectedIndex).Text), txtMessageName.Text, CompareMethod.Text) <> 0 Then
            Kill(Application.StartupPath + "\" + Trim(MessageListView.Items(SelectedIndex).Text) + ".ini")
        End If

        ' A new message already received its row in UpdateMessageList, so only edits refresh the
        ' existing row here.
        If NewMessage = False Then
            MessageListView.Items(SelectedIndex).Text = " " + txtMessageName.Text
            MessageListView.Items(SelectedIndex).SubItems(1).Text = cboSubjectList.Text
            MessageListView.Items(SelectedIndex).SubItems(2).Text = NewsGroups1.lvSelectedGroups.Nodes.Count
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' Fills the controls from the .ini file named by the trimmed text of row SelectedIndex, and
    ''' leaves the defaults in place when no such file exists. Subjects are appended to whatever the
    ''' combo already holds, and the first one is selected.
    ''' </summary>
    Private Sub LoadMessage()
        On Error Resume Next
        Dim MessageName As String
        Dim strActualMessageName As String
        Dim intLoop As Short
        If NewMessage = False Then
            strActualMessageName = Trim(MessageListView.Items(SelectedIndex).Text)
            MessageName = Application.StartupPath + "\" + strActualMessageName + ".ini"
        End If

        If Not File.Exists(MessageName) Then
            Exit Sub
        End If

        If Not File.Exists(MessageName) Then Exit Sub
        Dim ms As New MessageSettings
        ms = ProjectSerializer.Deserialize(MessageName)
        txtMessageName.Text = Trim(ms.MessageName)
        txtSignatureFile.Text = ms.SignatureFile
        TextEditor1.DocumentText = ms.TextMessage
        HtmlEditor1.HTMLSource = ms.HtmlMessage
        If ms.SubjectList.Count > 0 Then
            For intLoop = 0 To ms.SubjectList.Count - 1
                cboSubjectList.Properties.Items.Add(ms.SubjectList.Item(intLoop))
            Next
        End If
        NewsGroups1.UseCustomGroupList = ms.UseCustomGroupList
        NewsGroups1.NewsServerListIndex = ms.NewsServerIndex
        NewsGroups1.SelectedGroupsList = ms.SelectedGroupsList
        If cboSubjectList.Properties.Items.Count > 0 Then
            cboSubjectList.SelectedIndex = 0
        End If
        nudPostNumber.Value = ms.PostMessageXNumberOfTimes
        chkUseCustomSendersList.Checked = ms.UseCustomeSendersList
        Me.txtOptionalNNTPHeaders.Text = ms.OptionalHeaders
        ' Replaces the shared sender list with this message's list, so the sender editor and the
        ' next save work on this message's senders.
        modMain.gSenderList = ms.SendersList

        'Message Format
        Select Case ms.MessageFormat
            Case MessageSettings.Message_Format.Text
                optTextFormat.Checked = True
            Case MessageSettings.Message_Format.Html
                optHtmlFormat.Checked = True
            Case MessageSettings.Message_Format.Html_and_Text
                optBothHtmAndTextFormat.Checked = True
        End Select

        Attachments1.AttachmentList = ms.Attachments
        Attachments1.NumberOfAttachmentsWithEachPost = ms.NumberOfAttachmentsWithEachPost
        Attachments1.SendAllAttachmentsWithEachPost = ms.SendAllAttachmentsWithEachPost

        Attachments1.chkyEncodeAttachments.Checked = ms.yEncodeAttachments
        Attachments1.chkLimitSizeYencodedFiles.Checked = ms.LimitSizeyEncodedFiles
        Attachments1.nudEncodedMaxFileSize.Value = ms.yEncodedMaxFileSize
        Attachments1.cboEncodedFileSize.SelectedIndex = ms.yEncodedFileSizeType

        ' Enabled states follow the saved checkboxes: size limiting is editable only when yEnc is
        ' on, and the size fields only when limiting is on.
        Attachments1.chkLimitSizeYencodedFiles.Enabled = ms.yEncodeAttachments
        Attachments1.nudEncodedMaxFileSize.Enabled = ms.LimitSizeyEncodedFiles
        Attachments1.cboEncodedFileSize.Enabled = ms.LimitSizeyEncodedFiles
        ' Changing the width by one pixel raises Resize, so frmMessage_Resize runs its layout once
        ' after loading.
        Me.Width = Me.Width + 1
    End Sub

    Private Sub cmdEditSubjectList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditSubjectList.Click
        EditSubjectFileList()
    End Sub

    ''' <summary>
    ''' Joins the current subjects with CRLF for frmSubjectList, so items "A" and "B" become "A"
    ''' CRLF "B"; when the combo has no items, the typed text is used instead. After the dialog,
    ''' unless CanceledSubjectListSave is set, gSubjectList is split on CRLF and replaces the combo
    ''' items.
    ''' </summary>
    Private Sub EditSubjectFileList()
        Dim sCurrentSubjectList As String, s() As String, i As Short
        If cboSubjectList.Properties.Items.Count = 0 Then
            If cboSubjectList.Text = "" Then
                sCurrentSubjectList = ""
            Else
                sCurrentSubjectList = cboSubjectList.Text
            End If
        Else
            For i = 0 To cboSubjectList.Properties.Items.Count - 1
                If i = 0 Then
                    sCurrentSubjectList = cboSubjectList.Properties.Items.Item(i)
                Else
                    sCurrentSubjectList = sCurrentSubjectList & vbCrLf & cboSubjectList.Properties.Items.Item(i)
                End If
            Next
        End If
        Dim aForm As New frmSubjectList
        aForm.SubjectList = sCurrentSubjectList
        aForm.ShowDialog()
        If CanceledSubjectListSave = True Then Exit Sub
        s = Split(gSubjectList, vbCrLf, -1, CompareMethod.Text)
        cboSubjectList.Properties.Items.Clear()
        For i = 0 To s.Length - 1
            cboSubjectList.Properties.Items.Add(s(i))
        Next
        If cboSubjectList.Properties.Items.Count > 0 Then
            cboSubjectList.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdBrowseForSigFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseForSigFile.Click
        On Error Resume Next
        Dim strPath As String
        Me.OpenFileDialog1.Title = "Open Signature File"
        ' Only .txt files are offered.
        Me.OpenFileDialog1.Filter = "Signature Files|*.txt"
        If Me.OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        strPath = OpenFileDialog1.FileName
        If strPath <> "" Then
            txtSignatureFile.Text = strPath
        End If
    End Sub

    Private Sub tbCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCancel.ItemClick
        Attachments1.CancelThumbnailLoad = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the sender list editor modally; no control on this form changes here, and SaveMessage
    ''' later reads modMain.gSenderList.
    ''' </summary>
    Private Sub cmdEditSendersList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditSendersList.Click
        Dim aForm As New frmSendersList
        aForm.ShowDialog()
    End Sub

    Private Sub tbHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHelp.ItemClick
        RunHelp()
    End Sub
#End Region

#Region " Help Methods "
    ''' <summary>
    ''' Opens Help.chm from the startup folder; errors such as a missing file are ignored.
    ''' </summary>
    Private Sub RunHelp()
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath + "\Help.chm")
    End Sub
#End Region

End Class
