Partial Friend Class NntpReadDemo
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the decoded-file path of each listed attachment, in the same order as lstAttachments,
    ''' so cmdSave_Click can find a path by the combo box's selected index.
    ''' </summary>
    Private arrTempfiles As New System.Collections.ArrayList
    ''' <summary>
    ''' Maps a list-view row index to that article's Message-ID. It is filled by
    ''' Nntp1_OnGroupOverview and cleared by cmdGo_Click.
    ''' </summary>
    Private myArticles As New Hashtable
    ''' <summary>
    ''' Maps the same row index to the article's References header value. bReply_Click reads it when
    ''' building the reply's references.
    ''' </summary>
    Private myArticleRefs As New Hashtable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Sets the server and credentials, then connects. If a group name is already filled in, it
    ''' clicks Refresh so the articles are listed right away.
    ''' </summary>
    Private Sub cmdConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConnect.Click
        Nntp1.Config("InBufferSize=300")
        Nntp1.NewsServer = txtServer.Text
        Nntp1.User = txtUser.Text
        Nntp1.Password = txtPassword.Text
        Nntp1.Connect()
        If Not txtGroup.Text = "" Then
            cmdGo.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Clears the rows and both hashtables before asking for the overview. Row indexes then restart
    ''' at 0 and line up with the hashtable keys again. Without the clear, Hashtable.Add would throw
    ''' on the repeated keys.
    ''' </summary>
    Private Sub cmdGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        lvwArticles.Enabled = False
        txtMessage.Text = ""
        lvwArticles.Items.Clear()
        myArticles.Clear()
        myArticleRefs.Clear()

        Nntp1.CurrentGroup = txtGroup.Text
        ' Limits the overview to the newest articles. For example, with FirstArticle 1 and
        ' LastArticle 5000, the range becomes "4900-5000", which is 101 articles. For a smaller
        ' group the range is left as it was.
        If (Nntp1.LastArticle > Nntp1.FirstArticle + 100) Then
            Nntp1.OverviewRange = CStr(Nntp1.LastArticle - 100) & "-" & CStr(Nntp1.LastArticle)
        End If
        ' The overview raises Nntp1_OnGroupOverview once per article, and that handler adds the
        ' rows.
        Nntp1.GroupOverview()

        lvwArticles.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Fetches the first selected article, using the article number shown in the first column. The
    ''' events raised during the fetch fill in the message. Any failure of the fetch is reported as
    ''' a removed message.
    ''' </summary>
    Private Sub lvwArticles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwArticles.SelectedIndexChanged
        If lvwArticles.SelectedItems.Count > 0 Then
            txtMessage.Text = ""
            lstAttachments.Items.Clear()
            arrTempfiles.Clear()
            Nntp1.CurrentArticle = lvwArticles.SelectedItems(0).Text
            txtMessage.Text = ""
            Nntp1.LocalFile = IO.Path.GetTempPath() & "art.txt"
            Try
                Nntp1.FetchArticle()
            Catch ex As System.Exception
                txtMessage.Text = "Message has been removed from the server!"
            End Try

        End If

    End Sub

    ''' <summary>
    ''' When a transfer ends, the fetched article is decoded and shown.
    ''' </summary>
    Private Sub Nntp1_OnEndTransfer(ByVal sender As Object, ByVal e As nsoftware.IPWorks.NntpEndTransferEventArgs) Handles Nntp1.OnEndTransfer
        LoadMessage()
    End Sub

    ''' <summary>
    ''' Adds one row per article: the number, then subject, sender and date as sub-items. The new
    ''' row's index (Count - 1) keys both hashtables, so the rows must keep the order they were
    ''' added in.
    ''' </summary>
    Private Sub Nntp1_OnGroupOverview(ByVal sender As Object, ByVal e As nsoftware.IPWorks.NntpGroupOverviewEventArgs) Handles Nntp1.OnGroupOverview
        With lvwArticles
            .Items.Add(CStr(e.ArticleNumber))
            lvwArticles.Items(lvwArticles.Items.Count - 1).SubItems.Add(e.Subject)
            lvwArticles.Items(lvwArticles.Items.Count - 1).SubItems.Add(e.From)
            lvwArticles.Items(lvwArticles.Items.Count - 1).SubItems.Add(e.ArticleDate)
            myArticles.Add(lvwArticles.Items.Count - 1, e.MessageId)
            myArticleRefs.Add(lvwArticles.Items.Count - 1, e.References)

        End With
    End Sub

    ''' <summary>
    ''' Stores the Message-ID in the selected row's Tag. This relies on a row being selected, which
    ''' holds when the fetch was started from the selection handler. A Lines header replaces the
    ''' message box text until MimeDecode overwrites it.
    ''' </summary>
    Private Sub Nntp1_OnHeader(ByVal sender As Object, ByVal e As nsoftware.IPWorks.NntpHeaderEventArgs) Handles Nntp1.OnHeader
        If e.Field = "Message-ID" Then
            lvwArticles.Items(lvwArticles.SelectedItems(0).Index).Tag = e.Value
        End If

        If e.Field = "Lines" Then
            txtMessage.Text = e.Field & ": " & e.Value
        End If
    End Sub

    ''' <summary>
    ''' Shows the running byte count in the window title as progress.
    ''' </summary>
    Private Sub Nntp1_OnTransfer(ByVal sender As Object, ByVal e As nsoftware.IPWorks.NntpTransferEventArgs) Handles Nntp1.OnTransfer
        Me.Text = e.BytesTransferred.ToString()
    End Sub

    ''' <summary>
    ''' Builds a MIME message from the dialog and posts it. Nothing is sent if the dialog was
    ''' cancelled.
    ''' </summary>
    Private Sub bCompose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCompose.Click
        Dim myCompose As New Compose
        myCompose.Text = "New Message"
        myCompose.tbSubject.Text = ""
        myCompose.tbNewsgroups.Text = txtGroup.Text
        myCompose.tbBody.Text = ""
        myCompose.ShowDialog()
        If (myCompose.cancelled) Then
            myCompose.Dispose()
            Exit Sub
        End If
        Mime1.ResetData()
        Mime1.Parts.Add(New nsoftware.IPWorks.MIMEPart)
        Mime1.Parts(0).DecodedString = myCompose.tbBody.Text
        Mime1.Parts(0).Encoding = nsoftware.IPWorks.MIMEPartEncodings.peQuotedPrintable
        Mime1.Parts(0).ContentType = "text/plain"

        ' Part 0 is the body, so attachment list entry i - 1 becomes part i. For example, two
        ' files become parts 1 and 2.
        Dim i As Integer
        For i = 1 To myCompose.lstAttachedFiles.Items.Count
            Mime1.Parts.Add(New nsoftware.IPWorks.MIMEPart)
            Mime1.Parts(i).DecodedFile = CStr(myCompose.lstAttachedFiles.Items(i - 1))
        Next
        Mime1.Message = "test.tmp"
        Mime1.EncodeToString()
        ' The MIME headers produced by encoding are sent as extra article headers, so the server
        ' receives the content type that matches the encoded body.
        Nntp1.OtherHeaders = Mime1.MessageHeadersString
        Nntp1.ArticleText = Mime1.Message

        Nntp1.ArticleFrom = myCompose.tbFrom.Text
        Nntp1.ArticleSubject = myCompose.tbSubject.Text
        Nntp1.ArticleReferences = ""
        Nntp1.PostArticle()
        MessageBox.Show("Message Sent")
        myCompose.Dispose()
    End Sub

    ''' <summary>
    ''' Prefills the subject as "RE: " plus the selected subject, and the body with the text now
    ''' shown.
    ''' </summary>
    Private Sub bReply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bReply.Click

        Dim myCompose As New Compose
        If lvwArticles.SelectedItems.Count <= 0 Then Exit Sub
        myCompose.Text = "RE: " & lvwArticles.SelectedItems(0).SubItems(1).Text
        myCompose.tbSubject.Text = myCompose.Text()
        myCompose.tbNewsgroups.Text = txtGroup.Text
        myCompose.tbBody.Text = txtMessage.Text
        myCompose.ShowDialog()
        If (myCompose.cancelled) Then
            myCompose.Dispose()
            Exit Sub
        End If

        Nntp1.ArticleFrom = myCompose.tbFrom.Text
        Nntp1.ArticleText = myCompose.tbBody.Text
        Nntp1.ArticleSubject = myCompose.tbSubject.Text
        Nntp1.OtherHeaders = ""
        ' The selected row index looks up both hashtables. When the article has no References, its
        ' own Message-ID is used. Otherwise its own Message-ID is added after its References.
        If myArticleRefs.Item(lvwArticles.SelectedItems(0).Index) = "" Then

            Nntp1.ArticleReferences = CStr(myArticles.Item(lvwArticles.SelectedItems(0).Index))
        Else
            Nntp1.ArticleReferences = CStr(myArticleRefs.Item(lvwArticles.SelectedItems(0).Index)) & " " & CStr(myArticles.Item(lvwArticles.SelectedItems(0).Index))
        End If
        Nntp1.PostArticle()
        MessageBox.Show("Message Sent")
        myCompose.Dispose()
    End Sub

    ''' <summary>
    ''' Puts the raw headers and body in the message box before decoding, so that text stays visible
    ''' if decoding throws. The first HTML part without a file name, decoded, then takes its place.
    ''' </summary>
    Private Sub MimeDecode(ByVal EntityHeaders As String, ByVal Entity As String)
        Dim myMime As New nsoftware.IPWorks.Mime
        myMime.MessageHeadersString = EntityHeaders
        myMime.Message = Entity
        Dim strRaw As String = EntityHeaders & vbCrLf & vbCrLf & Entity
        txtMessage.Text = strRaw
        Try
            myMime.DecodeFromString()
        Catch ex As Exception
            Exit Sub
        End Try

        Dim i As Integer
        For i = 0 To myMime.Parts.Count - 1

            Dim aHeaders As String = myMime.Parts(i).Headers
            ' A part with a Content-ID header and a name is listed under the name that follows "name="
            ' in its content-type attributes, with the quotes removed.
            If aHeaders.ToLower().Contains("content-id") And InStr(myMime.Parts(i).ContentTypeAttr, "name=", CompareMethod.Text) > 0 Then
                Dim splits() As String = Split(myMime.Parts(i).ContentTypeAttr, "name=", , CompareMethod.Text)
                Dim filename As String = Replace(splits(1), Chr(34), "", 1, splits(1).Length, CompareMethod.Text)
                lstAttachments.Items.Add(filename)
                arrTempfiles.Add(myMime.Parts(i).DecodedFile)
            End If
            ' Multipart parts are decoded recursively. Their attachments are added to the same
            ' list and temp-file array.
            If LCase(myMime.Parts(i).ContentType).StartsWith("multipart") Then
                Me.MimeDecode(myMime.Parts(i).Headers, myMime.Parts(i).DecodedString)
            End If


            If txtMessage.Text = strRaw And myMime.Parts(i).Filename = "" And LCase(myMime.Parts(i).ContentType) = "text/html" Then
                Dim mylcase As String = LCase(myMime.Parts(i).ContentTypeAttr)
                ' Charset example: the attributes 'charset="utf-8"; format=flowed' are cut after
                ' "charset=", then at ";", and the quotes and spaces are removed, leaving utf-8.
                ' That encoding then decodes the part's raw bytes.
                Dim myloc As Integer = mylcase.IndexOf("charset=")
                If myloc = -1 Then
                    txtMessage.Text = myMime.Parts(i).DecodedString
                Else
                    myloc += "charset=".Length
                    Dim mycharset As String = mylcase.Substring(myloc)
                    myloc = mycharset.IndexOf(";")
                    If myloc <> -1 Then
                        mycharset = mycharset.Substring(0, myloc)
                    End If
                    mycharset = Trim(mycharset.Replace("""", ""))
                    txtMessage.Text = System.Text.Encoding.GetEncoding(mycharset).GetString(myMime.Parts(i).DecodedStringB)
                End If
            End If


            ' Any part with a file name is also offered for saving, paired with its decoded-file
            ' path.
            If myMime.Parts(i).Filename <> "" Then
                lstAttachments.Items.Add(myMime.Parts(i).Filename)
                arrTempfiles.Add(myMime.Parts(i).DecodedFile)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Asks for a target name, then moves the decoded temp file there with Rename; Cancel moves
    ''' nothing.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If lstAttachments.SelectedIndex <> -1 Then
            SaveFileDialog1.FileName = CStr(lstAttachments.SelectedItem)
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Rename(CStr(arrTempfiles.Item(lstAttachments.SelectedIndex)), SaveFileDialog1.FileName)

        Else
            MsgBox("Please select a file to save.")
        End If
    End Sub

    ''' <summary>
    ''' Passes the fetched article's headers and body to MimeDecode, which fills the message box and
    ''' the attachment list.
    ''' </summary>
    Private Sub LoadMessage()
        Dim strHeaders As String = ""
        Dim i As Integer
        For i = 0 To Nntp1.ParsedHeaders.Count - 1
            If Nntp1.ParsedHeaders(i).Field.Length > 0 Then strHeaders &= Nntp1.ParsedHeaders(i).Field & ":"
            strHeaders &= " " & Nntp1.ParsedHeaders(i).Value & vbCrLf
        Next

        Call MimeDecode(Nntp1.ArticleHeaders, Nntp1.ArticleText)

    End Sub

End Class
