' Stand-in for the IPWorks Nntp component (no registry serves it): a small NNTP client over TCP, written from what the program's files call.
Imports System.ComponentModel
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Namespace nsoftware.IPWorks

    ''' <summary>Proxy settings: FirewallType 0 none, 1 tunnel (HTTP CONNECT), 2 SOCKS4, 3 SOCKS5.</summary>
    Public Class Firewall
        Public Property FirewallType As Integer
        Public Property Host As String = ""
        Public Property Port As Integer
        Public Property User As String = ""
        Public Property Password As String = ""
    End Class

    Public Class Header
        Public Property Field As String
        Public Property Value As String
    End Class

    Public Class NntpPITrailEventArgs
        Inherits EventArgs
        Public Property Direction As Integer
        Public Property Message As String
    End Class

    Public Class NntpErrorEventArgs
        Inherits EventArgs
        Public Property ErrorCode As Integer
        Public Property Description As String
    End Class

    Public Class NntpGroupListEventArgs
        Inherits EventArgs
        Public Property Group As String
    End Class

    Public Class NntpGroupOverviewEventArgs
        Inherits EventArgs
        Public Property ArticleNumber As Integer
        Public Property Subject As String
        Public Property From As String
        Public Property ArticleDate As String
        Public Property MessageId As String
        Public Property References As String
    End Class

    Public Class NntpHeaderEventArgs
        Inherits EventArgs
        Public Property Field As String
        Public Property Value As String
    End Class

    Public Class NntpTransferEventArgs
        Inherits EventArgs
        Public Property BytesTransferred As Long
    End Class

    Public Class NntpEndTransferEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Every call runs on the caller's thread and raises its events there. A 4xx/5xx reply raises
    ''' OnError and then throws an exception whose Message is the server's reply line.
    ''' </summary>
    Public Class Nntp
        Inherits Component

        Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        Private mClient As TcpClient
        Private mStream As Stream
        Private mBuffer(8191) As Byte
        Private mBufferPos, mBufferLen As Integer
        Private mBusy, mInterrupt As Boolean
        Private mCurrentGroup As String = ""
        Private mArticleHeaders As String = ""
        Private mFirstArticle, mLastArticle As Integer
        Private mConfig As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Event OnPITrail(ByVal sender As Object, ByVal e As NntpPITrailEventArgs)
        Public Event OnError(ByVal sender As Object, ByVal e As NntpErrorEventArgs)
        Public Event OnGroupList(ByVal sender As Object, ByVal e As NntpGroupListEventArgs)
        Public Event OnGroupOverview(ByVal sender As Object, ByVal e As NntpGroupOverviewEventArgs)
        Public Event OnHeader(ByVal sender As Object, ByVal e As NntpHeaderEventArgs)
        Public Event OnTransfer(ByVal sender As Object, ByVal e As NntpTransferEventArgs)
        Public Event OnEndTransfer(ByVal sender As Object, ByVal e As NntpEndTransferEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Firewall As New Firewall
        Public Property NewsServer As String = ""
        Public Property NewsPort As Integer = 119
        ''' <summary>Seconds to wait for the connection and for each reply; 0 waits for ever.</summary>
        Public Property Timeout As Integer = 60
        Public Property User As String = ""
        Public Property Password As String = ""
        Public ReadOnly Property FirstArticle As Integer
            Get
                Return mFirstArticle
            End Get
        End Property
        Public ReadOnly Property LastArticle As Integer
            Get
                Return mLastArticle
            End Get
        End Property
        Public Property OverviewRange As String = ""
        Public Property CurrentArticle As String = ""
        Public Property LocalFile As String = ""
        Public ReadOnly Property ArticleHeaders As String
            Get
                Return mArticleHeaders
            End Get
        End Property
        Public ReadOnly Property ParsedHeaders As New List(Of Header)
        Public Property ArticleText As String = ""
        Public Property ArticleFrom As String = ""
        Public Property ArticleSubject As String = ""
        Public Property ArticleReferences As String = ""
        ''' <summary>Extra header lines for PostArticle, separated by CRLF.</summary>
        Public Property OtherHeaders As String = ""

        Public ReadOnly Property Connected As Boolean
            Get
                Return mClient IsNot Nothing AndAlso mClient.Client IsNot Nothing AndAlso mClient.Connected
            End Get
        End Property

        Public ReadOnly Property Idle As Boolean
            Get
                Return Not mBusy
            End Get
        End Property

        ''' <summary>
        ''' The Newsgroups of a post (a comma-separated list is allowed). Setting a single group while
        ''' connected selects it (GROUP) and fills FirstArticle and LastArticle.
        ''' </summary>
        Public Property CurrentGroup As String
            Get
                Return mCurrentGroup
            End Get
            Set(ByVal value As String)
                mCurrentGroup = value
                If Connected AndAlso value <> "" AndAlso Not value.Contains(",") Then
                    Dim reply As String = Command("GROUP " & value.Trim())
                    Dim f() As String = reply.Split(" "c)
                    mFirstArticle = CInt(f(2))
                    mLastArticle = CInt(f(3))
                    OverviewRange = ""
                End If
            End Set
        End Property

        ''' <summary>Takes "Name=value" and returns the setting's value ("Name" alone reads it).</summary>
        Public Function Config(ByVal configurationString As String) As String
            Dim i As Integer = configurationString.IndexOf("="c)
            If i >= 0 Then
                mConfig(configurationString.Substring(0, i).Trim()) = configurationString.Substring(i + 1).Trim()
                Return ""
            End If
            Dim value As String = ""
            mConfig.TryGetValue(configurationString.Trim(), value)
            Return value
        End Function

        Public Sub Connect()
            If Connected Then Exit Sub
            mBusy = True
            mInterrupt = False
            Try
                Dim port As Integer = If(NewsPort > 0, NewsPort, 119)
                Select Case Firewall.FirewallType
                    Case 1 : OpenSocket(Firewall.Host, If(Firewall.Port > 0, Firewall.Port, 80))
                        TunnelHandshake(NewsServer, port)
                    Case 2 : OpenSocket(Firewall.Host, If(Firewall.Port > 0, Firewall.Port, 1080))
                        Socks4Handshake(NewsServer, port)
                    Case 3 : OpenSocket(Firewall.Host, If(Firewall.Port > 0, Firewall.Port, 1080))
                        Socks5Handshake(NewsServer, port)
                    Case Else : OpenSocket(NewsServer, port)
                End Select
                ReadReply()
                SendLine("MODE READER")
                ReadLineTraced()
                If User <> "" Then
                    Dim code As Integer = CInt(Command("AUTHINFO USER " & User).Substring(0, 3))
                    If code = 381 Then Command("AUTHINFO PASS " & Password)
                End If
            Catch
                CloseSocket()
                Throw
            Finally
                mBusy = False
            End Try
        End Sub

        ''' <summary>Sends QUIT and closes the connection.</summary>
        Public Sub Disconnect()
            If mClient Is Nothing Then Exit Sub
            Try
                If Connected Then
                    SendLine("QUIT")
                    ReadLineTraced()
                End If
            Catch ex As Exception
            Finally
                CloseSocket()
                mBusy = False
            End Try
        End Sub

        ''' <summary>Stops the command in progress (called from an event handler); the connection is closed.</summary>
        Public Sub Interrupt()
            If mBusy Then mInterrupt = True
        End Sub

        ''' <summary>LIST: raises OnGroupList once per group.</summary>
        Public Sub ListGroups()
            Run(Sub()
                    Command("LIST")
                    For Each line As String In ReadDataLines()
                        Dim sp As Integer = line.IndexOf(" "c)
                        ' Only the group name goes to the event, and the article numbers and
                        ' posting flag on the rest of the LIST line are dropped; IPWorks'
                        ' GroupList event reports those too.
                        RaiseEvent OnGroupList(Me, New NntpGroupListEventArgs With {.Group = If(sp > 0, line.Substring(0, sp), line)})
                    Next
                End Sub)
        End Sub

        ''' <summary>XOVER of OverviewRange (the current group's whole range when empty).</summary>
        Public Sub GroupOverview()
            Run(Sub()
                    Dim range As String = OverviewRange
                    If range = "" Then
                        If LastArticle < FirstArticle Then Exit Sub
                        range = FirstArticle & "-" & LastArticle
                    End If
                    Command("XOVER " & range)
                    For Each line As String In ReadDataLines()
                        Dim f() As String = line.Split(ControlChars.Tab)
                        If f.Length < 6 Then Continue For
                        ' Fields after the sixth (the byte and line counts) are dropped here,
                        ' whereas IPWorks' GroupOverview event also reports them as ArticleSize
                        ' and ArticleLines.
                        RaiseEvent OnGroupOverview(Me, New NntpGroupOverviewEventArgs With {
                            .ArticleNumber = CInt(f(0)), .Subject = f(1), .From = f(2), .ArticleDate = f(3),
                            .MessageId = f(4), .References = f(5)})
                    Next
                End Sub)
        End Sub

        ''' <summary>ARTICLE CurrentArticle: fills the headers and text, writes LocalFile when set.</summary>
        Public Sub FetchArticle()
            Run(Sub()
                    Command(Trim("ARTICLE " & CurrentArticle))
                    Dim headerLines As New List(Of String)
                    Dim body As New StringBuilder
                    Dim inBody As Boolean = False
                    Dim bytes As Long = 0
                    For Each line As String In ReadDataLines()
                        If inBody Then
                            body.Append(line).Append(vbCrLf)
                            bytes += line.Length + 2
                            RaiseEvent OnTransfer(Me, New NntpTransferEventArgs With {.BytesTransferred = bytes})
                        ElseIf line = "" Then
                            inBody = True
                        Else
                            headerLines.Add(line)
                        End If
                    Next
                    mArticleHeaders = String.Join(vbCrLf, headerLines)
                    ArticleText = body.ToString()
                    ParsedHeaders.Clear()
                    For Each line As String In headerLines
                        If (line.StartsWith(" ") OrElse line.StartsWith(vbTab)) AndAlso ParsedHeaders.Count > 0 Then
                            ParsedHeaders(ParsedHeaders.Count - 1).Value &= " " & line.Trim()
                        Else
                            Dim c As Integer = line.IndexOf(":"c)
                            ParsedHeaders.Add(New Header With {.Field = If(c > 0, line.Substring(0, c), ""), .Value = If(c > 0, line.Substring(c + 1), line).Trim()})
                        End If
                    Next
                    For Each h As Header In ParsedHeaders
                        RaiseEvent OnHeader(Me, New NntpHeaderEventArgs With {.Field = h.Field, .Value = h.Value})
                    Next
                    If LocalFile <> "" Then File.WriteAllBytes(LocalFile, Latin1.GetBytes(ArticleHeaders & vbCrLf & vbCrLf & ArticleText))
                    RaiseEvent OnEndTransfer(Me, New NntpEndTransferEventArgs)
                End Sub)
        End Sub

        ''' <summary>
        ''' POST: From, Newsgroups (CurrentGroup), Subject, References, OtherHeaders, a blank line and
        ''' ArticleText. OnEndTransfer follows the sent article, before the server's verdict.
        ''' </summary>
        Public Sub PostArticle()
            Run(Sub()
                    Command("POST")
                    Dim sb As New StringBuilder
                    sb.Append("From: ").Append(ArticleFrom).Append(vbCrLf)
                    sb.Append("Newsgroups: ").Append(CurrentGroup).Append(vbCrLf)
                    sb.Append("Subject: ").Append(ArticleSubject).Append(vbCrLf)
                    If ArticleReferences <> "" Then sb.Append("References: ").Append(ArticleReferences).Append(vbCrLf)
                    For Each line As String In SplitLines(OtherHeaders)
                        If line <> "" Then sb.Append(line).Append(vbCrLf)
                    Next
                    sb.Append(vbCrLf)
                    For Each line As String In SplitLines(ArticleText)
                        If line.StartsWith(".") Then sb.Append(".")
                        sb.Append(line).Append(vbCrLf)
                    Next
                    sb.Append("." & vbCrLf)
                    Dim data() As Byte = Latin1.GetBytes(sb.ToString())
                    Dim sent As Integer = 0
                    While sent < data.Length
                        CheckInterrupt()
                        Dim n As Integer = Math.Min(16384, data.Length - sent)
                        mStream.Write(data, sent, n)
                        sent += n
                        RaiseEvent OnTransfer(Me, New NntpTransferEventArgs With {.BytesTransferred = sent})
                    End While
                    RaiseEvent OnEndTransfer(Me, New NntpEndTransferEventArgs)
                    ReadReply()
                End Sub)
        End Sub

        Private Sub Run(ByVal work As Action)
            If Not Connected Then Throw New InvalidOperationException("Not connected to a news server.")
            mBusy = True
            mInterrupt = False
            Try
                work()
            Finally
                mBusy = False
            End Try
        End Sub

        Private Shared Function SplitLines(ByVal text As String) As List(Of String)
            Dim lines As New List(Of String)(If(text, "").Replace(vbCrLf, vbLf).Split(ControlChars.Lf))
            If lines(lines.Count - 1) = "" Then lines.RemoveAt(lines.Count - 1)
            Return lines
        End Function

        Private Function Command(ByVal line As String) As String
            SendLine(line)
            Return ReadReply()
        End Function

        ''' <summary>Reads a status line; an error status raises OnError and throws.</summary>
        Private Function ReadReply() As String
            Dim line As String = ReadLineTraced()
            Dim code As Integer = 0
            If line.Length < 3 OrElse Not Integer.TryParse(line.Substring(0, 3), code) OrElse code >= 400 Then
                RaiseEvent OnError(Me, New NntpErrorEventArgs With {.ErrorCode = code, .Description = line})
                Throw New Exception(line)
            End If
            Return line
        End Function

        ''' <summary>The lines of a multi-line reply up to the ".", with the dot-stuffing undone.</summary>
        Private Iterator Function ReadDataLines() As IEnumerable(Of String)
            Do
                Dim line As String = ReadLine()
                If line = "." Then Exit Do
                If line.StartsWith("..") Then line = line.Substring(1)
                Yield line
            Loop
        End Function

        Private Function ReadLineTraced() As String
            Dim line As String = ReadLine()
            RaiseEvent OnPITrail(Me, New NntpPITrailEventArgs With {.Direction = 1, .Message = line})
            Return line
        End Function

        Private Sub SendLine(ByVal line As String)
            RaiseEvent OnPITrail(Me, New NntpPITrailEventArgs With {.Direction = 0, .Message = line})
            Dim data() As Byte = Latin1.GetBytes(line & vbCrLf)
            mStream.Write(data, 0, data.Length)
        End Sub

        Private Function ReadLine() As String
            Dim line As New List(Of Byte)
            Do
                CheckInterrupt()
                If mBufferPos >= mBufferLen Then
                    Try
                        mBufferLen = mStream.Read(mBuffer, 0, mBuffer.Length)
                    Catch ex As IOException When TypeOf ex.InnerException Is SocketException AndAlso
                        (CType(ex.InnerException, SocketException).SocketErrorCode = SocketError.TimedOut OrElse CType(ex.InnerException, SocketException).SocketErrorCode = SocketError.WouldBlock)
                        CloseSocket()
                        Throw New TimeoutException("Timeout: no reply from the news server within " & Timeout & " seconds.", ex)
                    End Try
                    mBufferPos = 0
                    If mBufferLen <= 0 Then
                        CloseSocket()
                        Throw New IOException("The news server closed the connection.")
                    End If
                End If
                Dim b As Byte = mBuffer(mBufferPos)
                mBufferPos += 1
                If b = 10 Then Exit Do
                line.Add(b)
            Loop
            If line.Count > 0 AndAlso line(line.Count - 1) = 13 Then line.RemoveAt(line.Count - 1)
            Return Latin1.GetString(line.ToArray())
        End Function

        Private Sub CheckInterrupt()
            If mInterrupt Then
                mInterrupt = False
                CloseSocket()
                Throw New Exception("Interrupted.")
            End If
        End Sub

        Private Sub OpenSocket(ByVal host As String, ByVal port As Integer)
            mClient = New TcpClient()
            ' A Timeout of 0 becomes an unlimited wait (-1) for the connection and for each read.
            ' IPWorks instead treats 0 as asynchronous operation, in which calls return at once.
            Dim wait As Integer = If(Timeout > 0, Timeout * 1000, -1)
            Dim task As Threading.Tasks.Task = mClient.ConnectAsync(host, port)
            Try
                If Not task.Wait(wait) Then Throw New TimeoutException("Timeout connecting to " & host & ":" & port & ".")
            Catch ex As AggregateException
                Throw ex.InnerException
            End Try
            mStream = mClient.GetStream()
            mStream.ReadTimeout = wait
            mBufferPos = 0
            mBufferLen = 0
        End Sub

        Private Sub CloseSocket()
            If mClient IsNot Nothing Then mClient.Close()
            mClient = Nothing
            mStream = Nothing
        End Sub

        Private Sub TunnelHandshake(ByVal host As String, ByVal port As Integer)
            Dim request As String = "CONNECT " & host & ":" & port & " HTTP/1.1" & vbCrLf & "Host: " & host & ":" & port & vbCrLf
            If Firewall.User <> "" Then
                request &= "Proxy-Authorization: Basic " & Convert.ToBase64String(Latin1.GetBytes(Firewall.User & ":" & Firewall.Password)) & vbCrLf
            End If
            Dim data() As Byte = Latin1.GetBytes(request & vbCrLf)
            mStream.Write(data, 0, data.Length)
            Dim status As String = ReadLine()
            Do While ReadLine() <> ""
            Loop
            Dim f() As String = status.Split(" "c)
            If f.Length < 2 OrElse f(1) <> "200" Then Throw New IOException("Firewall error: " & status)
        End Sub

        Private Sub Socks4Handshake(ByVal host As String, ByVal port As Integer)
            Dim address As Net.IPAddress = Nothing
            For Each a As Net.IPAddress In Net.Dns.GetHostAddresses(host)
                If a.AddressFamily = AddressFamily.InterNetwork Then address = a : Exit For
            Next
            If address Is Nothing Then Throw New IOException("Firewall error: no IPv4 address for " & host & ".")
            Dim request As New List(Of Byte) From {4, 1, CByte(port >> 8), CByte(port And 255)}
            request.AddRange(address.GetAddressBytes())
            request.AddRange(Latin1.GetBytes(Firewall.User))
            request.Add(0)
            mStream.Write(request.ToArray(), 0, request.Count)
            Dim reply() As Byte = ReadBytes(8)
            If reply(1) <> 90 Then Throw New IOException("Firewall error: SOCKS4 request refused (" & reply(1) & ").")
        End Sub

        Private Sub Socks5Handshake(ByVal host As String, ByVal port As Integer)
            Dim greeting() As Byte = If(Firewall.User <> "", New Byte() {5, 2, 0, 2}, New Byte() {5, 1, 0})
            mStream.Write(greeting, 0, greeting.Length)
            Dim method() As Byte = ReadBytes(2)
            If method(1) = 2 Then
                Dim auth As New List(Of Byte) From {1, CByte(Firewall.User.Length)}
                auth.AddRange(Latin1.GetBytes(Firewall.User))
                auth.Add(CByte(Firewall.Password.Length))
                auth.AddRange(Latin1.GetBytes(Firewall.Password))
                mStream.Write(auth.ToArray(), 0, auth.Count)
                If ReadBytes(2)(1) <> 0 Then Throw New IOException("Firewall error: SOCKS5 login refused.")
            ElseIf method(1) <> 0 Then
                Throw New IOException("Firewall error: no SOCKS5 login method accepted.")
            End If
            Dim request As New List(Of Byte) From {5, 1, 0, 3, CByte(host.Length)}
            request.AddRange(Latin1.GetBytes(host))
            request.Add(CByte(port >> 8))
            request.Add(CByte(port And 255))
            mStream.Write(request.ToArray(), 0, request.Count)
            Dim reply() As Byte = ReadBytes(5)
            If reply(1) <> 0 Then Throw New IOException("Firewall error: SOCKS5 request refused (" & reply(1) & ").")
            ' The bound address: 4 bytes (IPv4), 16 (IPv6) or a length byte and a name; then the port.
            Dim rest As Integer = If(reply(3) = 1, 3, If(reply(3) = 4, 15, reply(4))) + 2
            ReadBytes(rest)
        End Sub

        Private Function ReadBytes(ByVal count As Integer) As Byte()
            Dim data(count - 1) As Byte
            Dim got As Integer = 0
            While got < count
                Dim n As Integer = mStream.Read(data, got, count - got)
                If n <= 0 Then Throw New IOException("Firewall error: the proxy closed the connection.")
                got += n
            End While
            Return data
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then CloseSocket()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
