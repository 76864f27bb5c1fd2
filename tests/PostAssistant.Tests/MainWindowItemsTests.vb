' Clicks the main window's menu items and checks what each one does. The tests cover the theme
' choice surviving a restart, the System Information text, the yEnc file encoder's output file,
' the About dialog closing after its fade, and the Schedule button refusing a value that is not a
' date. Each test answers the modal windows a click opens with a ModalDialogs, created inside the
' window action. Its Texts list then shows which message boxes appeared.
Imports System.Linq
Imports System.Reflection
Imports System.Text
Imports Post_Assistant

' Main window items of the Settings, Help and Tools menus, and the hidden Schedule button.
Public Class MainWindowItemsTests

    ''' <summary>
    ''' Shows a fresh frmMain, runs the test's action on it, and disposes it in Finally even when an
    ''' assertion throws, so a failing test leaves no window behind for the next one.
    ''' </summary>
    Private Shared Sub WithMainWindow(action As Action(Of frmMain))
        Dim main As New frmMain
        Try
            main.Show()
            action(main)
        Finally
            main.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lists every theme item in one array, so a test can check that exactly one of them is
    ''' checked. A theme item left out of this array would escape that check.
    ''' </summary>
    Private Shared Function ThemeItems(main As frmMain) As DevExpress.XtraBars.BarCheckItem()
        Return {main.mnuThemeCarmel, main.mnuThemeLilian, main.mnuThemeOffice2007Blue, main.mnuThemeOffice2007Black,
            main.mnuThemeOffice2007Silver, main.mnuThemeBlack, main.mnuThemeBlue, main.mnuThemeTheAsphaltWorld, main.mnuThemeiMaginary}
    End Function

    <Fact>
    Public Sub ThemeChosenInTheMenuIsBackAfterARestart()
        StartTests.KeepSetting("Theme",
            Sub()
                StartTests.StartProgram(
                    Sub(main)
                        ' Two clicks in a row: the second must uncheck the first, so the assertion
                        ' below proves the items act as one group with a single checked item.
                        main.mnuThemeOffice2007Blue.PerformClick()
                        main.mnuThemeTheAsphaltWorld.PerformClick()
                        Assert.Equal({main.mnuThemeTheAsphaltWorld}, ThemeItems(main).Where(Function(i) i.Checked))
                        ' The close saves the theme first and ends with End, which would end the test host:
                        ' the test takes the close's theme step.
                        GetType(frmMain).GetMethod("SaveTheme", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
                    End Sub)
                ' A second start must read the saved theme back. Both the checked menu item and
                ' the skin actually applied to DefaultLookAndFeel1 have to match.
                StartTests.StartProgram(
                    Sub(main)
                        Assert.Equal({main.mnuThemeTheAsphaltWorld}, ThemeItems(main).Where(Function(i) i.Checked))
                        ' The skin name has spaces where the item name has none, so this also
                        ' checks how the chosen item maps to a skin name.
                        Assert.Equal("The Asphalt World", main.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub SystemInformationNamesTheOperatingSystemAndItsVersion()
        WithMainWindow(
            Sub(main)
                Using dialogs As New ModalDialogs()
                    main.mnuSystemInformation.PerformClick()
                    ' The single message box must hold exactly the program's OS_Version text and
                    ' Environment.OSVersion, joined by vbNewLine.
                    Assert.Equal({"Operating System: " & VistaDHMLInstallerHelper.modMain.OS_Version() & vbNewLine & "Version: " & Environment.OSVersion.ToString()}, dialogs.Texts)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub YencFileEncoderSavesTheChosenFileAsOneYencPart()
        ' 13 shares no factor with 256, so i from 0 to 255 already yields every byte value. Any
        ' byte the encoder must escape therefore appears in the 1000 bytes.
        Dim bytes() As Byte = Enumerable.Range(0, 1000).Select(Function(i) CByte((i * 13) Mod 256)).ToArray()
        Dim source As String = Path.GetTempFileName()
        ' The target is a new GUID name in the temp folder, so no file of that name exists before
        ' the encoder writes it.
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".yenc")
        Dim proposed As New List(Of String)
        Try
            File.WriteAllBytes(source, bytes)
            WithMainWindow(
                Sub(main)
                    ' Restore Settings, cancelled, leaves its title, filter and file name on the shared dialogs.
                    Using cancel As New ModalDialogs()
                        cancel.OnForm(Function(f As Form)
                                          f.DialogResult = DialogResult.Cancel
                                          Return True
                                      End Function)
                        main.cmdRestoreSettings.PerformClick()
                    End Using
                    ' Mono's file dialogs are forms: type the path in the file name box and press Open / Save.
                    Dim paths As New Queue(Of String)({source, target})
                    Using dialogs As New ModalDialogs()
                        dialogs.OnForm(Function(f As Form)
                                           ' Only Mono's DialogForm is answered here. Returning
                                           ' False lets ModalDialogs handle any other modal window
                                           ' by its own rules, and a message box would then land
                                           ' in Texts.
                                           If f.GetType().Name <> "DialogForm" Then Return False
                                           ' The file name box is the only ComboBox with DropDown
                                           ' style. Single throws if the dialog ever holds none or
                                           ' more than one.
                                           Dim box As ComboBox = f.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                           proposed.Add(f.Text & ": " & box.Text)
                                           ' The first file dialog gets the source and the second
                                           ' gets the target, in the order the encoder asks for
                                           ' them.
                                           box.Text = paths.Dequeue()
                                           f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                                           Return True
                                       End Function)
                        main.mnuyEncoding.PerformClick()
                        ' No message box at all may appear, neither an error nor a notice.
                        Assert.Empty(dialogs.Texts)
                    End Using
                End Sub)
            ' The open dialog proposes an empty name even after the cancelled Restore Settings.
            ' The save dialog proposes the source's name with .yenc as its extension.
            Assert.Equal({"Select File to yEncode: ", "Save yEncoded File: " & Path.GetFileNameWithoutExtension(source) & ".yenc"}, proposed)
            Dim header As New Dictionary(Of String, String)
            ' Code page 28591 turns each byte into one character, so the encoded file reaches
            ' YDecode unchanged. Decoding must give back the original 1000 bytes, and the header
            ' fields are collected in the dictionary.
            Assert.Equal(bytes, StartTests.YDecode(Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(target)), header))
            ' The output must be a single part with a line length of 80, a size of 1000, the
            ' source's file name and the CRC32 of all the data.
            Assert.Equal({"80", "1000", Path.GetFileName(source), StartTests.Crc32(bytes)}, {header("begin.line"), header("begin.size"), header("begin.name"), header("end.crc32")})
        Finally
            ' File.Delete does nothing for a file that does not exist, so cleanup works even if
            ' the encoder never wrote the target.
            File.Delete(source)
            File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub AboutClosesWithOKAfterItsFade()
        ' closed stays False unless the About window became hidden within WaitUntil's wait.
        Dim closed As Boolean = False
        WithMainWindow(
            Sub(main)
                Using dialogs As New ModalDialogs()
                    dialogs.OnForm(Of frmAboutUs)(Sub(f)
                                                      ' OK is clicked under WithThreadChecks, and the wait
                                                      ' spans the fade-out. closed records whether the
                                                      ' window really hid.
                                                      StartTests.WithThreadChecks(Sub()
                                                                                      f.cmdOK.PerformClick()
                                                                                      closed = StartTests.WaitUntil(Function() Not f.Visible)
                                                                                  End Sub)
                                                      ' If the window never hid, disposing it ends its
                                                      ' modal loop, so the test fails on the assertion
                                                      ' instead of hanging.
                                                      If Not closed Then f.Dispose()
                                                  End Sub)
                    main.mnuAboutPostAssistant.PerformClick()
                End Using
            End Sub)
        Assert.True(closed)
    End Sub

    <Fact>
    Public Sub ScheduleRefusesAValueThatIsNotADate()
        WithMainWindow(
            Sub(main)
                ' The two queued OKs answer, in the order they appear, the input box that takes
                ' "tomorrow morning" and the refusal message.
                Using dialogs As New ModalDialogs("OK", "OK")
                    dialogs.Inputs.Enqueue("tomorrow morning")
                    main.BarLargeButtonItem2.PerformClick()
                    Assert.Equal({"Enter a date and time that is still to come."}, dialogs.Texts)
                End Using
                ' A refused value must not show up in the log as a scheduled job.
                Assert.DoesNotContain("scheduled", main.txtLogs.txtTextMessage.Text)
            End Sub)
    End Sub

End Class
