''' <summary>
''' A plain text window: the log viewers and Tools > Text Editor show their text in RichTextBox1.
''' Edit > Replace and Edit > Insert Date/Time open frmReplaceText and frmDateTime acting on this
''' editor's text.
''' </summary>
Partial Public Class frmTextEditor

    Private Sub mnuReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplace.Click
        Dim ReplaceDialog As New frmReplaceText
        ReplaceDialog.fTextEditor = Me
        ReplaceDialog.ShowDialog()
    End Sub

    Private Sub mnuDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDateTime.Click
        Dim DateTimeDialog As New frmDateTime
        DateTimeDialog.fTextEditor = Me
        DateTimeDialog.ShowDialog()
    End Sub

End Class
