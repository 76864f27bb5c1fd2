''' <summary>
''' Turns toolbar clicks, double-clicks and the Delete key into events carrying the first selected
''' row's index; the host fills lvProjects and acts on each index.
''' </summary>
Public Class ProjectsDisplay

    ''' <summary>
    ''' Raised with no index, since adding needs no selection.
    ''' </summary>
    Public Event OnAdd()
    Public Event OnEdit(ByVal ListViewIndex As Integer)
    Public Event OnDelete(ByVal ListViewIndex As Integer)
    Public Event OnSelectedIndexChanged(ByVal ListViewIndex As Integer)
    Public Event OnDoubleClick(ByVal ListViewIndex As Integer)

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        RaiseEvent OnAdd()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        On Error Resume Next

        ' Both guards run before the raise, so OnEdit only gets an index that exists; several rows
        ' may be selected, but only SelectedIndices(0) is passed on.
        If Me.lvProjects.Items.Count = 0 Then
            MsgBox("There are no projects to edit", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.lvProjects.SelectedIndices.Count = 0 Then
            MsgBox("Please select a project that you would like to edit", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        RaiseEvent OnEdit(lvProjects.SelectedIndices(0))
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        On Error Resume Next

        ' Same two checks as Edit, each showing its own message instead of raising OnDelete.
        If Me.lvProjects.Items.Count = 0 Then
            MsgBox("There are no projects to delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.lvProjects.SelectedIndices.Count = 0 Then
            MsgBox("Please select a project that you would like to delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        RaiseEvent OnDelete(lvProjects.SelectedIndices(0))
    End Sub

    Private Sub lvProjects_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvProjects.DoubleClick
        On Error Resume Next

        ' Unlike the buttons, an empty list or no selection just returns without a message.
        If Me.lvProjects.Items.Count = 0 Then Exit Sub
        If Me.lvProjects.SelectedIndices.Count = 0 Then Exit Sub

        RaiseEvent OnDoubleClick(lvProjects.SelectedIndices(0))
    End Sub

    Private Sub lvProjects_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvProjects.KeyDown
        ' Raises the same OnDelete as the toolbar button but skips the messages.
        If e.KeyCode = Keys.Delete Then
            If Me.lvProjects.Items.Count = 0 Then Exit Sub
            If Me.lvProjects.SelectedIndices.Count = 0 Then Exit Sub
            RaiseEvent OnDelete(lvProjects.SelectedIndices(0))
        End If
    End Sub

    'this event will be raised when the selected project changes
    Private Sub lvProjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvProjects.SelectedIndexChanged
        On Error Resume Next
        ' Clearing the selection also fires SelectedIndexChanged with nothing selected; this guard
        ' drops that case, so listeners hear only when a row becomes selected.
        If Me.lvProjects.Items.Count = 0 Then Exit Sub
        If Me.lvProjects.SelectedIndices.Count = 0 Then Exit Sub
        RaiseEvent OnSelectedIndexChanged(lvProjects.SelectedIndices(0))
    End Sub
End Class
