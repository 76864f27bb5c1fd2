''' <summary>
''' Passes user actions to the host as events and keeps no message data of its own; the host fills
''' lvMessages and does all adding, editing and deleting.
''' </summary>
Public Class MessageDisplay

    Public Event OnAdd()
    ''' <summary>
    ''' Every index these events carry is a position in lvMessages.Items. When several rows are
    ''' selected, only the first entry of SelectedIndices is reported.
    ''' </summary>
    Public Event OnEdit(ByVal ListViewIndex As Integer)
    Public Event OnDelete(ByVal ListViewIndex As Integer)
    Public Event OnItemCheck(ByVal ListViewIndex As Integer)
    Public Event OnSelectedIndexChanged(ByVal ListViewIndex As Integer)
    Public Event OnDoubleClick(ByVal ListViewIndex As Integer)

    Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        RaiseEvent OnAdd()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' A host OnEdit handler runs inside RaiseEvent, so an exception it throws is swallowed
        ' here instead of reaching the caller.
        On Error Resume Next

        If lvMessages.Items.Count = 0 Then
            MsgBox("There are no messages to edit", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Toolbar clicks warn the user when nothing can be acted on; the Delete key, double-click
        ' and selection handlers just return quietly.
        If lvMessages.SelectedIndices.Count = 0 Then
            MsgBox("Please select a messages that you would like to edit", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        RaiseEvent OnEdit(lvMessages.SelectedIndices.Item(0))
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        On Error Resume Next

        If lvMessages.Items.Count = 0 Then
            MsgBox("There are no messages to delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If lvMessages.SelectedIndices.Count = 0 Then
            MsgBox("Please select a messages that you would like to delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        RaiseEvent OnDelete(lvMessages.SelectedIndices.Item(0))
    End Sub

    Private Sub lvMessages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMessages.DoubleClick
        On Error Resume Next

        If lvMessages.Items.Count = 0 Then Exit Sub
        If lvMessages.SelectedIndices.Count = 0 Then Exit Sub

        RaiseEvent OnDoubleClick(lvMessages.SelectedIndices.Item(0))
    End Sub

    ''' <summary>
    ''' ItemCheck is raised before the check state changes, so a handler reading
    ''' Items(index).Checked sees the old value.
    ''' </summary>
    Private Sub lvMessages_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvMessages.ItemCheck
        On Error Resume Next

        RaiseEvent OnItemCheck(e.Index)
    End Sub

    ''' <summary>
    ''' This handler has no On Error Resume Next, so an exception from an OnDelete handler reaches
    ''' the caller.
    ''' </summary>
    Private Sub lvMessages_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvMessages.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If lvMessages.Items.Count = 0 Then Exit Sub
                If lvMessages.SelectedIndices.Count = 0 Then Exit Sub

                RaiseEvent OnDelete(lvMessages.SelectedIndices.Item(0))

        End Select
    End Sub

    Private Sub lvMessages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMessages.SelectedIndexChanged
        On Error Resume Next

        If lvMessages.Items.Count = 0 Then Exit Sub
        ' Moving the selection raises SelectedIndexChanged once with nothing selected, which
        ' returns here, so the host never hears of deselection.
        If lvMessages.SelectedIndices.Count = 0 Then Exit Sub

        RaiseEvent OnSelectedIndexChanged(lvMessages.SelectedIndices.Item(0))
    End Sub
End Class
