Option Explicit On
Option Strict On

Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System
Imports nsoftware.IPWorks
Imports Microsoft.VisualBasic
Imports Post_Assistant.Utilities
Imports System.Windows.Forms.Cursor
Imports System.Threading
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports System.Net.Mail
Imports System.ComponentModel
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Compression
Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain


#Region " Windows Form Designer generated code "

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' InitializeComponent, defined in the designer part of this partial class, creates the
    ''' controls and components declared below. Assigning each WithEvents field there is what
    ''' attaches any Handles-clause event methods. Field initializers such as oProjects, oYenc and
    ''' zip_events run before this body, so those objects already exist when the designer code runs.
    ''' Code that reads controls must run after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The designer's components container is disposed only on an explicit Dispose call, where
    ''' disposing is True. When Dispose is reached from the finalizer, managed objects are left
    ''' alone because they may already have been finalized.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base XtraForm cleanup always runs, even if disposing the
        ' components container throws.
        Try
            ' components stays Nothing unless InitializeComponent assigned it, so this check keeps
            ' Dispose from being called on Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuLogsPrintPostProgressLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLogsPreviewPostProgressLogs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents imgListViewImages As DevExpress.Utils.ImageCollection
    Friend WithEvents sbProgress As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbPostCount As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuViewLogFolder As DevExpress.XtraBars.BarButtonItem
#End Region


    Private oProjects As New ProjectLists
    Private ProjectListViewIndex As Integer
    Private MessageListViewIndex As Integer

    Private SendingMethod As SendMethod

    Private oProjectSettings As New ProjectSettings
    Private oMessageSettings As New List(Of MessageSettings)

    Private miMessageIndex As Short = 0
    Private miAttachmentIndex As Short = 0
    Private miYencAttachmentIndex As Integer = 0
    Private miGroupIndex As Short = 0
    Private miYencodingPartIndex As Short = 0
    Private miSubjectListIndex As Short = 0
    Private miPostThisMessageXTimesCounter As Short = 0
    Private miCustomSendersListIndex As Short = 0

    Private ConnectToDifferentNewsServer As Boolean
    Private StopPosting As Boolean
    Private FinishedPosting As Boolean
    Private LoadedEncodedAttachments As Boolean

    Private mbConnectedToServer As Boolean
    Private mlngListProgressCount As Long
    Private miServerConnectTO As Short
    Private miDelayBetweenPostsCounter As Short = 0

    Private checkPrint As Integer

    Private PostingPaused As Boolean
    Private PostCount As Integer

    Private FormLoaded As Boolean = False

    Private CurrentSubject As String

    Private ServerLogs As String

    Private FinishedCountingPosts As Boolean
    Private TotalPostCount As Integer

    Private WithEvents oYenc As New Yenc
    Private WithEvents zip_events As New Xceed.Zip.ZipEvents

End Class
