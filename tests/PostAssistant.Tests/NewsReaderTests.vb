' Drives the news reader window through its own buttons against a news server on 127.0.0.1. It
' composes an article with a binary attachment into local.test, lists and opens it, and cancels
' and then completes a save of the attachment. It then replies twice and reads an HTML article
' posted directly through the IPWorks Nntp component. Each dialog's answer is given to
' ModalDialogs before the click that opens that dialog, and the Finally block deletes the
' temporary files even when an assertion fails.
Imports System.Linq
Imports Post_Assistant

' The hidden News Reader (NntpReadDemo) against the local news server, through its own buttons.
Public Class NewsReaderTests

    ''' <summary>
    ''' The steps share one connection and the articles that earlier steps posted, so their order is
    ''' fixed: the first reply needs the composed article's id, and the second reply needs the first
    ''' reply's id.
    ''' </summary>
    <Fact>
    Public Sub ComposedArticleWithAnAttachmentIsListedReadBackAndRepliedTo()
        ' The clock ticks give every run its own subject and file names, so articles left in the
        ' group by other runs never match the Single lookups.
        Dim tag As String = "NR" & Now.Ticks
        Dim attachment As String = Path.Combine(Path.GetTempPath(), tag & ".bin")
        Dim saved As String = Path.Combine(Path.GetTempPath(), tag & "-saved.bin")
        ' The bytes follow (i * 7) Mod 256, so i = 40 gives 24; binary content makes the final
        ' comparison a real round trip through encoding and decoding.
        File.WriteAllBytes(attachment, Enumerable.Range(0, 600).Select(Function(i) CByte((i * 7) Mod 256)).ToArray())
        Using dialogs As New ModalDialogs(), reader As New NntpReadDemo()
            ' The decoded attachments' temporary files, removed at the end.
            Dim temps As ArrayList = CType(GetType(NntpReadDemo).GetField("arrTempfiles", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(reader), ArrayList)
            ' Button.PerformClick raises Click only when the button can be selected, so the form
            ' has to be shown first.
            reader.Show()
            Try
                reader.txtServer.Text = "127.0.0.1"
                reader.txtGroup.Text = "local.test"
                reader.cmdConnect.PerformClick()
                Dim before As Integer = reader.lvwArticles.Items.Count

                dialogs.OnForm(LogsToolsTests.ChooseFiles(attachment))
                ' One handler answers all three Compose windows. The "New Message" caption marks
                ' the first one, which alone gets a subject and the attachment; the replies keep
                ' the subject the reader filled in.
                dialogs.OnForm(Of Compose)(
                    Sub(c) LogsToolsTests.Later(c,
                        Sub()
                            c.tbFrom.Text = "Reader Test <reader@example.com>"
                            If c.Text = "New Message" Then
                                c.tbSubject.Text = "Compose " & tag
                                c.tbBody.Text = "Body of " & tag
                                c.cmdAdd.PerformClick()
                            Else
                                c.tbBody.Text = "Reply to " & tag
                            End If
                            c.bSend.PerformClick()
                        End Sub))
                reader.bCompose.PerformClick()
                reader.cmdGo.PerformClick()
                Dim rows As List(Of ListViewItem) = reader.lvwArticles.Items.Cast(Of ListViewItem).ToList()
                ' SubItems(1) holds the subject and SubItems(2) the sender; Single fails on a
                ' missing or repeated article.
                Dim posted As ListViewItem = rows.Single(Function(r) r.SubItems(1).Text = "Compose " & tag)
                Assert.Equal("Reader Test <reader@example.com>", posted.SubItems(2).Text)
                Assert.True(rows.Count > before OrElse rows.Count = 101)

                ' Selecting the row is what loads the article into txtMessage.
                posted.Selected = True
                Assert.Contains("Body of " & tag, reader.txtMessage.Text)
                ' The item's Tag carries the message id that the References checks of both replies
                ' use.
                Dim messageId As String = CStr(posted.Tag)
                Assert.StartsWith("<", messageId)
                ' The attachment is picked by file name, and the same index reads its decoded file
                ' from the reader's temporary-file list.
                reader.lstAttachments.SelectedIndex = reader.lstAttachments.Items.IndexOf(tag & ".bin")
                ' Cancelled, the save leaves the decoded file where it is.
                Dim decoded As String = CStr(temps(reader.lstAttachments.SelectedIndex)), cancelOnce As Boolean = True
                ' Returning False for other forms, and for any form after the first match, leaves
                ' the second save dialog to the handler registered later.
                dialogs.OnForm(Function(f As Form)
                    If f.GetType().Name <> "DialogForm" OrElse Not cancelOnce Then Return False
                    cancelOnce = False
                    LogsToolsTests.Later(f, Sub()
                        LogsToolsTests.Pump(0.5)
                        f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Cancel").PerformClick()
                    End Sub)
                    Return True
                End Function)
                reader.cmdSave.PerformClick()
                Assert.True(File.Exists(decoded))
                ' The same dialog comes again: the dialogs see it hidden first.
                LogsToolsTests.Pump(0.2)
                dialogs.OnForm(LogsToolsTests.ChooseFiles(saved))
                reader.cmdSave.PerformClick()
                ' Byte equality with the original shows that the attachment came through posting
                ' and decoding unchanged.
                Assert.Equal(File.ReadAllBytes(attachment), File.ReadAllBytes(saved))

                ' The reply goes out as plain text with the article's id in References.
                reader.bReply.PerformClick()
                reader.cmdGo.PerformClick()
                Dim reply As ListViewItem = reader.lvwArticles.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(1).Text = "RE: Compose " & tag)
                reply.Selected = True
                Assert.Contains("References: " & messageId, reader.txtMessage.Text)
                Assert.Contains("Reply to " & tag, reader.txtMessage.Text)
                ' The composed article was multipart because of its attachment; the reply carries
                ' only text.
                Assert.DoesNotContain("multipart", reader.txtMessage.Text)

                ' A reply to the reply refers to both articles.
                Dim replyId As String = CStr(reply.Tag)
                reader.bReply.PerformClick()
                reader.cmdGo.PerformClick()
                reader.lvwArticles.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(1).Text = "RE: RE: Compose " & tag).Selected = True
                ' The second reply's References lists the original id first, then the first
                ' reply's id, separated by one space.
                Assert.Contains("References: " & messageId & " " & replyId, reader.txtMessage.Text)

                ' An HTML article shows its body decoded.
                Using poster As New nsoftware.IPWorks.Nntp With {.NewsServer = "127.0.0.1", .ArticleFrom = "Reader Test <reader@example.com>", .ArticleSubject = "Html " & tag}
                    poster.Connect()
                    poster.CurrentGroup = "local.test"
                    ' These headers declare a base64 HTML body, so the reader has to decode it
                    ' before showing the source text.
                    poster.OtherHeaders = "MIME-Version: 1.0" & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Transfer-Encoding: base64"
                    poster.ArticleText = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("<p>Html " & tag & "</p>"))
                    poster.PostArticle()
                    poster.Disconnect()
                End Using
                reader.cmdGo.PerformClick()
                reader.lvwArticles.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(1).Text = "Html " & tag).Selected = True
                Assert.Equal("<p>Html " & tag & "</p>", reader.txtMessage.Text)
                ' There are three "Message Sent" texts, one for the compose and one for each
                ' reply; the direct post through the component adds none.
                Assert.Equal({"Message Sent", "Message Sent", "Message Sent"}, dialogs.Texts)
            Finally
                ' File.Delete does nothing for a path that does not exist, so files that a failed
                ' step never created don't stop the cleanup.
                For Each f As String In temps.Cast(Of String).Concat({attachment, saved, Path.GetTempPath() & "art.txt"})
                    File.Delete(f)
                Next
            End Try
        End Using
    End Sub

End Class
