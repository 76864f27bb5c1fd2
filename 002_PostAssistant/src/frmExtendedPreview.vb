Option Explicit On

Imports DevExpress.XtraBars

Public Class frmExtendedPreview

    ''' <summary>
    ''' Raster operation code passed to BitBlt in GetFormImage; the name is the standard GDI code
    ''' for copying source pixels to the destination unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Win32 BitBlt, used only by GetFormImage to copy pixels from one device context to another.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

    ''' <summary>
    ''' PrintPicture points this at the displayed Image object, so the page handler prints whatever
    ''' rotation or flip is current, while zoom, which only resizes P1, has no effect on print.
    ''' </summary>
    Private m_PrintBitmap As Image ' used for printing
    ''' <summary>
    ''' WithEvents lets the Handles clause on m_PrintDocument_PrintPage follow each new
    ''' PrintDocument that PrintPicture assigns, so the handler is bound without an explicit
    ''' AddHandler.
    ''' </summary>
    Private WithEvents m_PrintDocument As Printing.PrintDocument

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MakeMovable(P1, Panel1)
    End Sub

    ''' <summary>
    ''' Full path of the last file passed to LoadPic; saveFile and tbSave_ItemClick read it to pick
    ''' the folder, name and format.
    ''' </summary>
    Dim picPath As String
    ''' <summary>
    ''' Sizing mode remembered for LoadPic: "p", "w" or "h". LoadPic reads it only while Auto_Size
    ''' is False.
    ''' </summary>
    Dim MyFit As String
    ''' <summary>
    ''' While True, LoadPic, every rotate or flip and every form resize refit the image through
    ''' Pic2Pic. tbFitWidth, tbFitHeight and tbEqualPixels set it False, and tbAutoSize sets it back.
    ''' </summary>
    Dim Auto_Size As Boolean = True
    ''' <summary>
    ''' Passed to Pic2Pic together with Enlarge. Nothing in this form changes either flag, so both
    ''' stay True.
    ''' </summary>
    Dim Shrink As Boolean = True
    Dim Enlarge As Boolean = True
    Dim NextP As Image
    Dim LastP As Image
    ''' <summary>
    ''' Attachment list shared with the caller. Column 1 (SubItems(1)) of each row holds the file
    ''' path that LoadPic opens.
    ''' </summary>
    Dim lvAttachments As New ListView
    ''' <summary>
    ''' Row of lvAttachments now shown. The caller sets it before LoadInitialPicture, and GoNext and
    ''' GoBack move it one row at a time.
    ''' </summary>
    Public ListViewIndex As Short
    ''' <summary>
    ''' Stores the caller's ListView reference, so rows the caller adds later are visible to GoNext
    ''' and GoBack.
    ''' </summary>
    Public WriteOnly Property AttachmentList() As ListView
        Set(ByVal Value As ListView)
            lvAttachments = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the row at ListViewIndex without the format check GoNext and GoBack apply. Under On
    ''' Error Resume Next, an empty list or an out-of-range index raises nothing to the caller.
    ''' </summary>
    Public Sub LoadInitialPicture()
        On Error Resume Next
        With lvAttachments
            Dim fFileName As String = .Items(ListViewIndex).SubItems(1).Text
            LoadPic(fFileName)
        End With
    End Sub
    ''' <summary>
    ''' Tests only the trailing letters, with no dot required, after lowercasing; "Scan.JPEG" passes
    ''' through "jpeg". A Nothing name makes every test throw, and Resume Next carries execution to
    ''' Return False.
    ''' </summary>
    Private Function IsSupportedPictureFormat(ByVal FileName As String) As Boolean
        On Error Resume Next
        If FileName.ToLower.EndsWith("bmp") Then Return True
        If FileName.ToLower.EndsWith("cal") Then Return True
        If FileName.ToLower.EndsWith("dcx") Then Return True
        If FileName.ToLower.EndsWith("dib") Then Return True
        If FileName.ToLower.EndsWith("gif") Then Return True
        If FileName.ToLower.EndsWith("dca") Then Return True
        If FileName.ToLower.EndsWith("mod") Then Return True
        If FileName.ToLower.EndsWith("pbm") Then Return True
        If FileName.ToLower.EndsWith("pcx") Then Return True
        If FileName.ToLower.EndsWith("pic") Then Return True
        If FileName.ToLower.EndsWith("png") Then Return True
        If FileName.ToLower.EndsWith("tif") Then Return True
        If FileName.ToLower.EndsWith("tiff") Then Return True
        If FileName.ToLower.EndsWith("tga") Then Return True
        If FileName.ToLower.EndsWith("wmf") Then Return True
        If FileName.ToLower.EndsWith("wsq") Then Return True
        If FileName.ToLower.EndsWith("raw") Then Return True
        If FileName.ToLower.EndsWith("jpg") Then Return True
        If FileName.ToLower.EndsWith("jpeg") Then Return True
        If FileName.ToLower.EndsWith("jif") Then Return True
        Return False
    End Function


    ''' <summary>
    ''' StretchImage makes the box size control the scale, so dividing the box by 1.1 shrinks the
    ''' picture. A 1100x770 box becomes 1000x700, and Left and Top move by half the 100x70 change to
    ''' keep the centre before Move2Center re-centres it in Panel1.
    ''' </summary>
    Private Sub ZoomOut()
        On Error Resume Next
        Dim Hi As Integer
        Dim Wi As Integer
        P1.SizeMode = PictureBoxSizeMode.StretchImage
        Wi = P1.Width
        Hi = P1.Height
        P1.Width = P1.Width / 1.1
        P1.Height = P1.Height / 1.1
        movePicto(P1, P1.Left - (P1.Width - Wi) / 2, P1.Top - (P1.Height - Hi) / 2)
        Move2Center(P1, Panel1, True)
    End Sub
    ''' <summary>
    ''' Inverse of ZoomOut: a 1000x700 box grows to 1100x770 and the offset moves left and up by 50
    ''' and 35. Repeated steps compound, and Integer rounding of Width and Height means in/out pairs
    ''' may drift by a pixel.
    ''' </summary>
    Private Sub ZoomIn()
        On Error Resume Next
        Dim Hi As Integer
        Dim Wi As Integer
        P1.SizeMode = PictureBoxSizeMode.StretchImage
        Wi = P1.Width
        Hi = P1.Height
        P1.Width = P1.Width * 1.1
        P1.Height = P1.Height * 1.1
        movePicto(P1, P1.Left - (P1.Width - Wi) / 2, P1.Top - (P1.Height - Hi) / 2)
        Move2Center(P1, Panel1, True)
    End Sub
    ''' <summary>
    ''' The filter index is preselected from the current file's format, in the order of SF1.Filter:
    ''' 1 JPEG, 2 BMP, 3 GIF, 4 TIFF, 5 PNG, 6 Icon. The saved format comes from the name the user
    ''' picks, through GetImageFormat, not from the chosen filter. With no error trap, a failing
    ''' save raises out of tbSaveAs_ItemClick.
    ''' </summary>
    Sub saveFile()
        Dim myF As String = GetImageFormat(picPath).ToString
        SF1.InitialDirectory = picPath
        SF1.FileName = GetSlash(picPath)
        SF1.FilterIndex = Interaction.Switch(myF = "Jpeg", 1, myF = "Bmp", 2, myF = "Gif", 3, myF = "Tiff", 4, myF = "Png", 5, myF = "Icon", 6)
        If SF1.ShowDialog = DialogResult.OK Then
            ' Saves the image object itself, so rotations and flips are written, but zoom and fit
            ' sizes, which only change the box, are not.
            P1.Image.Save(SF1.FileName, GetImageFormat(SF1.FileName))
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Toggles on the current border style. Entering full screen hides both bars, maximises and
    ''' removes the border. Leaving restores the border and bars but keeps the window maximised.
    ''' </summary>
    Sub FullScreen()
        On Error Resume Next
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.StatusBar.Visible = True
            Me.ToolBar.Visible = True
        Else
            Me.StatusBar.Visible = False
            Me.ToolBar.Visible = False
            Me.WindowState = Windows.Forms.FormWindowState.Maximized
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
        Me.Visible = False
        Me.Visible = True
    End Sub
    ''' <summary>
    ''' Shared loader for LoadInitialPicture, GoNext and GoBack. Image.FromFile keeps the file open
    ''' while the image lives, which is why tbSave writes to a side file first; the image it
    ''' replaces is disposed. A file that cannot be decoded leaves the shown picture, its path and
    ''' captions as they were. Sizing follows Auto_Size first, then MyFit, then the picture is
    ''' centred and the four status captions are filled from the loaded image.
    ''' </summary>
    Public Sub LoadPic(ByVal File_name As String)
        On Error Resume Next
        Dim NFileName As String = GetSlash(File_name)
        LastP = P1.Image
        P1.Image = Image.FromFile(File_name)
        If Err.Number <> 0 Then Exit Sub
        If Not LastP Is Nothing Then LastP.Dispose()
        picPath = File_name
        If Auto_Size Then
            Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        ElseIf MyFit = "p" Then
            ' AutoSize snaps the box to the image's pixel size. Switching to StretchImage keeps
            ' that size, so the picture shows 1:1 but later zoom steps scale it.
            P1.SizeMode = PictureBoxSizeMode.AutoSize
            P1.SizeMode = PictureBoxSizeMode.StretchImage
        ElseIf MyFit = "w" Then
            Fit(P1, Panel1, True)
        ElseIf MyFit = "h" Then
            Fit(P1, Panel1, False)
        Else
            MsgBox("Error", MsgBoxStyle.Critical)
        End If
        Move2Center(P1, Panel1, True)


        sbPicName.Caption = "Loaded: " & NFileName
        ' Pixel counts of the bitmap, not of the box: an 800x600 file reads "Size: 800 X 600" at
        ' any zoom.
        sbImageDimensions.Caption = "Size: " & P1.Image.Width & " X " & P1.Image.Height
        sbColorDepth.Caption = "Color Depth: " & Image.GetPixelFormatSize(P1.Image.PixelFormat) & " bpp"
        ' CInt rounds the dots-per-inch values, so 71.99 is shown as 72.
        sbImageResolution.Caption = "Image Resolution: " & CInt(P1.Image.HorizontalResolution) & ", " & CInt(P1.Image.VerticalResolution)
    End Sub
    ''' <summary>
    ''' Scales from the image's own pixel size, not the current box, so presets do not compound: an
    ''' 800x600 image at 75 gives a 600x450 box whatever zoom came before.
    ''' </summary>
    Private Sub ZoomImage(ByVal Size As Integer)
        On Error Resume Next
        P1.SizeMode = PictureBoxSizeMode.StretchImage
        P1.Width = P1.Image.Width * Size / 100
        P1.Height = P1.Image.Height * Size / 100
        Move2Center(P1, Panel1, True)
    End Sub
    ''' <summary>
    ''' Steps one row forward, then keeps stepping past rows IsSupportedPictureFormat rejects until
    ''' one loads. With rows a.jpg, b.doc, c.png and index 0, it passes b.doc and loads c.png at
    ''' index 2. At the end it beeps and the previous picture stays shown. tbNext is disabled during
    ''' the load so repeat clicks wait.
    ''' </summary>
    Public Sub GoNext()
        On Error Resume Next
        With lvAttachments
            If ListViewIndex < .Items.Count - 1 Then
                ListViewIndex += 1
            Else
                Beep()
                Exit Sub
            End If
            While ListViewIndex <= .Items.Count - 1
                If IsSupportedPictureFormat(.Items(ListViewIndex).SubItems(1).Text) = True Then
                    tbNext.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    LoadPic(.Items(ListViewIndex).SubItems(1).Text)
                    Me.Cursor = Cursors.Default
                    tbNext.Enabled = True
                    Exit Sub
                Else
                    If ListViewIndex < .Items.Count - 1 Then
                        ListViewIndex += 1
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            End While
        End With
    End Sub
    ''' <summary>
    ''' Mirrors GoNext in the other direction, starting one row back and passing over rows whose
    ''' names IsSupportedPictureFormat rejects. At index 0 it beeps and keeps the current picture.
    ''' </summary>
    Public Sub GoBack()
        On Error Resume Next
        With lvAttachments
            If ListViewIndex > 0 Then
                ListViewIndex -= 1
            Else
                Beep()
                Exit Sub
            End If
            While ListViewIndex >= 0
                If IsSupportedPictureFormat(.Items(ListViewIndex).SubItems(1).Text) = True Then
                    tbBack.Enabled = False
                    Me.Cursor = Cursors.WaitCursor
                    LoadPic(.Items(ListViewIndex).SubItems(1).Text)
                    Me.Cursor = Cursors.Default
                    tbBack.Enabled = True
                    Exit Sub
                Else
                    If ListViewIndex > 0 Then
                        ListViewIndex -= 1
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            End While
        End With
    End Sub
    ''' <summary>
    ''' One call per wheel event whatever its size: wheel away (positive Delta) goes back, toward
    ''' goes next. MyBase.OnMouseWheel is not called, so the form's MouseWheel event is not raised.
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Delta > 0 Then
            GoBack()
        Else
            GoNext()
        End If
    End Sub
    ''' <summary>
    ''' RotateFlip changes the Image object in place, so later saves and prints include it. Only in
    ''' auto-size mode is the box refitted. In a fit mode an 800x600 box keeps its size and the now
    ''' 600x800 image is stretched into it.
    ''' </summary>
    Private Sub mnu90CW_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnu90CW.ItemClick
        On Error Resume Next
        P1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    Private Sub mnu90CCW_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnu90CCW.ItemClick
        On Error Resume Next
        ' Rotate270 clockwise is the same turn as 90 counter-clockwise.
        P1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    Private Sub mnu180CW_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnu180CW.ItemClick
        On Error Resume Next
        P1.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    ''' <summary>
    ''' The main part of the drop-down button does the same 90° clockwise turn as mnu90CW; the other
    ''' turns are in its popup.
    ''' </summary>
    Private Sub tbRotate_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRotate.ItemClick
        On Error Resume Next
        P1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    Private Sub tbClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbClose.ItemClick
        Close()
    End Sub
    Private Sub mnuVertical_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuVertical.ItemClick
        On Error Resume Next
        ' FlipX mirrors the picture left to right, across the vertical axis.
        P1.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    Private Sub mnuHorizontal_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuHorizontal.ItemClick
        On Error Resume Next
        ' Rotating 180 then mirroring in X gives a top-to-bottom mirror, across the horizontal
        ' axis.
        P1.Image.RotateFlip(RotateFlipType.Rotate180FlipX)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    ''' <summary>
    ''' Only auto-size refits on resize. Fit-width, fit-height and 1:1 boxes keep their size and are
    ''' only re-centred on the next load or mode change.
    ''' </summary>
    Private Sub frmExtendedPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
    End Sub


    ''' <summary>
    ''' Because the displayed file is held open, the image is first saved beside it with "2"
    ''' appended (C:\a.jpg to C:\a.jpg2), then released, the side file copied over the original and
    ''' deleted, and the saved file shown again. Any failure in these steps shows Err.Description in
    ''' a message box.
    ''' </summary>
    Private Sub tbSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSave.ItemClick
        Try
            P1.Image.Save(picPath & "2", GetImageFormat(picPath))
            P1.Image.Dispose()
            P1.Image = Nothing
            FileCopy(picPath & "2", picPath)
            IO.File.Delete(picPath & "2")
            LoadPic(picPath)
        Catch
            MsgBox("Cannot replace image because " & Err.Description, MsgBoxStyle.Critical, "Error saving file")
        End Try

    End Sub
    Private Sub tbNext_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbNext.ItemClick
        GoNext()
    End Sub
    Private Sub tbBack_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbBack.ItemClick
        GoBack()
    End Sub
    ''' <summary>
    ''' The properties dialog gets the path from the current row and the PictureBox itself, not a
    ''' copy of the image.
    ''' </summary>
    Private Sub tbProperties_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbProperties.ItemClick
        Dim x As New frmFileProperties
        x.File_Name = lvAttachments.Items(ListViewIndex).SubItems(1).Text
        x.Picture = P1
        x.ShowDialog()
    End Sub
    Private Sub tbFlip_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFlip.ItemClick
        On Error Resume Next
        P1.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
        If Auto_Size Then Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        P1.Refresh()
    End Sub
    Private Sub mnuZoomIn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoomIn.ItemClick
        ZoomIn()
    End Sub
    Private Sub mnuZoomOut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoomOut.ItemClick
        ZoomOut()
    End Sub
    Private Sub tbSaveAs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSaveAs.ItemClick
        saveFile()
    End Sub
    ''' <summary>
    ''' Fits now, then sets Auto_Size so later loads, rotations and resizes refit too. The four
    ''' check items are kept mutually exclusive by hand here and in the three handlers below.
    ''' </summary>
    Private Sub tbAutoSize_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbAutoSize.ItemClick
        On Error Resume Next
        Pic2Pic(P1, Panel1, Enlarge, Shrink, 0)
        Auto_Size = True
        tbAutoSize.Checked = True
        tbEqualPixels.Checked = False
        tbFitWidth.Checked = False
        tbFitHeight.Checked = False
    End Sub
    ''' <summary>
    ''' MyFit "w" makes LoadPic repeat this fit for each later picture. Clearing Auto_Size stops
    ''' rotations and resizes from refitting.
    ''' </summary>
    Private Sub tbFitWidth_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFitWidth.ItemClick
        On Error Resume Next
        Fit(P1, Panel1, True)
        MyFit = "w"
        Auto_Size = False
        tbAutoSize.Checked = False
        tbEqualPixels.Checked = False
        tbFitWidth.Checked = True
        tbFitHeight.Checked = False
        Move2Center(P1, Panel1, True)
    End Sub
    Private Sub tbFitHeight_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFitHeight.ItemClick
        On Error Resume Next
        Fit(P1, Panel1, False)
        MyFit = "h"
        Auto_Size = False
        tbAutoSize.Checked = False
        tbEqualPixels.Checked = False
        tbFitWidth.Checked = False
        tbFitHeight.Checked = True
        Move2Center(P1, Panel1, True)
    End Sub
    ''' <summary>
    ''' AutoSize snaps the box to the image size. DoEvents lets pending messages run before
    ''' CenterImage draws the picture unscaled in that box. Auto_Size is cleared, so the next load
    ''' shows its picture 1:1 too and a resize leaves it as it is.
    ''' </summary>
    Private Sub tbEqualPixels_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbEqualPixels.ItemClick
        On Error Resume Next
        P1.SizeMode = PictureBoxSizeMode.AutoSize
        Application.DoEvents()
        P1.SizeMode = PictureBoxSizeMode.CenterImage
        MyFit = "p"
        Auto_Size = False
        tbAutoSize.Checked = False
        tbEqualPixels.Checked = True
        tbFitWidth.Checked = False
        tbFitHeight.Checked = False
    End Sub
    ''' <summary>
    ''' Copies the form's client area as shown on screen into a bitmap of the same size. Both device
    ''' contexts are released, destination last, before the bitmap is returned.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim g As Graphics = CreateGraphics()

        Dim bmp As New Bitmap(ClientSize.Width, ClientSize.Height, g)
        Dim bmpG As Graphics = Graphics.FromImage(bmp)
        Dim hDC As IntPtr = bmpG.GetHdc()
        Dim hDCBMP As IntPtr = g.GetHdc()

        BitBlt(hDC, 0, 0, ClientSize.Width, ClientSize.Height, hDCBMP, 0, 0, SRCCOPY)
        g.ReleaseHdc(hDCBMP)
        bmpG.ReleaseHdc(hDC)
        Return bmp
    End Function

    ''' <summary>
    ''' Centres the bitmap inside the margins with integer division: margin X 100, width 650 and a
    ''' 450-pixel bitmap give x = 100 + 100 = 200. A bitmap wider than the margins gives x below the
    ''' margin. One page only.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        On Error Resume Next
        Dim x, y As Integer
        x = e.MarginBounds.X + (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        y = e.MarginBounds.Y + (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2

        e.Graphics.DrawImage(m_PrintBitmap, x, y)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Prints straight to the default printer with default page settings and no dialog. A fresh
    ''' PrintDocument is made each time, and WithEvents attaches the page handler to it.
    ''' </summary>
    Private Sub PrintPicture()
        On Error Resume Next
        m_PrintBitmap = P1.Image
        m_PrintDocument = New System.Drawing.Printing.PrintDocument()
        m_PrintDocument.Print()
    End Sub

    Private Sub tbPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPrint.ItemClick
        PrintPicture()
    End Sub

    ''' <summary>
    ''' Preset zooms pass a percentage of the image's pixel size to ZoomImage: 200, 100, 75, 50 and
    ''' 25.
    ''' </summary>
    Private Sub mnuZoom200_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoom200.ItemClick
        ZoomImage(200)
    End Sub

    Private Sub mnuZoom100_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoom100.ItemClick
        ZoomImage(100)
    End Sub

    Private Sub mnuZoom75_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoom75.ItemClick
        ZoomImage(75)
    End Sub

    Private Sub mnuZoom50_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoom50.ItemClick
        ZoomImage(50)
    End Sub

    Private Sub mnuZoom25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuZoom25.ItemClick
        ZoomImage(25)
    End Sub

End Class
