Imports Post_Assistant.clsMessageDetails
Imports Post_Assistant.clsSmtpMail
Imports nsoftware.IPWorks
Imports System.io
Imports System.math

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Create yEnc Attachment Parts"

    ''' <summary>
    ''' Handlers and helpers of the main posting form. They yEnc-encode attachments into lists of
    ''' parts for each message, show, print and save the session, server and post-progress logs, zip
    ''' the startup folder's .ini settings into a backup and extract them back, switch navigation
    ''' tabs, pass list events on to project and message routines, and count a session's posts. They
    ''' share form state: the mi* index fields, the FinishedPosting and PostingPaused flags, and the
    ''' status-bar caption and progress bar. Both the yEnc and the zip progress events drive the
    ''' same bar, and the zip completion handler reads sbStatus.Caption to tell a restore from a
    ''' backup. GetPostCount walks the same index fields that posting uses and then resets them.
    ''' yEncodeAttachments appends one list of part strings per file to the message's
    ''' yEncodedAttachments, and GetPostCount indexes that list with the attachment index, so it
    ''' must hold one entry per attachment in the same order.
    ''' </summary>
    Private Sub yEncodeAttachments(ByVal MessageIndex As Short, ByVal FileName As String, Optional ByVal SplitCount As Short = 1)
        ' Collects every encoded part of this one file, so the whole set is added to the message
        ' as a single entry.
        Dim yEncodedAttachmentParts As New ArrayList
        ' Added first, so a file that fails to encode still has its (empty) entry and the list stays
        ' one entry per attachment. Encoding the same file twice adds a second entry for it.
        oMessageSettings(MessageIndex).yEncodedAttachments.Add(yEncodedAttachmentParts)
        On Error GoTo ErrorHandler
        ' Timer gives seconds since midnight as a Double, so yEndTime minus yStartTime is the
        ' encode time passed to GetTimeFromSeconds.
        Dim yStartTime As Double = DateAndTime.Timer
        ' Keeps only the text after the last backslash, so "C:\files\a.bin" gives "a.bin". With no
        ' backslash, LastIndexOf returns -1 and Substring(0) keeps the whole name.
        Dim sShortFileName As String = FileName.Substring(FileName.LastIndexOf("\") + 1)

        sbStatus.Caption = "yEncoding: " & sShortFileName
        AddToLog("Started yEncoding: " & sShortFileName)
        '======================================================
        'Encode the file
        '======================================================
        Dim yEncodedFileParts() As String
        ' SplitCount is passed straight through. The returned array's length is what the log line
        ' reports as the number of encoded parts.
        yEncodedFileParts = oYenc.Encode(FileName, 80, SplitCount, Yenc.yencVersion.Version1_1)
        Dim yEndTime As Double = DateAndTime.Timer

        For Each f As String In yEncodedFileParts
            yEncodedAttachmentParts.Add(f)
        Next
        Dim yEncodingTime As String = ", Encode Time: " & GetTimeFromSeconds(yEndTime - yStartTime)
        AddToLog("Finished Endoding: " & sShortFileName & ", Encoded Parts: " & yEncodedAttachmentParts.Count & " " & yEncodingTime)
        sbStatus.Caption = ""
        ' Clears the bar that oYenc_Progress raised during the encode.
        sbProgressBar1.EditValue = 0

        Exit Sub
' Any failure in Encode or the later steps lands here and shows the message. If Encode fails,
' the file's entry in yEncodedAttachments stays empty.
ErrorHandler:
        MsgBox("yEncodeAttachments: " & Err.Description)
    End Sub

    ''' <summary>
    ''' yEnc-encodes the attachments of each message that asks for it, in as many parts as its size
    ''' limit needs (one part without a limit), counts the session's posts and starts posting.
    ''' </summary>
    Private Sub LoadyEncodedAttachments()
        Dim iMessage As Short
        Dim lPartSize As Long
        LoadedEncodedAttachments = True
        sbProgressBar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        For iMessage = 0 To oMessageSettings.Count - 1
            With oMessageSettings(iMessage)
                .yEncodedAttachments.Clear()
                If .yEncodeAttachments Then
                    Select Case .yEncodedFileSizeType
                        Case MessageSettings.FILE_SIZE_TYPE.MEGABYTES : lPartSize = .yEncodedMaxFileSize * 1048576
                        Case MessageSettings.FILE_SIZE_TYPE.KILOBYTES : lPartSize = .yEncodedMaxFileSize * 1024
                        Case Else : lPartSize = .yEncodedMaxFileSize
                    End Select
                    For Each strFile As String In .Attachments
                        ' A missing file has no length: it goes to yEncodeAttachments, which fails it.
                        If .LimitSizeyEncodedFiles And lPartSize > 0 AndAlso IO.File.Exists(strFile) Then
                            yEncodeAttachments(iMessage, strFile, Math.Min(Short.MaxValue, Math.Ceiling(FileLen(strFile) / lPartSize)))
                        Else
                            yEncodeAttachments(iMessage, strFile)
                        End If
                    Next
                End If
            End With
        Next
        LoadedEncodedAttachments = False

        ' A Stop while encoding survives GetPostCount's reset; Send then starts the posting.
        Dim bStopped As Boolean = PostingPaused
        TotalPostCount = 0
        PostCount = 0
        Call GetPostCount()
        PostingPaused = bStopped
        sbPostCount.Caption = "Posted: 0 Of " & TotalPostCount.ToString
        If Not PostingPaused Then Call StartReallyPosting()
    End Sub

    Private Function GetTimeStamp() As String
        On Error Resume Next
        ' Both date and time strings follow the current culture's formats.
        GetTimeStamp = Now.ToShortDateString & " " & Now.ToLongTimeString
    End Function

    ''' <summary>
    ''' Splits a duration in seconds into an hh:mm:ss,fff string. For example, 3725.5 gives 500 ms,
    ''' 1 hour (3725\3600), 2 minutes (125\60) and 5 seconds (125 Mod 60), which is "01:02:05,500".
    ''' </summary>
    Private Function GetTimeFromSeconds(ByVal Seconds As Double) As String
        On Error Resume Next
        Dim Milliseconds As Integer
        Dim Hours As Integer
        Dim Minutes As Integer
        ' The fraction times 1000 is rounded to the nearest value when it is stored in an Integer,
        ' not truncated.
        Milliseconds = (Seconds - Int(Seconds)) * 1000
        Seconds = Int(Seconds)
        Hours = Seconds \ 3600
        Minutes = (Seconds Mod 3600) \ 60
        Seconds = ((Seconds Mod 3600) Mod 60)
        Return Format(Hours, "00") & ":" & Format(Minutes, "00") & ":" & Format(Seconds, "00") & "," & Format(Milliseconds, "000")
    End Function

#End Region

    ''' <summary>
    ''' Runs repeatedly while oYenc encodes and moves the status-bar progress bar. DoEvents lets the
    ''' bar repaint while the encode holds the UI thread.
    ''' </summary>
    Private Sub oYenc_Progress(ByVal Value As Integer, ByVal Total As Integer, ByVal Operation As EventOperation) Handles oYenc.Progress
        On Error Resume Next

        ' "/" divides as floating point and the result is rounded into the Integer, so Value 150
        ' of Total 400 gives 37.5, which becomes 38.
        Dim percentage As Integer = Value / Total * 100
        Dim lngMod As Integer = Value Mod 50

        ' The last event always sets the bar to 100, even when Value is not a multiple of 50.
        If Value = Total Then
            sbProgressBar1.EditValue = 100
            Application.DoEvents()
            Exit Sub
        End If

        ' Updates the bar only on every 50th Value, which limits the number of repaints and
        ' DoEvents calls.
        If lngMod = 0 Then
            sbProgressBar1.EditValue = percentage
            Application.DoEvents()
        End If
    End Sub

    Private Sub tbRefresh_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRefresh.ItemClick
        ResetPost()
    End Sub

    ''' <summary>
    ''' Puts the form back into a fresh-session state, but only after the user confirms. Answering
    ''' No leaves everything untouched.
    ''' </summary>
    Private Sub ResetPost()
        On Error Resume Next
        'clear the objects
        If MsgBox("Are you sure you want to clear the current posting session?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        FinishedPosting = False

        'reset objects
        oMessageSettings.Clear()
        ' Replaces the project settings object instead of clearing it, so later reads get a new
        ' ProjectSettings instance.
        oProjectSettings = New ProjectSettings

        'reset objects and arrays
        sbStatus.Caption = ""
        txtLogs.txtTextMessage.Text = ""
        txtServerLogs.txtTextMessage.Text = ""
        ' These nodes are the rows that Save_Post_Progress_Logs and the post-progress print
        ' handlers use, so they are empty after a reset.
        lvPostProgress.Nodes.Clear()

        ResetFormControls()

        sbStatus.Caption = "Idle..."
        sbPostCount.Caption = ""
        sbProgressBar1.EditValue = 0
        sbProgressBar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        ' Zeroing every index makes the next session start at the first message, attachment, yEnc
        ' part, group and subject.
        miCustomSendersListIndex = 0
        miMessageIndex = 0
        miAttachmentIndex = 0
        miYencAttachmentIndex = 0
        miGroupIndex = 0
        miYencodingPartIndex = 0
        miSubjectListIndex = 0
        miPostThisMessageXTimesCounter = 0

        StopPosting = False
        FinishedPosting = False
        LoadedEncodedAttachments = False
        mbConnectedToServer = False
        ConnectToDifferentNewsServer = False
        mlngListProgressCount = 0
        miServerConnectTO = 0
        miDelayBetweenPostsCounter = 0
        checkPrint = 0
        PostingPaused = False
        PostCount = 0
        TotalPostCount = 0

    End Sub

    Private Sub tbLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbLogs.ItemClick
        On Error Resume Next
        Dim p As New Point
        ' The popup is placed at a fixed offset from the form's top-left corner in screen
        ' coordinates, so it moves with the form.
        p.X = Me.Left + 255
        p.Y = Me.Top + 104
        tbLogs.DropDownControl.ShowPopup(BarManager1, p)
    End Sub

    Private Sub mnuLogsSaveServerLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsSaveServerLogs.ItemClick
        On Error Resume Next
        ' This handler and the five log handlers after it refuse to act on an empty text box and
        ' show a message instead.
        If txtServerLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no server logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        txtServerLogs.SaveAs()
    End Sub

    Private Sub mnuLogsPrintPreviewServerLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsPrintPreviewServerLogs.ItemClick
        On Error Resume Next
        If txtServerLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no server logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        txtServerLogs.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub mnuLogsPrintServerLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsPrintServerLogs.ItemClick
        On Error Resume Next
        If txtServerLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no server logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The document is printed only when the print dialog returns OK.
        If txtServerLogs.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtServerLogs.PrintDocument1.Print()
        End If
    End Sub

    Private Sub mnuLogsSaveSessionLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsSaveSessionLogs.ItemClick
        On Error Resume Next
        If txtLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no session logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        txtLogs.SaveAs()
    End Sub

    Private Sub mnuLogsPrintPreviewSessionLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsPrintPreviewSessionLogs.ItemClick
        On Error Resume Next
        If txtLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no session logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        txtLogs.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub mnuLogsPrintSessionLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsPrintSessionLogs.ItemClick
        On Error Resume Next
        If txtLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no session logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If txtLogs.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtLogs.PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' The viewer gets a copy of the session log text, so edits made in it never reach txtLogs.
    ''' </summary>
    Private Sub mnuSessionLogViewer_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSessionLogViewer.ItemClick
        On Error Resume Next
        If txtLogs.txtTextMessage.TextLength = 0 Then
            MsgBox("There are no session logs!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim TextEditorDialog As New frmTextEditor
        TextEditorDialog.RichTextBox1.Text = txtLogs.txtTextMessage.Text
        TextEditorDialog.ShowDialog()
    End Sub

    Private Sub mnuServerLogViewer_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuServerLogViewer.ItemClick
        On Error Resume Next
        ' Reads the ServerLogs field, not the txtServerLogs box that the save and print handlers
        ' check.
        If ServerLogs.Length = 0 Then
            MsgBox("There are no server logs!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim TextEditorDialog As New frmTextEditor
        TextEditorDialog.RichTextBox1.Text = ServerLogs
        TextEditorDialog.ShowDialog()
    End Sub

    Private Sub mnuToolsTextEditor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuToolsTextEditor.ItemClick
        ' Opens the editor with no text loaded.
        Dim TextEditorDialog As New frmTextEditor
        TextEditorDialog.ShowDialog()
    End Sub

    Private Sub mnuBackupSettings_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuBackupSettings.ItemClick
        BackupSettings()
    End Sub

    ''' <summary>
    ''' Writes the .ini files in the program's startup folder into a user-chosen .bak zip archive.
    ''' </summary>
    Private Sub BackupSettings()
        On Error Resume Next
        SaveFileDialog1.Title = "Select Backup Path"
        SaveFileDialog1.Filter = "Backup Files|*.bak"
        SaveFileDialog1.FileName = "Post Assistant Backup.bak"
        ' Cancelling the dialog ends the backup before any file is touched.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim SourcePath As String 'path to program
        Dim Destination As String 'path to backup

        'get the backup path
        Destination = SaveFileDialog1.FileName
        ' Deleting the old file makes AddFilesToZip create a new archive instead of opening and
        ' adding to the existing one.
        If File.Exists(Destination) Then
            File.Delete(Destination)
        End If

        SourcePath = Application.StartupPath

        sbProgressBar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        sbStatus.Caption = "Backing Up Program Settings"
        AddToLog("Backing Up Program Settings")
        ' Only the top-level *.ini files are taken (recursive is False). The empty password and
        ' WinZipAes become the archive's default encryption settings. Progress and the "Finished"
        ' message come from zip_events_ItemProgression.
        AddFilesToZip(Destination, SourcePath, "*.ini", False, "", Xceed.Zip.EncryptionMethod.WinZipAes)
    End Sub

    ''' <summary>
    ''' Adds the files in sourceFolder that match fileMask to zipFilename, creating the archive if
    ''' needed. Any error, including the ArgumentException below, is shown in a message box rather
    ''' than thrown to the caller.
    ''' </summary>
    Public Sub AddFilesToZip(ByVal zipFilename As String, ByVal sourceFolder As String, ByVal fileMask As String, ByVal recursive As Boolean, ByVal password As String, ByVal encMethod As Xceed.Zip.EncryptionMethod)
        On Error GoTo ErrorHandler

        ' Make sure they specified a source folder.
        If (sourceFolder.Length = 0) Then
            ' Because On Error GoTo is active, this Throw jumps to ErrorHandler, which shows the
            ' argument message.
            Throw New ArgumentException("You must specify a source folder from which files will be added to the zip file.", "sourceFolder")
        End If

        ' Create the zip file, if it does not exist.
        Dim file As New Xceed.FileSystem.DiskFile(zipFilename)
        ' Creates an empty file first so that ZipArchive can open an existing file.
        If Not file.Exists Then file.Create()

        ' The defaults set here apply to every file that CopyFilesTo adds below.
        Dim zipFile As New Xceed.Zip.ZipArchive(file)
        zipFile.DefaultCompressionMethod = Xceed.Compression.CompressionMethod.Deflated
        zipFile.DefaultEncryptionPassword = password
        zipFile.DefaultEncryptionMethod = encMethod

        ' Allow the zip file to span multiple disks.
        zipFile.AllowSpanning = True


        ' Add the files in the source folder to the zip file.
        Dim diskFolder As New Xceed.FileSystem.DiskFolder(sourceFolder)
        ' zip_events receives the progress events, and "Zipping" is passed as the user data. The
        ' recursive flag and the file mask come from the caller.
        diskFolder.CopyFilesTo(zip_events, "Zipping", zipFile, recursive, True, fileMask)

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdRestoreSettings_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRestoreSettings.ItemClick
        RestoreSettings()
    End Sub

    ''' <summary>
    ''' Extracts a chosen .bak archive into the startup folder, over the current settings. This
    ''' method has no error handler, so exceptions from the dialog or from ExtractZip reach the
    ''' caller.
    ''' </summary>
    Private Sub RestoreSettings()
        OpenFileDialog1.Title = "Open Backup Files"
        OpenFileDialog1.Filter = "Backup Files|*.bak"
        OpenFileDialog1.FileName = "Post Assistant Backup.bak"
        Dim Destination As String = Application.StartupPath
        Dim SourcePath As String
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        SourcePath = OpenFileDialog1.FileName

        sbProgressBar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        sbStatus.Caption = "Restoring Program Settings"
        AddToLog("Restoring Program Settings")
        ' Passes an empty file mask and an empty password. The reload of projects happens in
        ' zip_events_ItemProgression once extraction finishes.
        ExtractZip(SourcePath, Destination, "", "")
    End Sub

    ''' <summary>
    ''' Copies the matching files from zipFilename into destFolder. If the archive file does not
    ''' exist, it returns without raising any event, so the progress bar stays visible.
    ''' </summary>
    Public Sub ExtractZip(ByVal zipFilename As String, ByVal destFolder As String, ByVal fileMask As String, ByVal password As String)
        ' Open the zip file.
        Dim diskFile As New Xceed.FileSystem.DiskFile(zipFilename)
        If Not diskFile.Exists Then
            Exit Sub
        End If

        Dim zipFile1 As New Xceed.Zip.ZipArchive(diskFile)
        ' The password is used for every encrypted entry read during extraction.
        zipFile1.DefaultDecryptionPassword = password

        ' The extraction below goes through zip_events with the user data "Extracting", so the
        ' same progress handler serves both backup and restore.
        Dim destinationFolder As New Xceed.FileSystem.DiskFolder(destFolder)

        ' Extract the files from the zip file that match the file mask.
        zipFile1.CopyFilesTo(zip_events, "Extracting", destinationFolder, True, True, fileMask)

        ' All of the matching files have been extracted.

        Exit Sub
    End Sub

    ''' <summary>
    ''' An event with a current item and under 100 percent counts as progress. Any other event is
    ''' taken as completion and resets the status bar.
    ''' </summary>
    Private Sub zip_events_ItemProgression(ByVal sender As System.Object, ByVal e As Xceed.FileSystem.ItemProgressionEventArgs) Handles zip_events.ItemProgression
        If Not (((e.CurrentItem) Is Nothing)) And e.AllItems.Percent < 100 Then
            sbProgressBar1.EditValue = e.AllItems.Percent
            Application.DoEvents()
        Else
            ' The restore is recognised by comparing the caption with the exact text set in
            ' RestoreSettings, so changing either string stops the projects from reloading.
            If sbStatus.Caption = "Restoring Program Settings" Then LoadProjects()
            MsgBox("Finished " & sbStatus.Caption, MsgBoxStyle.Exclamation)
            sbStatus.Caption = "Idle..."
            sbProgressBar1.EditValue = 0
            ' Hides the bar again, as ResetPost does, until the next backup, restore or post shows
            ' it.
            sbProgressBar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If

    End Sub

#Region "ProjectsDisplay Event Methods"

    ''' <summary>
    ''' Keeps the pane label matched to tabMain's top, width and left, and places the label and the
    ''' three page icons at fixed offsets to its left.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        pnlPaneLabel.Top = tabMain.Top
        pnlPaneLabel.Width = tabMain.Width
        pnlPaneLabel.Left = tabMain.Left
        lblNavLocation.Left = pnlPaneLabel.Left - 113

        picMessage.Left = pnlPaneLabel.Left - 135
        picLogs.Left = pnlPaneLabel.Left - 135
        picSendingProgress.Left = pnlPaneLabel.Left - 135
    End Sub

    ''' <summary>
    ''' Picks the tab page by the caption of the pressed link. Index 0 is Messages, 1 is Sending
    ''' Progress and 2 is Logs, and only the matching icon is shown.
    ''' </summary>
    Private Sub NavBarControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavBarControl1.Click
        Try
            ' If PressedLink is Nothing or the caption matches no case, nothing changes. Any
            ' exception is swallowed by the empty Catch.
            Select Case NavBarControl1.PressedLink.Caption
                Case "Messages"
                    tabMain.SelectedTabPageIndex = 0
                    lblNavLocation.Text = "Messages"
                    picMessage.Visible = True
                    picSendingProgress.Visible = False
                    picLogs.Visible = False
                Case "Sending Progress"
                    tabMain.SelectedTabPageIndex = 1
                    lblNavLocation.Text = "Sending Progress"
                    picMessage.Visible = False
                    picSendingProgress.Visible = True
                    picLogs.Visible = False
                Case "Logs"
                    tabMain.SelectedTabPageIndex = 2
                    lblNavLocation.Text = "Sending Event Logs"
                    picMessage.Visible = False
                    picSendingProgress.Visible = False
                    picLogs.Visible = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The list control's events are only passed on to the project routines. The ListViewIndex
    ''' arguments of the delete and edit events are not passed along.
    ''' </summary>
    Private Sub ProjectsDisplay1_OnAdd() Handles ProjectsDisplay1.OnAdd
        AddProject()
    End Sub

    Private Sub ProjectsDisplay1_OnDelete(ByVal ListViewIndex As Integer) Handles ProjectsDisplay1.OnDelete
        DeleteProject()
    End Sub

    Private Sub ProjectsDisplay1_OnDoubleClick(ByVal ListViewIndex As Integer) Handles ProjectsDisplay1.OnDoubleClick
        EditProject(False)
    End Sub

    Private Sub ProjectsDisplay1_OnEdit(ByVal ListViewIndex As Integer) Handles ProjectsDisplay1.OnEdit
        EditProject(False)
    End Sub

    ''' <summary>
    ''' Message list events are passed on the same way. Double-click and Edit both call
    ''' EditMessage(False).
    ''' </summary>
    Private Sub MessageDisplay1_OnAdd() Handles MessageDisplay1.OnAdd
        AddMessage()
    End Sub

    Private Sub MessageDisplay1_OnDelete(ByVal ListViewIndex As Integer) Handles MessageDisplay1.OnDelete
        DeleteMessage()
    End Sub

    Private Sub MessageDisplay1_OnDoubleClick(ByVal ListViewIndex As Integer) Handles MessageDisplay1.OnDoubleClick
        EditMessage(False)
    End Sub

    Private Sub MessageDisplay1_OnEdit(ByVal ListViewIndex As Integer) Handles MessageDisplay1.OnEdit
        EditMessage(False)
    End Sub

    ''' <summary>
    ''' Stores the index before LoadMessages uses it. On Error Resume Next comes after these two
    ''' lines, so an error in them is not suppressed.
    ''' </summary>
    Private Sub ProjectsDisplay1_OnSelectedIndexChanged(ByVal ListViewIndex As Integer) Handles ProjectsDisplay1.OnSelectedIndexChanged
        ProjectListViewIndex = ListViewIndex
        LoadMessages(ListViewIndex)
        On Error Resume Next
        txtTextMessage.Text = ""
        ' Loading about:blank empties the HTML preview, so no message from the previously selected
        ' project stays on screen.
        WebBrowserHtmlMess.NavigateToUrl("about:blank")
    End Sub

    ''' <summary>
    ''' Writes IsChecked as the inverse of the item's current Checked value for the message at
    ''' ListViewIndex.
    ''' </summary>
    Private Sub MessageDisplay1_OnItemCheck(ByVal ListViewIndex As Integer) Handles MessageDisplay1.OnItemCheck
        On Error Resume Next
        Dim MessageIndex As Short
        MessageIndex = ListViewIndex

        If MessageDisplay1.lvMessages.Items(ListViewIndex).Checked = True Then
            oProjects.Projects(ProjectListViewIndex).Messages(MessageIndex).IsChecked = False
        Else
            oProjects.Projects(ProjectListViewIndex).Messages(MessageIndex).IsChecked = True
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Stores the selected message's index before LoadMessagePreview runs.
    ''' </summary>
    Private Sub MessageDisplay1_OnSelectedIndexChanged(ByVal ListViewIndex As Integer) Handles MessageDisplay1.OnSelectedIndexChanged
        MessageListViewIndex = ListViewIndex
        LoadMessagePreview()
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the pane label as wide as tabMain when only the tab control changes size.
    ''' </summary>
    Private Sub tabMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.Resize
        On Error Resume Next
        pnlPaneLabel.Width = tabMain.Width
    End Sub

#Region "Disconnect Timer"
    'timer used to determine when a post has bee comlpeted and disconnect from the news server or start posting to the diferrent email if configured
    Private Sub tmrDisconnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDisconnect.Tick
        On Error Resume Next

        ' While the NNTP component is busy, the tick does nothing and the check is repeated on the
        ' next tick.
        If oNNTP.Idle = True Then
            oNNTP.Disconnect()
            '==========================================================
            'disconection successful, disable all timers
            '==========================================================
            tmrDisconnect.Enabled = False
            ' Stops every posting timer along with this one, so no post, connect or timeout tick
            ' fires after the disconnect.
            tmrDelayBetweenPosts.Enabled = False
            tmrPostArticle.Enabled = False
            tmrConnectStatus.Enabled = False
            tmrReConnectStatus.Enabled = False
            tmrTimeOut.Enabled = False

            sbStatus.Caption = "Disconnected..."
            mbConnectedToServer = False
            ' Uses CrossThreadAddToLog here, while the other routines in this file use AddToLog.
            CrossThreadAddToLog("Disconnected...")

            If FinishedPosting Then
                CrossThreadAddToLog("Finished Posting Session...")
            End If
        Else
            Exit Sub
        End If

        '===============================================
        'Make sure we dont start posting while this is still dicnonnecting
        '===============================================
        If FinishedPosting Then Exit Sub
        ' A finished or paused session stops here. For a session still running, the order below
        ' decides the next step: a server switch first, then the delay between posts, then
        ' reconnecting.
        If PostingPaused Then Exit Sub
        ' A server switch always goes through the delay timer, with its counter reset, whatever
        ' the DelayBeftweenPosts setting is.
        If ConnectToDifferentNewsServer Then
            miDelayBetweenPostsCounter = 0
            tmrDelayBetweenPosts.Enabled = True
            Exit Sub
        End If
        ' Any positive delay also hands control to tmrDelayBetweenPosts, and the counter restarts
        ' from zero.
        If oProjectSettings.DelayBeftweenPosts > 0 Then
            miDelayBetweenPostsCounter = 0
            tmrDelayBetweenPosts.Enabled = True
            Exit Sub
        End If
        ' With no delay and no server switch, the session continues only when
        ' DisconnectAfterEachPost is set.
        If oProjectSettings.DisconnectAfterEachPost Then
            ReconnectToNewsServer()
        End If
    End Sub

#End Region

    Private Sub mnuLogsSavePostProgressLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsSavePostProgressLogs.ItemClick
        On Error Resume Next
        If lvPostProgress.Nodes.Count = 0 Then
            MsgBox("There are no post progress logs!", MsgBoxStyle.Information)
            Exit Sub
        End If

        SaveFileDialog1.Title = "Save Post Progress Logs"
        SaveFileDialog1.Filter = "CSV Files|*.csv"
        SaveFileDialog1.FileName = "Post Progress " & GetFileTimeStamp() & ".csv"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then Save_Post_Progress_Logs(SaveFileDialog1.FileName)
    End Sub

    Private Sub mnuLogsPrintPostProgressLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsPrintPostProgressLogs.ItemClick
        On Error Resume Next
        ' If the printing library cannot be found, a message is shown and nothing is printed.
        If (lvPostProgress.IsPrintingAvailable = False) Then
            MessageBox.Show("The 'DevExpress.XtraPrinting.v6.2.dll' is not found", "Error")
            Return
        End If
        lvPostProgress.Print()
    End Sub

    Private Sub mnuLogsPreviewPostProgressLogs_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogsPreviewPostProgressLogs.ItemClick
        On Error Resume Next
        If (lvPostProgress.IsPrintingAvailable = False) Then
            MessageBox.Show("The 'DevExpress.XtraPrinting.v6.2.dll' is not found", "Error")
            Return
        End If
        lvPostProgress.ShowPrintPreview()
    End Sub

#Region "Events Logging"

    ''' <summary>
    ''' Saves only the post-progress CSV. The session and server logs are written by their own
    ''' routines.
    ''' </summary>
    Private Sub SaveLogs()

        Save_Post_Progress_Logs()

    End Sub

    ''' <summary>
    ''' Saves the session log box as a Unicode plain-text file in the log folder when
    ''' LogSendingEvents is on and the box has text.
    ''' </summary>
    Private Sub Log_Sending_Events()
        On Error Resume Next
        If Not Settings.LogSendingEvents Then Exit Sub
        If txtLogs.txtTextMessage.Text.Length = 0 Then Exit Sub

        Dim sFullPath As String
        Dim sLogFolderPath As String

        ' Makes sure exactly one backslash separates the folder from the file name. The same step
        ' appears in the two routines below.
        If Settings.LogFolderPath.EndsWith("\") Then
            sLogFolderPath = Settings.LogFolderPath
        Else
            sLogFolderPath = Settings.LogFolderPath & "\"
        End If

        ' The timestamp keeps file names from separate saves apart, as long as they are made in
        ' different seconds.
        Dim sTimeStamp As String = GetFileTimeStamp()
        sFullPath = sLogFolderPath & "Sending Logs " & sTimeStamp & ".txt"

        ' Errors such as a missing folder are ignored by On Error Resume Next, so the log is
        ' simply not written.
        txtLogs.txtTextMessage.SaveFile(sFullPath, RichTextBoxStreamType.UnicodePlainText)
    End Sub

    ''' <summary>
    ''' Writes the ServerLogs text to a timestamped .txt file when LogServerLogs is on and there is
    ''' text.
    ''' </summary>
    Private Sub Save_ServerCommunications_Logs()
        On Error Resume Next
        If Not Settings.LogServerLogs Then Exit Sub
        If ServerLogs.Length = 0 Then Exit Sub
        Dim sFullPath As String
        Dim sLogFolderPath As String

        If Settings.LogFolderPath.EndsWith("\") Then
            sLogFolderPath = Settings.LogFolderPath
        Else
            sLogFolderPath = Settings.LogFolderPath & "\"
        End If

        Dim sTimeStamp As String = GetFileTimeStamp()
        sFullPath = sLogFolderPath & "Server Logs " & sTimeStamp & ".txt"

        ' False means an existing file with the same name is overwritten, not appended to.
        Dim swr As New IO.StreamWriter(sFullPath, False)
        swr.Write(ServerLogs)

        swr.Close()
    End Sub

    ''' <summary>
    ''' Exports every post-progress node as one CSV row, with a header line first, when there are
    ''' rows: into sFullPath when given (the Save menu item), else into the log folder when
    ''' LogPostProgress is on.
    ''' </summary>
    Private Sub Save_Post_Progress_Logs(Optional ByVal sFullPath As String = "")
        On Error Resume Next
        If Not Settings.LogPostProgress And sFullPath = "" Then Exit Sub
        If lvPostProgress.Nodes.Count = 0 Then Exit Sub

        Dim sLogFolderPath As String
        If Settings.LogFolderPath.EndsWith("\") Then
            sLogFolderPath = Settings.LogFolderPath
        Else
            sLogFolderPath = Settings.LogFolderPath & "\"
        End If

        Dim sTimeStamp As String = GetFileTimeStamp()
        If sFullPath = "" Then sFullPath = sLogFolderPath & "Post Progress " & sTimeStamp & ".csv"

        Dim swr As New IO.StreamWriter(sFullPath, False)


        Dim sFinalLine As String = ""
        Dim sTimeOfPost As String
        Dim iCount As Integer

        ' The column order here must match the order in which fields are joined below.
        swr.WriteLine("Posted OK,Newsgroup,Time of Post,Project,Message Name,Subject")


        ' A field holding a comma or a quote is put in quotes, its quotes doubled, so it stays one
        ' column.
        Dim Field As Func(Of Object, String) = Function(v As Object) If(CStr(v).IndexOfAny(New Char() {","c, """"c}) < 0, CStr(v), """" & Replace(CStr(v), """", """""") & """")

        For iCount = 0 To lvPostProgress.Nodes.Count - 1
            ' Replaces every comma in the time of post with a space.
            sTimeOfPost = Replace(lvPostProgress.Nodes(iCount).Item("TimeOfPost"), ",", " ", 1, lvPostProgress.Nodes(iCount).Item("TimeOfPost").ToString.Length, CompareMethod.Text)
            ' Joins the six node fields with commas, in the same order as the header.
            sFinalLine = Field(lvPostProgress.Nodes(iCount).Item("PostedOK")) & "," & Field(lvPostProgress.Nodes(iCount).Item("NewsGroup")) & "," & sTimeOfPost & "," & Field(lvPostProgress.Nodes(iCount).Item("Project")) & "," & Field(lvPostProgress.Nodes(iCount).Item("MessageName")) & "," & Field(lvPostProgress.Nodes(iCount).Item("Subject"))
            swr.WriteLine(sFinalLine)
        Next

        swr.Close()
    End Sub

    ''' <summary>
    ''' Builds a timestamp for file names: month-day, a space, the year, a space, then the long time
    ''' string with hyphens in place of colons.
    ''' </summary>
    Private Function GetFileTimeStamp() As String
        GetFileTimeStamp = ""

        Dim sTempStamp As String = ""

        On Error Resume Next
        sTempStamp = Now.ToLongTimeString

        ' Windows file names cannot contain colons, so every ":" in the time is turned into "-".
        sTempStamp = Replace(sTempStamp, ":", "-", 1, sTempStamp.Length, CompareMethod.Text)
        GetFileTimeStamp = "" & Now.Month & "-" & Now.Day & " " & Now.Year & " " & sTempStamp
    End Function

#End Region

    ''' <summary>
    ''' Walks the send list with the same shared index fields that posting uses, then resets those
    ''' fields and the posting flags so a real posting run starts from the beginning.
    ''' </summary>
    Private Sub GetPostCount()
        '====================================================================
        'Iterate through all the send list and calculate the total post count
        '====================================================================
        On Error Resume Next
        FinishedCountingPosts = False
        ' The loop runs until FinishedCountingPosts becomes True, and no statement in this loop
        ' body sets it.
        While FinishedCountingPosts = False
            If oMessageSettings(miMessageIndex).Attachments.Count > 0 Then
                ' When every attachment goes with each post, the attachment indexes are not
                ' advanced here.
                If oMessageSettings(miMessageIndex).SendAllAttachmentsWithEachPost Then
                    GoTo SkipAttachmentPostCounting
                End If
                ' VB evaluates the For bounds once, so the loop runs
                ' NumberOfAttachmentsWithEachPost times even though miAttachmentIndex changes
                ' inside it. The variable i is used only to read the file path.
                For i As Integer = miAttachmentIndex To (miAttachmentIndex + oMessageSettings(miMessageIndex).NumberOfAttachmentsWithEachPost) - 1
                    If Not IO.File.Exists(oMessageSettings(miMessageIndex).Attachments.Item(i)) Then
                        ' Posting steps past a missing file, so the count does too.
                        miAttachmentIndex += 1
                        GoTo SkipToNextAttachment
                    End If
                    If oMessageSettings(miMessageIndex).yEncodeAttachments = True Then

                        ' Steps through one attachment's yEnc parts before moving to the next
                        ' attachment. With 3 parts, index 0 goes to 1, 1 goes to 2, and 2
                        ' (Count-1) moves the attachment index forward and resets the part index
                        ' to 0.
                        If miYencAttachmentIndex >= Me.oMessageSettings(miMessageIndex).yEncodedAttachments.Item(miAttachmentIndex).Count - 1 Then
                            miAttachmentIndex += 1
                            miYencAttachmentIndex = 0
                        Else
                            miYencAttachmentIndex += 1
                        End If
                    Else
                        miAttachmentIndex += 1
                    End If


SkipToNextAttachment:
                    ' Stops early once the attachment index passes the last attachment of the
                    ' message.
                    If miAttachmentIndex >= Me.oMessageSettings(miMessageIndex).Attachments.Count Then
                        Exit For
                    End If
                Next
            End If

SkipAttachmentPostCounting:
            ' Counted after this post's attachment cursors moved, as PostArticle moves them
            ' before GotoNextPost.
            GotoNextPostCount()
        End While

        'reset the counter
        miCustomSendersListIndex = 0
        ' These fields were moved by the counting walk, so they are zeroed here. Otherwise posting
        ' would start where counting stopped.
        miMessageIndex = 0
        miAttachmentIndex = 0
        miYencAttachmentIndex = 0
        miGroupIndex = 0
        miYencodingPartIndex = 0
        miSubjectListIndex = 0
        miPostThisMessageXTimesCounter = 0

        StopPosting = False
        FinishedPosting = False
        mbConnectedToServer = False
        mlngListProgressCount = 0
        miServerConnectTO = 0
        miDelayBetweenPostsCounter = 0
        checkPrint = 0
        PostingPaused = False
    End Sub

End Class
