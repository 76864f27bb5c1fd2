''' <summary>
''' Keeps the attachment set in lvAttachments, where each row's text is the file name up to its
''' first dot, SubItems(1) is the full path and SubItems(2) is the size in kb. lvThumbnailView is a
''' second list rebuilt from those rows in the same order, with its pictures in im1. Removal,
''' preview and deletion pass one index to both lists, so the thumbnail list has to stay in step
''' with lvAttachments; each row's icon in imSmallImageList goes with it by key.
''' </summary>
Public Class Attachments
    ''' <summary>
    ''' True whenever the thumbnail list may be out of date. It starts True so the first switch to
    ''' thumbnail view builds the list, it is set again after adds, moves and a new AttachmentList,
    ''' and it is cleared only
    ''' when PopulateThumbNailListView finishes a full pass.
    ''' </summary>
    Private RefreshThumbnail As Boolean = True
    ''' <summary>
    ''' Read by PopulateThumbNailListView after each item. When True the rebuild stops early,
    ''' leaving a partial thumbnail list and RefreshThumbnail still True.
    ''' </summary>
    Public CancelThumbnailLoad As Boolean = False
    Private Loaded() As Boolean
    ''' <summary>
    ''' Bitmap that adjSize draws and replaces on every call; GetAssociatedIcon adds it to im1 right
    ''' after calling adjSize.
    ''' </summary>
    Private B As Bitmap
    ''' <summary>
    ''' Holds the image adjSize is about to draw. adjSize reads its Width and Height as the source
    ''' size, and InitPictureBox sets AutoSize so that size follows whatever image is assigned.
    ''' </summary>
    Private P1 As New PictureBox
    ''' <summary>
    ''' Pen colours for adjSize: colbl draws the outer frame and colbs the darker right and bottom
    ''' edge lines.
    ''' </summary>
    Private colts As Color = SystemColors.ControlDark
    Private coltl As Color = SystemColors.Control
    Private colbs As Color = SystemColors.ControlDarkDark
    Private colbl As Color = SystemColors.ControlLightLight
    ''' <summary>
    ''' Divisor that shrinks a stretched image inside the 96 pixel tile so a margin is left around
    ''' it; see the trace in adjSize.
    ''' </summary>
    Private BorderS As Double = 1.2

    ''' <summary>
    ''' The getter converts the Decimal to Short implicitly. Assigning a value outside
    ''' nudAttachNumber's Minimum..Maximum throws, and ShowAttachStats sets that range from the
    ''' attachment count (1..count, or 0..1 when empty).
    ''' </summary>
    Public Property NumberOfAttachmentsWithEachPost() As Short
        Get
            Return nudAttachNumber.Value
        End Get
        Set(ByVal value As Short)
            nudAttachNumber.Value = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to a different value raises chkSendAllAttachments_CheckedChanged, which enables
    ''' or disables nudAttachNumber.
    ''' </summary>
    Public Property SendAllAttachmentsWithEachPost() As Boolean
        Get
            Return chkSendAllAttachments.Checked
        End Get
        Set(ByVal value As Boolean)
            chkSendAllAttachments.Checked = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the paths in row order. The setter appends each path to whatever is
    ''' already listed rather than replacing it, and does not build thumbnails: the next switch to
    ''' thumbnail view rebuilds them.
    ''' </summary>
    Public Property AttachmentList() As List(Of String)
        Get
            On Error Resume Next
            Dim AttachList As New List(Of String)
            Dim AttachmentPath As String

            For CurrentItem As Short = 0 To lvAttachments.Items.Count - 1
                AttachmentPath = lvAttachments.Items(CurrentItem).SubItems(1).Text
                AttachList.Add(AttachmentPath)
            Next

            Return AttachList
        End Get
        Set(ByVal value As List(Of String))
            On Error Resume Next
            ' BeginUpdate and EndUpdate stop the list from repainting once per added row.
            lvAttachments.BeginUpdate()
            Dim CurrentItemPath As String

            For CurrentItem As Short = 0 To value.Count - 1
                CurrentItemPath = value.Item(CurrentItem)
                AddFileToAttachListView(CurrentItemPath)
            Next

            lvAttachments.EndUpdate()
            RefreshThumbnail = True
            ' Refreshes the count and size captions and the allowed range of nudAttachNumber for
            ' the new rows.
            ShowAttachStats()
        End Set
    End Property

    Private Sub nudAttachNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAttachNumber.ValueChanged
        On Error Resume Next
        If nudAttachNumber.Value = 1 Then

        End If
    End Sub
    Private Sub tbAttachAddFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbAttachAddFile.ItemClick
        AddFile()
    End Sub
    ''' <summary>
    ''' Adds one row for FilePath. Its icon is appended to imSmallImageList under the path as its
    ''' key and the row names that key, so each row keeps its icon when rows move or go. Under On
    ''' Error Resume Next a failing step is skipped and the rest still runs.
    ''' </summary>
    Private Sub AddFileToAttachListView(ByVal FilePath As String)
        On Error Resume Next
        ' Everything after the last backslash, e.g. "C:\Pics\archive.tar.gz" gives
        ' "archive.tar.gz".
        Dim fname As String = FilePath.Substring(FilePath.LastIndexOf("\") + 1)
        ' Cut at the first dot, so "archive.tar.gz" is shown as "archive". A name with no dot
        ' makes IndexOf return -1 and Substring throw, and the row is then added without a label.
        Dim rname As String = fname.Substring(0, fname.IndexOf("."))
        Dim F1 As New System.IO.FileInfo(FilePath)
        ' Size in KB rounded up: 1500 bytes is 1500/1024 = 1.46, shown as "2 kb". An empty file
        ' shows "0 kb".
        Dim Tmp As Long = Math.Ceiling(F1.Length / 1024)
        Dim myIcon As System.Drawing.Icon
        ' Gets the icon the Windows shell associates with the file; it becomes the row's small and
        ' large icon.
        myIcon = System.Drawing.Icon.ExtractAssociatedIcon(FilePath)
        imSmallImageList.Images.Add(FilePath, myIcon.ToBitmap)

        Dim lvItems(1) As ListViewItem.ListViewSubItem
        lvItems(0) = New ListViewItem.ListViewSubItem
        lvItems(1) = New ListViewItem.ListViewSubItem

        lvItems(0).Text = FilePath
        lvItems(1).Text = Tmp.ToString & " kb"
        ' Items.Add creates the row with its label and icon. The two subitems go in after it, so
        ' the path lands at SubItems(1) and the size at SubItems(2).
        lvAttachments.Items.Add(rname, FilePath).SubItems.AddRange(lvItems)
    End Sub
    ''' <summary>
    ''' Lets the user pick one file, then adds it as the last row of both lists. The dialog opens in
    ''' the folder saved under AttachmentFolderStartDir, with "c:\" as the default.
    ''' </summary>
    Private Sub AddFile()
        On Error Resume Next
        Dim mypath As String = GetRegistrySetting("PostAssistant", "Settings", "AttachmentFolderStartDir", "c:\")
        Dim Path2 As String

        With OpenFileDialog1
            .InitialDirectory = mypath
            .FileName = ""
            .Title = "Add Attachment File"
            .Filter = "All Files(*.*)|*.*"


            Dim mres As DialogResult

            mres = .ShowDialog

            ' Cancelling leaves the saved folder and both lists untouched.
            If mres <> DialogResult.OK Then
                Exit Sub
            End If
            If .FileName = "" Then Exit Sub
            mypath = IO.Path.GetDirectoryName(.FileName)
            Path2 = .FileName
        End With


        ' Remembers the folder of the chosen file so the next Add File dialog opens there.
        SaveRegistrySetting("PostAssistant", "Settings", "AttachmentFolderStartDir", mypath)


        Dim fname As String = Path2.Substring(Path2.LastIndexOf("\") + 1)
        Dim rname As String = fname.Substring(0, fname.IndexOf("."))
        Dim F1 As New System.IO.FileInfo(Path2)
        Dim Tmp As Long = Math.Ceiling(F1.Length / 1024)
        AddFileToAttachListView(Path2)

        ' Index of the row just appended. Its thumbnail entry is added at the end of
        ' lvThumbnailView so both lists keep the same positions.
        Dim tc As Short = lvAttachments.Items.Count - 1
        ' Picture files get a scaled copy of the image as their thumbnail, other files their
        ' associated icon.
        If IsSupportedPictureFormat(lvAttachments.Items(tc).SubItems(1).Text) Then
            GetThumb(tc)
            ' Lets the form repaint after a possibly slow image load.
            Application.DoEvents()
        Else
            GetAssociatedIcon(tc)
        End If
        ' While the detail list is showing, the next switch to thumbnail view rebuilds the whole
        ' thumbnail list.
        If lvAttachments.Visible = True Then
            RefreshThumbnail = True
        End If
        ShowAttachStats()
    End Sub
    Private Sub tbRemoveAllAttachments_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRemoveAllAttachments.ItemClick
        On Error Resume Next
        ' Any answer but Yes leaves both lists as they are.
        Dim res As MsgBoxResult = MsgBox("Are you sure you want to remove all of the attachments?", MsgBoxStyle.YesNo)
        If res <> MsgBoxResult.Yes Then Exit Sub
        lvAttachments.Items.Clear()
        lvThumbnailView.Items.Clear()
        imSmallImageList.Images.Clear()
        ShowAttachStats()
    End Sub

    Private Sub tbRemoveSelectedAttach_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRemoveSelectedAttach.ItemClick
        RemoveSelectedAttachments()
    End Sub
    ''' <summary>
    ''' Removes the selected rows of whichever list is visible, the same indices from the other
    ''' list and the rows' icons from imSmallImageList. It asks for confirmation first and warns when nothing is
    ''' selected.
    ''' </summary>
    Private Sub RemoveSelectedAttachments()
        On Error Resume Next
        If lvAttachments.Visible Then
            If lvAttachments.SelectedItems.Count = 0 Then
                MsgBox("Please select an attachment!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim res As MsgBoxResult = MsgBox("Are you sure you want to remove all of the selected attachments?", MsgBoxStyle.YesNo)
            If res <> MsgBoxResult.Yes Then Exit Sub

            ' Walks the selection from last to first. With rows 2 and 5 selected, 5 goes first and
            ' row 2 keeps its index. Going forward, removing 2 would move 5 to 4 and the second
            ' SelectedIndices lookup would be out of range. If the thumbnail list has fewer rows,
            ' its RemoveAt fails and On Error Resume Next carries on.
            For i2 As Short = lvAttachments.SelectedItems.Count - 1 To 0 Step -1
                Dim CurrentFileIndex As Short = lvAttachments.SelectedIndices.Item(i2)
                imSmallImageList.Images.RemoveByKey(lvAttachments.Items(CurrentFileIndex).ImageKey)
                lvAttachments.Items.RemoveAt(CurrentFileIndex)
                lvThumbnailView.Items.RemoveAt(CurrentFileIndex)
            Next

            ShowAttachStats()
        Else
            If lvThumbnailView.SelectedItems.Count = 0 Then
                MsgBox("Please select an attachment!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim res As MsgBoxResult = MsgBox("Are you sure you want to remove all of the selected attachments?", MsgBoxStyle.YesNo)
            If res <> MsgBoxResult.Yes Then Exit Sub

            For i2 As Short = lvThumbnailView.SelectedItems.Count - 1 To 0 Step -1
                Dim CurrentFileIndex As Short = lvThumbnailView.SelectedIndices.Item(i2)
                imSmallImageList.Images.RemoveByKey(lvAttachments.Items(CurrentFileIndex).ImageKey)
                lvAttachments.Items.RemoveAt(CurrentFileIndex)
                lvThumbnailView.Items.RemoveAt(CurrentFileIndex)
            Next

            ShowAttachStats()
        End If

        ShowAttachStats()
    End Sub

    Private Sub tbAttachAddfolder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbAttachAddfolder.ItemClick
        AddFolderToAttachments()
    End Sub

    ''' <summary>
    ''' Adds every file directly inside a chosen folder; subfolders are not searched. It then
    ''' rebuilds the whole thumbnail list.
    ''' </summary>
    Private Sub AddFolderToAttachments()
        On Error Resume Next
        Dim BFD As New clsBrowseForFolder
        Dim T As String

        With BFD
            .StartLocation = clsBrowseForFolder.eStartLocation.Desktop
            .Style = clsBrowseForFolder.eStyle.BrowseForComputer
            .Description = "Browse For Folder..."
            .ShowDialog()
            ' VB string comparison treats Nothing and "" as equal, so a cancelled dialog skips
            ' this block whichever one it returns.
            If .Filename <> vbNullString Then
                ' Adds a trailing backslash when one is missing.
                If .Filename.EndsWith("\") Then
                    T = .Filename
                Else
                    T = .Filename & "\"
                End If
            End If
        End With
        BFD = Nothing

        ' T is still Nothing after a cancel, and Nothing = "" is True in VB, so the method ends
        ' here.
        If T = "" Then Exit Sub

        lvAttachments.Cursor = Cursors.WaitCursor
        lvAttachments.BeginUpdate()
        Dim nx As String
        Dim rn As String

        ' Files are added in the order Directory.GetFiles returns them.
        For Each Fn As String In IO.Directory.GetFiles(T)
            nx = Fn
            rn = nx.Substring(nx.LastIndexOf("\") + 1)
            AddFileToAttachListView(nx)
        Next

        lvAttachments.EndUpdate()
        lvAttachments.Cursor = Cursors.Default
        ShowAttachStats()
        ' A full rebuild, not one entry per added file, puts the thumbnail list back in step with
        ' all of lvAttachments.
        PopulateThumbNailListView()
    End Sub
    ''' <summary>
    ''' Sets P1 up as an image holder. AutoSize makes its Width and Height follow each image
    ''' assigned to it, and adjSize takes its scale from those.
    ''' </summary>
    Private Sub InitPictureBox()
        On Error Resume Next
        P1.BackColor = Color.Transparent
        P1.BorderStyle = BorderStyle.Fixed3D
        P1.Location = New Point(408, 200)
        P1.Size = New Size(96, 96)
        P1.SizeMode = PictureBoxSizeMode.AutoSize
        P1.TabIndex = 17
        P1.TabStop = False
        P1.Visible = False
    End Sub
    Private Sub Attachments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitPictureBox()
        On Error Resume Next
        ' Replaces the SizeAll cursor the designer gives lvAttachments with the normal one.
        lvAttachments.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Up and Down are enabled only in detail view. The BarCheckItems are independent, so each view
    ''' handler sets all four checks to keep exactly one ticked.
    ''' </summary>
    Private Sub mnuViewDetail_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuViewDetail.ItemClick
        lvAttachments.View = View.Details
        tbMoveDown.Enabled = True
        tbMoveUp.Enabled = True
        mnuTileView.Checked = False
        mnuViewDetail.Checked = True
        mnuViewLargeIcon.Checked = False
        mnuViewThumbnail.Checked = False
        lvAttachments.Visible = True
        lvThumbnailView.Visible = False
    End Sub

    Private Sub mnuViewLargeIcon_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuViewLargeIcon.ItemClick
        ' LargeImageList is imSmallImageList, so large-icon view uses the same 16x16 icons.
        lvAttachments.View = View.LargeIcon
        tbMoveDown.Enabled = False
        tbMoveUp.Enabled = False
        mnuTileView.Checked = False
        mnuViewDetail.Checked = False
        mnuViewLargeIcon.Checked = True
        mnuViewThumbnail.Checked = False
        lvAttachments.Visible = True
        lvThumbnailView.Visible = False
    End Sub

    Private Sub mnuTileView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTileView.ItemClick
        lvAttachments.View = View.Tile
        On Error Resume Next
        tbMoveDown.Enabled = False
        tbMoveUp.Enabled = False
        mnuTileView.Checked = True
        mnuViewDetail.Checked = False
        mnuViewLargeIcon.Checked = False
        mnuViewThumbnail.Checked = False
        lvAttachments.Visible = True
        lvThumbnailView.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the thumbnail list instead of lvAttachments and rebuilds it only when RefreshThumbnail
    ''' says it may be stale.
    ''' </summary>
    Private Sub mnuViewThumbnail_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuViewThumbnail.ItemClick
        On Error Resume Next
        lvAttachments.Visible = False
        lvThumbnailView.Visible = True
        If RefreshThumbnail = True Then PopulateThumbNailListView()
        tbMoveDown.Enabled = False
        tbMoveUp.Enabled = False
        mnuTileView.Checked = False
        mnuViewDetail.Checked = False
        mnuViewLargeIcon.Checked = False
        mnuViewThumbnail.Checked = True
    End Sub
    Private Sub lvAttachments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAttachments.DoubleClick
        ShowPreview()
    End Sub
    ''' <summary>
    ''' Case-insensitive test on the end of the whole path, not on a dot-separated extension, so
    ''' "C:\Pics\A.JPG" matches "jpg". Picks thumbnail over icon and the preview form over opening
    ''' the file with its associated program.
    ''' </summary>
    Private Function IsSupportedPictureFormat(ByVal FileName As String) As Boolean
        On Error Resume Next
        If FileName.ToLower.EndsWith("bmp") = True Then Return True
        If FileName.ToLower.EndsWith("cal") = True Then Return True
        If FileName.ToLower.EndsWith("dcx") = True Then Return True
        If FileName.ToLower.EndsWith("dib") = True Then Return True
        If FileName.ToLower.EndsWith("gif") = True Then Return True
        If FileName.ToLower.EndsWith("dca") = True Then Return True
        If FileName.ToLower.EndsWith("mod") = True Then Return True
        If FileName.ToLower.EndsWith("pbm") = True Then Return True
        If FileName.ToLower.EndsWith("pcx") = True Then Return True
        If FileName.ToLower.EndsWith("pic") = True Then Return True
        If FileName.ToLower.EndsWith("png") = True Then Return True
        If FileName.ToLower.EndsWith("tif") = True Then Return True
        If FileName.ToLower.EndsWith("tiff") = True Then Return True
        If FileName.ToLower.EndsWith("tga") = True Then Return True
        If FileName.ToLower.EndsWith("wmf") = True Then Return True
        If FileName.ToLower.EndsWith("wsq") = True Then Return True
        If FileName.ToLower.EndsWith("raw") = True Then Return True
        If FileName.ToLower.EndsWith("jpg") = True Then Return True
        If FileName.ToLower.EndsWith("jpeg") = True Then Return True
        If FileName.ToLower.EndsWith("jif") = True Then Return True
        Return False
    End Function
    Private Function RemoveIllegalCharacters(ByVal fname As String) As String
        On Error Resume Next
        Dim FileName2 As String = Replace(fname, "/", "", 1, fname.Length)
        FileName2 = Replace(FileName2, "\", "", 1, fname.Length)
        FileName2 = Replace(FileName2, ":", "", 1, fname.Length)
        FileName2 = Replace(FileName2, "*", "", 1, fname.Length)
        FileName2 = Replace(FileName2, "?", "", 1, fname.Length)
        FileName2 = Replace(FileName2, "<", "", 1, fname.Length)
        FileName2 = Replace(FileName2, ">", "", 1, fname.Length)
        FileName2 = Replace(FileName2, "|", "", 1, fname.Length)
        Return FileName2
    End Function
    ''' <summary>
    ''' lvThumbnailView is not docked, so it is moved by hand to lvAttachments' top edge and the
    ''' control's full width.
    ''' </summary>
    Private Sub Attachments_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        lvThumbnailView.Top = lvAttachments.Top
        lvThumbnailView.Height = Me.Height - 115
        lvThumbnailView.Width = Me.Width
    End Sub
    ''' <summary>
    ''' Draws myFGImg into myBGImg itself, clipped to a rectangle centred in the background, then
    ''' returns a clone of the changed background.
    ''' </summary>
    Private Function MakePreviewIcon(ByRef myBGImg As Image, ByRef myFGImg As Image) As Image
        Dim myFGsize As New Size(myFGImg.Width, myFGImg.Height)
        Dim myBGsize As New Size(myBGImg.Width, myBGImg.Height)
        Dim myRect As New Rectangle( _
        CInt((myBGsize.Width - myFGsize.Width) / 2), _
        CInt((myBGsize.Height - myFGsize.Height) / 2), _
        myFGsize.Width, _
        myFGsize.Height)
        Dim g As Graphics = System.Drawing.Graphics.FromImage(myBGImg)
        g.SetClip(myRect)
        g.DrawImage(myFGImg, 0, 0)
        Dim myNewImage As Image = myBGImg.Clone()
        g.DrawImage(myNewImage, 0, 0)

        Return myNewImage
    End Function
    ''' <summary>
    ''' Updates the count and total-size captions and fits nudAttachNumber to the count. Sizes are
    ''' read from disk on each call, not from the kb column.
    ''' </summary>
    Private Sub ShowAttachStats()
        On Error Resume Next
        sbAttachmentCount.Caption = "Attachments: " & lvAttachments.Items.Count.ToString

        Dim i As Short
        Dim Tmp As Long
        Dim TotalSize As Long

        For i = 0 To lvAttachments.Items.Count - 1
            Dim AttachmentPath As String = lvAttachments.Items(i).SubItems(1).Text
            Dim FileInf As New System.IO.FileInfo(AttachmentPath)
            Tmp = FileInf.Length
            TotalSize += Tmp
        Next

        sbAttachmentSize.Caption = "Attachments total size: " & Byte2str(TotalSize)

        ' Minimum and Maximum are set before Value. With 3 rows the range is 1..3; with none it is
        ' 0..1, so a count of 0 can still be stored. If the count falls below the current value,
        ' the new Maximum pulls Value down with it.
        If lvAttachments.Items.Count > 0 Then
            nudAttachNumber.Minimum = 1
            nudAttachNumber.Maximum = lvAttachments.Items.Count
        Else
            nudAttachNumber.Minimum = 0
            nudAttachNumber.Maximum = 1
        End If

        ' With All ticked, the count follows the number of attachments and cannot be edited.
        If chkSendAllAttachments.Checked Then
            nudAttachNumber.Enabled = False
            nudAttachNumber.Value = lvAttachments.Items.Count
        Else

        End If
    End Sub
    Private Sub tbPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPreview.ItemClick
        ShowPreview()
    End Sub
    ''' <summary>
    ''' Previews the first selected row of whichever list is visible. Picture files open modally in
    ''' frmExtendedPreview; other files are started as a process, which opens them with their
    ''' associated program.
    ''' </summary>
    Private Sub ShowPreview()
        On Error Resume Next

        If lvAttachments.Visible Then
            If lvAttachments.Items.Count = 0 Then
                MsgBox("There are no attachments to preview!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If lvAttachments.SelectedIndices.Count = 0 Then
                MsgBox("Please select an attachment!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The path is lowercased before use.
            Dim FileToPreview As String = lvAttachments.Items(lvAttachments.SelectedIndices(0)).SubItems(1).Text.ToLower

            If IsSupportedPictureFormat(RemoveIllegalCharacters(FileToPreview)) = True Then
                Dim f As New frmExtendedPreview
                f.ListViewIndex = lvAttachments.SelectedIndices(0)
                f.AttachmentList = lvAttachments
                f.LoadInitialPicture()
                f.ShowDialog()
            Else
                Dim PP1 As New Process
                PP1.StartInfo.FileName = FileToPreview
                PP1.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                PP1.Start()
            End If
        Else
            If lvThumbnailView.Items.Count = 0 Then
                MsgBox("There are no attachments to preview!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If lvThumbnailView.SelectedIndices.Count = 0 Then
                MsgBox("Please select an attachment!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim FileToPreview As String = lvThumbnailView.Items(lvThumbnailView.SelectedIndices(0)).SubItems(1).Text.ToLower

            If IsSupportedPictureFormat(RemoveIllegalCharacters(FileToPreview)) = True Then
                Dim f As New frmExtendedPreview
                ' The thumbnail index is passed together with lvAttachments, so the preview relies
                ' on the two lists sharing row order.
                f.ListViewIndex = lvThumbnailView.SelectedIndices(0)
                f.AttachmentList = lvAttachments
                f.LoadInitialPicture()
                f.ShowDialog()
            Else
                Dim PP1 As New Process
                PP1.StartInfo.FileName = FileToPreview
                PP1.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                PP1.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unticking All re-enables the count only while yEncode is off, because yEncode fixes the
    ''' count at one.
    ''' </summary>
    Private Sub chkSendAllAttachments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSendAllAttachments.CheckedChanged
        On Error Resume Next
        If chkSendAllAttachments.Checked Then
            nudAttachNumber.Enabled = False
            nudAttachNumber.Value = lvAttachments.Items.Count
        Else
            If chkyEncodeAttachments.Checked = False Then
                nudAttachNumber.Enabled = True
            Else

            End If
        End If
    End Sub
    Private Sub tbMoveUp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbMoveUp.ItemClick
        On Error Resume Next
        MoveUpOrDown(MoveDirection.Up, lvAttachments)
        ' Row order changed, so the next switch to thumbnail view rebuilds the list in the new
        ' order.
        RefreshThumbnail = True
    End Sub

    Private Sub tbMoveDown_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbMoveDown.ItemClick
        On Error Resume Next
        MoveUpOrDown(MoveDirection.Down, lvAttachments)
        RefreshThumbnail = True
    End Sub
    ''' <summary>
    ''' Clears lvThumbnailView and im1, then adds one entry per lvAttachments row in order. DoEvents
    ''' after each row keeps the form responsive and lets CancelThumbnailLoad take effect between
    ''' rows.
    ''' </summary>
    Public Sub PopulateThumbNailListView()
        lvAttachments.Cursor = Cursors.WaitCursor
        Try
            lvThumbnailView.Items.Clear()
            im1.Images.Clear()

            ' The loop variable is an Object and is converted to Short when passed to GetThumb and
            ' GetAssociatedIcon.
            For i As Object = 0 To lvAttachments.Items.Count - 1
                If IsSupportedPictureFormat(lvAttachments.Items.Item(i).SubItems(1).Text) = True Then
                    GetThumb(i)
                    Application.DoEvents()
                Else
                    GetAssociatedIcon(i)
                    Application.DoEvents()
                End If

                If CancelThumbnailLoad = True Then
                    lvAttachments.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next

            ' Cleared only after every row has been processed, so a cancelled or failed pass is
            ' rebuilt next time.
            RefreshThumbnail = False

        Catch ex As Exception
            lvAttachments.Cursor = Cursors.Default
            MsgBox(Err.Description)
        End Try

        lvAttachments.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the thumbnail entry for a non-picture row: its shell icon is drawn unscaled in the
    ''' middle of a 96x96 tile by adjSize, and that tile goes into im1. im1 scales it to its 120x120
    ''' image size.
    ''' </summary>
    Private Sub GetAssociatedIcon(ByVal i As Short)
        On Error Resume Next

        Dim Filepath As String = lvAttachments.Items(i).SubItems(1).Text
        Dim fname As String = Filepath.Substring(Filepath.LastIndexOf("\") + 1)
        Dim F1 As New System.IO.FileInfo(Filepath)
        Dim x1 As System.Drawing.Icon
        x1 = System.Drawing.Icon.ExtractAssociatedIcon(Filepath)
        P1.Image = Nothing
        P1.Image = x1.ToBitmap
        ' With Stretch_Image False, myscale stays 1 and no border is drawn. A 32x32 icon gives X =
        ' Y = 32 and Start = (96-32)/2 = 32, so after the one-pixel inset it is drawn at 33,33
        ' with size 30x30.
        adjSize(False)
        im1.Images.Add(B)

        Dim lv1 As New ListViewItem
        lv1.ImageIndex = im1.Images.Count - 1
        lv1.Text = fname
        lv1.SubItems.Add(lvAttachments.Items(i).SubItems(1).Text)
        lv1.SubItems.Add(lvAttachments.Items(i).SubItems(2).Text)
        lvThumbnailView.Items.Add(lv1)
    End Sub
    ''' <summary>
    ''' Builds the thumbnail entry for a picture row by loading the whole image and adding it to
    ''' im1, which scales it to 120x120. If the file cannot be loaded, the row gets its associated
    ''' icon instead, so both lists keep the same rows.
    ''' </summary>
    Private Sub GetThumb(ByVal i As Short)
        Try
            Dim Filepath As String = lvAttachments.Items(i).SubItems(1).Text
            Dim fname As String = Filepath.Substring(Filepath.LastIndexOf("\") + 1)
            P1.Image = Nothing
            P1.Image = Image.FromFile(Filepath)

            If Not P1.Image Is Nothing Then
                im1.Images.Add(P1.Image)

                Dim lv1 As New ListViewItem
                lv1.ImageIndex = im1.Images.Count - 1
                lv1.Text = fname
                lv1.SubItems.Add(lvAttachments.Items(i).SubItems(1).Text)
                lv1.SubItems.Add(lvAttachments.Items(i).SubItems(2).Text)
                lvThumbnailView.Items.Add(lv1)
            End If

        Catch ex As Exception
            GetAssociatedIcon(i)
        End Try
    End Sub
    ''' <summary>
    ''' Paints P1.Image into a new 96x96 bitmap B. When stretching, the image is scaled so its
    ''' longer side fits, shrunk by BorderS and drawn on a gradient with a frame. Otherwise it is
    ''' drawn at native size on im1's transparent colour. Any error is shown in a message box.
    ''' </summary>
    Private Sub adjSize(Optional ByVal Stretch_Image As Boolean = True)
        Dim myscale As Double = 1

        On Error GoTo ErrorHandler
        Dim H As Integer = 96
        Dim W As Integer = 96
        Dim PB1bp As New Pen(colbl)
        Dim PBi1bp As New Pen(colts)
        Dim PBk1bp As New Pen(coltl)
        Dim PBe1bp As New Pen(colbs)

        B = New Bitmap(W, H, Drawing.Imaging.PixelFormat.Format64bppPArgb)
        Dim Gc As Graphics = Graphics.FromImage(B)

        ' The scale comes from the longer side. For a 300x200 image, myscale = 300/96 = 3.125.
        If Stretch_Image = True Then
            If P1.Height > P1.Width Then
                myscale = P1.Height / H
            Else
                myscale = P1.Width / W
            End If

            Gc.Clear(SystemColors.Control)
        Else
            Gc.Clear(im1.TransparentColor)
        End If

        ' Continuing the trace: X = 300/3.125 = 96 and Y = 200/3.125 = 64.
        Dim X As Integer = Math.Round(P1.Width / myscale)
        Dim Y As Integer = Math.Round(P1.Height / myscale)

        ' Divided by BorderS = 1.2, X becomes 80 and Y becomes 53.
        If Stretch_Image = True Then
            Y = Math.Round(Y / BorderS)
            X = Math.Round(X / BorderS)
        End If

        ' Centres the image: StartX = (96-80)/2 = 8 and StartY = Math.Round(21.5) = 22, since
        ' Math.Round rounds halves to even.
        Dim StartY As Integer = Math.Round((H - Y) / 2)
        Dim StartX As Integer = Math.Round((W - X) / 2)

        Dim r1 As New Rectangle(StartX, StartY, X, Y)
        Dim r2 As New Rectangle(0, 0, W, H)
        ' Shrinks the rectangle by one pixel on each side, 9,23 with size 78x51 in the trace, so
        ' the image stays inside the frame lines.
        r1.Inflate(-1, -1)
        PB1bp.Width = 1.5
        PBi1bp.Width = 1.5

        If Not P1.Image Is Nothing Then
            If Stretch_Image = True Then
                ' This pen is used only to carry the gradient brush that fills the background.
                PBk1bp.Brush = GetBrush(W, H)
                Gc.FillRectangle(PBk1bp.Brush, 0, 0, W, H)
                Gc.DrawRectangle(PB1bp, r2)
                ' Darker right and bottom edge lines over the frame.
                Gc.DrawLine(PBe1bp, W - 1, 0, W - 1, H)
                Gc.DrawLine(PBe1bp, 0, H - 1, W, H - 1)
            End If

            Gc.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
            Gc.DrawImage(P1.Image, r1)
            ' Empties the holder so the next call starts without the old image.
            P1.Image = Nothing
        End If

        Gc.Dispose()
        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Diagonal gradient running from ControlLight at the top-left corner to ControlDark at point
    ''' (W, H).
    ''' </summary>
    Private Function GetBrush(ByVal W As Single, ByVal H As Single) As Brush

        Dim startPoint As New Point(0, 0)
        Dim endPoint As New Point(W, H)

        Return New System.Drawing.Drawing2D.LinearGradientBrush(startPoint, endPoint, _
                                  SystemColors.ControlLight, SystemColors.ControlDark)
    End Function

    Private Sub lvAttachments_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowPreview()
    End Sub
    Private Sub lvAttachments_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvAttachments.KeyDown
        On Error Resume Next
        ' The Delete key removes the selected detail rows after a Yes answer, walking the
        ' selection backwards like RemoveSelectedAttachments.
        If e.KeyValue = Keys.Delete Then
            Dim res As MsgBoxResult = MsgBox("Are you sure you want to remove all of the selected attachments?", MsgBoxStyle.YesNo)
            If res <> MsgBoxResult.Yes Then Exit Sub
            For i2 As Short = lvAttachments.SelectedItems.Count - 1 To 0 Step -1
                Dim CurrentFileIndex As Short = lvAttachments.SelectedIndices.Item(i2)
                imSmallImageList.Images.RemoveByKey(lvAttachments.Items(CurrentFileIndex).ImageKey)
                lvAttachments.Items.RemoveAt(CurrentFileIndex)
                lvThumbnailView.Items.RemoveAt(CurrentFileIndex)
            Next
            ShowAttachStats()
        End If
    End Sub
    ''' <summary>
    ''' Keeps lvThumbnailView over lvAttachments, with the same width.
    ''' </summary>
    Private Sub lvAttachments_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAttachments.Resize
        On Error Resume Next
        lvThumbnailView.Top = lvAttachments.Top
        lvThumbnailView.Height = Me.Height - 115
        lvThumbnailView.Width = lvAttachments.Width
    End Sub
    Private Sub lvThumbnailView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvThumbnailView.DoubleClick
        ShowPreview()
    End Sub

    Private Sub lvThumbnailView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvThumbnailView.KeyDown
        On Error Resume Next
        ' The Delete key removes the selected thumbnails, the rows at the same indices in
        ' lvAttachments and their icons in imSmallImageList, last selected first.
        If e.KeyValue = Keys.Delete Then
            Dim res As MsgBoxResult = MsgBox("Are you sure you want to remove all of the selected attachments?", MsgBoxStyle.YesNo)
            If res <> MsgBoxResult.Yes Then Exit Sub
            For i2 As Short = lvThumbnailView.SelectedItems.Count - 1 To 0 Step -1
                Dim CurrentFileIndex As Short = lvThumbnailView.SelectedIndices.Item(i2)
                imSmallImageList.Images.RemoveByKey(lvAttachments.Items(CurrentFileIndex).ImageKey)
                lvAttachments.Items.RemoveAt(CurrentFileIndex)
                lvThumbnailView.Items.RemoveAt(CurrentFileIndex)
            Next
            ShowAttachStats()
        End If
    End Sub

    ''' <summary>
    ''' Turning yEncode on forces one attachment per post and locks both count controls. Turning it
    ''' off hands them back to the user. The size-limit option is available only while yEncode is
    ''' on.
    ''' </summary>
    Private Sub chkyEncodeAttachments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkyEncodeAttachments.CheckedChanged
        On Error Resume Next
        chkLimitSizeYencodedFiles.Enabled = chkyEncodeAttachments.Checked

        If chkyEncodeAttachments.Checked = False Then
            ' Unticking the limit raises its CheckedChanged handler, which disables the size
            ' inputs.
            chkLimitSizeYencodedFiles.Checked = False
            nudAttachNumber.Enabled = True
            chkSendAllAttachments.Enabled = True
        Else
            chkSendAllAttachments.Enabled = False

            nudAttachNumber.Value = 1
            If nudAttachNumber.Enabled = True Then
                nudAttachNumber.Enabled = False
            End If
            ' Runs after yEncode is already checked, so chkSendAllAttachments_CheckedChanged
            ' leaves nudAttachNumber disabled.
            chkSendAllAttachments.Checked = False
        End If

        ' The size inputs always start disabled here. Only ticking chkLimitSizeYencodedFiles
        ' enables them.
        nudEncodedMaxFileSize.Enabled = False
        cboEncodedFileSize.Enabled = False
    End Sub

    Private Sub chkLimitSizeYencodedFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLimitSizeYencodedFiles.CheckedChanged
        On Error Resume Next
        ' Both size inputs follow the limit checkbox.
        nudEncodedMaxFileSize.Enabled = chkLimitSizeYencodedFiles.Checked
        cboEncodedFileSize.Enabled = chkLimitSizeYencodedFiles.Checked
    End Sub

End Class
