' Checks the program's start-up and its yEnc encoder. StartProgram runs Program.Main on the test
' thread while a 50 ms timer records each window that becomes visible, hands the main window to a
' check and then disposes it so that Program.Main returns. WaitUntil pumps messages while polling,
' and KeepSetting and WithThreadChecks put shared global state back after an action. The yEnc test
' encodes a temporary file into parts, decodes them with YDecode and compares byte ranges and
' CRC-32 values from Crc32.
Imports System.Linq
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Text
Imports Post_Assistant

' The start (Program.Main: registration reminder, splash, main window) and Yenc's encoding rule.
Public Class StartTests

    ''' <summary>
    ''' Runs Program.Main as the program starts; the reminder is answered by answerReminder (Try It
    ''' when Nothing: its Quit ends the process). check gets the main window once it is shown; then
    ''' the window is disposed, which ends Program.Main (its close ends the process with End).
    ''' Returns the kinds of window seen on screen until then, in order.
    ''' </summary>
    Friend Shared Function StartProgram(check As Action(Of frmMain), Optional answerReminder As Action(Of frmRegReminder) = Nothing) As List(Of String)
        ' Exceptions raised inside the Tick handler are stored here rather than thrown, and they
        ' are rethrown only after Program.Main has returned.
        Dim failure As Exception = Nothing
        Dim seen As New List(Of String)
        Dim t0 As Date = Now
        ' This is the Windows Forms timer, so Tick runs on this thread inside the message loop
        ' that Program.Main runs.
        Using dialogs As New ModalDialogs(), watch As New Timer With {.Interval = 50}
            ' With no answerReminder given, the reminder is answered by clicking Try It.
            dialogs.OnForm(Of frmRegReminder)(If(answerReminder, Sub(f) f.cmdTryIt.PerformClick()))
            AddHandler watch.Tick, Sub()
                                       ' Except(seen) adds only type names not yet recorded, so
                                       ' each kind of window appears once, in the order it was
                                       ' first seen. For example, [frmRegReminder] becomes
                                       ' [frmRegReminder, frmSplash] on a later tick.
                                       seen.AddRange(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name).Except(seen).ToList())
                                       Dim main As frmMain = Application.OpenForms.OfType(Of frmMain).FirstOrDefault(Function(f) f.Visible)
                                       ' The 20-second limit applies only while no main window is
                                       ' visible.
                                       If main Is Nothing AndAlso (Now - t0).TotalSeconds > 20 Then
                                           ' No main window: close what is open, so that Program.Main returns and the test fails.
                                           failure = New TimeoutException("No main window; open: " & String.Join(",", seen))
                                           Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Dispose())
                                       End If
                                       If main Is Nothing Then Return
                                       ' The timer is stopped before check runs, because check
                                       ' pumps messages through WaitUntil and a further Tick would
                                       ' otherwise run this handler again.
                                       watch.Stop()
                                       Try
                                           check(main)
                                       Catch ex As Exception
                                           If failure Is Nothing Then failure = ex
                                       End Try
                                       ' Disposing the main window is what ends Program.Main,
                                       ' whether check passed or failed.
                                       main.Dispose()
                                   End Sub
            watch.Start()
            Program.Main()
        End Using
        ' Any forms still open are disposed so that the next test starts with none.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ' ExceptionDispatchInfo rethrows the failure with its original stack trace, so a failed
        ' assertion still points into check.
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Return seen
    End Function

    ''' <summary>
    ''' The condition is polled every 20 ms and DoEvents lets events on this thread run in between.
    ''' The condition is evaluated once more at the end, so the result is True only if it holds by
    ''' the deadline.
    ''' </summary>
    Friend Shared Function WaitUntil(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim t0 As Date = Now
        Do Until condition() OrElse (Now - t0).TotalSeconds > seconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>Keeps a value of the program's settings (GetSetting) as it was before the action.</summary>
    Friend Shared Sub KeepSetting(key As String, action As Action)
        ' The vbNullChar default tells a missing key apart from any stored value.
        Dim old As String = GetSetting("PostAssistant", "Settings", key, vbNullChar)
        Try
            action()
        Finally
            ' If the key was missing before, it is deleted only when the action created it,
            ' because DeleteSetting raises an error for a key that does not exist.
            If old = vbNullChar Then
                If GetSetting("PostAssistant", "Settings", key, vbNullChar) <> vbNullChar Then DeleteSetting("PostAssistant", "Settings", key)
            Else
                SaveSetting("PostAssistant", "Settings", key, old)
            End If
        End Try
    End Sub

    ''' <summary>Runs the action with the check for calls from other threads on, as .NET has it under a debugger.</summary>
    Friend Shared Sub WithThreadChecks(action As Action)
        ' CheckForIllegalCrossThreadCalls is process-wide, so the old value is restored in Finally
        ' even when the action throws.
        Dim old As Boolean = Control.CheckForIllegalCrossThreadCalls
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            action()
        Finally
            Control.CheckForIllegalCrossThreadCalls = old
        End Try
    End Sub

    <Fact>
    Public Sub StartShowsTheReminderThenTheSplashAndTheMainWindow()
        Dim atReminder As String = Nothing
        Dim seen As List(Of String) = Nothing
        ' ShowTips is kept because the run shows and closes the tips window, and whatever it
        ' writes to that setting is undone afterwards.
        KeepSetting("ShowTips",
            Sub() seen = StartProgram(
                Sub(main)
                    ' A window manager activates the main window; Xvfb has none, so the test gives that activation.
                    If Not WaitUntil(Function() MainFormLoaded, 1) Then GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {EventArgs.Empty})
                    ' The splash window must be gone once the main window is shown.
                    Assert.True(WaitUntil(Function() Not Application.OpenForms.OfType(Of frmSplash).Any()))
                    Assert.True(Application.OpenForms.OfType(Of frmTips).Any(Function(f) f.Visible))
                    ' Close fades the tips out, then closes them.
                    Dim tips As frmTips = Application.OpenForms.OfType(Of frmTips).Single()
                    ' With the check on, any code in the tips window's fade that touches the form
                    ' from another thread throws instead of passing silently.
                    WithThreadChecks(Sub()
                                         tips.cmdClose.PerformClick()
                                         Assert.True(WaitUntil(Function() tips.IsDisposed))
                                     End Sub)

                    ' Single() requires the top dock to hold exactly one menu strip and exactly
                    ' one other tool strip.
                    Dim top As List(Of ToolStrip) = main.barDockControlTop.Controls.OfType(Of ToolStrip).ToList()
                    Assert.Equal({"File", "Tools", "Settings", "Help"}, top.OfType(Of MenuStrip).Single().Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                    Assert.Contains("Home", top.Single(Function(s) TypeOf s IsNot MenuStrip).Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                    Assert.Contains("Idle...", main.barDockControlBottom.Controls.OfType(Of StatusStrip).Single().Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                    Assert.True(main.ProjectsDisplay1.Visible AndAlso main.MessageDisplay1.Visible)
                    For Each link As String In {"Logs", "Sending Progress", "Messages"}
                        main.NavBarControl1.Controls.OfType(Of Button).Single(Function(b) b.Text = link).PerformClick()
                        ' The tab index is the link's position in the order Messages, Sending
                        ' Progress, Logs. For example, "Logs" must select tab 2.
                        Assert.Equal(Array.IndexOf({"Messages", "Sending Progress", "Logs"}, link), main.tabMain.SelectedTabPageIndex)
                    Next
                End Sub,
                Sub(reminder)
                    ' This records which windows are visible while the reminder is open, so the
                    ' reminder must be the only visible one, shown before the splash.
                    atReminder = String.Join(",", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name)) _
                        & ":" & String.Join(",", {reminder.cmdTryIt, reminder.cmdRegister, reminder.cmdVisitWebSite, reminder.cmdQuit}.Select(Function(b) b.Text))
                    reminder.cmdTryIt.PerformClick()
                End Sub))
        Assert.Equal("frmRegReminder:Try It,Register,Visit Web Site,Quit", atReminder)
        Assert.Equal({"frmRegReminder", "frmSplash", "frmMain"}, seen)
    End Sub

    ''' <summary>Decodes one yEnc part: its header values by name, and its data bytes.</summary>
    Friend Shared Function YDecode(part As String, header As Dictionary(Of String, String)) As Byte()
        Dim data As New List(Of Byte)
        ' Header lines start with "=y". Their keyword, the text between "=y" and the first space,
        ' prefixes each name=value pair, so "=ypart begin=1" stores "part.begin"="1".
        For Each line As String In part.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            If line.StartsWith("=y") Then
                For Each m As RegularExpressions.Match In RegularExpressions.Regex.Matches(line, "(\w+)=(\S+)")
                    header(line.Substring(2, line.IndexOf(" "c) - 2) & "." & m.Groups(1).Value) = m.Groups(2).Value
                Next
                Continue For
            End If
            ' begin.line must already have been read from the header. One extra character is
            ' allowed, because an escape can carry a line past its length by one.
            Assert.True(line.Length <= CInt(header("begin.line")) + 1, "line too long: " & line.Length)
            For i As Integer = 0 To line.Length - 1
                Dim c As Integer = AscW(line(i))
                ' "=" escapes the next character, which is shifted down by 64 before the usual
                ' shift of 42. For example, "=}" gives 125-64-42 = 19.
                If c = 61 Then i += 1 : c = AscW(line(i)) - 64
                ' Adding 256 keeps the result non-negative: an escaped "@" gives 64-64-42+256 =
                ' 214, which is byte 214.
                data.Add(CByte((c - 42 + 256) Mod 256))
            Next
        Next
        Return data.ToArray()
    End Function

    ''' <summary>
    ''' CRC-32 with the reflected polynomial EDB88320 and all-ones start and final XOR, returned as
    ''' eight lower-case hex digits to compare with the header fields.
    ''' </summary>
    Friend Shared Function Crc32(data As IEnumerable(Of Byte)) As String
        Dim crc As UInteger = &HFFFFFFFFUI
        For Each b As Byte In data
            crc = crc Xor b
            For k As Integer = 1 To 8
                crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
            Next
        Next
        Return (crc Xor &HFFFFFFFFUI).ToString("x8")
    End Function

    <Fact>
    Public Sub YencPartsDecodeToTheFileWithTheirCrcs()
        ' Every byte value, twice, so that NUL, LF, CR, "=", tab, space and "." meet line starts and ends.
        Dim bytes() As Byte = Enumerable.Range(0, 512).Select(Function(i) CByte((i * 7) Mod 256)).ToArray()
        ' The temporary file's name must come back as begin.name in every part.
        Dim file As String = Path.GetTempFileName()
        Try
            IO.File.WriteAllBytes(file, bytes)
            Dim parts() As String = New Yenc().Encode(file, 16, 3, Yenc.yencVersion.Version1_1)
            Assert.Equal(3, parts.Length)
            Dim whole As New List(Of Byte)
            For p As Integer = 0 To 2
                Dim h As New Dictionary(Of String, String)
                Dim data() As Byte = YDecode(parts(p), h)
                Assert.Equal({CStr(p + 1), "3", "512", Path.GetFileName(file)}, {h("begin.part"), h("begin.total"), h("begin.size"), h("begin.name")})
                ' part.begin and part.end are 1-based and inclusive, so begin=1, end=171 compares
                ' the first 171 bytes.
                Assert.Equal(bytes.Skip(CInt(h("part.begin")) - 1).Take(CInt(h("part.end")) - CInt(h("part.begin")) + 1), data)
                ' pcrc32 covers this part only, while crc32 is the whole file's and must match in
                ' every part.
                Assert.Equal({CStr(data.Length), CStr(p + 1), Crc32(data), Crc32(bytes)}, {h("end.size"), h("end.part"), h("end.pcrc32"), h("end.crc32")})
                whole.AddRange(data)
            Next
            ' The decoded parts joined in order must equal the file, so they cover it with no gaps
            ' and no overlap.
            Assert.Equal(bytes, whole)
        Finally
            ' The temporary file is deleted in Finally, so it is removed even when an assertion
            ' fails.
            IO.File.Delete(file)
        End Try
    End Sub

End Class
