' Stand-in for Xceed FileSystem (no registry serves it): a file or folder on disk, and the progress of a copy.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Xceed.FileSystem

    Public Class DiskFile
        Friend ReadOnly FullName As String

        Public Sub New(ByVal fullName As String)
            Me.FullName = Path.GetFullPath(fullName)
        End Sub

        Public ReadOnly Property Exists() As Boolean
            Get
                Return File.Exists(FullName)
            End Get
        End Property

        ''' <summary>Creates the file empty.</summary>
        Public Sub Create()
            File.Create(FullName).Dispose()
        End Sub
    End Class

    Public Class DiskFolder
        Friend ReadOnly FullName As String

        Public Sub New(ByVal fullName As String)
            Me.FullName = Path.GetFullPath(fullName)
        End Sub

        ''' <summary>
        ''' Adds the folder's files whose names match one of the filters (wildcards; none or "" takes
        ''' every file) to the archive, keeping their paths below this folder.
        ''' </summary>
        Public Sub CopyFilesTo(ByVal events As Xceed.Zip.ZipEvents, ByVal userData As Object, ByVal destination As Xceed.Zip.ZipArchive, ByVal recursive As Boolean, ByVal replaceExistingFiles As Boolean, ByVal ParamArray filters() As Object)
            Dim files As New List(Of String)
            For Each f As String In Directory.GetFiles(FullName, "*", If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
                If NameFilter.Matches(Path.GetFileName(f), filters) Then files.Add(f)
            Next
            destination.AddFiles(events, FullName, files, replaceExistingFiles)
        End Sub
    End Class

    Public Class ItemProgressionEventArgs
        Inherits EventArgs

        Private ReadOnly mCurrentItem As DiskFile
        Private ReadOnly mAllItems As ItemsProgression

        Friend Sub New(ByVal currentItem As DiskFile, ByVal done As Integer, ByVal total As Integer)
            mCurrentItem = currentItem
            mAllItems = New ItemsProgression(done * 100 \ total)
        End Sub

        ''' <summary>The file on disk that was just read or written.</summary>
        Public ReadOnly Property CurrentItem() As DiskFile
            Get
                Return mCurrentItem
            End Get
        End Property

        Public ReadOnly Property AllItems() As ItemsProgression
            Get
                Return mAllItems
            End Get
        End Property
    End Class

    Public Class ItemsProgression
        Private ReadOnly mPercent As Integer

        Friend Sub New(ByVal percent As Integer)
            mPercent = percent
        End Sub

        ''' <summary>Share of the copy's items done so far, 0 to 100.</summary>
        Public ReadOnly Property Percent() As Integer
            Get
                Return mPercent
            End Get
        End Property
    End Class

    Friend Module NameFilter
        ''' <summary>True when name matches one of the wildcard filters (* and ?), or no filter is given.</summary>
        Function Matches(ByVal name As String, ByVal filters() As Object) As Boolean
            Dim given As Boolean = False
            For Each f As Object In filters
                Dim mask As String = CStr(f)
                If mask = "" Then Continue For
                given = True
                Dim pattern As String = "^" & Regex.Escape(mask).Replace("\*", ".*").Replace("\?", ".") & "$"
                If Regex.IsMatch(name, pattern, RegexOptions.IgnoreCase) Then Return True
            Next
            Return Not given
        End Function
    End Module

End Namespace
