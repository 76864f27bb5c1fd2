Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm


    Friend WithEvents tbYEncoder As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents oNNTP As nsoftware.IPWorks.Nntp
    Friend WithEvents sbStatus As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tmrTimeOut As System.Windows.Forms.Timer
    Friend WithEvents tmrConnectStatus As System.Windows.Forms.Timer
    Friend WithEvents Mime1 As nsoftware.IPWorks.Mime
    Friend WithEvents tmrPostArticle As System.Windows.Forms.Timer
    Friend WithEvents tmrReConnectStatus As System.Windows.Forms.Timer
    Friend WithEvents tmrDelayBetweenPosts As System.Windows.Forms.Timer
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuyEncoding As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolBarImageCollection As DevExpress.Utils.ImageCollection
    Friend WithEvents tbTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarLargeButtonItem4 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents mnuToolsNewsReader As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSettingsTheme As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuThemeCarmel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeLilian As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeOffice2007Blue As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeOffice2007Black As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeOffice2007Silver As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeBlack As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeTheAsphaltWorld As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeiMaginary As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents mnuThemeBlue As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents s As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbProgressBar1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupMenuPrint As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnuServerLogs As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuLogsPrintPreviewServerLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLogsPrintServerLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSessionLogs As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuLogsPrintPreviewSessionLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLogsPrintSessionLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLogsSaveServerLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLogsSaveSessionLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuServerLogViewer As DevExpress.XtraBars.BarButtonItem
End Class
