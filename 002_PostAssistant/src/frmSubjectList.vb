''' <summary>
''' Edits subjects in a multiline text box seeded through SubjectList, which also moves focus to
''' Save. Save copies the text to gSubjectList and clears frmMessage.CanceledSubjectListSave. Cancel
''' sets that flag and leaves gSubjectList unchanged. Both close the form.
''' </summary>
Public Class frmSubjectList

    Public Property SubjectList() As String
        Get
            Return Me.txtSubjectList.Text
        End Get

        Set(ByVal Value As String)
            Me.txtSubjectList.Text = Value
            Me.cmdSave.Select()
        End Set

    End Property

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        frmMessage.CanceledSubjectListSave = True
        Me.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        frmMessage.CanceledSubjectListSave = False
        gSubjectList = Join(Me.txtSubjectList.Lines, vbCrLf)
        Me.Close()

    End Sub

End Class
