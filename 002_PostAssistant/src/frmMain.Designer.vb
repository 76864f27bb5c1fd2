Imports DevExpress.XtraBars
Imports System.Threading

Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbExitProgram = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbStartPost = New DevExpress.XtraBars.BarLargeButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.tbSendAllMessages = New DevExpress.XtraBars.BarButtonItem
        Me.tbSendCheckedMessages = New DevExpress.XtraBars.BarButtonItem
        Me.tbSendSelectedMessage = New DevExpress.XtraBars.BarButtonItem
        Me.tbStop = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbRefresh = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbSettings = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbLogs = New DevExpress.XtraBars.BarLargeButtonItem
        Me.PopupMenuPrint = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.mnuServerLogs = New DevExpress.XtraBars.BarSubItem
        Me.mnuServerLogViewer = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsSaveServerLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsPrintPreviewServerLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsPrintServerLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSessionLogs = New DevExpress.XtraBars.BarSubItem
        Me.mnuSessionLogViewer = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsSaveSessionLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsPrintPreviewSessionLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsPrintSessionLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuPostProgress = New DevExpress.XtraBars.BarSubItem
        Me.mnuLogsSavePostProgressLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsPrintPostProgressLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLogsPreviewPostProgressLogs = New DevExpress.XtraBars.BarButtonItem
        Me.mnuViewLogFolder = New DevExpress.XtraBars.BarButtonItem
        Me.tbHelp = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbHome = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbYEncoder = New DevExpress.XtraBars.BarLargeButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem
        Me.mnuFileExit = New DevExpress.XtraBars.BarButtonItem
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem
        Me.mnuyEncoding = New DevExpress.XtraBars.BarButtonItem
        Me.mnuToolsNewsReader = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuToolsTextEditor = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSettings = New DevExpress.XtraBars.BarSubItem
        Me.mnuSettingsConfig = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSettingsTheme = New DevExpress.XtraBars.BarSubItem
        Me.mnuThemeCarmel = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeLilian = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeOffice2007Blue = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeOffice2007Black = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeOffice2007Silver = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeBlack = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeBlue = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeTheAsphaltWorld = New DevExpress.XtraBars.BarCheckItem
        Me.mnuThemeiMaginary = New DevExpress.XtraBars.BarCheckItem
        Me.mnuBackupSettings = New DevExpress.XtraBars.BarButtonItem
        Me.cmdRestoreSettings = New DevExpress.XtraBars.BarButtonItem
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem
        Me.mnuUserManual = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuRegistration = New DevExpress.XtraBars.BarButtonItem
        Me.mnuOrderInfo = New DevExpress.XtraBars.BarButtonItem
        Me.mnuHomePage = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSystemInformation = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAboutPostAssistant = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.sbStatus = New DevExpress.XtraBars.BarStaticItem
        Me.sbPostCount = New DevExpress.XtraBars.BarStaticItem
        Me.sbProgressBar1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ToolBarImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.mnuExit = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.tbAdd = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbEdit = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbSendAll = New DevExpress.XtraBars.BarButtonItem
        Me.tbSendChecked = New DevExpress.XtraBars.BarButtonItem
        Me.tbSendSelectedMess = New DevExpress.XtraBars.BarButtonItem
        Me.tbNewsReader = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbTools = New DevExpress.XtraBars.BarSubItem
        Me.BarLargeButtonItem4 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.s = New DevExpress.XtraBars.BarButtonItem
        Me.tbPrint = New DevExpress.XtraBars.BarLargeButtonItem
        Me.sbProgress = New DevExpress.XtraBars.BarStaticItem
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.oNNTP = New nsoftware.IPWorks.Nntp(Me.components)
        Me.tmrTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.tmrConnectStatus = New System.Windows.Forms.Timer(Me.components)
        Me.Mime1 = New nsoftware.IPWorks.Mime(Me.components)
        Me.tmrPostArticle = New System.Windows.Forms.Timer(Me.components)
        Me.tmrReConnectStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDelayBetweenPosts = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.btnMessages = New DevExpress.XtraNavBar.NavBarItem
        Me.btnSendingProgress = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.txtTextMessage = New System.Windows.Forms.RichTextBox
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.WebBrowserHtmlMess = New Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.MessageDisplay1 = New Post_Assistant.MessageDisplay
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ProjectsDisplay1 = New Post_Assistant.ProjectsDisplay
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.lvPostProgress = New DevExpress.XtraTreeList.TreeList
        Me.PostedOK = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.NewsGroup = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.TimeOfPost = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Project = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.MessageName = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Subject = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.imgListViewImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtServerLogs = New Post_Assistant.TextEditor
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.txtLogs = New Post_Assistant.TextEditor
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.pnlPaneLabel = New System.Windows.Forms.Panel
        Me.lblNavLocation = New DevExpress.XtraEditors.LabelControl
        Me.picMessage = New System.Windows.Forms.PictureBox
        Me.picSendingProgress = New System.Windows.Forms.PictureBox
        Me.picLogs = New System.Windows.Forms.PictureBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.tmrDisconnect = New System.Windows.Forms.Timer(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBarImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.lvPostProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgListViewImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.pnlPaneLabel.SuspendLayout()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSendingProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2007 Blue"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ToolBarImageCollection
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuFileExit, Me.mnuSettings, Me.mnuSettingsConfig, Me.mnuHelp, Me.mnuExit, Me.mnuUserManual, Me.BarButtonItem1, Me.mnuRegistration, Me.mnuOrderInfo, Me.mnuHomePage, Me.mnuSystemInformation, Me.mnuAboutPostAssistant, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.tbHelp, Me.tbExitProgram, Me.tbAdd, Me.tbEdit, Me.BarLargeButtonItem1, Me.tbSettings, Me.tbSendAll, Me.tbSendChecked, Me.tbSendSelectedMess, Me.tbStop, Me.tbStartPost, Me.tbSendAllMessages, Me.tbSendCheckedMessages, Me.tbSendSelectedMessage, Me.tbHome, Me.BarLargeButtonItem2, Me.BarLargeButtonItem3, Me.tbLogs, Me.tbRefresh, Me.tbNewsReader, Me.tbYEncoder, Me.sbStatus, Me.mnuTools, Me.mnuyEncoding, Me.tbTools, Me.BarLargeButtonItem4, Me.mnuToolsNewsReader, Me.BarButtonItem6, Me.mnuSettingsTheme, Me.mnuThemeCarmel, Me.mnuThemeLilian, Me.mnuThemeOffice2007Blue, Me.mnuThemeOffice2007Black, Me.mnuThemeOffice2007Silver, Me.mnuThemeBlack, Me.mnuThemeTheAsphaltWorld, Me.mnuThemeiMaginary, Me.mnuThemeBlue, Me.s, Me.sbProgressBar1, Me.tbPrint, Me.mnuServerLogs, Me.mnuLogsPrintPreviewServerLogs, Me.mnuLogsPrintServerLogs, Me.mnuSessionLogs, Me.mnuLogsPrintPreviewSessionLogs, Me.mnuLogsPrintSessionLogs, Me.mnuLogsSaveServerLogs, Me.mnuLogsSaveSessionLogs, Me.mnuServerLogViewer, Me.mnuSessionLogViewer, Me.mnuToolsTextEditor, Me.mnuBackupSettings, Me.cmdRestoreSettings, Me.mnuPostProgress, Me.mnuLogsSavePostProgressLogs, Me.mnuLogsPrintPostProgressLogs, Me.mnuLogsPreviewPostProgressLogs, Me.sbProgress, Me.sbPostCount, Me.mnuViewLogFolder})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 85
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar1, Me.RepositoryItemPopupContainerEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbExitProgram), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbStartPost, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.tbStop), New DevExpress.XtraBars.LinkPersistInfo(Me.tbRefresh), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSettings, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.BarLargeButtonItem2, False), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.BarLargeButtonItem3, False), New DevExpress.XtraBars.LinkPersistInfo(Me.tbLogs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbHelp, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbHome), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.tbYEncoder, True)})
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbExitProgram
        '
        Me.tbExitProgram.Caption = "  Exit  "
        Me.tbExitProgram.Id = 17
        Me.tbExitProgram.ImageIndex = 1
        Me.tbExitProgram.Name = "tbExitProgram"
        Me.tbExitProgram.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbStartPost
        '
        Me.tbStartPost.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbStartPost.Caption = " Send "
        Me.tbStartPost.CloseSubMenuOnClick = False
        Me.tbStartPost.DropDownControl = Me.PopupMenu1
        Me.tbStartPost.Id = 28
        Me.tbStartPost.ImageIndex = 6
        Me.tbStartPost.Name = "tbStartPost"
        Me.tbStartPost.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbSendAllMessages), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSendCheckedMessages), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSendSelectedMessage)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'tbSendAllMessages
        '
        Me.tbSendAllMessages.Caption = "Send All Messages"
        Me.tbSendAllMessages.Id = 29
        Me.tbSendAllMessages.Name = "tbSendAllMessages"
        '
        'tbSendCheckedMessages
        '
        Me.tbSendCheckedMessages.Caption = "Send Checked Messages"
        Me.tbSendCheckedMessages.Id = 30
        Me.tbSendCheckedMessages.Name = "tbSendCheckedMessages"
        '
        'tbSendSelectedMessage
        '
        Me.tbSendSelectedMessage.Caption = "Send Selected Message"
        Me.tbSendSelectedMessage.Id = 31
        Me.tbSendSelectedMessage.Name = "tbSendSelectedMessage"
        '
        'tbStop
        '
        Me.tbStop.Caption = " Stop "
        Me.tbStop.Enabled = False
        Me.tbStop.Id = 27
        Me.tbStop.ImageIndex = 8
        Me.tbStop.Name = "tbStop"
        Me.tbStop.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbRefresh
        '
        Me.tbRefresh.Caption = " Reset "
        Me.tbRefresh.Id = 37
        Me.tbRefresh.ImageIndex = 5
        Me.tbRefresh.Name = "tbRefresh"
        Me.tbRefresh.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbSettings
        '
        Me.tbSettings.Caption = "Settings"
        Me.tbSettings.Id = 21
        Me.tbSettings.ImageIndex = 7
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Schedule"
        Me.BarLargeButtonItem2.Id = 34
        Me.BarLargeButtonItem2.ImageIndex = 0
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        Me.BarLargeButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = "Wizard"
        Me.BarLargeButtonItem3.Id = 35
        Me.BarLargeButtonItem3.ImageIndex = 9
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        Me.BarLargeButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbLogs
        '
        Me.tbLogs.AllowAllUp = True
        Me.tbLogs.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbLogs.Caption = " Logs "
        Me.tbLogs.DropDownControl = Me.PopupMenuPrint
        Me.tbLogs.Id = 36
        Me.tbLogs.ImageIndex = 4
        Me.tbLogs.Name = "tbLogs"
        Me.tbLogs.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PopupMenuPrint
        '
        Me.PopupMenuPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuServerLogs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSessionLogs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPostProgress), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuViewLogFolder, True)})
        Me.PopupMenuPrint.Manager = Me.BarManager1
        Me.PopupMenuPrint.Name = "PopupMenuPrint"
        '
        'mnuServerLogs
        '
        Me.mnuServerLogs.Caption = "Server Logs"
        Me.mnuServerLogs.Id = 65
        Me.mnuServerLogs.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuServerLogViewer), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsSaveServerLogs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsPrintPreviewServerLogs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsPrintServerLogs)})
        Me.mnuServerLogs.Name = "mnuServerLogs"
        '
        'mnuServerLogViewer
        '
        Me.mnuServerLogViewer.Caption = "Log Viewer"
        Me.mnuServerLogViewer.Id = 73
        Me.mnuServerLogViewer.Name = "mnuServerLogViewer"
        '
        'mnuLogsSaveServerLogs
        '
        Me.mnuLogsSaveServerLogs.Caption = "Save"
        Me.mnuLogsSaveServerLogs.Id = 71
        Me.mnuLogsSaveServerLogs.Name = "mnuLogsSaveServerLogs"
        '
        'mnuLogsPrintPreviewServerLogs
        '
        Me.mnuLogsPrintPreviewServerLogs.Caption = "Print Preview"
        Me.mnuLogsPrintPreviewServerLogs.Id = 66
        Me.mnuLogsPrintPreviewServerLogs.Name = "mnuLogsPrintPreviewServerLogs"
        '
        'mnuLogsPrintServerLogs
        '
        Me.mnuLogsPrintServerLogs.Caption = "Print"
        Me.mnuLogsPrintServerLogs.Id = 67
        Me.mnuLogsPrintServerLogs.Name = "mnuLogsPrintServerLogs"
        '
        'mnuSessionLogs
        '
        Me.mnuSessionLogs.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left
        Me.mnuSessionLogs.Caption = "Session Logs"
        Me.mnuSessionLogs.Id = 68
        Me.mnuSessionLogs.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSessionLogViewer), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsSaveSessionLogs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsPrintPreviewSessionLogs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsPrintSessionLogs)})
        Me.mnuSessionLogs.Name = "mnuSessionLogs"
        '
        'mnuSessionLogViewer
        '
        Me.mnuSessionLogViewer.Caption = "Log Viewer"
        Me.mnuSessionLogViewer.Id = 74
        Me.mnuSessionLogViewer.Name = "mnuSessionLogViewer"
        '
        'mnuLogsSaveSessionLogs
        '
        Me.mnuLogsSaveSessionLogs.Caption = "Save"
        Me.mnuLogsSaveSessionLogs.Id = 72
        Me.mnuLogsSaveSessionLogs.Name = "mnuLogsSaveSessionLogs"
        '
        'mnuLogsPrintPreviewSessionLogs
        '
        Me.mnuLogsPrintPreviewSessionLogs.Caption = "Print Preview"
        Me.mnuLogsPrintPreviewSessionLogs.Id = 69
        Me.mnuLogsPrintPreviewSessionLogs.Name = "mnuLogsPrintPreviewSessionLogs"
        '
        'mnuLogsPrintSessionLogs
        '
        Me.mnuLogsPrintSessionLogs.Caption = "Print"
        Me.mnuLogsPrintSessionLogs.Id = 70
        Me.mnuLogsPrintSessionLogs.Name = "mnuLogsPrintSessionLogs"
        '
        'mnuPostProgress
        '
        Me.mnuPostProgress.Caption = "Post Progress Logs"
        Me.mnuPostProgress.Id = 78
        Me.mnuPostProgress.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsSavePostProgressLogs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsPrintPostProgressLogs, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogsPreviewPostProgressLogs)})
        Me.mnuPostProgress.Name = "mnuPostProgress"
        '
        'mnuLogsSavePostProgressLogs
        '
        Me.mnuLogsSavePostProgressLogs.Caption = "Save"
        Me.mnuLogsSavePostProgressLogs.Id = 79
        Me.mnuLogsSavePostProgressLogs.Name = "mnuLogsSavePostProgressLogs"
        '
        'mnuLogsPrintPostProgressLogs
        '
        Me.mnuLogsPrintPostProgressLogs.Caption = "Print"
        Me.mnuLogsPrintPostProgressLogs.Id = 80
        Me.mnuLogsPrintPostProgressLogs.Name = "mnuLogsPrintPostProgressLogs"
        '
        'mnuLogsPreviewPostProgressLogs
        '
        Me.mnuLogsPreviewPostProgressLogs.Caption = "Print Preview"
        Me.mnuLogsPreviewPostProgressLogs.Id = 81
        Me.mnuLogsPreviewPostProgressLogs.Name = "mnuLogsPreviewPostProgressLogs"
        '
        'mnuViewLogFolder
        '
        Me.mnuViewLogFolder.Caption = "View Log Folder"
        Me.mnuViewLogFolder.Id = 84
        Me.mnuViewLogFolder.Name = "mnuViewLogFolder"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = " Help "
        Me.tbHelp.Id = 16
        Me.tbHelp.ImageIndex = 2
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbHome
        '
        Me.tbHome.Caption = "Home"
        Me.tbHome.Id = 32
        Me.tbHome.ImageIndex = 3
        Me.tbHome.Name = "tbHome"
        Me.tbHome.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbYEncoder
        '
        Me.tbYEncoder.Caption = " Yenc "
        Me.tbYEncoder.Id = 39
        Me.tbYEncoder.ImageIndex = 11
        Me.tbYEncoder.Name = "tbYEncoder"
        Me.tbYEncoder.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTools), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSettings), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHelp)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'mnuFile
        '
        Me.mnuFile.Caption = "File"
        Me.mnuFile.Id = 0
        Me.mnuFile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Space Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.ShiftKey Or System.Windows.Forms.Keys.LButton)
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFileExit)})
        Me.mnuFile.Name = "mnuFile"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Caption = "E&xit"
        Me.mnuFileExit.Id = 1
        Me.mnuFileExit.Name = "mnuFileExit"
        '
        'mnuTools
        '
        Me.mnuTools.Caption = "Tools"
        Me.mnuTools.Id = 41
        Me.mnuTools.ImageIndex = 9
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuyEncoding), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.mnuToolsNewsReader, False), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.BarButtonItem6, False), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuToolsTextEditor)})
        Me.mnuTools.Name = "mnuTools"
        '
        'mnuyEncoding
        '
        Me.mnuyEncoding.Caption = "yEnc File Encoder"
        Me.mnuyEncoding.Glyph = My.Resources.Resources.yEnc_16
        Me.mnuyEncoding.Id = 42
        Me.mnuyEncoding.Name = "mnuyEncoding"
        '
        'mnuToolsNewsReader
        '
        Me.mnuToolsNewsReader.Caption = "News Reader"
        Me.mnuToolsNewsReader.Glyph = My.Resources.Resources.news_view
        Me.mnuToolsNewsReader.Id = 45
        Me.mnuToolsNewsReader.Name = "mnuToolsNewsReader"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Zip Tool"
        Me.BarButtonItem6.Glyph = My.Resources.Resources.zip_16
        Me.BarButtonItem6.Id = 46
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'mnuToolsTextEditor
        '
        Me.mnuToolsTextEditor.Caption = "Text Editor"
        Me.mnuToolsTextEditor.Glyph = CType(resources.GetObject("mnuToolsTextEditor.Glyph"), System.Drawing.Image)
        Me.mnuToolsTextEditor.Id = 75
        Me.mnuToolsTextEditor.Name = "mnuToolsTextEditor"
        '
        'mnuSettings
        '
        Me.mnuSettings.Caption = "Settings"
        Me.mnuSettings.Id = 2
        Me.mnuSettings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSettingsConfig), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSettingsTheme), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuBackupSettings), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdRestoreSettings)})
        Me.mnuSettings.Name = "mnuSettings"
        '
        'mnuSettingsConfig
        '
        Me.mnuSettingsConfig.Caption = "Config"
        Me.mnuSettingsConfig.Id = 3
        Me.mnuSettingsConfig.Name = "mnuSettingsConfig"
        '
        'mnuSettingsTheme
        '
        Me.mnuSettingsTheme.Caption = "Themes"
        Me.mnuSettingsTheme.Id = 47
        Me.mnuSettingsTheme.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeCarmel), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeLilian), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeOffice2007Blue), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeOffice2007Black), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeOffice2007Silver), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeBlack), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeBlue), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeTheAsphaltWorld), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeiMaginary)})
        Me.mnuSettingsTheme.Name = "mnuSettingsTheme"
        '
        'mnuThemeCarmel
        '
        Me.mnuThemeCarmel.Caption = "Carmel"
        Me.mnuThemeCarmel.Id = 48
        Me.mnuThemeCarmel.Name = "mnuThemeCarmel"
        '
        'mnuThemeLilian
        '
        Me.mnuThemeLilian.Caption = "Lilian"
        Me.mnuThemeLilian.Id = 49
        Me.mnuThemeLilian.Name = "mnuThemeLilian"
        '
        'mnuThemeOffice2007Blue
        '
        Me.mnuThemeOffice2007Blue.Caption = "Office 2007 Blue"
        Me.mnuThemeOffice2007Blue.Id = 50
        Me.mnuThemeOffice2007Blue.Name = "mnuThemeOffice2007Blue"
        '
        'mnuThemeOffice2007Black
        '
        Me.mnuThemeOffice2007Black.Caption = "Office 2007 Black"
        Me.mnuThemeOffice2007Black.Id = 51
        Me.mnuThemeOffice2007Black.Name = "mnuThemeOffice2007Black"
        '
        'mnuThemeOffice2007Silver
        '
        Me.mnuThemeOffice2007Silver.Caption = "Office 2007 Silver"
        Me.mnuThemeOffice2007Silver.Id = 52
        Me.mnuThemeOffice2007Silver.Name = "mnuThemeOffice2007Silver"
        '
        'mnuThemeBlack
        '
        Me.mnuThemeBlack.Caption = "Black"
        Me.mnuThemeBlack.Id = 53
        Me.mnuThemeBlack.Name = "mnuThemeBlack"
        '
        'mnuThemeBlue
        '
        Me.mnuThemeBlue.Caption = "Blue"
        Me.mnuThemeBlue.Id = 56
        Me.mnuThemeBlue.Name = "mnuThemeBlue"
        '
        'mnuThemeTheAsphaltWorld
        '
        Me.mnuThemeTheAsphaltWorld.Caption = "The Asphalt World"
        Me.mnuThemeTheAsphaltWorld.Id = 54
        Me.mnuThemeTheAsphaltWorld.Name = "mnuThemeTheAsphaltWorld"
        '
        'mnuThemeiMaginary
        '
        Me.mnuThemeiMaginary.Caption = "iMaginary"
        Me.mnuThemeiMaginary.Id = 55
        Me.mnuThemeiMaginary.Name = "mnuThemeiMaginary"
        '
        'mnuBackupSettings
        '
        Me.mnuBackupSettings.Caption = "Backup Settings"
        Me.mnuBackupSettings.Id = 76
        Me.mnuBackupSettings.Name = "mnuBackupSettings"
        '
        'cmdRestoreSettings
        '
        Me.cmdRestoreSettings.Caption = "Restore Settings"
        Me.cmdRestoreSettings.Id = 77
        Me.cmdRestoreSettings.Name = "cmdRestoreSettings"
        '
        'mnuHelp
        '
        Me.mnuHelp.Caption = "Help"
        Me.mnuHelp.Id = 4
        Me.mnuHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUserManual), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuRegistration), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOrderInfo), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHomePage), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSystemInformation), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAboutPostAssistant)})
        Me.mnuHelp.Name = "mnuHelp"
        '
        'mnuUserManual
        '
        Me.mnuUserManual.Caption = "Help Contents and Index"
        Me.mnuUserManual.Id = 6
        Me.mnuUserManual.Name = "mnuUserManual"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Show Tips..."
        Me.BarButtonItem1.Id = 7
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'mnuRegistration
        '
        Me.mnuRegistration.Caption = "Registration"
        Me.mnuRegistration.Id = 8
        Me.mnuRegistration.Name = "mnuRegistration"
        '
        'mnuOrderInfo
        '
        Me.mnuOrderInfo.Caption = "Ordering Information"
        Me.mnuOrderInfo.Id = 9
        Me.mnuOrderInfo.Name = "mnuOrderInfo"
        '
        'mnuHomePage
        '
        Me.mnuHomePage.Caption = "Contoso Home Page"
        Me.mnuHomePage.Id = 10
        Me.mnuHomePage.Name = "mnuHomePage"
        '
        'mnuSystemInformation
        '
        Me.mnuSystemInformation.Caption = "System Information"
        Me.mnuSystemInformation.Id = 11
        Me.mnuSystemInformation.Name = "mnuSystemInformation"
        '
        'mnuAboutPostAssistant
        '
        Me.mnuAboutPostAssistant.Caption = "About PostAssistant..."
        Me.mnuAboutPostAssistant.Id = 12
        Me.mnuAboutPostAssistant.Name = "mnuAboutPostAssistant"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbStatus), New DevExpress.XtraBars.LinkPersistInfo(Me.sbPostCount), New DevExpress.XtraBars.LinkPersistInfo(Me.sbProgressBar1)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'sbStatus
        '
        Me.sbStatus.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbStatus.Caption = "Idle..."
        Me.sbStatus.Id = 40
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbStatus.Width = 32
        '
        'sbPostCount
        '
        Me.sbPostCount.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbPostCount.Id = 83
        Me.sbPostCount.Name = "sbPostCount"
        Me.sbPostCount.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbPostCount.Width = 32
        '
        'sbProgressBar1
        '
        Me.sbProgressBar1.AutoFillWidth = True
        Me.sbProgressBar1.Caption = "BarEditItem1"
        Me.sbProgressBar1.Edit = Me.RepositoryItemProgressBar1
        Me.sbProgressBar1.Id = 58
        Me.sbProgressBar1.Name = "sbProgressBar1"
        Me.sbProgressBar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        '
        'ToolBarImageCollection
        '
        Me.ToolBarImageCollection.ImageSize = New System.Drawing.Size(24, 24)
        Me.ToolBarImageCollection.ImageStream = CType(resources.GetObject("ToolBarImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'mnuExit
        '
        Me.mnuExit.Caption = "Exit"
        Me.mnuExit.Id = 5
        Me.mnuExit.Name = "mnuExit"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Message"
        Me.BarButtonItem2.Id = 13
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Project Settings"
        Me.BarButtonItem3.Id = 14
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 15
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'tbAdd
        '
        Me.tbAdd.Caption = " Add "
        Me.tbAdd.Id = 18
        Me.tbAdd.ImageIndex = 18
        Me.tbAdd.Name = "tbAdd"
        Me.tbAdd.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbEdit
        '
        Me.tbEdit.Caption = " Edit "
        Me.tbEdit.Id = 19
        Me.tbEdit.ImageIndex = 17
        Me.tbEdit.Name = "tbEdit"
        Me.tbEdit.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = " Delete "
        Me.BarLargeButtonItem1.Id = 20
        Me.BarLargeButtonItem1.ImageIndex = 34
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        Me.BarLargeButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbSendAll
        '
        Me.tbSendAll.Caption = "Send All Messages"
        Me.tbSendAll.Id = 23
        Me.tbSendAll.Name = "tbSendAll"
        '
        'tbSendChecked
        '
        Me.tbSendChecked.Caption = "Send Checked Messages"
        Me.tbSendChecked.Id = 24
        Me.tbSendChecked.Name = "tbSendChecked"
        '
        'tbSendSelectedMess
        '
        Me.tbSendSelectedMess.Caption = "Send Selected Message"
        Me.tbSendSelectedMess.Id = 25
        Me.tbSendSelectedMess.Name = "tbSendSelectedMess"
        '
        'tbNewsReader
        '
        Me.tbNewsReader.Caption = " Reader "
        Me.tbNewsReader.Id = 38
        Me.tbNewsReader.ImageIndex = 10
        Me.tbNewsReader.Name = "tbNewsReader"
        Me.tbNewsReader.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbTools
        '
        Me.tbTools.Caption = " Tools"
        Me.tbTools.Id = 43
        Me.tbTools.ImageIndex = 10
        Me.tbTools.Name = "tbTools"
        '
        'BarLargeButtonItem4
        '
        Me.BarLargeButtonItem4.ActAsDropDown = True
        Me.BarLargeButtonItem4.Caption = "BarLargeButtonItem4"
        Me.BarLargeButtonItem4.Id = 44
        Me.BarLargeButtonItem4.Name = "BarLargeButtonItem4"
        '
        's
        '
        Me.s.Caption = "Test"
        Me.s.DropDownControl = Me.PopupMenu1
        Me.s.Id = 57
        Me.s.Name = "s"
        '
        'tbPrint
        '
        Me.tbPrint.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.DropDownControl = Me.PopupMenuPrint
        Me.tbPrint.Id = 63
        Me.tbPrint.ImageIndex = 13
        Me.tbPrint.Name = "tbPrint"
        '
        'sbProgress
        '
        Me.sbProgress.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.sbProgress.Id = 82
        Me.sbProgress.Name = "sbProgress"
        Me.sbProgress.TextAlignment = System.Drawing.StringAlignment.Near
        Me.sbProgress.Width = 32
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "RibbonPageGroup1"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(3, 541)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(752, 6)
        Me.Panel2.TabIndex = 6
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'oNNTP
        '
        Me.oNNTP.Firewall.Port = 1080
        '
        'tmrTimeOut
        '
        Me.tmrTimeOut.Interval = 1000
        '
        'tmrConnectStatus
        '
        Me.tmrConnectStatus.Interval = 500
        '
        'tmrReConnectStatus
        '
        Me.tmrReConnectStatus.Interval = 500
        '
        'tmrDelayBetweenPosts
        '
        Me.tmrDelayBetweenPosts.Interval = 1000
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.NavBarGroup1
        Me.NavBarControl1.AllowSelectedLink = True
        Me.NavBarControl1.Appearance.ButtonPressed.Options.UseBackColor = True
        Me.NavBarControl1.Appearance.ButtonPressed.Options.UseBorderColor = True
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup1})
        Me.NavBarControl1.HideGroupCaptions = True
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.btnMessages, Me.btnSendingProgress, Me.NavBarItem3})
        Me.NavBarControl1.LargeImages = Me.NavBarImageCollection
        Me.NavBarControl1.Location = New System.Drawing.Point(3, 82)
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 140
        Me.NavBarControl1.Size = New System.Drawing.Size(140, 535)
        Me.NavBarControl1.TabIndex = 8
        Me.NavBarControl1.Text = "NavBarControl1"
        Me.NavBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.SkinNavigationPaneViewInfoRegistrator
        '
        'NavBarGroup1
        '
        Me.NavBarGroup1.Caption = "Navigation"
        Me.NavBarGroup1.Expanded = True
        Me.NavBarGroup1.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.NavBarGroup1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.btnMessages), New DevExpress.XtraNavBar.NavBarItemLink(Me.btnSendingProgress), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem3)})
        Me.NavBarGroup1.Name = "NavBarGroup1"
        Me.NavBarGroup1.SelectedLinkIndex = 0
        '
        'btnMessages
        '
        Me.btnMessages.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMessages.AppearancePressed.Options.UseBackColor = True
        Me.btnMessages.Caption = "Messages"
        Me.btnMessages.LargeImageIndex = 5
        Me.btnMessages.Name = "btnMessages"
        '
        'btnSendingProgress
        '
        Me.btnSendingProgress.Caption = "Sending Progress"
        Me.btnSendingProgress.LargeImageIndex = 4
        Me.btnSendingProgress.Name = "btnSendingProgress"
        '
        'NavBarItem3
        '
        Me.NavBarItem3.Caption = "Logs"
        Me.NavBarItem3.LargeImageIndex = 0
        Me.NavBarItem3.Name = "NavBarItem3"
        '
        'NavBarImageCollection
        '
        Me.NavBarImageCollection.ImageSize = New System.Drawing.Size(32, 32)
        Me.NavBarImageCollection.ImageStream = CType(resources.GetObject("NavBarImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'tabMain
        '
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(143, 82)
        Me.tabMain.LookAndFeel.SkinName = "Black"
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.XtraTabPage1
        Me.tabMain.ShowHeaderFocus = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabMain.Size = New System.Drawing.Size(612, 535)
        Me.tabMain.TabIndex = 9
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.tabMain.Text = "Message"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.XtraTabControl2)
        Me.XtraTabPage1.Controls.Add(Me.Panel3)
        Me.XtraTabPage1.Controls.Add(Me.Panel4)
        Me.XtraTabPage1.Controls.Add(Me.Panel6)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(603, 505)
        Me.XtraTabPage1.Text = "Messages"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Bottom
        Me.XtraTabControl2.Images = Me.ImageCollection1
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 347)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.PaintStyleName = "Skin"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage4
        Me.XtraTabControl2.Size = New System.Drawing.Size(603, 158)
        Me.XtraTabControl2.TabIndex = 185
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage4, Me.XtraTabPage5})
        Me.XtraTabControl2.Text = "tabMessagePreview"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.txtTextMessage)
        Me.XtraTabPage4.ImageIndex = 1
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(594, 126)
        Me.XtraTabPage4.Text = "Text Format"
        '
        'txtTextMessage
        '
        Me.txtTextMessage.BackColor = System.Drawing.Color.White
        Me.txtTextMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTextMessage.DetectUrls = False
        Me.txtTextMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTextMessage.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTextMessage.Location = New System.Drawing.Point(0, 0)
        Me.txtTextMessage.Name = "txtTextMessage"
        Me.txtTextMessage.ReadOnly = True
        Me.txtTextMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtTextMessage.Size = New System.Drawing.Size(594, 126)
        Me.txtTextMessage.TabIndex = 0
        Me.txtTextMessage.Text = ""
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.WebBrowserHtmlMess)
        Me.XtraTabPage5.ImageIndex = 0
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(594, 126)
        Me.XtraTabPage5.Text = "HTML Format"
        '
        'WebBrowserHtmlMess
        '
        Me.WebBrowserHtmlMess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserHtmlMess.InnerText = Nothing
        Me.WebBrowserHtmlMess.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowserHtmlMess.Name = "WebBrowserHtmlMess"
        Me.WebBrowserHtmlMess.ReadOnly = True
        Me.WebBrowserHtmlMess.Size = New System.Drawing.Size(594, 126)
        Me.WebBrowserHtmlMess.TabIndex = 38
        Me.WebBrowserHtmlMess.ToolbarDock = System.Windows.Forms.DockStyle.Top
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.SimpleButton3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 323)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(603, 24)
        Me.Panel3.TabIndex = 184
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleButton3.Enabled = False
        Me.SimpleButton3.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(603, 24)
        Me.SimpleButton3.TabIndex = 197
        Me.SimpleButton3.Text = "Message Preview"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.MessageDisplay1)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 166)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(603, 157)
        Me.Panel4.TabIndex = 19
        '
        'MessageDisplay1
        '
        Me.MessageDisplay1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MessageDisplay1.Location = New System.Drawing.Point(0, 24)
        Me.MessageDisplay1.Name = "MessageDisplay1"
        Me.MessageDisplay1.Size = New System.Drawing.Size(603, 133)
        Me.MessageDisplay1.TabIndex = 184
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.SimpleButton2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(603, 24)
        Me.Panel5.TabIndex = 183
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleButton2.Enabled = False
        Me.SimpleButton2.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(603, 24)
        Me.SimpleButton2.TabIndex = 197
        Me.SimpleButton2.Text = "Messages"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.ProjectsDisplay1)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(603, 166)
        Me.Panel6.TabIndex = 18
        '
        'ProjectsDisplay1
        '
        Me.ProjectsDisplay1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProjectsDisplay1.Location = New System.Drawing.Point(0, 24)
        Me.ProjectsDisplay1.Name = "ProjectsDisplay1"
        Me.ProjectsDisplay1.Size = New System.Drawing.Size(603, 142)
        Me.ProjectsDisplay1.TabIndex = 185
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.SimpleButton1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(603, 24)
        Me.Panel7.TabIndex = 184
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(603, 24)
        Me.SimpleButton1.TabIndex = 196
        Me.SimpleButton1.Text = "Projects"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Panel10)
        Me.XtraTabPage2.Controls.Add(Me.Panel8)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(603, 505)
        Me.XtraTabPage2.Text = "Sending Progress"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.lvPostProgress)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(603, 370)
        Me.Panel10.TabIndex = 2
        '
        'lvPostProgress
        '
        Me.lvPostProgress.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lvPostProgress.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.lvPostProgress.Appearance.Empty.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lvPostProgress.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.EvenRow.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.EvenRow.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.lvPostProgress.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.FocusedCell.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.FocusedCell.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.lvPostProgress.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.FocusedRow.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.FocusedRow.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.lvPostProgress.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.lvPostProgress.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.FooterPanel.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.lvPostProgress.Appearance.FooterPanel.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.lvPostProgress.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.lvPostProgress.Appearance.GroupButton.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.GroupButton.Options.UseBorderColor = True
        Me.lvPostProgress.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lvPostProgress.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lvPostProgress.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.GroupFooter.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.lvPostProgress.Appearance.GroupFooter.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lvPostProgress.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lvPostProgress.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.lvPostProgress.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gainsboro
        Me.lvPostProgress.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvPostProgress.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lvPostProgress.Appearance.HorzLine.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lvPostProgress.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lvPostProgress.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.OddRow.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.OddRow.Options.UseBorderColor = True
        Me.lvPostProgress.Appearance.OddRow.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lvPostProgress.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.lvPostProgress.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvPostProgress.Appearance.Preview.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.Preview.Options.UseFont = True
        Me.lvPostProgress.Appearance.Preview.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lvPostProgress.Appearance.Row.BorderColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lvPostProgress.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.Row.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.Row.Options.UseBorderColor = True
        Me.lvPostProgress.Appearance.Row.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.lvPostProgress.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.lvPostProgress.Appearance.SelectedRow.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.SelectedRow.Options.UseForeColor = True
        Me.lvPostProgress.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lvPostProgress.Appearance.TreeLine.Options.UseBackColor = True
        Me.lvPostProgress.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lvPostProgress.Appearance.VertLine.Options.UseBackColor = True
        Me.lvPostProgress.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.PostedOK, Me.NewsGroup, Me.TimeOfPost, Me.Project, Me.MessageName, Me.Subject})
        Me.lvPostProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPostProgress.Location = New System.Drawing.Point(0, 24)
        Me.lvPostProgress.LookAndFeel.SkinName = "iMaginary"
        Me.lvPostProgress.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lvPostProgress.Name = "lvPostProgress"
        Me.lvPostProgress.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.lvPostProgress.OptionsSelection.UseIndicatorForSelection = True
        Me.lvPostProgress.OptionsView.EnableAppearanceEvenRow = True
        Me.lvPostProgress.OptionsView.EnableAppearanceOddRow = True
        Me.lvPostProgress.OptionsView.ShowRoot = False
        Me.lvPostProgress.SelectImageList = Me.imgListViewImages
        Me.lvPostProgress.ShowButtonMode = DevExpress.XtraTreeList.ShowButtonModeEnum.ShowForFocusedCell
        Me.lvPostProgress.Size = New System.Drawing.Size(603, 346)
        Me.lvPostProgress.StateImageList = Me.imgListViewImages
        Me.lvPostProgress.TabIndex = 188
        Me.lvPostProgress.TreeLevelWidth = 12
        Me.lvPostProgress.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Solid
        '
        'PostedOK
        '
        Me.PostedOK.Caption = "Posted OK"
        Me.PostedOK.FieldName = "PostedOK"
        Me.PostedOK.MinWidth = 43
        Me.PostedOK.Name = "PostedOK"
        Me.PostedOK.OptionsColumn.AllowEdit = False
        Me.PostedOK.Visible = True
        Me.PostedOK.VisibleIndex = 0
        Me.PostedOK.Width = 121
        '
        'NewsGroup
        '
        Me.NewsGroup.Caption = "News Group"
        Me.NewsGroup.FieldName = "NewsGroup"
        Me.NewsGroup.Name = "NewsGroup"
        Me.NewsGroup.OptionsColumn.AllowEdit = False
        Me.NewsGroup.Visible = True
        Me.NewsGroup.VisibleIndex = 1
        Me.NewsGroup.Width = 121
        '
        'TimeOfPost
        '
        Me.TimeOfPost.Caption = "Time Of Post"
        Me.TimeOfPost.FieldName = "TimeOfPost"
        Me.TimeOfPost.Name = "TimeOfPost"
        Me.TimeOfPost.OptionsColumn.AllowEdit = False
        Me.TimeOfPost.Visible = True
        Me.TimeOfPost.VisibleIndex = 2
        Me.TimeOfPost.Width = 120
        '
        'Project
        '
        Me.Project.Caption = "Project"
        Me.Project.FieldName = "Project"
        Me.Project.Name = "Project"
        Me.Project.OptionsColumn.AllowEdit = False
        Me.Project.Visible = True
        Me.Project.VisibleIndex = 3
        Me.Project.Width = 120
        '
        'MessageName
        '
        Me.MessageName.Caption = "Message Name"
        Me.MessageName.FieldName = "MessageName"
        Me.MessageName.Name = "MessageName"
        Me.MessageName.OptionsColumn.AllowEdit = False
        Me.MessageName.Visible = True
        Me.MessageName.VisibleIndex = 4
        Me.MessageName.Width = 120
        '
        'Subject
        '
        Me.Subject.Caption = "Subject"
        Me.Subject.FieldName = "Subject"
        Me.Subject.Name = "Subject"
        Me.Subject.OptionsColumn.AllowEdit = False
        Me.Subject.Visible = True
        Me.Subject.VisibleIndex = 5
        Me.Subject.Width = 120
        '
        'imgListViewImages
        '
        Me.imgListViewImages.ImageStream = CType(resources.GetObject("imgListViewImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.SimpleButton4)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(603, 24)
        Me.Panel11.TabIndex = 187
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Appearance.Options.UseTextOptions = True
        Me.SimpleButton4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleButton4.Enabled = False
        Me.SimpleButton4.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(603, 24)
        Me.SimpleButton4.TabIndex = 197
        Me.SimpleButton4.Text = "Post Progress"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.txtServerLogs)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 370)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(603, 135)
        Me.Panel8.TabIndex = 0
        '
        'txtServerLogs
        '
        Me.txtServerLogs.BackColor = System.Drawing.Color.White
        Me.txtServerLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtServerLogs.DocumentText = ""
        Me.txtServerLogs.Location = New System.Drawing.Point(0, 24)
        Me.txtServerLogs.Name = "txtServerLogs"
        Me.txtServerLogs.Size = New System.Drawing.Size(603, 111)
        Me.txtServerLogs.TabIndex = 187
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.SimpleButton5)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(603, 24)
        Me.Panel9.TabIndex = 186
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Appearance.Options.UseTextOptions = True
        Me.SimpleButton5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleButton5.Enabled = False
        Me.SimpleButton5.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(603, 24)
        Me.SimpleButton5.TabIndex = 197
        Me.SimpleButton5.Text = "Server Logs"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.Panel12)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(603, 505)
        Me.XtraTabPage3.Text = "Logs"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.txtLogs)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(603, 505)
        Me.Panel12.TabIndex = 3
        '
        'txtLogs
        '
        Me.txtLogs.BackColor = System.Drawing.Color.White
        Me.txtLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLogs.DocumentText = ""
        Me.txtLogs.Location = New System.Drawing.Point(0, 24)
        Me.txtLogs.Name = "txtLogs"
        Me.txtLogs.Size = New System.Drawing.Size(603, 481)
        Me.txtLogs.TabIndex = 188
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.Controls.Add(Me.SimpleButton6)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(603, 24)
        Me.Panel13.TabIndex = 187
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Appearance.Options.UseTextOptions = True
        Me.SimpleButton6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SimpleButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleButton6.Enabled = False
        Me.SimpleButton6.Location = New System.Drawing.Point(0, 0)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(603, 24)
        Me.SimpleButton6.TabIndex = 197
        Me.SimpleButton6.Text = "Session Logs"
        '
        'pnlPaneLabel
        '
        Me.pnlPaneLabel.BackColor = System.Drawing.Color.Transparent
        Me.pnlPaneLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPaneLabel.Controls.Add(Me.lblNavLocation)
        Me.pnlPaneLabel.Controls.Add(Me.picMessage)
        Me.pnlPaneLabel.Controls.Add(Me.picSendingProgress)
        Me.pnlPaneLabel.Controls.Add(Me.picLogs)
        Me.pnlPaneLabel.Location = New System.Drawing.Point(562, 44)
        Me.pnlPaneLabel.Name = "pnlPaneLabel"
        Me.pnlPaneLabel.Size = New System.Drawing.Size(168, 26)
        Me.pnlPaneLabel.TabIndex = 10
        '
        'lblNavLocation
        '
        Me.lblNavLocation.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNavLocation.Appearance.Options.UseFont = True
        Me.lblNavLocation.Location = New System.Drawing.Point(26, 6)
        Me.lblNavLocation.Name = "lblNavLocation"
        Me.lblNavLocation.Size = New System.Drawing.Size(56, 13)
        Me.lblNavLocation.TabIndex = 2
        Me.lblNavLocation.Text = "Messages"
        '
        'picMessage
        '
        Me.picMessage.Image = My.Resources.Resources.message16
        Me.picMessage.Location = New System.Drawing.Point(4, 4)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.Size = New System.Drawing.Size(16, 16)
        Me.picMessage.TabIndex = 1
        Me.picMessage.TabStop = False
        '
        'picSendingProgress
        '
        Me.picSendingProgress.Image = My.Resources.Resources.clock16
        Me.picSendingProgress.Location = New System.Drawing.Point(3, 4)
        Me.picSendingProgress.Name = "picSendingProgress"
        Me.picSendingProgress.Size = New System.Drawing.Size(16, 16)
        Me.picSendingProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSendingProgress.TabIndex = 3
        Me.picSendingProgress.TabStop = False
        Me.picSendingProgress.Visible = False
        '
        'picLogs
        '
        Me.picLogs.Image = My.Resources.Resources.books16
        Me.picLogs.Location = New System.Drawing.Point(3, 3)
        Me.picLogs.Name = "picLogs"
        Me.picLogs.Size = New System.Drawing.Size(16, 16)
        Me.picLogs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogs.TabIndex = 4
        Me.picLogs.TabStop = False
        Me.picLogs.Visible = False
        '
        'tmrDisconnect
        '
        Me.tmrDisconnect.Interval = 500
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 642)
        Me.Controls.Add(Me.pnlPaneLabel)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.NavBarControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Post Assistant 2.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBarImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.lvPostProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgListViewImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.pnlPaneLabel.ResumeLayout(False)
        Me.pnlPaneLabel.PerformLayout()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSendingProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
