' Sends in-memory projects and messages to the local news server through the main window's toolbar
' and checks what the session leaves behind. Each test builds ProjectSettings and MessageSettings,
' hands them to PostingSession, which writes the program's files and opens frmMain, and clicks one
' of the send buttons. The results are read three ways: the articles fetched back from the server
' by the tag in their subject, the progress rows as "status|group|subject", and the log and
' status-bar texts. Temporary files the tests create themselves are deleted after the session is
' disposed.
Imports System.Linq
Imports Post_Assistant

' Posting (toolbar Send) against the local news server: what reaches the server, the progress
' list, the logs, and the session's ends (finished, unregistered pause, refused post, no server).
Public Class PostingTests

    ''' <summary>
    ''' Header fields are fixed so the first test can compare each header with its value; the groups
    ''' keep the order given.
    ''' </summary>
    Private Shared Function Project(ParamArray groups() As String) As ProjectSettings
        Return New ProjectSettings With {.FromName = "Poster", .FromEmail = "poster@example.com", .Organization = "Org",
            .ReplyToEmail = "reply@example.com", .Xposter = "X Poster", .SelectedGroupsList = groups.ToList()}
    End Function

    ''' <summary>
    ''' The tag follows each subject after one space, so "First" becomes "First &lt;tag&gt;", which
    ''' is how Articles finds the posts and what the Subject checks must include.
    ''' </summary>
    Private Shared Function Message(tag As String, ParamArray subjects() As String) As MessageSettings
        Return New MessageSettings With {.SubjectList = subjects.Select(Function(s) s & " " & tag).ToList(), .TextMessage = "Hello from the test"}
    End Function

    <Fact>
    Public Sub SendAllPostsEachSubjectToEachGroupWithTheHeaders()
        ' A new Guid per test keeps articles from other tests and runs out of every lookup.
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim m As MessageSettings = Message(tag, "First", "Second")
        m.OptionalHeaders = "X-Test-Run: yes"
        Dim p As ProjectSettings = Project("local.test", "local.general")
        ' The three appended characters are checked as digits.
        p.RandomCharsAppendSubject = 3
        ' Four characters are appended at the end of the body, which the body pattern expects as
        ' digits after the text.
        p.RandomCharsAppendMessage = 4
        Using s As New PostingSession(p, {m}, tag)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitForFinish()

            ' Each subject goes to one group here: First to local.test and Second to
            ' local.general, two posts in all.
            Dim a As String = s.Articles("local.test").Single()
            Assert.Matches("^First " & tag & "[0-9]{3}$", PostingSession.Header(a, "Subject"))
            Assert.Equal("Poster <poster@example.com>", PostingSession.Header(a, "From"))
            Assert.Equal("local.test", PostingSession.Header(a, "Newsgroups"))
            Assert.Equal("Org", PostingSession.Header(a, "Organization"))
            Assert.Equal("reply@example.com", PostingSession.Header(a, "Reply-To"))
            Assert.Equal("X Poster", PostingSession.Header(a, "X-Poster"))
            Assert.Equal("yes", PostingSession.Header(a, "X-Test-Run"))
            ' The blank line between headers and body comes first, and the body ends with the text
            ' and its four digits.
            Assert.Matches(vbCrLf & vbCrLf & "Hello from the test[0-9]{4}$", a)
            Assert.Matches("^Second " & tag & "[0-9]{3}$", PostingSession.Header(s.Articles("local.general").Single(), "Subject"))

            ' The progress rows follow the posting order, first subject to first group.
            Assert.Matches("^Posted OK\|local.test\|First " & tag & "[0-9]{3}$", s.Progress()(0))
            Assert.Matches("^Posted OK\|local.general\|Second " & tag & "[0-9]{3}$", s.Progress()(1))
            Assert.Contains("Posting Session Started...", s.Main.txtLogs.txtTextMessage.Text)
            ' The server log records both sides of the exchange, the client's commands and the
            ' server's replies.
            Assert.Contains("Client:  POST", s.Main.txtServerLogs.txtTextMessage.Text)
            Assert.Contains("Server:  240", s.Main.txtServerLogs.txtTextMessage.Text)
            ' The fourth column of the message's row gains text once the message has been posted.
            Assert.NotEqual("", s.Main.MessageDisplay1.lvMessages.Items(0).SubItems(3).Text)
            Assert.Equal("Posted: 2 Of 2", s.Main.sbPostCount.Caption)
        End Using
    End Sub

    <Fact>
    Public Sub SendCheckedPostsOnlyTheCheckedMessagesAndStopInADelayThenSendResumes()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim p As ProjectSettings = Project("local.test", "local.general")
        ' A one-second delay between posts gives time to press Stop while the session waits.
        p.DelayBeftweenPosts = 1000
        Using s As New PostingSession(p, {Message(tag, "A"), Message(tag, "B"), Message(tag, "C")}, tag)
            ' Only the first and third messages are checked, so B must never be posted.
            s.Main.MessageDisplay1.lvMessages.Items(0).Checked = True
            s.Main.MessageDisplay1.lvMessages.Items(2).Checked = True
            s.Main.tbSendCheckedMessages.PerformClick()
            s.WaitFor(Function() s.Progress().Count = 1)
            s.Pump(0.3)
            ' Stop is pressed during the delay after the first post and makes the session
            ' disconnect.
            s.Main.tbStop.PerformClick()
            s.WaitFor(Function() Not s.Main.oNNTP.Connected)
            ' Pumping longer than the delay shows that no further post goes out after Stop.
            s.Pump(1.5)
            Assert.Single(s.Progress())
            Assert.Single(s.Articles("local.test"))
            Assert.Empty(s.Articles("local.general"))

            ' Start resumes the stopped session, and it ends with A and C in both groups, four
            ' progress rows in all.
            s.Main.tbStartPost.PerformClick()
            s.WaitForFinish()
            ' The first letter of each subject, in the server's article order, must spell AC.
            Assert.Equal("AC", String.Concat(s.Articles("local.test").Select(Function(a) PostingSession.Header(a, "Subject")(0))))
            Assert.Equal("AC", String.Concat(s.Articles("local.general").Select(Function(a) PostingSession.Header(a, "Subject")(0))))
            Assert.Equal(4, s.Progress().Count)
            Assert.Contains("Restarting Posting...", s.Main.txtLogs.txtTextMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SendSelectedPostsThatMessageWithTheDelayAndADisconnectAfterEachPost()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim p As ProjectSettings = Project("local.test", "local.general")
        p.DelayBeftweenPosts = 2000
        ' Disconnecting after each post makes the session open a new connection for the second
        ' post.
        p.DisconnectAfterEachPost = True
        Using s As New PostingSession(p, {Message(tag, "A"), Message(tag, "B")}, tag)
            s.Main.MessageDisplay1.lvMessages.Items(1).Selected = True
            Dim watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            s.Main.tbSendSelectedMessage.PerformClick()
            s.WaitForFinish()
            ' The two posts are separated by one two-second delay, so the session can't finish
            ' sooner than that.
            Assert.InRange(watch.Elapsed.TotalSeconds, 2, 10)
            Assert.Equal("B " & tag, PostingSession.Header(s.Articles("local.test").Single(), "Subject"))
            Assert.Equal("B " & tag, PostingSession.Header(s.Articles("local.general").Single(), "Subject"))
            Dim log As String = s.Main.txtServerLogs.txtTextMessage.Text
            ' Splitting on the text and subtracting one counts how often it occurs: two MODE
            ' READER and two QUIT, one connection per post.
            Assert.Equal(2, log.Split({"Client:  MODE READER"}, StringSplitOptions.None).Length - 1)
            Assert.Equal(2, log.Split({"Client:  QUIT"}, StringSplitOptions.None).Length - 1)
        End Using
    End Sub

    <Fact>
    Public Sub AnAttachmentArrivesAsAMimePart()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim file As String = IO.Path.GetTempFileName()
        Dim data() As Byte = Enumerable.Range(0, 3000).Select(Function(i) CByte(i * 7 Mod 256)).ToArray()
        IO.File.WriteAllBytes(file, data)
        Dim m As MessageSettings = Message(tag, "Attached")
        m.Attachments.Add(file)
        ' With all attachments sent in each post, the single article carries the file as its
        ' second MIME part.
        m.SendAllAttachmentsWithEachPost = True
        Using s As New PostingSession(Project("local.test"), {m}, tag)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitForFinish()
            Dim a As String = s.Articles("local.test").Single()
            ' The article is cut at its first blank line: the headers come before it, and the body
            ' starts after the four characters of CR LF CR LF.
            Dim mime As New nsoftware.IPWorks.Mime With {.MessageHeadersString = a.Substring(0, a.IndexOf(vbCrLf & vbCrLf)), .Message = a.Substring(a.IndexOf(vbCrLf & vbCrLf) + 4)}
            mime.DecodeFromString()
            ' Trim drops the line breaks around the text part.
            Assert.Equal("Hello from the test", mime.Parts(0).DecodedString.Trim())
            Assert.Equal(IO.Path.GetFileName(file), mime.Parts(1).Filename)
            Assert.Equal(data, mime.Parts(1).DecodedStringB)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub YencPartsArriveOnePerPostAndDecodeToTheFile()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim file As String = IO.Path.GetTempFileName()
        Dim data() As Byte = Enumerable.Range(0, 2500).Select(Function(i) CByte((i * 31 + i \ 256) Mod 256)).ToArray()
        IO.File.WriteAllBytes(file, data)
        ' Before it, a file open elsewhere and a file gone: each fails to encode and goes as a post without parts.
        Dim locked As String = IO.Path.GetTempFileName(), gone As String = IO.Path.GetTempFileName()
        ' The file is then held open with FileShare.None for the whole session, and the second
        ' temp file is deleted so that its path no longer exists.
        IO.File.WriteAllText(locked, "locked")
        IO.File.Delete(gone)
        Dim m As MessageSettings = Message(tag, "Parts")
        m.Attachments.AddRange({locked, gone, file})
        m.NumberOfAttachmentsWithEachPost = 1
        m.yEncodeAttachments = True
        m.LimitSizeyEncodedFiles = True
        ' A 1 KB limit splits the 2500 bytes into three yEnc parts, each posted alone.
        m.yEncodedMaxFileSize = 1
        m.yEncodedFileSizeType = MessageSettings.FILE_SIZE_TYPE.KILOBYTES
        Using s As New PostingSession(Project("local.test"), {m}, tag), lock As New IO.FileStream(locked, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitForFinish()
            ' Each of the two unusable files produces one error message.
            Assert.Equal(2, s.Dialogs.Texts.Where(Function(t) t.StartsWith("yEncodeAttachments: ")).Count())
            ' Five articles: the two posts without parts plus the three parts.
            Assert.Equal(5, s.Articles("local.test").Count)
            Dim parts As List(Of String) = s.Articles("local.test").Where(Function(a) a.Contains("=ybegin part=")).ToList()
            Assert.Equal(3, parts.Count)
            Assert.Equal("Posted: 5 Of 5", s.Main.sbPostCount.Caption)
            Dim decoded As New List(Of Byte)
            ' The text "=ybegin part=" is 13 characters long, so this takes the first digit of the
            ' part number, enough for parts 1 to 3, and joins the bytes in part order whatever
            ' order the server lists them in.
            For Each a As String In parts.OrderBy(Function(x) x.Substring(x.IndexOf("=ybegin part=") + 13, 1))
                Dim lines() As String = a.Split({vbCrLf}, StringSplitOptions.None)
                ' The data lines start after the "=ypart" line and stop before "=yend".
                Dim first As Integer = Array.FindIndex(lines, Function(l) l.StartsWith("=ypart ")) + 1
                For Each line As String In lines.Skip(first).TakeWhile(Function(l) Not l.StartsWith("=yend"))
                    For i As Integer = 0 To line.Length - 1
                        ' yEnc stores each byte plus 42, mod 256; after an "=" the next character
                        ' was shifted by 64 more, so 106 is subtracted. A '*' (42) decodes to 0,
                        ' and "=@" gives (64 - 106 + 512) Mod 256 = 214; the added 512 or 256
                        ' keeps the value positive before Mod.
                        If line(i) = "="c Then i += 1 : decoded.Add(CByte((AscW(line(i)) - 106 + 512) Mod 256)) Else decoded.Add(CByte((AscW(line(i)) - 42 + 256) Mod 256))
                    Next
                Next
            Next
            Assert.Equal(data, decoded.ToArray())
        End Using
        IO.File.Delete(file)
        IO.File.Delete(locked)
    End Sub

    <Fact>
    Public Sub AMissingAttachmentFileIsSkippedAndPostingEnds()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim kept As String = IO.Path.GetTempFileName(), gone As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(kept, "kept")
        IO.File.Delete(gone)
        Dim m As MessageSettings = Message(tag, "Skip")
        m.Attachments.AddRange({kept, gone})
        ' One attachment per post gives two posts, and the missing file's post goes out without
        ' it.
        m.NumberOfAttachmentsWithEachPost = 1
        Using s As New PostingSession(Project("local.test"), {m}, tag)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitForFinish()
            Assert.Equal("Posted: 2 Of 2", s.Main.sbPostCount.Caption)
            ' Only the kept file appears as a named attachment.
            Assert.Equal(1, s.Articles("local.test").Where(Function(a) a.Contains("filename=" & IO.Path.GetFileName(kept))).Count())
        End Using
        IO.File.Delete(kept)
    End Sub

    <Fact>
    Public Sub AnUnregisteredSessionPausesAfterFivePosts()
        Dim tag As String = Guid.NewGuid().ToString("N")
        Dim m As MessageSettings = Message(tag, "Limit")
        ' With three repetitions over two groups, the session reaches the unregistered five-post
        ' limit before it finishes.
        m.PostMessageXNumberOfTimes = 3
        Using s As New PostingSession(Project("local.test", "local.general"), {m}, tag)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitFor(Function() s.Dialogs.Texts.Count > 0 AndAlso Not s.Main.oNNTP.Connected)
            s.Pump(1.5)
            Assert.Equal({"You can only post 5 messages in the unregistered version!"}, s.Dialogs.Texts)
            Assert.Equal(5, s.Articles("local.test").Count + s.Articles("local.general").Count)
            ' Start stays disabled, so the paused session can't be resumed.
            Assert.False(s.Main.tbStartPost.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ARefusedPostIsLoggedAsFailedAndPostingGoesOn()
        Dim tag As String = Guid.NewGuid().ToString("N")
        ' The group that does not exist is listed first, so the refusal happens before the good
        ' post.
        Using s As New PostingSession(Project("local.nosuchgroup", "local.test"), {Message(tag, "First", "Second")}, tag)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitForFinish()
            ' The failed row starts with the server's status and still names the group and the
            ' subject.
            Assert.StartsWith("Failed: 411", s.Progress()(0))
            Assert.EndsWith("|local.nosuchgroup|First " & tag, s.Progress()(0))
            Assert.Equal("Posted OK|local.test|Second " & tag, s.Progress()(1))
            Assert.Equal("Second " & tag, PostingSession.Header(s.Articles("local.test").Single(), "Subject"))
        End Using
    End Sub

    <Fact>
    Public Sub NoServerListeningEndsInTheConnectionError()
        Dim tag As String = Guid.NewGuid().ToString("N")
        ' Port 1 is where the session connects, and nothing listens there.
        Using s As New PostingSession(Project("local.test"), {Message(tag, "Nowhere")}, tag, 1)
            s.Main.tbSendAllMessages.PerformClick()
            s.WaitFor(Function() s.Dialogs.Texts.Count > 0)
            s.Pump(1.5)
            ' The connection error is the only message, and it is matched in any case.
            Assert.Contains("refused", s.Dialogs.Texts.Single(), StringComparison.OrdinalIgnoreCase)
            Assert.Equal("Disconnected...", s.Main.sbStatus.Caption)
            ' Start stays enabled after the failure, so posting can be tried again.
            Assert.True(s.Main.tbStartPost.Enabled)
            ' Articles reads from port 119, where nothing tagged must have arrived.
            Assert.Empty(s.Articles("local.test"))
        End Using
    End Sub

End Class
