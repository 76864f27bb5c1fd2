''' <summary>
''' Loads the file at File_Name and the image in Picture into the controls, then writes the user's
''' edits back. Load fills in the name, extension, flags, dates, size and folder. ApplyAll rebuilds
''' a path from the folder and name boxes, sets dates and flags on that path, and saves Picture's
''' image there when Changed is set. OK applies and closes, Apply applies and stays open, and Cancel
''' closes without writing.
''' </summary>
Public Class frmFileProperties
    Inherits System.Windows.Forms.Form
    Public File_Name As String
    ''' <summary>
    ''' Set by any edit of the name box after Load has filled it in, and read by ApplyAll to decide
    ''' whether to save the image.
    ''' </summary>
    Public Changed As Boolean
    Public Picture As PictureBox = New PictureBox

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ApplyAll()
        Me.Close()
    End Sub
    Private Sub ApplyAll()
        ' A failing step is skipped and the later steps still run.
        On Error Resume Next
        ' Adds a backslash only when the folder lacks one, so "C:\Pics" with "a.jpg" gives
        ' "C:\Pics\a.jpg", while "C:\" gives "C:\a.jpg".
        Dim fullPath As String = txtFolder.Text & IIf(Microsoft.VisualBasic.Right(txtFolder.Text, 1) = "\", "", "\") & TxtFName.Text
        Dim info As New IO.FileInfo(fullPath)
        ' Starts with no flags set, so any attribute that has no checkbox here is cleared when it
        ' is assigned below.
        Dim attr As IO.FileAttributes

        If Changed Then
            Picture.Image.Save(fullPath, GetImageFormat(fullPath))
        End If
        If Me.ChkReadonly.Checked Then
            attr = attr Or IO.FileAttributes.ReadOnly
        End If
        If Me.ChkHidden.Checked Then
            attr = attr Or IO.FileAttributes.Hidden
        End If
        If Me.ChkSystem.Checked Then
            attr = attr Or IO.FileAttributes.System
        End If
        info.CreationTime = DateCreate.Value
        info.LastAccessTime = DateAccess.Value
        info.LastWriteTime = DateModifi.Value
        info.Attributes = attr
        info = Nothing
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        'apply
        ApplyAll()
    End Sub
    Private Sub CmbExt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbExt.SelectedIndexChanged
        ' Replaces the last dot-separated piece with the chosen extension, which has its own dot:
        ' "photo.jpg" becomes "photo" + ".gif", and "my.photo.jpg" "my.photo.gif". A name with no
        ' dot gets the extension added.
        Dim s() As String = Split(TxtFName.Text & IIf(InStr(TxtFName.Text, ".") = 0, ".", ""), ".")
        s(s.Length - 1) = CmbExt.Text
        Dim i As Integer
        Dim result As String
        For i = 0 To s.Length - 1
            result += s(i) & IIf(i < s.Length - 2, ".", "")
        Next
        TxtFName.Text = result
    End Sub

    Private Sub TxtFName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFName.TextChanged
        Changed = True
    End Sub

    Private Sub frmFileProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim info As New IO.FileInfo(File_Name)
        ' If the file is missing, every control keeps its designer default.
        If Not info.Exists Then
            Return
        End If
        P1.Image = Picture.Image
        Pic2Pic(P1, Panel1, True, True, 0)
        lblpicSize.Text &= "   " & P1.Image.Width & " X " & P1.Image.Height
        CmbExt.Text = info.Extension
        TxtFName.Text = info.Name
        ChkReadonly.Checked = (info.Attributes And IO.FileAttributes.ReadOnly) <> 0
        ChkHidden.Checked = (info.Attributes And IO.FileAttributes.Hidden) <> 0
        ChkSystem.Checked = (info.Attributes And IO.FileAttributes.System) <> 0
        lblCreated.Text &= info.CreationTime
        DateCreate.Value = info.CreationTime
        DateAccess.Value = info.LastAccessTime
        DateModifi.Value = info.LastWriteTime
        lblSize.Text &= Byte2str(FileLen(File_Name))
        txtFolder.Text = info.DirectoryName
        Changed = False
        info = Nothing
    End Sub

End Class
