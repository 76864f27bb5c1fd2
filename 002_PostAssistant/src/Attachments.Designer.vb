<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Attachments
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Attachments))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbAttach = New DevExpress.XtraBars.BarSubItem
        Me.tbAttachAddFile = New DevExpress.XtraBars.BarButtonItem
        Me.tbAttachAddfolder = New DevExpress.XtraBars.BarButtonItem
        Me.tbRemove = New DevExpress.XtraBars.BarSubItem
        Me.tbRemoveSelectedAttach = New DevExpress.XtraBars.BarButtonItem
        Me.tbRemoveAllAttachments = New DevExpress.XtraBars.BarButtonItem
        Me.tbMoveUp = New DevExpress.XtraBars.BarButtonItem
        Me.tbMoveDown = New DevExpress.XtraBars.BarButtonItem
        Me.tbChangeView = New DevExpress.XtraBars.BarSubItem
        Me.mnuViewDetail = New DevExpress.XtraBars.BarCheckItem
        Me.mnuViewLargeIcon = New DevExpress.XtraBars.BarCheckItem
        Me.mnuViewThumbnail = New DevExpress.XtraBars.BarCheckItem
        Me.mnuTileView = New DevExpress.XtraBars.BarCheckItem
        Me.tbPreview = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.sbAttachmentCount = New DevExpress.XtraBars.BarStaticItem
        Me.sbAttachmentSize = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuViewTile = New DevExpress.XtraBars.BarButtonItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkLimitSizeYencodedFiles = New System.Windows.Forms.CheckBox
        Me.nudEncodedMaxFileSize = New System.Windows.Forms.NumericUpDown
        Me.cboEncodedFileSize = New System.Windows.Forms.ComboBox
        Me.chkyEncodeAttachments = New System.Windows.Forms.CheckBox
        Me.chkSendAllAttachments = New System.Windows.Forms.CheckBox
        Me.nudAttachNumber = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.im1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lvThumbnailView = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.imSmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.lvAttachments = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.nudEncodedMaxFileSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAttachNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.imageCollection2
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem6, Me.BarButtonItem7, Me.tbAttach, Me.tbRemove, Me.tbMoveUp, Me.tbMoveDown, Me.tbAttachAddFile, Me.tbAttachAddfolder, Me.tbRemoveSelectedAttach, Me.tbRemoveAllAttachments, Me.tbChangeView, Me.mnuViewDetail, Me.mnuViewLargeIcon, Me.mnuViewThumbnail, Me.mnuViewTile, Me.mnuTileView, Me.sbAttachmentCount, Me.sbAttachmentSize, Me.tbPreview})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 32
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbAttach), New DevExpress.XtraBars.LinkPersistInfo(Me.tbRemove), New DevExpress.XtraBars.LinkPersistInfo(Me.tbMoveUp, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbMoveDown), New DevExpress.XtraBars.LinkPersistInfo(Me.tbChangeView, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPreview, True)})
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbAttach
        '
        Me.tbAttach.Caption = "Attach"
        Me.tbAttach.Id = 10
        Me.tbAttach.ImageIndex = 8
        Me.tbAttach.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbAttachAddFile), New DevExpress.XtraBars.LinkPersistInfo(Me.tbAttachAddfolder)})
        Me.tbAttach.Name = "tbAttach"
        Me.tbAttach.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbAttachAddFile
        '
        Me.tbAttachAddFile.Caption = "Add File"
        Me.tbAttachAddFile.Id = 16
        Me.tbAttachAddFile.ImageIndex = 0
        Me.tbAttachAddFile.Name = "tbAttachAddFile"
        '
        'tbAttachAddfolder
        '
        Me.tbAttachAddfolder.Caption = "Add Folder"
        Me.tbAttachAddfolder.Id = 17
        Me.tbAttachAddfolder.ImageIndex = 1
        Me.tbAttachAddfolder.Name = "tbAttachAddfolder"
        '
        'tbRemove
        '
        Me.tbRemove.Caption = "Remove"
        Me.tbRemove.Id = 12
        Me.tbRemove.ImageIndex = 11
        Me.tbRemove.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbRemoveSelectedAttach), New DevExpress.XtraBars.LinkPersistInfo(Me.tbRemoveAllAttachments)})
        Me.tbRemove.Name = "tbRemove"
        Me.tbRemove.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbRemoveSelectedAttach
        '
        Me.tbRemoveSelectedAttach.Caption = "Selected Attachmet"
        Me.tbRemoveSelectedAttach.Id = 18
        Me.tbRemoveSelectedAttach.ImageIndex = 7
        Me.tbRemoveSelectedAttach.Name = "tbRemoveSelectedAttach"
        '
        'tbRemoveAllAttachments
        '
        Me.tbRemoveAllAttachments.Caption = "All Attachments"
        Me.tbRemoveAllAttachments.Id = 19
        Me.tbRemoveAllAttachments.ImageIndex = 11
        Me.tbRemoveAllAttachments.Name = "tbRemoveAllAttachments"
        '
        'tbMoveUp
        '
        Me.tbMoveUp.Caption = "Up"
        Me.tbMoveUp.Id = 13
        Me.tbMoveUp.ImageIndex = 9
        Me.tbMoveUp.Name = "tbMoveUp"
        Me.tbMoveUp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbMoveDown
        '
        Me.tbMoveDown.Caption = "Down"
        Me.tbMoveDown.Id = 14
        Me.tbMoveDown.ImageIndex = 10
        Me.tbMoveDown.Name = "tbMoveDown"
        Me.tbMoveDown.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbChangeView
        '
        Me.tbChangeView.Caption = "View"
        Me.tbChangeView.Id = 20
        Me.tbChangeView.ImageIndex = 16
        Me.tbChangeView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuViewDetail), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuViewLargeIcon), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuViewThumbnail), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTileView)})
        Me.tbChangeView.Name = "tbChangeView"
        Me.tbChangeView.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'mnuViewDetail
        '
        Me.mnuViewDetail.Caption = "Detail"
        Me.mnuViewDetail.Checked = True
        Me.mnuViewDetail.Id = 21
        Me.mnuViewDetail.ImageIndex = 12
        Me.mnuViewDetail.Name = "mnuViewDetail"
        '
        'mnuViewLargeIcon
        '
        Me.mnuViewLargeIcon.Caption = "Large Icon"
        Me.mnuViewLargeIcon.Id = 23
        Me.mnuViewLargeIcon.ImageIndex = 14
        Me.mnuViewLargeIcon.Name = "mnuViewLargeIcon"
        '
        'mnuViewThumbnail
        '
        Me.mnuViewThumbnail.Caption = "Thumbnail"
        Me.mnuViewThumbnail.Id = 24
        Me.mnuViewThumbnail.ImageIndex = 13
        Me.mnuViewThumbnail.Name = "mnuViewThumbnail"
        '
        'mnuTileView
        '
        Me.mnuTileView.Caption = "Tile"
        Me.mnuTileView.Id = 26
        Me.mnuTileView.ImageIndex = 15
        Me.mnuTileView.Name = "mnuTileView"
        '
        'tbPreview
        '
        Me.tbPreview.Caption = "Preview"
        Me.tbPreview.Id = 29
        Me.tbPreview.ImageIndex = 17
        Me.tbPreview.Name = "tbPreview"
        Me.tbPreview.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 1
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        Me.Bar2.Visible = False
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbAttachmentCount), New DevExpress.XtraBars.LinkPersistInfo(Me.sbAttachmentSize)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'sbAttachmentCount
        '
        Me.sbAttachmentCount.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbAttachmentCount.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.sbAttachmentCount.Id = 27
        Me.sbAttachmentCount.Name = "sbAttachmentCount"
        Me.sbAttachmentCount.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbAttachmentCount.Width = 50
        '
        'sbAttachmentSize
        '
        Me.sbAttachmentSize.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbAttachmentSize.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.sbAttachmentSize.Id = 28
        Me.sbAttachmentSize.Name = "sbAttachmentSize"
        Me.sbAttachmentSize.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbAttachmentSize.Width = 32
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "File"
        Me.BarButtonItem1.Id = 7
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Folder"
        Me.BarButtonItem6.Id = 8
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 9
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'mnuViewTile
        '
        Me.mnuViewTile.Caption = "Tile"
        Me.mnuViewTile.Id = 25
        Me.mnuViewTile.Name = "mnuViewTile"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.chkLimitSizeYencodedFiles)
        Me.Panel1.Controls.Add(Me.nudEncodedMaxFileSize)
        Me.Panel1.Controls.Add(Me.cboEncodedFileSize)
        Me.Panel1.Controls.Add(Me.chkyEncodeAttachments)
        Me.Panel1.Controls.Add(Me.chkSendAllAttachments)
        Me.Panel1.Controls.Add(Me.nudAttachNumber)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 236)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(647, 65)
        Me.Panel1.TabIndex = 4
        '
        'chkLimitSizeYencodedFiles
        '
        Me.chkLimitSizeYencodedFiles.AutoSize = True
        Me.chkLimitSizeYencodedFiles.BackColor = System.Drawing.Color.Transparent
        Me.chkLimitSizeYencodedFiles.Location = New System.Drawing.Point(153, 35)
        Me.chkLimitSizeYencodedFiles.Name = "chkLimitSizeYencodedFiles"
        Me.chkLimitSizeYencodedFiles.Size = New System.Drawing.Size(155, 17)
        Me.chkLimitSizeYencodedFiles.TabIndex = 8
        Me.chkLimitSizeYencodedFiles.Text = "Limit size of yEncoded files:"
        Me.chkLimitSizeYencodedFiles.UseVisualStyleBackColor = False
        '
        'nudEncodedMaxFileSize
        '
        Me.nudEncodedMaxFileSize.Location = New System.Drawing.Point(315, 35)
        Me.nudEncodedMaxFileSize.Maximum = New Decimal(New Integer() {-727379968, 232, 0, 0})
        Me.nudEncodedMaxFileSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEncodedMaxFileSize.Name = "nudEncodedMaxFileSize"
        Me.nudEncodedMaxFileSize.Size = New System.Drawing.Size(73, 20)
        Me.nudEncodedMaxFileSize.TabIndex = 7
        Me.nudEncodedMaxFileSize.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'cboEncodedFileSize
        '
        Me.cboEncodedFileSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEncodedFileSize.FormattingEnabled = True
        Me.cboEncodedFileSize.Items.AddRange(New Object() {"Megabytes (MB)", "Kilobytes (KB)", "Bytes"})
        Me.cboEncodedFileSize.Location = New System.Drawing.Point(403, 35)
        Me.cboEncodedFileSize.Name = "cboEncodedFileSize"
        Me.cboEncodedFileSize.Size = New System.Drawing.Size(102, 21)
        Me.cboEncodedFileSize.TabIndex = 6
        '
        'chkyEncodeAttachments
        '
        Me.chkyEncodeAttachments.AutoSize = True
        Me.chkyEncodeAttachments.BackColor = System.Drawing.Color.Transparent
        Me.chkyEncodeAttachments.Location = New System.Drawing.Point(17, 35)
        Me.chkyEncodeAttachments.Name = "chkyEncodeAttachments"
        Me.chkyEncodeAttachments.Size = New System.Drawing.Size(130, 17)
        Me.chkyEncodeAttachments.TabIndex = 3
        Me.chkyEncodeAttachments.Text = "yEncode Attachments"
        Me.chkyEncodeAttachments.UseVisualStyleBackColor = False
        '
        'chkSendAllAttachments
        '
        Me.chkSendAllAttachments.AutoSize = True
        Me.chkSendAllAttachments.BackColor = System.Drawing.Color.Transparent
        Me.chkSendAllAttachments.Checked = True
        Me.chkSendAllAttachments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSendAllAttachments.Location = New System.Drawing.Point(370, 7)
        Me.chkSendAllAttachments.Name = "chkSendAllAttachments"
        Me.chkSendAllAttachments.Size = New System.Drawing.Size(37, 17)
        Me.chkSendAllAttachments.TabIndex = 2
        Me.chkSendAllAttachments.Text = "All"
        Me.chkSendAllAttachments.UseVisualStyleBackColor = False
        '
        'nudAttachNumber
        '
        Me.nudAttachNumber.Location = New System.Drawing.Point(315, 6)
        Me.nudAttachNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAttachNumber.Name = "nudAttachNumber"
        Me.nudAttachNumber.Size = New System.Drawing.Size(40, 20)
        Me.nudAttachNumber.TabIndex = 1
        Me.nudAttachNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(14, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(292, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "How many attachments do you want to send with each post:"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'im1
        '
        Me.im1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.im1.ImageSize = New System.Drawing.Size(120, 120)
        Me.im1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvThumbnailView
        '
        Me.lvThumbnailView.AllowColumnReorder = True
        Me.lvThumbnailView.AllowDrop = True
        Me.lvThumbnailView.BackColor = System.Drawing.SystemColors.Window
        Me.lvThumbnailView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader9, Me.ColumnHeader8, Me.ColumnHeader10, Me.ColumnHeader15, Me.ColumnHeader17})
        Me.lvThumbnailView.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvThumbnailView.HideSelection = False
        Me.lvThumbnailView.LabelEdit = True
        Me.lvThumbnailView.LargeImageList = Me.im1
        Me.lvThumbnailView.Location = New System.Drawing.Point(0, 51)
        Me.lvThumbnailView.Name = "lvThumbnailView"
        Me.lvThumbnailView.Size = New System.Drawing.Size(647, 250)
        Me.lvThumbnailView.TabIndex = 28
        Me.lvThumbnailView.UseCompatibleStateImageBehavior = False
        Me.lvThumbnailView.Visible = False
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Name"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Ext"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Size"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Date"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Path"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Used for sort by size"
        Me.ColumnHeader15.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Random"
        Me.ColumnHeader17.Width = 0
        '
        'imSmallImageList
        '
        Me.imSmallImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imSmallImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imSmallImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'lvAttachments
        '
        Me.lvAttachments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvAttachments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvAttachments.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.lvAttachments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvAttachments.FullRowSelect = True
        Me.lvAttachments.LargeImageList = Me.imSmallImageList
        Me.lvAttachments.Location = New System.Drawing.Point(0, 51)
        Me.lvAttachments.Name = "lvAttachments"
        Me.lvAttachments.Size = New System.Drawing.Size(647, 185)
        Me.lvAttachments.SmallImageList = Me.imSmallImageList
        Me.lvAttachments.TabIndex = 31
        Me.lvAttachments.UseCompatibleStateImageBehavior = False
        Me.lvAttachments.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 161
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Path"
        Me.ColumnHeader2.Width = 350
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        '
        'Attachments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lvAttachments)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lvThumbnailView)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "Attachments"
        Me.Size = New System.Drawing.Size(647, 324)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudEncodedMaxFileSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAttachNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbAttach As DevExpress.XtraBars.BarSubItem
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents tbRemove As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbMoveUp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbMoveDown As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudAttachNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSendAllAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents tbAttachAddFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbAttachAddfolder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbRemoveSelectedAttach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbRemoveAllAttachments As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbChangeView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuViewDetail As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuViewLargeIcon As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuViewThumbnail As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuViewTile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTileView As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents sbAttachmentCount As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbAttachmentSize As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents im1 As System.Windows.Forms.ImageList
    Friend WithEvents lvThumbnailView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkyEncodeAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents cboEncodedFileSize As System.Windows.Forms.ComboBox
    Friend WithEvents nudEncodedMaxFileSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkLimitSizeYencodedFiles As System.Windows.Forms.CheckBox
    Friend WithEvents imSmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents lvAttachments As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
