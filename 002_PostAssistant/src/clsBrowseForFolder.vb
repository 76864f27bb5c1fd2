''' <summary>
''' Inheriting FolderNameEditor gives this class access to the library's protected nested
''' FolderBrowser, FolderBrowserStyles and FolderBrowserFolder types. It wraps them behind its
''' own public enums, so callers need no such access.
''' </summary>
Public Class clsBrowseForFolder
    Inherits System.Windows.Forms.Design.FolderNameEditor

    ''' <summary>
    ''' Public mirror of FolderBrowserFolder; StartLocation translates each member to the
    ''' library value of the same name.
    ''' </summary>
    Public Enum eStartLocation
        Desktop
        Favorites
        MyComputer
        MyDocuments
        MyPictures
        NetAndDialUpConnections
        NetworkNeighborhood
        Printers
        Recent
        SendTo
        StartMenu
        Templates
    End Enum

    ''' <summary>
    ''' Public mirror of FolderBrowserStyles; Style translates each member to the library value
    ''' of the same name.
    ''' </summary>
    Public Enum eStyle
        BrowseForComputer
        BrowseForEverything
        BrowseForPrinter
        RestrictToDomain
        RestrictToFilesystem
        RestrictToSubfolders
        ShowTextBox
    End Enum

    ''' <summary>
    ''' mStyle, mStartLocation and mDescription are copied onto the dialog only inside
    ''' ShowDialog, so changing them after a call has no effect until the next call. Until set,
    ''' they keep their type defaults.
    ''' </summary>
    Private mStyle As FolderBrowserStyles
    Private mStartLocation As FolderBrowserFolder
    Private mDescription As String
    Private mFilename As String

    ''' <summary>
    ''' Created once with the instance and reused by every ShowDialog call.
    ''' </summary>
    Private dlgFolder As New FolderBrowser


    ''' <summary>
    ''' Nothing until ShowDialog has run; afterwards it holds the dialog's DirectoryPath from
    ''' the latest call.
    ''' </summary>
    Public ReadOnly Property Filename() As String
        Get
            Filename = mFilename
        End Get
    End Property

    'Sets the style of folder picker
    Public WriteOnly Property Style() As eStyle
        Set(ByVal Value As eStyle)
            ' Each Set replaces mStyle with exactly one style, so styles cannot be combined
            ' through this property.
            Select Case Value
                Case eStyle.BrowseForComputer
                    mStyle = FolderBrowserStyles.BrowseForComputer
                Case eStyle.BrowseForEverything
                    mStyle = FolderBrowserStyles.BrowseForEverything
                Case eStyle.BrowseForPrinter
                    mStyle = FolderBrowserStyles.BrowseForPrinter
                Case eStyle.RestrictToDomain
                    mStyle = FolderBrowserStyles.RestrictToDomain
                Case eStyle.RestrictToFilesystem
                    mStyle = FolderBrowserStyles.RestrictToFilesystem
                Case eStyle.RestrictToSubfolders
                    mStyle = FolderBrowserStyles.RestrictToSubfolders
                Case eStyle.ShowTextBox
                    mStyle = FolderBrowserStyles.ShowTextBox
                ' Reached only when Value is an integer outside eStyle, for example CType(99,
                ' eStyle); such values fall back to BrowseForEverything.
                Case Else
                    mStyle = FolderBrowserStyles.BrowseForEverything
            End Select
        End Set
    End Property
    'Sets the starting location of the folder picker
    Public WriteOnly Property StartLocation() As eStartLocation
        Set(ByVal Value As eStartLocation)
            Select Case Value
                Case eStartLocation.Desktop
                    mStartLocation = FolderBrowserFolder.Desktop
                Case eStartLocation.Favorites
                    mStartLocation = FolderBrowserFolder.Favorites
                Case eStartLocation.MyComputer
                    mStartLocation = FolderBrowserFolder.MyComputer
                Case eStartLocation.MyDocuments
                    mStartLocation = FolderBrowserFolder.MyDocuments
                Case eStartLocation.MyPictures
                    mStartLocation = FolderBrowserFolder.MyPictures
                Case eStartLocation.NetAndDialUpConnections
                    mStartLocation = FolderBrowserFolder.NetAndDialUpConnections
                Case eStartLocation.NetworkNeighborhood
                    mStartLocation = FolderBrowserFolder.NetworkNeighborhood
                Case eStartLocation.Printers
                    mStartLocation = FolderBrowserFolder.Printers
                Case eStartLocation.Recent
                    mStartLocation = FolderBrowserFolder.Recent
                Case eStartLocation.SendTo
                    mStartLocation = FolderBrowserFolder.SendTo
                Case eStartLocation.StartMenu
                    mStartLocation = FolderBrowserFolder.StartMenu
                Case eStartLocation.Templates
                    mStartLocation = FolderBrowserFolder.Templates
                ' Same fallback rule as Style: an out-of-range value such as CType(42,
                ' eStartLocation) starts the picker at the Desktop.
                Case Else
                    mStartLocation = FolderBrowserFolder.Desktop
            End Select
        End Set
    End Property
    'Set the description dsiplayed in the folder picker
    Public WriteOnly Property Description() As String
        Set(ByVal Value As String)
            ' In Visual Basic, comparing to vbNullString treats Nothing and an empty string
            ' alike, so both get the default text.
            If Value <> vbNullString Then
                mDescription = Value
            Else
                mDescription = "Select Directory"
            End If
        End Set
    End Property
    'Display the folder picker dialog
    Public Sub ShowDialog()
        ' The three stored settings must be applied before .ShowDialog, which blocks until the
        ' user closes the picker.
        With dlgFolder
            .Description = mDescription
            .Style = mStyle
            .StartLocation = mStartLocation
            ' A cancelled dialog leaves mFilename empty.
            mFilename = ""
            Try
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Catch ex As NotImplementedException
                ' Mono's FolderBrowser has no dialog: the Windows Forms folder dialog asks instead.
                Dim dlgMono As New FolderBrowserDialog With {.Description = mDescription}
                If dlgMono.ShowDialog() = DialogResult.OK Then mFilename = dlgMono.SelectedPath
                Exit Sub
            End Try
            'Assign the result to mFilename
            mFilename = .DirectoryPath
        End With
    End Sub
End Class
