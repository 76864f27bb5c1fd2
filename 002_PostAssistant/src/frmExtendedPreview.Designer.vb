Partial Class frmExtendedPreview
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CtxMnuRotate As System.Windows.Forms.ContextMenu
    Friend WithEvents CtxMnuFlip As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents CtxSize As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents SF1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CtxR As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuRotateR As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSizeR As System.Windows.Forms.MenuItem
    Friend WithEvents ctxZoom As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuZoomR As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ctxSave As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbImageDimensions As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbImageResolution As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuZoom200 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZoom100 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZoom75 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZoom50 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZoom25 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents ToolBar As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents StatusBar As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tbBack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSave As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSize As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbAutoSize As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbEqualPixels As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbFitWidth As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbFitHeight As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbZoom As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents tbRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbProperties As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFlip As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbPicName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbColorDepth As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents PopupMenuRotatePic As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnu90CW As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnu90CCW As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnu180CW As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenuFlip As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnuVertical As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuHorizontal As DevExpress.XtraBars.BarButtonItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtendedPreview))
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.CtxR = New System.Windows.Forms.ContextMenu
        Me.MnuSizeR = New System.Windows.Forms.MenuItem
        Me.MnuZoomR = New System.Windows.Forms.MenuItem
        Me.MnuRotateR = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxSave = New System.Windows.Forms.ContextMenu
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.CtxSize = New System.Windows.Forms.ContextMenu
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.ctxZoom = New System.Windows.Forms.ContextMenu
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.CtxMnuRotate = New System.Windows.Forms.ContextMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.CtxMnuFlip = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.SF1 = New System.Windows.Forms.SaveFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.ToolBar = New DevExpress.XtraBars.Bar
        Me.tbClose = New DevExpress.XtraBars.BarButtonItem
        Me.tbBack = New DevExpress.XtraBars.BarButtonItem
        Me.tbNext = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSave = New DevExpress.XtraBars.BarSubItem
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem
        Me.tbSaveAs = New DevExpress.XtraBars.BarButtonItem
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem
        Me.tbSize = New DevExpress.XtraBars.BarSubItem
        Me.tbAutoSize = New DevExpress.XtraBars.BarCheckItem
        Me.tbEqualPixels = New DevExpress.XtraBars.BarCheckItem
        Me.tbFitWidth = New DevExpress.XtraBars.BarCheckItem
        Me.tbFitHeight = New DevExpress.XtraBars.BarCheckItem
        Me.tbZoom = New DevExpress.XtraBars.BarSubItem
        Me.mnuZoomIn = New DevExpress.XtraBars.BarButtonItem
        Me.mnuZoomOut = New DevExpress.XtraBars.BarButtonItem
        Me.mnuZoom200 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuZoom100 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuZoom75 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuZoom50 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuZoom25 = New DevExpress.XtraBars.BarButtonItem
        Me.tbRotate = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenuRotatePic = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnu90CW = New DevExpress.XtraBars.BarButtonItem
        Me.mnu90CCW = New DevExpress.XtraBars.BarButtonItem
        Me.mnu180CW = New DevExpress.XtraBars.BarButtonItem
        Me.tbFlip = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenuFlip = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnuVertical = New DevExpress.XtraBars.BarButtonItem
        Me.mnuHorizontal = New DevExpress.XtraBars.BarButtonItem
        Me.tbProperties = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.StatusBar = New DevExpress.XtraBars.Bar
        Me.sbPicName = New DevExpress.XtraBars.BarStaticItem
        Me.sbImageDimensions = New DevExpress.XtraBars.BarStaticItem
        Me.sbColorDepth = New DevExpress.XtraBars.BarStaticItem
        Me.sbImageResolution = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuRotatePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuFlip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        Me.P1.BackColor = System.Drawing.Color.Transparent
        Me.P1.ContextMenu = Me.CtxR
        Me.P1.Location = New System.Drawing.Point(0, 0)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(736, 411)
        Me.P1.TabIndex = 0
        Me.P1.TabStop = False

        Me.CtxR.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuSizeR, Me.MnuZoomR, Me.MnuRotateR, Me.MenuItem13, Me.MenuItem16, Me.MenuItem20, Me.MenuItem17, Me.MenuItem18})

        Me.MnuSizeR.Index = 0
        Me.MnuSizeR.Text = "Size"

        Me.MnuZoomR.Index = 1
        Me.MnuZoomR.Text = "Zoom"

        Me.MnuRotateR.Index = 2
        Me.MnuRotateR.Text = "Flip/Rotate"

        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "-"

        Me.MenuItem16.Index = 4
        Me.MenuItem16.Text = "Refresh"

        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = "Set back color..."

        Me.MenuItem17.Index = 6
        Me.MenuItem17.Text = "-"

        Me.MenuItem18.Index = 7
        Me.MenuItem18.Text = "Peroperties..."

        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.ContextMenu = Me.CtxR
        Me.Panel1.Controls.Add(Me.P1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 412)
        Me.Panel1.TabIndex = 1

        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "Search 24.ico")
        Me.ImageList1.Images.SetKeyName(11, "imageres.71.ico")
        Me.ImageList1.Images.SetKeyName(12, "Save.ico")
        Me.ImageList1.Images.SetKeyName(13, "exit.ico")
        Me.ImageList1.Images.SetKeyName(14, "Print.ico")

        Me.ctxSave.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem21})

        Me.MenuItem21.Index = 0
        Me.MenuItem21.Text = "Replace"

        Me.CtxSize.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem14, Me.MenuItem15, Me.MenuItem19})

        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "Auto size"

        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Equal pixels"

        Me.MenuItem14.Index = 2
        Me.MenuItem14.Text = "-"

        Me.MenuItem15.Index = 3
        Me.MenuItem15.Text = "Fit Width"

        Me.MenuItem19.Index = 4
        Me.MenuItem19.Text = "Fit Height"

        Me.ctxZoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})

        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "Zoom in                   +"

        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "Zoom Out                -"

        Me.MenuItem10.Index = 2
        Me.MenuItem10.Text = "-"

        Me.MenuItem11.Checked = True
        Me.MenuItem11.Index = 3
        Me.MenuItem11.Text = "Shrink Big imges"

        Me.MenuItem12.Checked = True
        Me.MenuItem12.Index = 4
        Me.MenuItem12.Text = "Enlarge Small images"

        Me.CtxMnuRotate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})

        Me.MenuItem3.DefaultItem = True
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "90° CW"

        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "90° CCW"

        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "180° CW"

        Me.CtxMnuFlip.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})

        Me.MenuItem1.DefaultItem = True
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Vertival"

        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Horizebtal"

        Me.SF1.Filter = "JPEG format|*.jpg|BMP format|*.bmp|Gif format|*.gif|Tiff image|*.tif|PNG fo" & _
            "rmat|*.png|Icon|*.ico"
        Me.ColorDialog1.AnyColor = True

        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.ToolBar, Me.Bar2, Me.StatusBar})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageList1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbBack, Me.tbNext, Me.mnuSave, Me.tbSave, Me.tbSaveAs, Me.tbSize, Me.tbAutoSize, Me.tbEqualPixels, Me.tbFitWidth, Me.tbFitHeight, Me.tbZoom, Me.mnuZoomIn, Me.mnuZoomOut, Me.BarCheckItem1, Me.tbRotate, Me.tbProperties, Me.tbFlip, Me.tbClose, Me.sbPicName, Me.sbColorDepth, Me.mnu90CW, Me.mnu90CCW, Me.mnu180CW, Me.mnuVertical, Me.mnuHorizontal, Me.tbPrint, Me.sbImageDimensions, Me.sbImageResolution, Me.mnuZoom200, Me.mnuZoom100, Me.mnuZoom75, Me.mnuZoom50, Me.mnuZoom25})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 34
        Me.BarManager1.StatusBar = Me.StatusBar

        Me.ToolBar.BarName = "Tools"
        Me.ToolBar.DockCol = 0
        Me.ToolBar.DockRow = 0
        Me.ToolBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.ToolBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbClose, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbBack, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbNext, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.mnuSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSize, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoom, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbRotate, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFlip, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbProperties, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.ToolBar.OptionsBar.UseWholeRow = True
        Me.ToolBar.Text = "Tools"

        Me.tbClose.Caption = "Close "
        Me.tbClose.Id = 18
        Me.tbClose.ImageIndex = 13
        Me.tbClose.Name = "tbClose"

        Me.tbBack.Caption = " Back "
        Me.tbBack.Id = 0
        Me.tbBack.ImageIndex = 0
        Me.tbBack.Name = "tbBack"

        Me.tbNext.Caption = " Next "
        Me.tbNext.Id = 1
        Me.tbNext.ImageIndex = 1
        Me.tbNext.Name = "tbNext"

        Me.mnuSave.Caption = "Save "
        Me.mnuSave.Id = 3
        Me.mnuSave.ImageIndex = 12
        Me.mnuSave.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbSave), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSaveAs)})
        Me.mnuSave.Name = "mnuSave"

        Me.tbSave.Caption = "Save"
        Me.tbSave.Id = 4
        Me.tbSave.Name = "tbSave"

        Me.tbSaveAs.Caption = "Save As"
        Me.tbSaveAs.Id = 5
        Me.tbSaveAs.Name = "tbSaveAs"

        Me.tbPrint.Caption = " Print "
        Me.tbPrint.Id = 26
        Me.tbPrint.ImageIndex = 14
        Me.tbPrint.Name = "tbPrint"

        Me.tbSize.Caption = " Size "
        Me.tbSize.Id = 6
        Me.tbSize.ImageIndex = 4
        Me.tbSize.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbAutoSize), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.tbEqualPixels, False), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFitWidth, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFitHeight)})
        Me.tbSize.Name = "tbSize"

        Me.tbAutoSize.Caption = "Auto Size"
        Me.tbAutoSize.Checked = True
        Me.tbAutoSize.Id = 7
        Me.tbAutoSize.Name = "tbAutoSize"

        Me.tbEqualPixels.Caption = "Equal Pixels"
        Me.tbEqualPixels.Id = 8
        Me.tbEqualPixels.Name = "tbEqualPixels"

        Me.tbFitWidth.Caption = "Fit Width"
        Me.tbFitWidth.Id = 9
        Me.tbFitWidth.Name = "tbFitWidth"

        Me.tbFitHeight.Caption = "Fit Height"
        Me.tbFitHeight.Id = 10
        Me.tbFitHeight.Name = "tbFitHeight"

        Me.tbZoom.Caption = " Zoom "
        Me.tbZoom.Id = 11
        Me.tbZoom.ImageIndex = 10
        Me.tbZoom.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoom200), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoom100), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoom75), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoom50), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuZoom25)})
        Me.tbZoom.Name = "tbZoom"

        Me.mnuZoomIn.Caption = "Zoom In"
        Me.mnuZoomIn.Id = 12
        Me.mnuZoomIn.Name = "mnuZoomIn"

        Me.mnuZoomOut.Caption = "Zoom Out"
        Me.mnuZoomOut.Id = 13
        Me.mnuZoomOut.Name = "mnuZoomOut"

        Me.mnuZoom200.Caption = "200%"
        Me.mnuZoom200.Id = 29
        Me.mnuZoom200.Name = "mnuZoom200"

        Me.mnuZoom100.Caption = "100%"
        Me.mnuZoom100.Id = 30
        Me.mnuZoom100.Name = "mnuZoom100"

        Me.mnuZoom75.Caption = "75%"
        Me.mnuZoom75.Id = 31
        Me.mnuZoom75.Name = "mnuZoom75"

        Me.mnuZoom50.Caption = "50%"
        Me.mnuZoom50.Id = 32
        Me.mnuZoom50.Name = "mnuZoom50"

        Me.mnuZoom25.Caption = "25%"
        Me.mnuZoom25.Id = 33
        Me.mnuZoom25.Name = "mnuZoom25"

        Me.tbRotate.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbRotate.Caption = " Rotate "
        Me.tbRotate.DropDownControl = Me.PopupMenuRotatePic
        Me.tbRotate.Id = 15
        Me.tbRotate.ImageIndex = 6
        Me.tbRotate.Name = "tbRotate"
        Me.tbRotate.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph

        Me.PopupMenuRotatePic.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnu90CW), New DevExpress.XtraBars.LinkPersistInfo(Me.mnu90CCW), New DevExpress.XtraBars.LinkPersistInfo(Me.mnu180CW)})
        Me.PopupMenuRotatePic.Manager = Me.BarManager1
        Me.PopupMenuRotatePic.Name = "PopupMenuRotatePic"

        Me.mnu90CW.Caption = "90 Degrees CW"
        Me.mnu90CW.Id = 21
        Me.mnu90CW.Name = "mnu90CW"

        Me.mnu90CCW.Caption = "90 Degrees CCW"
        Me.mnu90CCW.Id = 22
        Me.mnu90CCW.Name = "mnu90CCW"

        Me.mnu180CW.Caption = "180 Degrees CW"
        Me.mnu180CW.Id = 23
        Me.mnu180CW.Name = "mnu180CW"

        Me.tbFlip.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbFlip.Caption = " Flip "
        Me.tbFlip.DropDownControl = Me.PopupMenuFlip
        Me.tbFlip.Id = 17
        Me.tbFlip.ImageIndex = 7
        Me.tbFlip.Name = "tbFlip"

        Me.PopupMenuFlip.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuVertical), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHorizontal)})
        Me.PopupMenuFlip.Manager = Me.BarManager1
        Me.PopupMenuFlip.Name = "PopupMenuFlip"

        Me.mnuVertical.Caption = "Vertical"
        Me.mnuVertical.Id = 24
        Me.mnuVertical.Name = "mnuVertical"

        Me.mnuHorizontal.Caption = "Horizontal"
        Me.mnuHorizontal.Id = 25
        Me.mnuHorizontal.Name = "mnuHorizontal"

        Me.tbProperties.Caption = "Properties"
        Me.tbProperties.Id = 16
        Me.tbProperties.ImageIndex = 11
        Me.tbProperties.Name = "tbProperties"

        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 1
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.FloatLocation = New System.Drawing.Point(719, 155)
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        Me.Bar2.Visible = False

        Me.StatusBar.BarName = "Status bar"
        Me.StatusBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.StatusBar.DockCol = 0
        Me.StatusBar.DockRow = 0
        Me.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbPicName), New DevExpress.XtraBars.LinkPersistInfo(Me.sbImageDimensions), New DevExpress.XtraBars.LinkPersistInfo(Me.sbColorDepth), New DevExpress.XtraBars.LinkPersistInfo(Me.sbImageResolution)})
        Me.StatusBar.OptionsBar.AllowQuickCustomization = False
        Me.StatusBar.OptionsBar.DrawDragBorder = False
        Me.StatusBar.OptionsBar.UseWholeRow = True
        Me.StatusBar.Text = "Status bar"

        Me.sbPicName.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbPicName.Id = 19
        Me.sbPicName.Name = "sbPicName"
        Me.sbPicName.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbPicName.Width = 32

        Me.sbImageDimensions.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbImageDimensions.Id = 27
        Me.sbImageDimensions.Name = "sbImageDimensions"
        Me.sbImageDimensions.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbImageDimensions.Width = 32

        Me.sbColorDepth.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbColorDepth.Id = 20
        Me.sbColorDepth.Name = "sbColorDepth"
        Me.sbColorDepth.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbColorDepth.Width = 32

        Me.sbImageResolution.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbImageResolution.Id = 28
        Me.sbImageResolution.Name = "sbImageResolution"
        Me.sbImageResolution.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbImageResolution.Width = 32

        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Id = 14
        Me.BarCheckItem1.Name = "BarCheckItem1"
        Me.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 487)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmExtendedPreview"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuRotatePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuFlip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
