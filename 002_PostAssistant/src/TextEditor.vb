Imports System.Drawing.Printing
''' <summary>
''' The control wraps a printable rich text box with a toolbar for new, open, save, print, font,
''' clipboard, undo, redo and find. Fname is shared by the open and save routines: Save writes
''' straight to it when set and otherwise falls through to SaveAs, both Open and SaveAs set it to
''' the full path of the file read or written, and New clears it with the text. Printing, preview
''' and page setup all use PrintDocument1, whose PrintPage handler renders pages starting from the
''' offset kept in checkPrint.
''' </summary>
Public Class TextEditor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Character offset where the next printed page starts; it is carried from one PrintPage event
    ''' to the next within a job.
    ''' </summary>
    Dim checkPrint As Integer
    ''' <summary>
    ''' Current document name; an empty value makes Save fall through to SaveAs.
    ''' </summary>
    Dim Fname As String

    ''' <summary>
    ''' Reads and replaces the whole content of the box through its Text property.
    ''' </summary>
    Public Property DocumentText() As String
        Get
            Return txtTextMessage.Text
        End Get
        Set(ByVal Value As String)
            txtTextMessage.Text = Value

        End Set
    End Property


    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resetting here makes every job, both preview and real print, start at the first
        ' character instead of where the last job stopped.
        checkPrint = 0
    End Sub

    Private Sub mnuPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrint.ItemClick

        If PrintDialog1.ShowDialog() = DialogResult.OK Then

            PrintDocument1.Print()
        End If

    End Sub

    Private Sub mnuCustomize_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuCustomize.ItemClick
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub mnuPrintPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrintPreview.ItemClick
        PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each call renders from checkPrint to the end of the text, and its result is stored as the
    ''' start of the next page. For 5000 characters where the first page returns 2100, 2100 &lt;
    ''' 5000 sets HasMorePages, and the next event starts at 2100.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        checkPrint = txtTextMessage.Print(checkPrint, txtTextMessage.TextLength, e)
        If checkPrint < txtTextMessage.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub


    Private Sub tbNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbNew.ItemClick
        NewTextDoc()
    End Sub
    ''' <summary>
    ''' Yes saves but leaves the text in place, No clears it and the name, and Cancel or any other
    ''' reply changes nothing; an unmodified box is cleared without asking.
    ''' </summary>
    Private Sub NewTextDoc()
        Dim iReply As Integer

        On Error Resume Next
        If txtTextMessage.Modified = True Then

            iReply = MessageBox.Show("Save Changes to Document?", "WordPad", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)

            If iReply = vbYes Then
                Me.Save()
            ElseIf iReply = vbNo Then
                txtTextMessage.Text = ""
                Fname = ""

            End If
        Else
            txtTextMessage.Text = ""
            Fname = ""

            txtTextMessage.Modified = False
        End If

    End Sub
    Public Sub Save()
        ' With a known name the file is overwritten with no dialog; SaveFile with only a path
        ' writes rich text format.
        If Fname <> "" Then

            txtTextMessage.SaveFile(Fname)

            txtTextMessage.Modified = False
        Else
            SaveAs()
        End If


    End Sub
    Public Sub SaveAs()
        On Error Resume Next

        ' The chosen name always gets ".rtf" appended, so the default "doc1" is written as
        ' "doc1.rtf", whatever filter was picked.
        ' Fname keeps the full path of the file written, so a later Save writes to it; a file that
        ' cannot be written leaves the name and the modified flag as they were.
        If dlgSave.ShowDialog() = DialogResult.OK Then
            txtTextMessage.SaveFile(dlgSave.FileName & ".rtf")
            If Err.Number = 0 Then
                Fname = dlgSave.FileName & ".rtf"
                txtTextMessage.Modified = False
            End If

        End If


    End Sub

    Private Sub TextEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub tbSelectFont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSelectFont.ItemClick
        SelectFont()
    End Sub
    Private Sub SelectFont()

        On Error Resume Next

        ' Seeds the dialog with the selection's current font, so OK with no change keeps it as it
        ' was.
        dlgFont.Font = txtTextMessage.SelectionFont

        If dlgFont.ShowDialog() = DialogResult.OK Then

            txtTextMessage.SelectionFont = dlgFont.Font

        End If


    End Sub

    Private Sub mnuSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSave.ItemClick
        Save()
    End Sub

    Private Sub mnuSaveAs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSaveAs.ItemClick
        SaveAs()
    End Sub
    Private Sub OpenTextFile()
        Dim iReply As Integer

        On Error Resume Next

        ' The save prompt appears only when the box has text and was modified; Cancel stops before
        ' the open dialog, and No goes on without saving.
        If txtTextMessage.Text <> "" Then

            If txtTextMessage.Modified = True Then

                iReply = MessageBox.Show("Save Changes to Document?", "WordPad", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                If iReply = vbYes Then

                    Save()

                ElseIf iReply = vbCancel Then

                    Exit Sub

                End If

            End If

        End If



        If dlgOpen.ShowDialog() = DialogResult.OK Then

            ' As in SaveAs, Fname keeps the full path, and only a file that loads is adopted.
            Err.Clear()
            txtTextMessage.LoadFile(dlgOpen.FileName)
            If Err.Number = 0 Then
                Fname = dlgOpen.FileName
                txtTextMessage.Modified = False
            End If
        End If


    End Sub

    Private Sub tbOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbOpen.ItemClick
        OpenTextFile()
    End Sub


    Private Sub tbFindReplace_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFindReplace.ItemClick
        ' Each click opens a new modeless find window bound to this box, so several may be open at
        ' once.
        Dim findWindow As New FindNote
        findWindow.oRichTextBox = txtTextMessage
        findWindow.Show()

    End Sub

    Private Sub tbCut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCut.ItemClick
        txtTextMessage.Cut()
    End Sub


    Private Sub tbCopyText_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCopyText.ItemClick
        txtTextMessage.Copy()
    End Sub

    Private Sub tbPaste_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPaste.ItemClick
        txtTextMessage.Paste()
    End Sub

    Private Sub tbDeleteText_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbDeleteText.ItemClick
        DeleteSelectedText()
    End Sub

    Public Sub DeleteSelectedText()
        On Error Resume Next
        ' Replacing the selection with an empty string removes it; with nothing selected the text
        ' does not change.
        txtTextMessage.SelectedText = ""

    End Sub

    Private Sub tbSelectAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSelectAll.ItemClick
        txtTextMessage.SelectAll()
    End Sub

    Private Sub tbUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbUndo.ItemClick
        txtTextMessage.Undo()
    End Sub

    Private Sub tbRedo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRedo.ItemClick
        txtTextMessage.Redo()
    End Sub
    ''' <summary>
    ''' Returns the same text as the DocumentText getter.
    ''' </summary>
    Public Function MessageText() As String
        On Error Resume Next
        MessageText = txtTextMessage.Text
    End Function

    Private Sub txtTextMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTextMessage.TextChanged

    End Sub
End Class
