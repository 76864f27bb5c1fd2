''' <summary>
''' Lists the current moment in nine text forms on load, and appends the chosen entry's text to the
''' editor in fTextEditor on a double-click or Insert.
''' </summary>
Public Class frmDateTime
    ''' <summary>
    ''' Public so a caller can assign the editor that receives inserted text.
    ''' </summary>
    Public fTextEditor As New frmTextEditor

    Private Sub frmDateTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstDateTime.Items.Add(Date.Now.ToLongDateString)
        ' Added as a Date, so the list shows its default ToString: the date plus time in the
        ' current culture.
        lstDateTime.Items.Add(Date.Now)
        lstDateTime.Items.Add(Date.Now.ToString("MMMM d, yyyy"))
        lstDateTime.Items.Add(Date.Now.ToString("MMMM d"))
        ' Today carries a midnight time, so this entry shows the date with a zero time.
        lstDateTime.Items.Add(Date.Today)
        lstDateTime.Items.Add(Date.Now.ToLongTimeString)
        lstDateTime.Items.Add(Date.Now.ToString("MM-dd-yy"))
        lstDateTime.Items.Add(Date.Now.ToShortTimeString)
        lstDateTime.Items.Add(Date.Now.Year)
    End Sub


    Private Sub lstDateTime_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDateTime.DoubleClick
        ' With nothing selected, nothing is appended.
        If lstDateTime.SelectedItem Is Nothing Then Return
        fTextEditor.RichTextBox1.AppendText(lstDateTime.SelectedItem.ToString)
    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        If lstDateTime.SelectedItem Is Nothing Then Return
        fTextEditor.RichTextBox1.AppendText(lstDateTime.SelectedItem.ToString)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub
End Class
