' Stand-in for Xceed Zip (no registry serves it): zip archives read and written by DotNetZip (Ionic.Zip).
Imports System.IO
Imports Ionic.Zip
Imports Xceed.FileSystem

Namespace Xceed.Zip

    Public Enum EncryptionMethod
        WinZipAes = 1
    End Enum

    ''' <summary>Holds the key the program sets; the stand-in needs none.</summary>
    Public Class Licenser
        Public Shared Property LicenseKey() As String
    End Class

    ''' <summary>Receives the progress of a copy, one ItemProgression per file.</summary>
    Public Class ZipEvents
        Public Event ItemProgression(ByVal sender As Object, ByVal e As ItemProgressionEventArgs)

        Friend Sub OnItemProgression(ByVal sender As Object, ByVal e As ItemProgressionEventArgs)
            RaiseEvent ItemProgression(sender, e)
        End Sub
    End Class

    Public Class ZipArchive
        Private ReadOnly mFile As DiskFile

        Public Property DefaultCompressionMethod() As Xceed.Compression.CompressionMethod = Xceed.Compression.CompressionMethod.Deflated
        ''' <summary>Files added with a password are encrypted with DefaultEncryptionMethod; no password, no encryption.</summary>
        Public Property DefaultEncryptionPassword() As String = ""
        Public Property DefaultEncryptionMethod() As EncryptionMethod = EncryptionMethod.WinZipAes
        Public Property DefaultDecryptionPassword() As String = ""
        ''' <summary>Spanning over removable disks; an archive on a fixed disk is written whole.</summary>
        Public Property AllowSpanning() As Boolean

        Public Sub New(ByVal zipFile As DiskFile)
            mFile = zipFile
        End Sub

        ''' <summary>Writes the files into the archive (an empty file starts a new one), one event per file written.</summary>
        Friend Sub AddFiles(ByVal events As ZipEvents, ByVal baseFolder As String, ByVal files As List(Of String), ByVal replaceExistingFiles As Boolean)
            Using zip As ZipFile = If(New FileInfo(mFile.FullName).Length = 0, New ZipFile(), ZipFile.Read(mFile.FullName))
                zip.CompressionMethod = Ionic.Zip.CompressionMethod.Deflate
                If DefaultEncryptionPassword <> "" Then
                    zip.Password = DefaultEncryptionPassword
                    zip.Encryption = EncryptionAlgorithm.WinZipAes256
                End If
                Dim added As New Dictionary(Of ZipEntry, DiskFile)
                For Each f As String In files
                    Dim folderInZip As String = Path.GetDirectoryName(f).Substring(baseFolder.TrimEnd(Path.DirectorySeparatorChar).Length).Trim(Path.DirectorySeparatorChar)
                    Dim name As String = If(folderInZip = "", "", folderInZip.Replace(Path.DirectorySeparatorChar, "/"c) & "/") & Path.GetFileName(f)
                    If zip.ContainsEntry(name) Then
                        If Not replaceExistingFiles Then Continue For
                        zip.RemoveEntry(name)
                    End If
                    added.Add(zip.AddFile(f, folderInZip), New DiskFile(f))
                Next
                Dim done As Integer = 0
                AddHandler zip.SaveProgress,
                    Sub(sender As Object, e As SaveProgressEventArgs)
                        If e.EventType = ZipProgressEventType.Saving_AfterWriteEntry AndAlso added.ContainsKey(e.CurrentEntry) Then
                            done += 1
                            events.OnItemProgression(Me, New ItemProgressionEventArgs(added(e.CurrentEntry), done, added.Count))
                        End If
                    End Sub
                zip.Save(mFile.FullName)
            End Using
        End Sub

        ''' <summary>
        ''' Extracts the entries whose names match one of the filters into the folder, keeping their
        ''' paths (only top-level entries unless recursive), one event per file written.
        ''' </summary>
        Public Sub CopyFilesTo(ByVal events As ZipEvents, ByVal userData As Object, ByVal destination As DiskFolder, ByVal recursive As Boolean, ByVal replaceExistingFiles As Boolean, ByVal ParamArray filters() As Object)
            Using zip As ZipFile = ZipFile.Read(mFile.FullName)
                Dim entries As New List(Of ZipEntry)
                For Each entry As ZipEntry In zip.Entries
                    If entry.IsDirectory OrElse (Not recursive AndAlso entry.FileName.Contains("/")) Then Continue For
                    If NameFilter.Matches(Path.GetFileName(entry.FileName), filters) Then entries.Add(entry)
                Next
                Dim action As ExtractExistingFileAction = If(replaceExistingFiles, ExtractExistingFileAction.OverwriteSilently, ExtractExistingFileAction.DoNotOverwrite)
                For i As Integer = 0 To entries.Count - 1
                    entries(i).ExtractWithPassword(destination.FullName, action, If(DefaultDecryptionPassword = "", Nothing, DefaultDecryptionPassword))
                    events.OnItemProgression(Me, New ItemProgressionEventArgs(New DiskFile(Path.Combine(destination.FullName, entries(i).FileName)), i + 1, entries.Count))
                Next
            End Using
        End Sub
    End Class

End Namespace
