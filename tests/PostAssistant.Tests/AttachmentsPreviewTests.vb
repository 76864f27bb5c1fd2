Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Linq
Imports System.Reflection
Imports Post_Assistant
Imports PostAssistant.Tests.ProgramFolder

' The message form's attachments, the picture preview it opens and its HTML editor, through a
' message added from the main window.
Public Class AttachmentsPreviewTests

    ''' <summary>Three pictures in a new folder, the one Add File opens in: a.jpg 200x200, b.bmp 150x250, c.png 300x200.</summary>
    Private Shared Function Pictures() As String()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim made As New List(Of String)
        For Each p In {Tuple.Create("a.jpg", 200, 200, ImageFormat.Jpeg), Tuple.Create("b.bmp", 150, 250, ImageFormat.Bmp), Tuple.Create("c.png", 300, 200, ImageFormat.Png)}
            Using b As New Bitmap(p.Item2, p.Item3)
                b.Save(Path.Combine(folder, p.Item1), p.Item4)
            End Using
            made.Add(Path.Combine(folder, p.Item1))
        Next
        ' Add File opens where the last file was added: here (not a folder of many pictures, which Mono's dialog is slow to draw).
        SaveRegistrySetting("PostAssistant", "Settings", "AttachmentFolderStartDir", folder)
        Return made.ToArray()
    End Function

    ''' <summary>The folder stays: Mono's file dialogs fail in a folder that went since they last opened there.</summary>
    Private Shared Sub RemoveFiles(files() As String)
        For Each f As String In files : File.Delete(f) : Next
    End Sub

    Private Shared Function MainWithAProject() As frmMain
        Dim main As frmMain = Restart(Nothing)
        AddProject(main, Sub(p) p.txtProjectName.Text = "P")
        SelectRow(main.ProjectsDisplay1.lvProjects, 0)
        Return main
    End Function

    ''' <summary>Messages > Add: a message named M whose form the steps fill after adding the files on the Attachments tab with Attach > Add File.</summary>
    Private Shared Sub AddMessage(main As frmMain, dialogs As ModalDialogs, files() As String, steps As Action(Of frmMessage))
        dialogs.OnForm(LogsToolsTests.ChooseFiles(files))
        dialogs.OnForm(Of frmMessage)(Sub(m) m.BeginInvoke(New MethodInvoker(Sub()
            m.txtMessageName.Text = "M"
            m.cboSubjectList.Text = "Subject"
            m.tabMessageSettings.SelectedTabPageIndex = 2
            For Each f As String In files
                m.Attachments1.tbAttachAddFile.PerformClick()
                Pump(0.2) ' lets the dialogs' answerer see the file dialog closed before it opens again
            Next
            steps(m)
        End Sub)))
        main.MessageDisplay1.BarButtonItem1.PerformClick()
    End Sub

    <Fact>
    Public Sub AttachmentsAddMoveAndRemoveAndTheListIsSavedWithTheMessage()
        Dim pics() As String = Pictures()
        Dim unreadable As String = Path.Combine(Path.GetDirectoryName(pics(0)), "d.png")
        File.WriteAllText(unreadable, "not a picture")
        Dim seen As New List(Of String)
        Using New ProgramFolder()
            Dim main As frmMain = MainWithAProject()
            Using dialogs As New ModalDialogs("Yes")
                AddMessage(main, dialogs, pics, Sub(m)
                    Dim a As Attachments = m.Attachments1
                    seen.Add(String.Join(",", a.lvAttachments.Items.Cast(Of ListViewItem).Select(Function(i) Path.GetFileName(i.SubItems(1).Text))) & "|" & a.sbAttachmentCount.Caption)
                    SelectRow(a.lvAttachments, 2)
                    a.tbMoveUp.PerformClick()
                    SelectRow(a.lvAttachments, 0)
                    a.tbMoveDown.PerformClick()
                    seen.Add(String.Join(",", a.AttachmentList.Select(Function(f) Path.GetFileName(f))))
                    ' The Delete key on the list, confirmed, removes the selected rows.
                    SelectRow(a.lvAttachments, 2)
                    Raise(a.lvAttachments, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                    seen.Add(String.Join(",", a.AttachmentList.Select(Function(f) Path.GetFileName(f))) & "|" & a.sbAttachmentCount.Caption)
                    ' A .png that cannot be read, added and moved up, keeps its place in the thumbnail view:
                    ' removing the a.jpg thumbnail there removes a.jpg.
                    dialogs.OnForm(LogsToolsTests.ChooseFiles(unreadable))
                    a.tbAttachAddFile.PerformClick()
                    SelectRow(a.lvAttachments, 2)
                    a.tbMoveUp.PerformClick()
                    a.mnuViewThumbnail.PerformClick()
                    SelectRow(a.lvThumbnailView, a.lvThumbnailView.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = pics(0)).Index)
                    a.tbRemoveSelectedAttach.PerformClick()
                    seen.Add(String.Join(",", a.AttachmentList.Select(Function(f) Path.GetFileName(f))) & "|" & a.sbAttachmentCount.Caption)
                    m.tbSaveMessage.PerformClick()
                End Sub)
                Assert.Equal({"a.jpg,b.bmp,c.png|Attachments: 3", "c.png,a.jpg,b.bmp", "c.png,a.jpg|Attachments: 2", "c.png,d.png|Attachments: 2"}, seen)
                Assert.Equal({pics(2), unreadable}, ProjectSerializer.Deserialize(Beside("M.ini")).Attachments)
            End Using
        End Using
        RemoveFiles(pics.Concat({unreadable}).ToArray())
    End Sub

    <Fact>
    Public Sub APictureDoubleClickedGoesBackAndNextThenRotatedAndSavedOverItsFile()
        Dim pics() As String = Pictures()
        ' Around the pictures: a text file first and a .png that cannot be read last.
        Dim text As String = Path.Combine(Path.GetDirectoryName(pics(0)), "t.txt")
        Dim unreadable As String = Path.Combine(Path.GetDirectoryName(pics(0)), "d.png")
        File.WriteAllText(text, "text")
        File.WriteAllText(unreadable, "not a picture")
        Dim shown As New List(Of String)
        Dim properties As New List(Of String)
        Dim dragged As New List(Of String)
        Dim before, fitted As Integer
        Using New ProgramFolder()
            Dim main As frmMain = MainWithAProject()
            Using dialogs As New ModalDialogs()
                dialogs.OnForm(Of frmExtendedPreview)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                    shown.Add(Path.GetFileName(f.sbPicName.Caption) & " " & f.ListViewIndex)
                    ' A drag across the fitted picture zooms the dragged rectangle (a quarter of its width) up to the
                    ' picture's width, from the panel's corner; a left drag on the now larger picture moves it by the drag.
                    fitted = f.P1.Width
                    Dim q As Integer = fitted \ 4
                    Drag(f.P1, New Point(q, q), New Point(2 * q, q + q \ 2))
                    dragged.Add(f.P1.Left & "," & f.P1.Top & " " & f.P1.Width)
                    Drag(f.P1, New Point(50, 50), New Point(20, 30))
                    dragged.Add(f.P1.Left & "," & f.P1.Top & " " & f.P1.Width)
                    f.tbProperties.PerformClick()
                    For Each b In {f.tbBack, f.tbNext, f.tbNext, f.tbNext, f.tbNext, f.tbBack, f.tbNext}
                        b.PerformClick()
                        shown.Add(Path.GetFileName(f.sbPicName.Caption) & " " & f.ListViewIndex)
                    Next
                    f.mnu90CW.PerformClick()
                    f.tbSave.PerformClick()
                    ' The saved picture is shown again.
                    shown.Add(If(f.P1 Is Nothing OrElse f.P1.Image Is Nothing, "no picture", f.P1.Image.Width & "x" & f.P1.Image.Height))
                    f.Close()
                End Sub)))
                ' Properties: nothing changed on opening; choosing .gif for a name with two dots keeps both.
                dialogs.OnForm(Of frmFileProperties)(Sub(p) p.BeginInvoke(New MethodInvoker(Sub()
                    properties.Add(p.Changed.ToString())
                    p.TxtFName.Text = "a.v2.jpg"
                    p.CmbExt.SelectedItem = ".gif"
                    properties.Add(p.TxtFName.Text)
                    p.Button2.PerformClick()
                End Sub)))
                AddMessage(main, dialogs, {text}.Concat(pics).Concat({unreadable}).ToArray(), Sub(m)
                    before = dialogs.Texts.Count
                    SelectRow(m.Attachments1.lvAttachments, 1)
                    Raise(m.Attachments1.lvAttachments, "OnDoubleClick", EventArgs.Empty)
                    m.tbCancel.PerformClick()
                End Sub)
                Assert.Equal({"a.jpg 1", "a.jpg 0", "a.jpg 1", "b.bmp 2", "c.png 3", "c.png 4", "c.png 3", "c.png 4", "200x300"}, shown)
                Assert.Equal({"False", "a.v2.gif"}, properties)
                Dim zoomed As Integer = CInt(fitted * fitted / (fitted \ 4))
                Assert.Equal({$"{-fitted},{-fitted} {zoomed}", $"{-fitted - 30},{-fitted - 20} {zoomed}"}, dragged)
                Assert.Empty(dialogs.Texts.Skip(before))
            End Using
        End Using
        Using saved As Image = Image.FromFile(pics(2))
            Assert.Equal("200x300", saved.Width & "x" & saved.Height)
        End Using
        Assert.Equal("not a picture", File.ReadAllText(unreadable))
        RemoveFiles(pics.Concat({text, unreadable}).ToArray())
    End Sub

    ''' <summary>A left press at one point of the picture, a move and a release at another.</summary>
    Private Shared Sub Drag(picture As PictureBox, from As Point, [to] As Point)
        Raise(picture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, from.X, from.Y, 0))
        Raise(picture, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, [to].X, [to].Y, 0))
        Raise(picture, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, [to].X, [to].Y, 0))
    End Sub

    <Fact>
    Public Sub HtmlFormattingIsSavedWithTheMessageAndShownInTheMainWindow()
        Dim seen As New List(Of String)
        Using New ProgramFolder()
            Dim main As frmMain = MainWithAProject()
            Using dialogs As New ModalDialogs()
                AddMessage(main, dialogs, {}, Sub(m)
                    Dim h As HtmlEditor = m.HtmlEditor1
                    h.HTMLSource = "Hello"
                    h.tbSelectAll.PerformClick()
                    h.tbBoldFormat.PerformClick()
                    For Each b In {h.tbOutdent, h.tbIndent, h.tbOutdent}
                        b.PerformClick()
                        seen.Add(h.HTMLSource)
                    Next
                    m.optHtmlFormat.Checked = True
                    m.tbSaveMessage.PerformClick()
                End Sub)
                Assert.Equal({"<body><blockquote><b>Hello</b></blockquote></body>", "<body><b>Hello</b></body>", "<body><blockquote><b>Hello</b></blockquote></body>"},
                    seen.Select(Function(html) html.Substring(html.IndexOf("<body>"), html.IndexOf("</body>") - html.IndexOf("<body>") + 7)))
                Assert.Contains("<body><blockquote><b>Hello</b></blockquote></body>", ProjectSerializer.Deserialize(Beside("M.ini")).HtmlMessage)
                SelectRow(main.MessageDisplay1.lvMessages, 0)
                Assert.Equal("<blockquote><b>Hello</b></blockquote>", main.WebBrowserHtmlMess.InnerHtml)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MovingStopsAtTheEdgesAndIllegalCharactersAreAllTakenOut()
        Dim list As New ListView With {.Parent = New Form}
        list.Parent.Show()
        list.Items.AddRange({New ListViewItem("a"), New ListViewItem("b"), New ListViewItem("c")})
        For Each move In {Tuple.Create(0, MoveDirection.Up), Tuple.Create(2, MoveDirection.Down), Tuple.Create(1, MoveDirection.Down), Tuple.Create(-1, MoveDirection.Down), Tuple.Create(-1, MoveDirection.Up)}
            SelectRow(list, move.Item1)
            MoveUpOrDown(move.Item2, list)
        Next
        Assert.Equal({"a", "c", "b"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

        Dim removeIllegal As MethodInfo = GetType(Attachments).GetMethod("RemoveIllegalCharacters", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal("cpicsabcdef.png", removeIllegal.Invoke(New Attachments, {"c:\pics/a*b?c<d>e|f.png"}))
    End Sub

End Class
