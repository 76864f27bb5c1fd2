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


    ''' <summary>
    ''' This object is created by its field initializer during construction, before
    ''' InitializeComponent runs.
    ''' </summary>
    Private oProjects As New ProjectLists
    ''' <summary>
    ''' ProjectListViewIndex and MessageListViewIndex start at 0 until they are assigned.
    ''' </summary>
    Private ProjectListViewIndex As Integer
    Private MessageListViewIndex As Integer

    ''' <summary>
    ''' SendingMethod has no initializer, so it holds the default value of SendMethod until it is
    ''' assigned.
    ''' </summary>
    Private SendingMethod As SendMethod

    ''' <summary>
    ''' Both objects are created at construction. oMessageSettings starts as an empty list, so code
    ''' that reads it before it is filled sees Count 0 rather than Nothing.
    ''' </summary>
    Private oProjectSettings As New ProjectSettings
    Private oMessageSettings As New List(Of MessageSettings)

    ''' <summary>
    ''' These are Short counters, so any of them passing 32,767 raises an OverflowException unless
    ''' integer overflow checks are turned off. miYencAttachmentIndex is an Integer and can reach
    ''' 2,147,483,647 instead. The explicit = 0 initializers match the default value and make the
    ''' starting state visible.
    ''' </summary>
    Private miMessageIndex As Short = 0
    Private miAttachmentIndex As Short = 0
    Private miYencAttachmentIndex As Integer = 0
    Private miGroupIndex As Short = 0
    Private miYencodingPartIndex As Short = 0
    Private miSubjectListIndex As Short = 0
    Private miPostThisMessageXTimesCounter As Short = 0
    Private miCustomSendersListIndex As Short = 0

    ''' <summary>
    ''' All of these Boolean flags start as False.
    ''' </summary>
    Private ConnectToDifferentNewsServer As Boolean
    Private StopPosting As Boolean
    Private FinishedPosting As Boolean
    Private LoadedEncodedAttachments As Boolean

    Private mbConnectedToServer As Boolean
    ''' <summary>
    ''' mlngListProgressCount is a Long and has far more range than the Short counters around it.
    ''' miServerConnectTO is a Short and has the same 32,767 ceiling as the indexes above.
    ''' </summary>
    Private mlngListProgressCount As Long
    Private miServerConnectTO As Short
    ''' <summary>
    ''' The explicit 0 here is the same as the default value.
    ''' </summary>
    Private miDelayBetweenPostsCounter As Short = 0

    ''' <summary>
    ''' checkPrint starts at 0 until it is assigned.
    ''' </summary>
    Private checkPrint As Integer

    ''' <summary>
    ''' PostingPaused starts as False and PostCount starts at 0, and PostCount is an Integer rather
    ''' than a Short.
    ''' </summary>
    Private PostingPaused As Boolean
    Private PostCount As Integer

    ''' <summary>
    ''' FormLoaded is set explicitly to False, which is also the Boolean default. The initializer
    ''' only makes the starting state visible.
    ''' </summary>
    Private FormLoaded As Boolean = False

    ''' <summary>
    ''' CurrentSubject and ServerLogs start as Nothing, not as an empty string. VB's &amp; operator
    ''' and comparisons with "" treat Nothing as empty. Calling a String member such as Length on
    ''' either field before it is assigned throws a NullReferenceException.
    ''' </summary>
    Private CurrentSubject As String

    Private ServerLogs As String

    ''' <summary>
    ''' FinishedCountingPosts starts as False and TotalPostCount starts at 0.
    ''' </summary>
    Private FinishedCountingPosts As Boolean
    Private TotalPostCount As Integer

    ''' <summary>
    ''' oYenc and zip_events are created during construction and declared WithEvents, so any Handles
    ''' oYenc or Handles zip_events methods are attached at that point. Assigning a new instance to
    ''' either field detaches those handlers from the old object and attaches them to the new one.
    ''' </summary>
    Private WithEvents oYenc As New Yenc
    Private WithEvents zip_events As New Xceed.Zip.ZipEvents

End Class
