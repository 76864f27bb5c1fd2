Public Class frmReplaceText
    ''' <summary>
    ''' Replacements act on the editor held here; as a public field it can be set to another editor
    ''' before showing.
    ''' </summary>
    Public fTextEditor As New frmTextEditor()
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        Dim searchString As String = txtReplace.Text
        Dim replaceString As String = txtReplacewith.Text

        ' Replaces every case-sensitive match, so "a" to "x" turns "a-b-a" into "x-b-x"; empty
        ' search text passes Contains and closes the dialog.
        If fTextEditor.RichTextBox1.Text.Contains(searchString) Then
            If txtReplace.Text <> "" Then
                fTextEditor.RichTextBox1.Text = fTextEditor.RichTextBox1.Text.Replace(searchString, replaceString)
            Else
                Me.Close()
            End If
        Else
            MessageBox.Show("Search Not Found", "Quick Replace", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtReplace_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplace.TextChanged
        ' Never disabled again; an emptied box is handled in btnReplace_Click.
        btnReplace.Enabled = True
    End Sub

End Class
