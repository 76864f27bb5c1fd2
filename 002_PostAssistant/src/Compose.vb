Public Class Compose
    ''' <summary>
    ''' Starts True and only bSend clears it, so a caller reading it after the form closes sees True
    ''' for any other way of closing.
    ''' </summary>
    Public cancelled As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub bSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSend.Click
        cancelled = False
        Me.Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If OFDialog1.ShowDialog() = DialogResult.OK Then
            ' Stores the full path of the chosen file; picking the same file twice adds it twice.
            lstAttachedFiles.Items.Add(OFDialog1.FileName)
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' SelectedIndex is -1 when nothing is selected, and RemoveAt(-1) would throw.
        If lstAttachedFiles.SelectedIndex <> -1 Then
            lstAttachedFiles.Items.RemoveAt(lstAttachedFiles.SelectedIndex)
        End If
    End Sub
End Class
