<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewsGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewsGroups))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.StatusBar = New DevExpress.XtraBars.Bar
        Me.sbStatus = New DevExpress.XtraBars.BarStaticItem
        Me.sbGroups = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.optUseCustomGroupList = New System.Windows.Forms.RadioButton
        Me.optUseGroupsFromProject = New System.Windows.Forms.RadioButton
        Me.NewsServerListPanel = New System.Windows.Forms.Panel
        Me.lvGroups = New DevExpress.XtraTreeList.TreeList
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.ImageCollection3 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblNewsgroupCount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboNewsServers = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmdLoadList = New DevExpress.XtraEditors.SimpleButton
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdDeleteServer = New DevExpress.XtraEditors.SimpleButton
        Me.cmdEditServer = New DevExpress.XtraEditors.SimpleButton
        Me.cmdAddServer = New DevExpress.XtraEditors.SimpleButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlCenterControls = New System.Windows.Forms.Panel
        Me.cmdRemoveSelectedGroup = New DevExpress.XtraEditors.SimpleButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdClearAllSelGroups = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSaveList = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOpenList = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSelectAllGroups = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSelectGroup = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSelectedGroups = New System.Windows.Forms.Panel
        Me.lvSelectedGroups = New DevExpress.XtraTreeList.TreeList
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblSelectedGroupsCount = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.oNNTP = New nsoftware.IPWorks.Nntp(Me.components)
        Me.tmrConnectStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLoadList = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.NewsServerListPanel.SuspendLayout()
        CType(Me.lvGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cboNewsServers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCenterControls.SuspendLayout()
        Me.pnlSelectedGroups.SuspendLayout()
        CType(Me.lvSelectedGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.StatusBar})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.sbStatus, Me.sbGroups})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 3
        Me.BarManager1.StatusBar = Me.StatusBar
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Tools"
        Me.Bar1.Visible = False
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        Me.Bar2.Visible = False
        '
        'StatusBar
        '
        Me.StatusBar.BarName = "Status bar"
        Me.StatusBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.StatusBar.DockCol = 0
        Me.StatusBar.DockRow = 0
        Me.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.StatusBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStatus), New DevExpress.XtraBars.LinkPersistInfo(Me.sbGroups)})
        Me.StatusBar.OptionsBar.AllowQuickCustomization = False
        Me.StatusBar.OptionsBar.DrawDragBorder = False
        Me.StatusBar.OptionsBar.UseWholeRow = True
        Me.StatusBar.Text = "Status bar"
        '
        'sbStatus
        '
        Me.sbStatus.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbStatus.Id = 0
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbStatus.Width = 32
        '
        'sbGroups
        '
        Me.sbGroups.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbGroups.Id = 1
        Me.sbGroups.Name = "sbGroups"
        Me.sbGroups.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbGroups.Width = 32
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.optUseCustomGroupList)
        Me.Panel2.Controls.Add(Me.optUseGroupsFromProject)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(813, 27)
        Me.Panel2.TabIndex = 172
        '
        'optUseCustomGroupList
        '
        Me.optUseCustomGroupList.AutoSize = True
        Me.optUseCustomGroupList.BackColor = System.Drawing.Color.Transparent
        Me.optUseCustomGroupList.Location = New System.Drawing.Point(188, 5)
        Me.optUseCustomGroupList.Name = "optUseCustomGroupList"
        Me.optUseCustomGroupList.Size = New System.Drawing.Size(146, 17)
        Me.optUseCustomGroupList.TabIndex = 174
        Me.optUseCustomGroupList.TabStop = True
        Me.optUseCustomGroupList.Text = "Use custom list of groups!"
        Me.optUseCustomGroupList.UseVisualStyleBackColor = False
        '
        'optUseGroupsFromProject
        '
        Me.optUseGroupsFromProject.AutoSize = True
        Me.optUseGroupsFromProject.BackColor = System.Drawing.Color.Transparent
        Me.optUseGroupsFromProject.Checked = True
        Me.optUseGroupsFromProject.Location = New System.Drawing.Point(10, 5)
        Me.optUseGroupsFromProject.Name = "optUseGroupsFromProject"
        Me.optUseGroupsFromProject.Size = New System.Drawing.Size(159, 17)
        Me.optUseGroupsFromProject.TabIndex = 173
        Me.optUseGroupsFromProject.TabStop = True
        Me.optUseGroupsFromProject.Text = "Use groups from this project!"
        Me.optUseGroupsFromProject.UseVisualStyleBackColor = False
        '
        'NewsServerListPanel
        '
        Me.NewsServerListPanel.Controls.Add(Me.lvGroups)
        Me.NewsServerListPanel.Controls.Add(Me.Panel3)
        Me.NewsServerListPanel.Controls.Add(Me.Panel1)
        Me.NewsServerListPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.NewsServerListPanel.Location = New System.Drawing.Point(0, 75)
        Me.NewsServerListPanel.Name = "NewsServerListPanel"
        Me.NewsServerListPanel.Size = New System.Drawing.Size(293, 482)
        Me.NewsServerListPanel.TabIndex = 174
        '
        'lvGroups
        '
        Me.lvGroups.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lvGroups.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lvGroups.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lvGroups.Appearance.FocusedRow.Options.UseBackColor = True
        Me.lvGroups.Appearance.FocusedRow.Options.UseForeColor = True
        Me.lvGroups.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lvGroups.Appearance.SelectedRow.Options.UseBackColor = True
        Me.lvGroups.Appearance.VertLine.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lvGroups.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1})
        Me.lvGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvGroups.Location = New System.Drawing.Point(0, 21)
        Me.lvGroups.LookAndFeel.SkinName = "iMaginary"
        Me.lvGroups.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lvGroups.Name = "lvGroups"
        Me.lvGroups.OptionsBehavior.Editable = False
        Me.lvGroups.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.lvGroups.OptionsSelection.MultiSelect = True
        Me.lvGroups.OptionsView.EnableAppearanceEvenRow = True
        Me.lvGroups.OptionsView.EnableAppearanceOddRow = True
        Me.lvGroups.SelectImageList = Me.ImageCollection3
        Me.lvGroups.ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowAlways
        Me.lvGroups.Size = New System.Drawing.Size(293, 379)
        Me.lvGroups.TabIndex = 180
        Me.lvGroups.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Solid
        Me.lvGroups.VertScrollVisibility = DevExpress.XtraTreeList.ScrollVisibility.Always
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = " News Group"
        Me.TreeListColumn1.FieldName = "NewsGroup"
        Me.TreeListColumn1.ImageIndex = 0
        Me.TreeListColumn1.MinWidth = 43
        Me.TreeListColumn1.Name = "TreeListColumn1"
        Me.TreeListColumn1.OptionsColumn.AllowEdit = False
        Me.TreeListColumn1.OptionsColumn.AllowMove = False
        Me.TreeListColumn1.OptionsColumn.AllowSort = False
        Me.TreeListColumn1.Visible = True
        Me.TreeListColumn1.VisibleIndex = 0
        Me.TreeListColumn1.Width = 181
        '
        'ImageCollection3
        '
        Me.ImageCollection3.ImageStream = CType(resources.GetObject("ImageCollection3.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblNewsgroupCount)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(293, 21)
        Me.Panel3.TabIndex = 171
        '
        'lblNewsgroupCount
        '
        Me.lblNewsgroupCount.AutoSize = True
        Me.lblNewsgroupCount.BackColor = System.Drawing.Color.Transparent
        Me.lblNewsgroupCount.Location = New System.Drawing.Point(111, 3)
        Me.lblNewsgroupCount.Name = "lblNewsgroupCount"
        Me.lblNewsgroupCount.Size = New System.Drawing.Size(13, 13)
        Me.lblNewsgroupCount.TabIndex = 177
        Me.lblNewsgroupCount.Text = "0"
        Me.lblNewsgroupCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Full Newsgroup List:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cboNewsServers)
        Me.Panel1.Controls.Add(Me.cmdLoadList)
        Me.Panel1.Controls.Add(Me.cmdDeleteServer)
        Me.Panel1.Controls.Add(Me.cmdEditServer)
        Me.Panel1.Controls.Add(Me.cmdAddServer)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 400)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(293, 82)
        Me.Panel1.TabIndex = 170
        '
        'cboNewsServers
        '
        Me.cboNewsServers.Location = New System.Drawing.Point(10, 21)
        Me.cboNewsServers.Name = "cboNewsServers"
        Me.cboNewsServers.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.cboNewsServers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNewsServers.Size = New System.Drawing.Size(270, 22)
        Me.cboNewsServers.TabIndex = 179
        '
        'cmdLoadList
        '
        Me.cmdLoadList.ImageIndex = 18
        Me.cmdLoadList.ImageList = Me.imageCollection2
        Me.cmdLoadList.Location = New System.Drawing.Point(201, 49)
        Me.cmdLoadList.Name = "cmdLoadList"
        Me.cmdLoadList.Size = New System.Drawing.Size(79, 26)
        Me.cmdLoadList.TabIndex = 178
        Me.cmdLoadList.Text = "Load List"
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'cmdDeleteServer
        '
        Me.cmdDeleteServer.ImageIndex = 15
        Me.cmdDeleteServer.ImageList = Me.imageCollection2
        Me.cmdDeleteServer.Location = New System.Drawing.Point(130, 49)
        Me.cmdDeleteServer.Name = "cmdDeleteServer"
        Me.cmdDeleteServer.Size = New System.Drawing.Size(65, 26)
        Me.cmdDeleteServer.TabIndex = 177
        Me.cmdDeleteServer.Text = "Delete"
        '
        'cmdEditServer
        '
        Me.cmdEditServer.ImageIndex = 16
        Me.cmdEditServer.ImageList = Me.imageCollection2
        Me.cmdEditServer.Location = New System.Drawing.Point(70, 49)
        Me.cmdEditServer.Name = "cmdEditServer"
        Me.cmdEditServer.Size = New System.Drawing.Size(55, 26)
        Me.cmdEditServer.TabIndex = 176
        Me.cmdEditServer.Text = "Edit"
        '
        'cmdAddServer
        '
        Me.cmdAddServer.ImageIndex = 14
        Me.cmdAddServer.ImageList = Me.imageCollection2
        Me.cmdAddServer.Location = New System.Drawing.Point(10, 49)
        Me.cmdAddServer.Name = "cmdAddServer"
        Me.cmdAddServer.Size = New System.Drawing.Size(55, 26)
        Me.cmdAddServer.TabIndex = 175
        Me.cmdAddServer.Text = "Add"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = " News Servers"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.White
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Location = New System.Drawing.Point(293, 75)
        Me.Splitter1.MinExtra = 20
        Me.Splitter1.MinSize = 15
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 482)
        Me.Splitter1.TabIndex = 175
        Me.Splitter1.TabStop = False
        '
        'pnlCenterControls
        '
        Me.pnlCenterControls.Controls.Add(Me.cmdRemoveSelectedGroup)
        Me.pnlCenterControls.Controls.Add(Me.cmdClearAllSelGroups)
        Me.pnlCenterControls.Controls.Add(Me.cmdSaveList)
        Me.pnlCenterControls.Controls.Add(Me.cmdOpenList)
        Me.pnlCenterControls.Controls.Add(Me.cmdSearch)
        Me.pnlCenterControls.Controls.Add(Me.cmdSelectAllGroups)
        Me.pnlCenterControls.Controls.Add(Me.cmdSelectGroup)
        Me.pnlCenterControls.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCenterControls.Location = New System.Drawing.Point(298, 75)
        Me.pnlCenterControls.Name = "pnlCenterControls"
        Me.pnlCenterControls.Size = New System.Drawing.Size(92, 482)
        Me.pnlCenterControls.TabIndex = 176
        '
        'cmdRemoveSelectedGroup
        '
        Me.cmdRemoveSelectedGroup.ImageIndex = 0
        Me.cmdRemoveSelectedGroup.ImageList = Me.ImageList1
        Me.cmdRemoveSelectedGroup.Location = New System.Drawing.Point(5, 141)
        Me.cmdRemoveSelectedGroup.Name = "cmdRemoveSelectedGroup"
        Me.cmdRemoveSelectedGroup.Size = New System.Drawing.Size(81, 26)
        Me.cmdRemoveSelectedGroup.TabIndex = 182
        Me.cmdRemoveSelectedGroup.Text = "Remove"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "navigate_left.png")
        Me.ImageList1.Images.SetKeyName(1, "navigate_left2.png")
        Me.ImageList1.Images.SetKeyName(2, "navigate_right.png")
        Me.ImageList1.Images.SetKeyName(3, "navigate_right2.png")
        Me.ImageList1.Images.SetKeyName(4, "find.png")
        '
        'cmdClearAllSelGroups
        '
        Me.cmdClearAllSelGroups.ImageIndex = 1
        Me.cmdClearAllSelGroups.ImageList = Me.ImageList1
        Me.cmdClearAllSelGroups.Location = New System.Drawing.Point(6, 173)
        Me.cmdClearAllSelGroups.Name = "cmdClearAllSelGroups"
        Me.cmdClearAllSelGroups.Size = New System.Drawing.Size(80, 26)
        Me.cmdClearAllSelGroups.TabIndex = 181
        Me.cmdClearAllSelGroups.Text = "Clear All"
        '
        'cmdSaveList
        '
        Me.cmdSaveList.ImageIndex = 4
        Me.cmdSaveList.ImageList = Me.imageCollection2
        Me.cmdSaveList.Location = New System.Drawing.Point(5, 273)
        Me.cmdSaveList.Name = "cmdSaveList"
        Me.cmdSaveList.Size = New System.Drawing.Size(80, 26)
        Me.cmdSaveList.TabIndex = 180
        Me.cmdSaveList.Text = "Save"
        '
        'cmdOpenList
        '
        Me.cmdOpenList.ImageIndex = 1
        Me.cmdOpenList.ImageList = Me.imageCollection2
        Me.cmdOpenList.Location = New System.Drawing.Point(5, 305)
        Me.cmdOpenList.Name = "cmdOpenList"
        Me.cmdOpenList.Size = New System.Drawing.Size(80, 26)
        Me.cmdOpenList.TabIndex = 179
        Me.cmdOpenList.Text = "Open"
        '
        'cmdSearch
        '
        Me.cmdSearch.ImageIndex = 0
        Me.cmdSearch.ImageList = Me.imageCollection2
        Me.cmdSearch.Location = New System.Drawing.Point(5, 224)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(81, 26)
        Me.cmdSearch.TabIndex = 178
        Me.cmdSearch.Text = "Search"
        '
        'cmdSelectAllGroups
        '
        Me.cmdSelectAllGroups.ImageIndex = 3
        Me.cmdSelectAllGroups.ImageList = Me.ImageList1
        Me.cmdSelectAllGroups.Location = New System.Drawing.Point(6, 94)
        Me.cmdSelectAllGroups.Name = "cmdSelectAllGroups"
        Me.cmdSelectAllGroups.Size = New System.Drawing.Size(81, 26)
        Me.cmdSelectAllGroups.TabIndex = 177
        Me.cmdSelectAllGroups.Text = "Select All"
        '
        'cmdSelectGroup
        '
        Me.cmdSelectGroup.ImageAlignment = DevExpress.Utils.HorzAlignment.Default
        Me.cmdSelectGroup.ImageIndex = 2
        Me.cmdSelectGroup.ImageList = Me.ImageList1
        Me.cmdSelectGroup.Location = New System.Drawing.Point(6, 62)
        Me.cmdSelectGroup.Name = "cmdSelectGroup"
        Me.cmdSelectGroup.Size = New System.Drawing.Size(81, 26)
        Me.cmdSelectGroup.TabIndex = 176
        Me.cmdSelectGroup.Text = "Select"
        '
        'pnlSelectedGroups
        '
        Me.pnlSelectedGroups.Controls.Add(Me.lvSelectedGroups)
        Me.pnlSelectedGroups.Controls.Add(Me.Panel6)
        Me.pnlSelectedGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSelectedGroups.Location = New System.Drawing.Point(390, 75)
        Me.pnlSelectedGroups.Name = "pnlSelectedGroups"
        Me.pnlSelectedGroups.Size = New System.Drawing.Size(423, 482)
        Me.pnlSelectedGroups.TabIndex = 177
        '
        'lvSelectedGroups
        '
        Me.lvSelectedGroups.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lvSelectedGroups.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lvSelectedGroups.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lvSelectedGroups.Appearance.FocusedRow.Options.UseBackColor = True
        Me.lvSelectedGroups.Appearance.FocusedRow.Options.UseForeColor = True
        Me.lvSelectedGroups.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lvSelectedGroups.Appearance.SelectedRow.Options.UseBackColor = True
        Me.lvSelectedGroups.Appearance.VertLine.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lvSelectedGroups.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn2})
        Me.lvSelectedGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSelectedGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSelectedGroups.Location = New System.Drawing.Point(0, 21)
        Me.lvSelectedGroups.LookAndFeel.SkinName = "iMaginary"
        Me.lvSelectedGroups.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lvSelectedGroups.Name = "lvSelectedGroups"
        Me.lvSelectedGroups.OptionsBehavior.Editable = False
        Me.lvSelectedGroups.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.lvSelectedGroups.OptionsSelection.MultiSelect = True
        Me.lvSelectedGroups.OptionsView.EnableAppearanceEvenRow = True
        Me.lvSelectedGroups.OptionsView.EnableAppearanceOddRow = True
        Me.lvSelectedGroups.SelectImageList = Me.ImageCollection1
        Me.lvSelectedGroups.ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowAlways
        Me.lvSelectedGroups.Size = New System.Drawing.Size(423, 461)
        Me.lvSelectedGroups.TabIndex = 179
        Me.lvSelectedGroups.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Solid
        Me.lvSelectedGroups.VertScrollVisibility = DevExpress.XtraTreeList.ScrollVisibility.Always
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.Caption = " News Group"
        Me.TreeListColumn2.FieldName = "SelectedGroup"
        Me.TreeListColumn2.ImageIndex = 0
        Me.TreeListColumn2.MinWidth = 43
        Me.TreeListColumn2.Name = "TreeListColumn2"
        Me.TreeListColumn2.OptionsColumn.AllowEdit = False
        Me.TreeListColumn2.OptionsColumn.AllowMove = False
        Me.TreeListColumn2.OptionsColumn.AllowSort = False
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 0
        Me.TreeListColumn2.Width = 181
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lblSelectedGroupsCount)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(423, 21)
        Me.Panel6.TabIndex = 172
        '
        'lblSelectedGroupsCount
        '
        Me.lblSelectedGroupsCount.AutoSize = True
        Me.lblSelectedGroupsCount.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectedGroupsCount.Location = New System.Drawing.Point(137, 3)
        Me.lblSelectedGroupsCount.Name = "lblSelectedGroupsCount"
        Me.lblSelectedGroupsCount.Size = New System.Drawing.Size(13, 13)
        Me.lblSelectedGroupsCount.TabIndex = 177
        Me.lblSelectedGroupsCount.Text = "0"
        Me.lblSelectedGroupsCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 13)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "Selected Newsgroup List:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'oNNTP
        '
        Me.oNNTP.Firewall.Port = 1080
        '
        'tmrConnectStatus
        '
        Me.tmrConnectStatus.Interval = 500
        '
        'tmrTimeOut
        '
        Me.tmrTimeOut.Interval = 1000
        '
        'tmrLoadList
        '
        Me.tmrLoadList.Interval = 500
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'NewsGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlSelectedGroups)
        Me.Controls.Add(Me.pnlCenterControls)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.NewsServerListPanel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "NewsGroups"
        Me.Size = New System.Drawing.Size(813, 582)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.NewsServerListPanel.ResumeLayout(False)
        CType(Me.lvGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboNewsServers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCenterControls.ResumeLayout(False)
        Me.pnlSelectedGroups.ResumeLayout(False)
        CType(Me.lvSelectedGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents StatusBar As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optUseCustomGroupList As System.Windows.Forms.RadioButton
    Friend WithEvents optUseGroupsFromProject As System.Windows.Forms.RadioButton
    Friend WithEvents NewsServerListPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdLoadList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDeleteServer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEditServer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAddServer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboNewsServers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlCenterControls As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectedGroups As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSelectAllGroups As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSelectGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lvSelectedGroups As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOpenList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSaveList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRemoveSelectedGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClearAllSelGroups As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents oNNTP As nsoftware.IPWorks.Nntp
    Friend WithEvents sbStatus As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tmrConnectStatus As System.Windows.Forms.Timer
    Friend WithEvents tmrTimeOut As System.Windows.Forms.Timer
    Friend WithEvents sbGroups As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tmrLoadList As System.Windows.Forms.Timer
    Friend WithEvents lblSelectedGroupsCount As System.Windows.Forms.Label
    Friend WithEvents lblNewsgroupCount As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Private WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Private WithEvents ImageCollection3 As DevExpress.Utils.ImageCollection
    Friend WithEvents lvGroups As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
End Class
