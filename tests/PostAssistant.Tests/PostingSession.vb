Imports System.Linq
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports Post_Assistant

''' <summary>
''' One posting session against the local news server: writes settings.ini, the project and its
''' messages through the program's own file formats beside the test, opens frmMain with the project
''' selected, pumps its timers, reads the posted articles back, and removes what it wrote.
''' </summary>
Friend Class PostingSession
    Implements IDisposable

    Public Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Public Const Finished As String = "Finished posting mesages!"
    Public ReadOnly Tag As String
    Public ReadOnly Dialogs As New ModalDialogs()
    Public ReadOnly Main As frmMain
    Private ReadOnly Files As New List(Of String)

    ''' <summary>Messages are named M0, M1, ...; the articles read back are those whose subject holds the tag.</summary>
    Public Sub New(project As ProjectSettings, messages As MessageSettings(), tag As String, Optional port As Integer = 119)
        Me.Tag = tag
        Dim s As New ProgramSettings.Settings
        s.NewsServers.Add(New ProgramSettings.NewsServerSettings With {.NewsServerAddress = "127.0.0.1", .NewsServerDisplayName = "local", .Port = port, .TimeOut = 10})
        SerializeProgramSettings(s)
        project.ProjectName = "P" & Tag
        frmProjectSettings.SerializeSettings(FileOf(project.ProjectName), project)
        Dim list As New ProjectLists
        list.Projects.Add(New ProjectLists.Project With {.ProjectName = project.ProjectName, .FromName = project.FromName, .FromEmail = project.FromEmail})
        For i As Integer = 0 To messages.Length - 1
            messages(i).MessageName = " M" & i & Tag
            ProjectSerializer.Serialize(FileOf(messages(i).MessageName.Trim()), messages(i))
            list.Projects(0).Messages.Add(New ProjectLists.Message With {.MessageName = messages(i).MessageName, .Subject = messages(i).SubjectList(0)})
        Next
        Using f As New FileStream(FileOf("projects"), FileMode.Create)
            Call New BinaryFormatter().Serialize(f, list)
        End Using
        Files.Add(FileOf("settings"))
        Main = New frmMain()
        Main.Show()
        Main.ProjectsDisplay1.lvProjects.Items(0).Selected = True
        Pump(0.3)
    End Sub

    Private Function FileOf(name As String) As String
        Dim path As String = IO.Path.Combine(Application.StartupPath, name & ".ini")
        Files.Add(path)
        Return path
    End Function

    ''' <summary>Runs the message loop until the condition holds or the time is up.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 60)
        Dim deadline As Date = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < deadline
            Pump(0.02)
        End While
        Assert.True(condition(), "timed out; messages: " & String.Join(" | ", Dialogs.Texts))
    End Sub

    Public Sub Pump(seconds As Double)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < deadline
    End Sub

    ''' <summary>Waits for the session's finished message and the disconnect after it.</summary>
    Public Sub WaitForFinish()
        WaitFor(Function() Dialogs.Texts.Contains(Finished) AndAlso Not Main.oNNTP.Connected)
        Pump(0.3)
    End Sub

    ''' <summary>The progress list's rows as "status|group|subject".</summary>
    Public Function Progress() As List(Of String)
        Dim nodes = Main.lvPostProgress.Nodes
        Return Enumerable.Range(0, nodes.Count).Select(Function(i) CStr(nodes(i)("PostedOK") & "|" & nodes(i)("NewsGroup") & "|" & nodes(i)("Subject"))).ToList()
    End Function

    ''' <summary>The whole articles (headers, blank line, body) in the group whose subject holds the tag.</summary>
    Public Function Articles(group As String) As List(Of String)
        Dim found As New List(Of String)
        Using c As New TcpClient("127.0.0.1", 119)
            Dim r As New StreamReader(c.GetStream(), Latin1)
            Dim w As New StreamWriter(c.GetStream(), Latin1) With {.AutoFlush = True, .NewLine = vbCrLf}
            r.ReadLine()
            w.WriteLine("MODE READER")
            r.ReadLine()
            w.WriteLine("GROUP " & group)
            Dim f() As String = r.ReadLine().Split(" "c)
            w.WriteLine("XOVER " & f(2) & "-" & f(3))
            Dim numbers As New List(Of String)
            If r.ReadLine().StartsWith("224") Then
                For Each line As String In DataLines(r)
                    If line.Split(ControlChars.Tab)(1).Contains(Tag) Then numbers.Add(line.Split(ControlChars.Tab)(0))
                Next
            End If
            For Each n As String In numbers
                w.WriteLine("ARTICLE " & n)
                r.ReadLine()
                found.Add(String.Join(vbCrLf, DataLines(r)))
            Next
            w.WriteLine("QUIT")
        End Using
        Return found
    End Function

    Private Shared Iterator Function DataLines(r As StreamReader) As IEnumerable(Of String)
        Dim line As String = r.ReadLine()
        While line <> "."
            Yield If(line.StartsWith(".."), line.Substring(1), line)
            line = r.ReadLine()
        End While
    End Function

    ''' <summary>The value of a header of an article, "" when it has none.</summary>
    Public Shared Function Header(article As String, name As String) As String
        Dim line As String = article.Split({vbCrLf}, StringSplitOptions.None).TakeWhile(Function(l) l <> "") _
            .FirstOrDefault(Function(l) l.StartsWith(name & ": ", StringComparison.OrdinalIgnoreCase))
        Return If(line Is Nothing, "", line.Substring(name.Length + 2))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each path As String In Files
            File.Delete(path)
        Next
    End Sub

End Class
