' Backup and restore, log saving, the text editor and registration are checked end to end, with
' every modal window answered through a ModalDialogs object whose Texts hold the messages shown,
' in order. ChooseFiles builds a handler that fills file dialogs from a queue of paths, Later
' delays steps until the handler that saw a form has returned, and Pump keeps the message loop
' running for a set time. Queued paths are used in the order the dialogs appear, so the order of
' clicks must match them. Files go in the temp folder or beside the program and are deleted in
' Finally, so a failed assertion still cleans up.
Imports System.Linq
Imports System.Runtime.Serialization.Formatters.Binary
Imports Post_Assistant

' Logs, settings backup and restore, Tools > Text Editor and registration, each through the main
' window's own menu items and the program's own dialogs.
Public Class LogsToolsTests

    ''' <summary>
    ''' Answers the next file dialogs (Mono draws each as a form of its own) by typing the paths, in
    ''' order, into the file name box and pressing Open or Save, after a pause: Mono's dialog hangs
    ''' when pressed while it still fills its file list.
    ''' </summary>
    Friend Shared Function ChooseFiles(ParamArray paths() As String) As Func(Of Form, Boolean)
        ' The returned function holds this queue, so each file dialog it takes gets the next path.
        Dim queue As New Queue(Of String)(paths)
        Return Function(f As Form)
                   ' Only a form of type DialogForm with an accept button counts; anything else,
                   ' or an empty queue, returns False so another handler may answer it, while True
                   ' claims the form.
                   If f.GetType().Name <> "DialogForm" OrElse f.AcceptButton Is Nothing OrElse queue.Count = 0 Then Return False
                   Dim path As String = queue.Dequeue()
                   Later(f, Sub()
                                Pump(0.5)
                                ' The file name box is taken to be the first ComboBox with the
                                ' DropDown style, the one that accepts typed text.
                                f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                CType(f.AcceptButton, Button).PerformClick()
                            End Sub)
                   Return True
               End Function
    End Function

    ''' <summary>Runs the steps on a dialog after the handler that saw it returns, so the modal windows they open are answered too.</summary>
    Friend Shared Sub Later(f As Form, steps As Action)
        ' BeginInvoke queues the steps on the form's message loop, so they run only after the
        ' current handler returns and the loop pumps again.
        f.BeginInvoke(steps)
    End Sub

    Friend Shared Sub Pump(seconds As Double)
        ' The deadline is checked at the end of the loop, so even zero seconds gives one DoEvents
        ' pass; the 10 ms sleep keeps the wait from spinning.
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < deadline
    End Sub

    Private Shared Function Beside(name As String) As String
        ' Paths in the program's startup folder, where these tests put projects.ini and the
        ' project .ini files.
        Return Path.Combine(Application.StartupPath, name)
    End Function

    <Fact>
    Public Sub BackupThenRestoreBringsTheIniFilesBackAndReloadsTheProjects()
        ' The tick count gives a project name and a backup file that earlier runs did not use.
        Dim tag As String = "Bk" & Now.Ticks
        Dim bak As String = Path.Combine(Path.GetTempPath(), tag & ".bak")
        Dim files() As String = {Beside("projects.ini"), Beside(tag & ".ini")}
        Using dialogs As New ModalDialogs(), main As New frmMain()
            main.Show()
            Dim list As New ProjectLists
            list.Projects.Add(New ProjectLists.Project With {.ProjectName = tag, .FromName = "Tester", .FromEmail = "tester@example.com"})
            Using f As New FileStream(files(0), FileMode.Create)
                ' projects.ini holds a single project named after the tag, so after the restore
                ' the first row of the project list must show that tag.
                Call New BinaryFormatter().Serialize(f, list)
            End Using
            ' These arbitrary bytes are compared byte for byte after the restore against the
            ' copies in saved, so any change in the round trip fails.
            File.WriteAllBytes(files(1), New Byte() {0, 1, 2, 255, 13, 10})
            Dim saved As List(Of Byte()) = files.Select(Function(p) File.ReadAllBytes(p)).ToList()
            Try
                ' The same path twice: first for the backup's Save dialog, then for the restore's
                ' Open dialog.
                dialogs.OnForm(ChooseFiles(bak, bak))
                main.mnuBackupSettings.PerformClick()
                Assert.Contains("Finished Backing Up Program Settings", dialogs.Texts)
                Assert.True(New FileInfo(bak).Length > 0)
                For Each p As String In files
                    ' The files are deleted before the restore, so the bytes found afterwards can
                    ' only come from the backup.
                    File.Delete(p)
                Next
                Assert.Equal(0, main.ProjectsDisplay1.lvProjects.Items.Count)

                main.cmdRestoreSettings.PerformClick()
                Assert.Contains("Finished Restoring Program Settings", dialogs.Texts)
                For i As Integer = 0 To files.Length - 1
                    Assert.Equal(saved(i), File.ReadAllBytes(files(i)))
                Next
                Assert.Equal(tag, main.ProjectsDisplay1.lvProjects.Items(0).Text)
            Finally
                For Each p As String In files.Concat({bak})
                    File.Delete(p)
                Next
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LogsAreSavedAsRichTextAndThePostProgressAsCsv()
        Dim stem As String = Path.Combine(Path.GetTempPath(), "Logs" & Now.Ticks)
        Using dialogs As New ModalDialogs(), main As New frmMain()
            main.Show()
            ' With no log folder set, View Log Folder must refuse with its own message.
            Settings.LogFolderPath = Nothing
            Try
                ' Empty lists are refused with the program's messages; an unset log folder too.
                main.mnuLogsSaveSessionLogs.PerformClick()
                main.mnuLogsSavePostProgressLogs.PerformClick()
                main.mnuViewLogFolder.PerformClick()
                Assert.Equal({"There are no session logs!", "There are no post progress logs!", "The log output folder hasn't been configured!"}, dialogs.Texts)

                main.txtLogs.txtTextMessage.Text = "<12:00:00> Connected to the news server"
                main.lvPostProgress.AppendNode(New Object() {"Posted OK", "local.test", "Friday, May 1, 2026 10:00:00 AM", "P1", "M1", "First"}, 0, -1, -1, 0)
                main.lvPostProgress.AppendNode(New Object() {"Failed: 441", "local.general", "Friday, May 1, 2026 10:00:05 AM", "P1", "M1", "Second"}, 1, -1, -1, 1)
                ' The session log dialog gets the bare stem and the file appears as stem.rtf, so
                ' the extension is added; the CSV dialog is given the full name.
                dialogs.OnForm(ChooseFiles(stem, stem & ".csv"))
                main.mnuLogsSaveSessionLogs.PerformClick()
                Dim box As New RichTextBox
                box.LoadFile(stem & ".rtf")
                ' TrimEnd drops the line end the loaded rich text may carry.
                Assert.Equal("<12:00:00> Connected to the news server", box.Text.TrimEnd())
                main.mnuLogsSavePostProgressLogs.PerformClick()
                ' In the expected CSV each comma inside a field became a space, so "Friday, May 1"
                ' reads "Friday  May 1" and the columns stay in place.
                Assert.Equal({"Posted OK,Newsgroup,Time of Post,Project,Message Name,Subject",
                              "Posted OK,local.test,Friday  May 1  2026 10:00:00 AM,P1,M1,First",
                              "Failed: 441,local.general,Friday  May 1  2026 10:00:05 AM,P1,M1,Second"}, File.ReadAllLines(stem & ".csv"))
            Finally
                File.Delete(stem & ".rtf")
                File.Delete(stem & ".csv")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TextEditorReplacesTextAndInsertsTheDate()
        Dim text As String = ""
        Using dialogs As New ModalDialogs(), main As New frmMain()
            main.Show()
            dialogs.OnForm(Of frmTextEditor)(
                Sub(editor) Later(editor,
                    Sub()
                        editor.RichTextBox1.Text = "one-two-one"
                        editor.mnuReplace.PerformClick()
                        editor.mnuDateTime.PerformClick()
                        text = editor.RichTextBox1.Text
                        editor.Close()
                    End Sub))
            dialogs.OnForm(Of frmReplaceText)(
                Sub(replace) Later(replace,
                    Sub()
                        replace.txtReplace.Text = "one"
                        replace.txtReplacewith.Text = "three"
                        replace.btnReplace.PerformClick()
                        ' Searching for "four" after the replacement finds nothing, which yields
                        ' the only message, "Search Not Found".
                        replace.txtReplace.Text = "four"
                        replace.btnReplace.PerformClick()
                        replace.btnClose.PerformClick()
                    End Sub))
            dialogs.OnForm(Of frmDateTime)(
                Sub(dates)
                    ' Index 2 is the "MMMM d, yyyy" form the assertion expects to find after the
                    ' replaced text.
                    dates.lstDateTime.SelectedIndex = 2
                    dates.btnInsert.PerformClick()
                    dates.btnClose.PerformClick()
                End Sub)
            main.mnuToolsTextEditor.PerformClick()
            Assert.Equal("three-two-three" & Date.Now.ToString("MMMM d, yyyy"), text)
            Assert.Equal({"Search Not Found"}, dialogs.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub TextEditorFindsOnAndSavesToTheFileItOpenedOrSaved()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "Ed" & Now.Ticks)
        Dim p As Func(Of String, String) = Function(n) Path.Combine(dir, n)
        ' d.rtf is made a folder so that a Save As to p("d") cannot write.
        Directory.CreateDirectory(p("d.rtf"))
        Dim other As New RichTextBox With {.Text = "other"}
        other.SaveFile(p("b.rtf"))
        ' e.rtf is read back raw at the end to show that a failed Open leaves it as it was.
        File.WriteAllText(p("e.rtf"), "{\rtf1 \'zz}")
        Dim read As Func(Of String, String) = Function(n)
                                                   Dim box As New RichTextBox
                                                   box.LoadFile(p(n))
                                                   Return box.Text.TrimEnd()
                                               End Function
        ' Three OK answers for the three Find Next results, then No to saving first on the failing
        ' Open.
        Using dialogs As New ModalDialogs("OK", "OK", "OK", "No"), main As New frmMain()
            main.Show()
            Dim ed As TextEditor = main.txtLogs, text As RichTextBox = ed.txtTextMessage
            Try
                ' Find Next goes on past each match, then reports -1.
                text.Text = "ab-ab"
                ed.tbFindReplace.PerformClick()
                ' The find box opens without being modal, so it is taken from OpenForms; Single
                ' fails if none or several are open.
                Dim find As FindNote = Application.OpenForms.OfType(Of FindNote).Single()
                find.txtFind.Text = "ab"
                For i As Integer = 1 To 3
                    find.btnFind.PerformClick()
                Next
                find.Close()
                ' Each Find Next reports a match position: 0, then 3 past the first match, then -1
                ' when none remain.
                Assert.Equal({"0", "3", "-1"}, dialogs.Texts)

                ' Save writes to the file Save As wrote, or Open read; after New it asks for a name again.
                dialogs.OnForm(ChooseFiles(p("a"), dir & "\b.rtf", p("c"), p("e.rtf"), p("d")))
                ' Paths in order: a for this Save As (written as a.rtf), b.rtf for Open, c for
                ' Save after New, e.rtf for the failing Open, d for the failing Save As.
                ed.mnuSaveAs.PerformClick()
                text.Text = "saved again"
                ' Save after Save As writes to a.rtf again without opening a dialog, so no queued
                ' path is used.
                ed.mnuSave.PerformClick()
                Assert.Equal("saved again", read("a.rtf"))
                ed.tbOpen.PerformClick()
                text.Text = "other edited"
                ed.mnuSave.PerformClick()
                Assert.Equal("other edited", read("b.rtf"))
                ed.tbNew.PerformClick()
                text.Text = "new"
                ' After New there is no name, so Save opens a dialog and takes c, written as
                ' c.rtf.
                ed.mnuSave.PerformClick()
                Assert.Equal({"other edited", "new"}, {read("b.rtf"), read("c.rtf")})

                ' An Open that cannot read (No to saving first), or a Save As that cannot write (d.rtf is a
                ' folder), keeps the name and the modified flag.
                text.Modified = True
                ed.tbOpen.PerformClick()
                ed.mnuSaveAs.PerformClick()
                Assert.True(text.Modified)
                text.Text = "kept"
                ' Save still goes to c.rtf, which shows that neither failed Open nor failed Save
                ' As replaced the name.
                ed.mnuSave.PerformClick()
                Assert.Equal({"kept", "{\rtf1 \'zz}"}, {read("c.rtf"), File.ReadAllText(p("e.rtf"))})
            Finally
                ' The recursive delete also removes the d.rtf folder.
                Directory.Delete(dir, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationRefusesEmptyFieldsAndAWrongCode()
        Using dialogs As New ModalDialogs(), main As New frmMain()
            main.Show()
            dialogs.OnForm(Of Register)(
                Sub(reg) Later(reg,
                    Sub()
                        ' Three presses: with both fields empty, with only the name, then with a
                        ' wrong code, each giving one refusal in that order.
                        reg.cmdRegister.PerformClick()
                        reg.txtCustomerName.Text = "Demo Tester"
                        reg.cmdRegister.PerformClick()
                        reg.txtRegCode.Text = "0000-WRONG-0000"
                        reg.cmdRegister.PerformClick()
                        reg.cmdClose.PerformClick()
                    End Sub))
            main.mnuRegistration.PerformClick()
            Assert.Equal({"Please enter customer name please!", "Please enter registration code please!", "Invalid Registration Code!"}, dialogs.Texts)
            ' A wrong code must leave the registration flag False.
            Assert.False(modMain.gbRegStatus)
        End Using
    End Sub

End Class
