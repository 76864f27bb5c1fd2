Imports nsoftware.IPWorks
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed
Imports System.IO
Imports System.Text
Imports Microsoft.ConsultingServices.HtmlEditor
Imports DevExpress.XtraTab
Imports DevExpress
Imports DevExpress.XtraEditors

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Post Articles"

    ''' <summary>
    ''' Last test before allowing the posting session to begin. Checks to make sure projects,
    ''' messages, and news servers are configured.
    ''' </summary>
    Private Function ValidateConfig() As Boolean
        ' Set when at least one message in the list is checked; only the checked-messages method
        ' uses it.
        Dim ItemChecked As Boolean = False

        ' Checks run in a fixed order: projects, messages, checked messages, news servers, then
        ' groups per message. The first check that fails offers to open the matching editor and
        ' returns False, so the user has to start posting again afterwards.
        On Error Resume Next

        If ProjectsDisplay1.lvProjects.Items.Count = 0 Then
            Dim ResponseYesOrNo As MsgBoxResult = MsgBox("There are no projects configured. You need to have at least one project." & vbNewLine _
                & "Would you like to create a project now?", MsgBoxStyle.YesNo)
            If ResponseYesOrNo = MsgBoxResult.Yes Then
                Call AddProject()
            End If

            ' Returns False even when the user agreed to add a project, so posting never begins
            ' from the same click.
            Return False
        End If

        If MessageDisplay1.lvMessages.Items.Count = 0 Then

            Dim ResponseYesOrNo As MsgBoxResult = MsgBox("There are no messages configured for the " & ProjectsDisplay1.lvProjects.Items(ProjectListViewIndex).Text _
                & " project." & vbCrLf & "Would you like add a message now? ", MsgBoxStyle.YesNo)
            If ResponseYesOrNo = MsgBoxResult.Yes Then
                Call AddMessage()
            End If

            Return False
        End If

        Dim i As Short
        ' Only the checked-messages method needs a checked item; the other methods post the whole
        ' list or the selected row.
        If SendingMethod = SendMethod.SEND_CHECKED_MESSAGES Then

            For i = 0 To MessageDisplay1.lvMessages.Items.Count - 1
                If MessageDisplay1.lvMessages.Items(i).Checked = True Then
                    ItemChecked = True

                End If
            Next

            If ItemChecked = False Then
                MsgBox("There aren't any checked messages in the message list.  Check the messages that you want to send", MsgBoxStyle.Information)
                Return False
            End If

        End If


        'Create a default news server
        If Me.GetNewsServerCount = 0 Then
            ' Opens the server dialog set up for a new account. Its result is not checked again
            ' here, so validation still fails this time.
            Dim ResponseYesOrNo As MsgBoxResult = MsgBox("You don't have any News Server account configured." & vbNewLine _
                & "Would you like to add a new server now?", MsgBoxStyle.YesNo)
            If ResponseYesOrNo = MsgBoxResult.Yes Then
                Dim oNewsServer As New frmNewsServerConfig
                oNewsServer.InitFormForNewServer()
                oNewsServer.ShowDialog()
            End If

            Return False
        End If


        ' Each message posts either to its own group list or, when UseCustomGroupList is off, to
        ' the project's list. The empty-list check therefore looks at whichever list that message
        ' will use.
        Select Case SendingMethod
            Case SendMethod.SEND_ALL_MESSAGES
                'Make sure that at least one group is configured to post to
                For i = 0 To oMessageSettings.Count - 1
                    If oMessageSettings(i).UseCustomGroupList = True Then
                        If oMessageSettings(i).SelectedGroupsList.Count = 0 Then
                            Dim ResponseYesOrNo As MsgBoxResult = MsgBox("The " & oMessageSettings(i).MessageName _
                                & " message doesn't have any groups configured to post to." & vbNewLine _
                                & "Would you like to add some groups now?", MsgBoxStyle.YesNo)
                            If ResponseYesOrNo = MsgBoxResult.Yes Then
                                Call EditMessage(True)
                            End If

                            Return False
                        End If
                    Else
                        If oProjectSettings.SelectedGroupsList.Count = 0 Then
                            Dim ResponseYesOrNo As MsgBoxResult = MsgBox("The " & oProjectSettings.ProjectName _
                                & " project doesn't have any groups configured to post to." & vbNewLine _
                                & "Would you like to add some groups now?", MsgBoxStyle.YesNo)
                            If ResponseYesOrNo = MsgBoxResult.Yes Then
                                Call EditProject(True)
                            End If

                            Return False
                        End If
                    End If
                Next
            Case SendMethod.SEND_CHECKED_MESSAGES

                'Make sure that at least one group is configured to post to for checked messages
                For i = 0 To oMessageSettings.Count - 1
                        If oMessageSettings(i).UseCustomGroupList = True Then
                            If oMessageSettings(i).SelectedGroupsList.Count = 0 Then
                                Dim ResponseYesOrNo As MsgBoxResult = MsgBox("The " & oMessageSettings(i).MessageName _
                                    & " message doesn't have any groups configured to post to." & vbNewLine _
                                    & "Would you like to add some groups now?", MsgBoxStyle.YesNo)
                                If ResponseYesOrNo = MsgBoxResult.Yes Then
                                    Call EditMessage(True)
                                End If

                                Return False
                            End If
                        Else
                            If oProjectSettings.SelectedGroupsList.Count = 0 Then
                                Dim ResponseYesOrNo As MsgBoxResult = MsgBox("The " & oProjectSettings.ProjectName _
                                    & " project doesn't have any groups configured to post to." & vbNewLine _
                                    & "Would you like to add some groups now?", MsgBoxStyle.YesNo)
                                If ResponseYesOrNo = MsgBoxResult.Yes Then
                                    Call EditProject(True)
                                End If

                                Return False
                            End If
                        End If
                Next

            Case SendMethod.SEND_SELECTED_MESSAGE

                'Make sure that at least one group is configured to post to for the selected message
                If oMessageSettings(0).UseCustomGroupList = True Then
                    If oMessageSettings(0).SelectedGroupsList.Count = 0 Then
                        Dim ResponseYesOrNo As MsgBoxResult = MsgBox("The " & oMessageSettings(0).MessageName _
                            & " message doesn't have any groups configured to post to." & vbNewLine _
                            & "Would you like to add some groups now?", MsgBoxStyle.YesNo)
                        If ResponseYesOrNo = MsgBoxResult.Yes Then
                            Call EditMessage(True)
                        End If

                        Return False
                    End If
                Else
                    If oProjectSettings.SelectedGroupsList.Count = 0 Then
                        Dim ResponseYesOrNo As MsgBoxResult = MsgBox("The " & oProjectSettings.ProjectName _
                            & " project doesn't have any groups configured to post to." & vbNewLine _
                            & "Would you like to add some groups now?", MsgBoxStyle.YesNo)
                        If ResponseYesOrNo = MsgBoxResult.Yes Then
                            Call EditProject(True)
                        End If

                        Return False
                    End If
                End If

        End Select

        ' Reached only when every check above passed.
        Return True

    End Function

	''' <summary>
	''' Once everthing is ready, starts posting all the messages.
	''' </summary>
	Private Sub StartPosting()
		'When we stop during a post session then we need to restart the post session
		'but without reloading all the messages. This is handled here.
		If PostingPaused Then
			' Resume path: messages, cursors and encoded attachments are kept from the stopped
			' session and validation is skipped. Posting reconnects and carries on from the
			' current message.
			AddToLog("Restarting Posting...")
			PostingPaused = False
			StartReallyPosting()
			Exit Sub
		End If

		PostingPaused = False
		' Settings are loaded before validation because ValidateConfig reads oMessageSettings and
		' oProjectSettings for its group checks.
		LoadMessageForPosting()
		StopPosting = False

		If Not ValidateConfig() Then
			' Re-enables Start and resets the status, so the user can correct the setup and try
			' again.
			Call ResetFormControls()
			Exit Sub
		End If

		' Switches to the progress view and leaves Stop as the only posting action available
		' during the session.
		tabMain.SelectedTabPageIndex = 2
		NavBarControl1.Groups(0).SelectedLinkIndex = 1
		lblNavLocation.Text = "Sending Progress"
		tbStop.Enabled = True
		tbStartPost.Enabled = False
		' Lets the form repaint before the attachment loading that follows, which runs on this
		' same thread.
		System.Windows.Forms.Application.DoEvents()

		AddToLog("Posting Session Started...")
		' No connection is opened here; the session carries on through LoadyEncodedAttachments.
		LoadyEncodedAttachments()
	End Sub

	''' <summary>
	''' Loads the news server settings and connects to start the posting session
	''' </summary>
	Private Sub StartReallyPosting()
		Dim iNewsServerIndex As Integer
		On Error Resume Next

		' The server comes from the same place as the group list. A message with its own group
		' list carries its own server index; otherwise the project's server is used.
		If oMessageSettings(miMessageIndex).UseCustomGroupList = True Then
			iNewsServerIndex = oMessageSettings(miMessageIndex).NewsServerIndex
		Else
			iNewsServerIndex = oProjectSettings.NewsServerIndex
		End If

		' LoadSettings fills in the server values that ConnectToNewsServer reads below.
		Call LoadSettings(iNewsServerIndex)

		tabMain.SelectedTabPageIndex = 1

		Call ConnectToNewsServer()

	End Sub

	''' <summary>
	''' Connects to the news server.
	''' </summary>
	Private Sub ConnectToNewsServer()
		'This is called to reset
		'When multiple news servers are used
		If oNNTP.Connected = True Then
			' When still connected, the call only disconnects and returns without opening a new
			' connection, so a later call is needed to actually connect.
			Call StopNNTP()
			mbConnectedToServer = False
			Exit Sub

		End If

		tbStartPost.Enabled = False

		' A fresh component is created for each connection. Because oNNTP is declared WithEvents,
		' assigning it moves the Handles event wiring to the new instance.
		oNNTP = New Nntp
		mlngListProgressCount = 1

		sbStatus.Caption = "Connecting to: " & NewsServerAddress
		CrossThreadAddToLog("Connecting to: " & NewsServerAddress)

		' Starts the timeout watchdog, which counts ticks until tmrConnectStatus sees the
		' connection up or the attempt is abandoned.
		tmrTimeOut.Enabled = True

		Call ApplyNewsServerSettings()

		' A connect error resets the form and stops the watchdog, so no second "couldn't establish
		' connection" message follows.
		Try
			'Start connecting...
			oNNTP.Connect()
		Catch
			Dim strErrDesc As String
			strErrDesc = Err.Description
			Call ResetFormControls()
			tmrTimeOut.Enabled = False
			MsgBox(strErrDesc, MsgBoxStyle.Critical, "Error Connecting To News Server")
			Exit Sub
		End Try

		' Success is detected by polling rather than by Connect returning; tmrConnectStatus starts
		' posting once Connected is True.
		tmrConnectStatus.Enabled = True

	End Sub

	''' <summary>
	''' Gives oNNTP the firewall, server and login values that LoadSettings loaded.
	''' </summary>
	Private Sub ApplyNewsServerSettings()
		oNNTP.Firewall.FirewallType = FirewallType
		oNNTP.Firewall.Host = FirewallHost
		oNNTP.Firewall.User = FirewallUsername
		oNNTP.Firewall.Password = FirewallPassword
		oNNTP.Firewall.Port = FirewallPort

		oNNTP.Timeout = TimeOut
		oNNTP.NewsPort = Port
		oNNTP.NewsServer = NewsServerAddress

		oNNTP.Config("InBufferSize=100")

		' Credentials are cleared explicitly when authentication is off, so values from an earlier
		' server are not sent.
		If UseAuthentication = True Then
			oNNTP.User = UserName
			oNNTP.Password = PassWord
		Else
			oNNTP.User = ""
			oNNTP.Password = ""
		End If
	End Sub

	''' <summary>
	''' Loads in the settings file and gets all the signature files
	''' </summary>
	Private Sub LoadSignatureFiles()
		Dim iNodeIndex As Short
		Dim strSignature As String

		On Error Resume Next

		' Replaces each message's SignatureFile path with that file's text. A missing or empty
		' file leaves the path as it was, so afterwards the field holds either signature text or
		' the original path.
		For iNodeIndex = 0 To oMessageSettings.Count - 1
			If oMessageSettings(iNodeIndex).SignatureFile.Length > 0 Then
				strSignature = TextFileToString(oMessageSettings(iNodeIndex).SignatureFile)
				If strSignature <> "" Then
					oMessageSettings(iNodeIndex).SignatureFile = strSignature
				End If
			End If
		Next iNodeIndex

	End Sub

	Private Function TextFileToString(ByVal FileName As String) As String
		Dim oFile As IO.StreamReader
		Dim strHtmlText As String = ""
		On Error Resume Next

		'If the file doesn't exist then exit the sub
		If File.Exists(FileName) = False Then
			' A missing file gives an empty string, which LoadSignatureFiles treats as "keep the
			' path".
			Return ""
		End If

		' The False argument turns off byte order mark detection. ReadToEnd consumes the whole
		' file, so the loop body runs at most once.
		oFile = New IO.StreamReader(FileName, False)
		While oFile.Peek <> -1
			strHtmlText = oFile.ReadToEnd
		End While

		oFile.Close()

		Return strHtmlText

	End Function

	''' <summary>
	''' First loads in the project settings and all the settings info for all the messages
	''' that are going to be posted. Then loads in the signature files that
	''' are used in the messages.
	''' </summary>
	Private Sub LoadMessageForPosting()
		Dim iCount As Short
		Dim strNodeText As String
		Dim strProjectFile As String
		Dim strFileName As String

		On Error Resume Next

		'Get the current project
		strNodeText = ProjectsDisplay1.lvProjects.Items(ProjectListViewIndex).Text
		' Project and message settings live in .ini files in the application folder, named after
		' the text of their list item.
		strProjectFile = Application.StartupPath & "\" & strNodeText & ".ini"

		' If the project file is missing, oProjectSettings keeps whatever it held before.
		If File.Exists(strProjectFile) = True Then
			oProjectSettings = frmProjectSettings.DeserializeSettings(strProjectFile)
		End If

		'Clear all the old messages
		oMessageSettings.Clear()

		Dim oTempMessageItem, oTempMessageItemSelected, oSingleMessage As MessageSettings

		' Messages whose file is missing are skipped silently. oMessageSettings can therefore hold
		' fewer entries than the list shows, and its order follows the list order.
		Select Case SendingMethod

				'Send all the messages in the project
			Case SendMethod.SEND_ALL_MESSAGES
				'Get all the messages
				For iCount = 0 To MessageDisplay1.lvMessages.Items.Count - 1
					strNodeText = Trim(MessageDisplay1.lvMessages.Items(iCount).Text)
					strFileName = Application.StartupPath & "\" & strNodeText & ".ini"

					If File.Exists(strFileName) = True Then
						oTempMessageItem = New MessageSettings
						' The New instance is replaced straight away by the deserialized object.
						oTempMessageItem = ProjectSerializer.Deserialize(strFileName)
						oMessageSettings.Add(oTempMessageItem)
					End If
				Next


				'Send all the checked messages in the project
			Case SendMethod.SEND_CHECKED_MESSAGES
				For iCount = 0 To MessageDisplay1.lvMessages.Items.Count - 1
					strNodeText = Trim(MessageDisplay1.lvMessages.Items(iCount).Text)
					strFileName = Application.StartupPath & "\" & strNodeText & ".ini"
					If File.Exists(strFileName) = True Then
						If MessageDisplay1.lvMessages.Items(iCount).Checked = True Then
							oTempMessageItemSelected = New MessageSettings
							oTempMessageItemSelected = ProjectSerializer.Deserialize(strFileName)
							oMessageSettings.Add(oTempMessageItemSelected)
						End If
					End If
				Next

				'Send the selected messages in the project
			Case SendMethod.SEND_SELECTED_MESSAGE
				strNodeText = Trim(MessageDisplay1.lvMessages.Items(MessageListViewIndex).Text)
				strFileName = Application.StartupPath & "\" & strNodeText & ".ini"

				If File.Exists(strFileName) = True Then
					oSingleMessage = New MessageSettings
					oSingleMessage = ProjectSerializer.Deserialize(strFileName)
					oMessageSettings.Add(oSingleMessage)
				End If

		End Select

		' Signatures are read last because they depend on the SignatureFile paths just loaded.
		Call LoadSignatureFiles()

	End Sub

	Private Sub tmrTimeOut_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTimeOut.Tick
		On Error Resume Next

		' Each tick adds one. At the eleventh tick (11 > 10), all three connection timers are
		' stopped and the counter returns to zero for the next attempt.
		miServerConnectTO = miServerConnectTO + 1

		If miServerConnectTO > 10 Then
			tmrTimeOut.Enabled = False
			tmrReConnectStatus.Enabled = False
			tmrConnectStatus.Enabled = False
			MsgBox("Couldn't establish connection with server!", MsgBoxStyle.Information)
			Call ResetFormControls()
			miServerConnectTO = 0
		End If

	End Sub

	Private Sub ResetFormControls()
		On Error Resume Next

		' Start stays disabled once a session has run to the end. After a stop, a failed connect
		' or a failed validation, it is enabled again.
		If FinishedPosting = True Then
			tbStartPost.Enabled = False
		Else
			tbStartPost.Enabled = True
		End If

		sbStatus.Caption = "Disconnected..."
		tbStop.Enabled = False
		tbRefresh.Enabled = True
	End Sub

	Private Sub tmrConnectStatus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrConnectStatus.Tick
		On Error Resume Next

		' Polls until the component reports a connection. It then stops both the polling timer and
		' the timeout timer before the first post, so neither fires during posting.
		If oNNTP.Connected = True Then
			sbStatus.Caption = "Connected to: " & NewsServerAddress
			CrossThreadAddToLog("Connected to: " & NewsServerAddress)
			tbStop.Enabled = True
			tmrConnectStatus.Enabled = False
			tmrTimeOut.Enabled = False
			miServerConnectTO = 0
			Call PostArticle()

		End If

	End Sub

	Private Sub StopNNTP()
		On Error Resume Next

		' Interrupt ends any operation in progress before Disconnect closes the session; errors
		' from either call are ignored.
		oNNTP.Interrupt()
		oNNTP.Disconnect()
		mlngListProgressCount = 0
		Call ResetFormControls()

	End Sub

	Private Sub tbStop_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbStop.ItemClick
		'When we stop during a post session then we need to restart the post session
		'but without reloading all the messages. This is handled here. The post session
		'will be reinitialized the next time tbStartPost_Click event is run.
		PostingPaused = True

		On Error Resume Next

		AddToLog("Stopped Posting...")

		'When looking for encoded stuff then this loop the end 
		'until encoder has completed.
		If LoadedEncodedAttachments = True Then
			tmrDisconnect.Enabled = True
			Call ResetFormControls()
			Exit Sub
		End If

		' Outside the encoding phase nothing is disconnected here; only the flag and the buttons
		' change, and the cursors keep their place.
		StopPosting = True
		tbStop.Enabled = False
		tbStartPost.Enabled = True
	End Sub

	''' <summary>
	''' Posts one article at the current cursors: the group, the subject from the subject list with
	''' the project's random characters, the sender, the headers, the body by the message's format
	''' with its signature, and this post's attachments or yEnc parts. A success is logged by
	''' oNNTP_OnEndTransfer, which moves on to the next post; a post that fails before its transfer
	''' ends is logged as failed here and posting goes on with the next.
	''' </summary>
	Private Sub PostArticle()
		Dim oMessage As MessageSettings = oMessageSettings(miMessageIndex)
		Dim iPostCountBefore As Integer = PostCount
		Dim strText, strYencParts As String
		Dim oFiles As New List(Of String)
		Dim i As Integer

		Try
			CurrentSubject = GetRandomChars(oProjectSettings.RandomCharsPrependSubject, oProjectSettings.RandomCharsSubjectType) _
				& oMessage.SubjectList(miSubjectListIndex) & GetRandomChars(oProjectSettings.RandomCharsAppendSubject, oProjectSettings.RandomCharsSubjectType)
			oNNTP.ArticleSubject = CurrentSubject

			If oMessage.UseCustomGroupList = True Then
				oNNTP.CurrentGroup = oMessage.SelectedGroupsList(miGroupIndex)
			Else
				oNNTP.CurrentGroup = oProjectSettings.SelectedGroupsList(miGroupIndex)
			End If

			AddToLog("Posting """ & CurrentSubject & """ to " & oNNTP.CurrentGroup)
			' Stopped while connecting or meanwhile (AddToLog lets the form take clicks): drop the
			' connection before any cursor moves; Send posts this article then.
			If PostingPaused Then tmrDisconnect.Enabled = True : Exit Sub

			' Custom senders are used in turn, one per post.
			If oMessage.UseCustomeSendersList = True AndAlso oMessage.SendersList.Count > 0 Then
				oNNTP.ArticleFrom = oMessage.SendersList(miCustomSendersListIndex Mod oMessage.SendersList.Count)
				miCustomSendersListIndex = (miCustomSendersListIndex + 1) Mod oMessage.SendersList.Count
			Else
				oNNTP.ArticleFrom = oProjectSettings.FromName & " <" & oProjectSettings.FromEmail & ">"
			End If

			oNNTP.OtherHeaders = ""
			If oProjectSettings.Organization <> "" Then oNNTP.OtherHeaders &= "Organization: " & oProjectSettings.Organization & vbCrLf
			If oProjectSettings.ReplyToEmail <> "" Then oNNTP.OtherHeaders &= "Reply-To: " & oProjectSettings.ReplyToEmail & vbCrLf
			If oProjectSettings.Xposter <> "" Then oNNTP.OtherHeaders &= "X-Poster: " & oProjectSettings.Xposter & vbCrLf
			If oMessage.OptionalHeaders.Trim <> "" Then oNNTP.OtherHeaders &= oMessage.OptionalHeaders.Trim & vbCrLf

			strText = oMessage.TextMessage
			If oMessage.SignatureFile <> "" Then strText = strText & vbCrLf & vbCrLf & oMessage.SignatureFile
			strText = strText & GetRandomChars(oProjectSettings.RandomCharsAppendMessage, oProjectSettings.RandomCharsMessageType)

			' This post's attachments: all of them, or the next ones in turn, moving the cursors the
			' way GetPostCount counts them. With yEnc, the next encoded parts go in the body instead.
			strYencParts = ""
			If oMessage.Attachments.Count > 0 Then
				If oMessage.SendAllAttachmentsWithEachPost Then
					For i = 0 To oMessage.Attachments.Count - 1
						If oMessage.yEncodeAttachments Then
							For Each strPart As String In oMessage.yEncodedAttachments(i)
								strYencParts &= strPart
							Next
						ElseIf IO.File.Exists(oMessage.Attachments(i)) Then
							oFiles.Add(oMessage.Attachments(i))
						End If
					Next
				Else
					For i = miAttachmentIndex To miAttachmentIndex + oMessage.NumberOfAttachmentsWithEachPost - 1
						If IO.File.Exists(oMessage.Attachments(miAttachmentIndex)) Then
							If oMessage.yEncodeAttachments Then
								' A file that failed to encode has no parts: the post goes without them.
								If oMessage.yEncodedAttachments(miAttachmentIndex).Count > 0 Then strYencParts &= CStr(oMessage.yEncodedAttachments(miAttachmentIndex)(miYencAttachmentIndex))
								If miYencAttachmentIndex >= oMessage.yEncodedAttachments(miAttachmentIndex).Count - 1 Then
									miAttachmentIndex += 1
									miYencAttachmentIndex = 0
								Else
									miYencAttachmentIndex += 1
								End If
							Else
								oFiles.Add(oMessage.Attachments(miAttachmentIndex))
								miAttachmentIndex += 1
							End If
						Else
							miAttachmentIndex += 1
						End If
						If miAttachmentIndex >= oMessage.Attachments.Count Then Exit For
					Next
				End If
			End If

			If oMessage.MessageFormat = MessageSettings.Message_Format.TEXT And oFiles.Count = 0 Then
				oNNTP.ArticleText = strText & vbCrLf & strYencParts
			Else
				' A MIME article: text and/or HTML (multipart/alternative when both and nothing else),
				' the yEnc parts byte for byte, then the attached files.
				Mime1.ResetData()
				If oMessage.MessageFormat <> MessageSettings.Message_Format.HTML Then
					Mime1.Parts.Add(New MIMEPart With {.DecodedString = strText, .ContentType = "text/plain"})
				End If
				If oMessage.MessageFormat <> MessageSettings.Message_Format.TEXT Then
					Mime1.Parts.Add(New MIMEPart With {.DecodedString = oMessage.HtmlMessage, .ContentType = "text/html"})
				End If
				If strYencParts <> "" Then
					Mime1.Parts.Add(New MIMEPart With {.DecodedStringB = Encoding.GetEncoding(28591).GetBytes(strYencParts), .ContentType = "text/plain", .Encoding = MIMEPartEncodings.pe8Bit})
				End If
				For Each strFile As String In oFiles
					Mime1.Parts.Add(New MIMEPart With {.DecodedFile = strFile})
				Next
				If Mime1.Parts.Count = 2 And oMessage.MessageFormat = MessageSettings.Message_Format.HTML_AND_TEXT Then
					Mime1.ContentType = "multipart/alternative"
				End If
				Mime1.EncodeToString()
				oNNTP.OtherHeaders &= Mime1.MessageHeadersString
				oNNTP.ArticleText = Mime1.Message
			End If

			oNNTP.PostArticle()
		Catch ex As Exception
			' A refusal after the transfer was already logged by OnEndTransfer and OnPITrail.
			If PostCount = iPostCountBefore Then
				AddToLog("Post failed: " & ex.Message)
				Call AddToPostLog(False, ex.Message)
				Call GotoNextPost()
			End If
		End Try
	End Sub

	''' <summary>
	''' Count random characters of the project's chosen kind, for subjects and message ends.
	''' </summary>
	Private Function GetRandomChars(ByVal Count As Integer, ByVal CharsType As ProjectSettings.RandomCharsType) As String
		If Count <= 0 Then Return ""
		If CharsType = ProjectSettings.RandomCharsType.NUMBERS Then
			Return GeneratePassword(PassWordType.NUMBERS_ONLY, Count)
		End If
		Return GeneratePassword(PassWordType.CHARS_ONLY, Count)
	End Function

	''' <summary>
	''' Posts the next article, or hands over to tmrDisconnect (disconnect after each post, or a
	''' paused session) or to tmrDelayBetweenPosts (a delay between posts).
	''' </summary>
	Private Sub tmrPostArticle_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPostArticle.Tick
		tmrPostArticle.Enabled = False
		If PostingPaused Or oProjectSettings.DisconnectAfterEachPost Then
			tmrDisconnect.Enabled = True
		ElseIf oProjectSettings.DelayBeftweenPosts > 0 Then
			miDelayBetweenPostsCounter = 0
			tmrDelayBetweenPosts.Enabled = True
		Else
			Call PostArticle()
		End If
	End Sub

	''' <summary>
	''' Ticks every second until the project's delay between posts (in milliseconds) has passed,
	''' then posts on the open connection, or reconnects after a disconnect or a server switch.
	''' </summary>
	Private Sub tmrDelayBetweenPosts_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDelayBetweenPosts.Tick
		miDelayBetweenPostsCounter += 1
		If miDelayBetweenPostsCounter * tmrDelayBetweenPosts.Interval < oProjectSettings.DelayBeftweenPosts Then Exit Sub
		tmrDelayBetweenPosts.Enabled = False
		miDelayBetweenPostsCounter = 0
		If PostingPaused Then tmrDisconnect.Enabled = True : Exit Sub
		If oNNTP.Connected And Not ConnectToDifferentNewsServer Then
			Call PostArticle()
		Else
			ConnectToDifferentNewsServer = False
			Call ReconnectToNewsServer()
		End If
	End Sub

	' Failed reconnect attempts in a row, against Settings' MaxAttempts.
	Private miReconnectAttempts As Short

	''' <summary>
	''' Connects again within a session, to the server loaded by LoadSettings, and goes on posting
	''' once tmrReConnectStatus sees the connection. With auto-reconnect on, a failed attempt is
	''' tried again after MinBetweenAttempts minutes, up to MaxAttempts times; otherwise the error
	''' ends the session as a failed first connect does.
	''' </summary>
	Private Sub ReconnectToNewsServer()
		If PostingPaused Then Exit Sub
		sbStatus.Caption = "Connecting to: " & NewsServerAddress
		AddToLog("Connecting to: " & NewsServerAddress)
		Call ApplyNewsServerSettings()
		Try
			oNNTP.Connect()
			miReconnectAttempts = 0
			tmrReConnectStatus.Interval = 500
		Catch ex As Exception
			miReconnectAttempts += 1
			If Not UseAutoReconnect Or miReconnectAttempts > MaxAttempts Then
				miReconnectAttempts = 0
				Call ResetFormControls()
				MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Connecting To News Server")
				Exit Sub
			End If
			AddToLog("Reconnect attempt " & miReconnectAttempts & " of " & MaxAttempts & " failed: " & ex.Message)
			tmrReConnectStatus.Interval = MinBetweenAttempts * 60000
		End Try
		tmrReConnectStatus.Enabled = True
	End Sub

	''' <summary>
	''' Goes on posting once the reconnect is up, or tries to connect again when it is not.
	''' </summary>
	Private Sub tmrReConnectStatus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrReConnectStatus.Tick
		tmrReConnectStatus.Enabled = False
		If oNNTP.Connected Then
			sbStatus.Caption = "Connected to: " & NewsServerAddress
			AddToLog("Connected to: " & NewsServerAddress)
			Call PostArticle()
		Else
			Call ReconnectToNewsServer()
		End If
	End Sub

#Region "NNTP Events "

	Private Sub oNNTP_OnEndTransfer(ByVal sender As Object, ByVal e As NntpEndTransferEventArgs) Handles oNNTP.OnEndTransfer
		' Runs once per finished article. It logs the post as successful and advances the cursor
		' before counting, so the limit check below already includes this post.
		Call AddToPostLog(True)
		Call GotoNextPost()

		On Error Resume Next
		PostCount = PostCount + 1
		sbPostCount.Caption = "Posted: " & PostCount.ToString & " Of " & TotalPostCount.ToString

		' The / operator divides as Double before the conversion to Integer rounds the result.
		' Example: 3 of 8 posts gives 0.375 * 100 = 37.5, which becomes 38.
		Dim iPercent As Integer = (PostCount / TotalPostCount) * 100
		sbProgressBar1.EditValue = iPercent

		' Unregistered limit: after the fifth finished transfer, the session is paused, every
		' start button is disabled and the connection is dropped through tmrDisconnect. The pause
		' also makes later AddToPostLog and GotoNextPost calls return early.
		If PostCount >= 5 Then
			If gbRegStatus = False Then
				PostingPaused = True
				Call ResetFormControls()
				tbSendAll.Enabled = False
				tbRefresh.Enabled = False
				tbStartPost.Enabled = False
				tmrDisconnect.Enabled = True
				MsgBox("You can only post 5 messages in the unregistered version!", MsgBoxStyle.Information)
			End If
		End If

	End Sub

	Private Sub oNNTP_OnError(ByVal sender As Object, ByVal e As NntpErrorEventArgs) Handles oNNTP.OnError
	End Sub

	Private Sub oNNTP_OnPITrail(ByVal sender As Object, ByVal e As NntpPITrailEventArgs) Handles oNNTP.OnPITrail
		On Error Resume Next

		' Direction 0 is text sent by the client and 1 is text received from the server. Both go
		' to the on-screen log and, with a timestamp, to ServerLogs.
		Select Case e.Direction
			Case 0
				txtServerLogs.txtTextMessage.Text = txtServerLogs.txtTextMessage.Text & "Client:  " & e.Message & vbNewLine
				ServerLogs = ServerLogs & "(" & GetTimeStamp() & ") " & "Client: " & e.Message & vbCrLf

			Case 1
				txtServerLogs.txtTextMessage.Text = txtServerLogs.txtTextMessage.Text & "Server:  " & e.Message & vbNewLine
				ServerLogs = ServerLogs & "(" & GetTimeStamp() & ") " & "Server: " & e.Message & vbCrLf

				'441 Article posting failed!
				'Response: 441 502 Permission denied.
				If e.Message.StartsWith("441") Then
					' A 441 reply marks the most recently added row of the progress list as failed
					' with state image 1, replacing its status text with the server reply.
					lvPostProgress.Nodes(lvPostProgress.Nodes.Count - 1).Item("PostedOK") = "Failed: " & e.Message
					lvPostProgress.Nodes(lvPostProgress.Nodes.Count - 1).StateImageIndex = 1
				End If
		End Select

	End Sub

	Private Sub oNNTP_OnTransfer(ByVal sender As Object, ByVal e As NntpTransferEventArgs) Handles oNNTP.OnTransfer

	End Sub

#End Region

#Region "Logs and Stuff"

	''' <summary>
	''' Adds to the statistics list.
	''' </summary>
	Private Sub AddToPostLog(ByVal PostedOK As Boolean, Optional ByVal PostErrorDesc As String = "")

		' Six columns, indices 0 to 5: status, group, time, project, message and subject, in the
		' order AddToPostProgressList receives them.
		Dim liNewItem(5) As Object
		Dim strGroupName As String

		'If they connected to a different news server to post
		'The queue to the statistics list will take care of that
		'message
		If PostingPaused = True Then
			' Transfers that end while paused add no row.
			Exit Sub
		End If

		On Error Resume Next

		' The group name is read from the same list GotoNextPost walks, so it must be read before
		' the cursor advances; OnEndTransfer calls this method first for that reason.
		If oMessageSettings(miMessageIndex).UseCustomGroupList = True Then
			strGroupName = oMessageSettings(miMessageIndex).SelectedGroupsList(miGroupIndex)
		Else
			strGroupName = oProjectSettings.SelectedGroupsList(miGroupIndex)
		End If

		If PostedOK = True Then
			liNewItem(0) = "Posted OK"
		Else
			liNewItem(0) = "Failed: " & PostErrorDesc
		End If

		'Group Name
		liNewItem(1) = strGroupName

		'Time
		liNewItem(2) = Now.ToLongDateString & " " & Now.ToLongTimeString

		'Project Name
		liNewItem(3) = oProjectSettings.ProjectName

		'Message Name
		liNewItem(4) = oMessageSettings(miMessageIndex).MessageName

		'Subject
		liNewItem(5) = CurrentSubject

		Call AddToPostProgressList(liNewItem, PostedOK)

	End Sub

	Private Sub GotoNextPost()
		' Any error simply ends the call, leaving tmrPostArticle off, so no further post is
		' scheduled.
		On Error GoTo ErrorHandler

		'Prevents a what might be a previous transfer from posting messages
		'If They connected to a different news server to post
		'The queue to the statistics list will take care of that
		'message
		If PostingPaused = True Then
			Exit Sub
		End If

		'Post this message multiple times!
		If oMessageSettings(miMessageIndex).PostMessageXNumberOfTimes > 1 Then
			miPostThisMessageXTimesCounter = miPostThisMessageXTimesCounter + 1

			If oMessageSettings(miMessageIndex).PostMessageXNumberOfTimes > miPostThisMessageXTimesCounter Then
				tmrPostArticle.Enabled = True
				Exit Sub
			Else
				miPostThisMessageXTimesCounter = 0
			End If
		End If


		'Send the same message with 1 attachment to multiple newsgroups
		If oMessageSettings(miMessageIndex).Attachments.Count > 0 Then
			'Send all attachments at once
			If oMessageSettings(miMessageIndex).SendAllAttachmentsWithEachPost = True Then
				miGroupIndex = miGroupIndex + 1

				'Send one attachment at a time.
			Else
				If miAttachmentIndex >= oMessageSettings(miMessageIndex).Attachments.Count Then
					miAttachmentIndex = 0
					miGroupIndex = miGroupIndex + 1
				End If
			End If
		Else
			miGroupIndex = miGroupIndex + 1
		End If

		' Past the last group, the session moves to the next message, resets the cursors and loads
		' that message's server settings. It then hands over to tmrDisconnect instead of posting
		' here, even when the next message uses the same server.
		If oMessageSettings(miMessageIndex).UseCustomGroupList = True Then
			If miGroupIndex > oMessageSettings(miMessageIndex).SelectedGroupsList.Count - 1 Then

				'Go to the next message
				miMessageIndex = miMessageIndex + 1

				'End of posting
				If miMessageIndex > oMessageSettings.Count - 1 Then
					' Running past the last message ends the session.
					Call ShowFinishedPostingMessage()
					Exit Sub
				End If

				miAttachmentIndex = 0
				miGroupIndex = 0
				miYencodingPartIndex = 0
				miSubjectListIndex = 0

				Call LoadSettings(oMessageSettings(miMessageIndex).NewsServerIndex)

				ConnectToDifferentNewsServer = True
				tmrDisconnect.Enabled = True

				Exit Sub
			End If
		Else
			If miGroupIndex > oProjectSettings.SelectedGroupsList.Count - 1 Then

				'Go to the next message
				miMessageIndex = miMessageIndex + 1

				'End of posting
				If miMessageIndex > oMessageSettings.Count - 1 Then
					Call ShowFinishedPostingMessage()
					Exit Sub
				End If

				miAttachmentIndex = 0
				miGroupIndex = 0
				miYencodingPartIndex = 0
				miSubjectListIndex = 0

				Call LoadSettings(oProjectSettings.NewsServerIndex)

				ConnectToDifferentNewsServer = True
				tmrDisconnect.Enabled = True

				Exit Sub

			End If
		End If


		'Move on to the next subject in the list
		If miSubjectListIndex < oMessageSettings(miMessageIndex).SubjectList.Count - 1 Then
			miSubjectListIndex = miSubjectListIndex + 1
		Else
			miSubjectListIndex = 0
		End If

		' The next post is scheduled through the timer rather than called directly, so this event
		' handler returns first.
		tmrPostArticle.Enabled = True

		Exit Sub
ErrorHandler:

	End Sub

	''' <summary>
	''' Displays a message when the posting session is complete
	''' </summary>
	Private Sub ShowFinishedPostingMessage()
		On Error Resume Next

		' Set first so that ResetFormControls leaves Start disabled. The disconnect timer starts
		' before the blocking message box, and the logs are saved only after the user dismisses
		' it.
		FinishedPosting = True
		tmrDisconnect.Enabled = True
		Call AddFinishedTimeStampToMessageList()
		AddToLog("Disconnecting from: " & NewsServerAddress)
		PlayFinishedWav()
		MsgBox("Finished posting mesages!", MsgBoxStyle.Exclamation)
		ResetFormControls()
		Application.DoEvents()

		Call SaveLogs()

	End Sub

	''' <summary>
	''' Writes the session's finish time into the Last Run column and the LastRunTime of each
	''' message that was posted, so the project list keeps it at close.
	''' </summary>
	Private Sub AddFinishedTimeStampToMessageList()
		On Error Resume Next
		Dim strFinished As String = GetTimeStamp()
		Dim i As Integer
		For Each oPosted As MessageSettings In oMessageSettings
			For i = 0 To oProjects.Projects(ProjectListViewIndex).Messages.Count - 1
				If Trim(oProjects.Projects(ProjectListViewIndex).Messages(i).MessageName) = Trim(oPosted.MessageName) Then
					oProjects.Projects(ProjectListViewIndex).Messages(i).LastRunTime = strFinished
					MessageDisplay1.lvMessages.Items(i).SubItems(3).Text = strFinished
				End If
			Next
		Next
	End Sub

	''' <summary>
	''' No .wav ships with the program, so the end of a session beeps.
	''' </summary>
	Private Sub PlayFinishedWav()
		On Error Resume Next
		Beep()
	End Sub

#End Region
#End Region

End Class
