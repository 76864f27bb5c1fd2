Module modListView

    Enum MoveDirection
        Up
        Down
    End Enum

    ''' <summary>
    ''' Only the first selected item moves. It is removed, reinserted at its old index minus or plus
    ''' one, and reselected, so repeated calls keep moving the same item. Example: an item at index
    ''' 2 moved Down is reinserted at index 3. The first item moved Up and the last moved Down stay.
    ''' </summary>
    Public Sub MoveUpOrDown(ByVal val As MoveDirection, ByVal ListView1 As System.Windows.Forms.ListView)
        On Error Resume Next
        Dim oIndex As Object
        Dim oItem As Object

        oIndex = ListView1.SelectedIndices(0)
        If oIndex Is Nothing Or (val = MoveDirection.Up And oIndex = 0) Or (val = MoveDirection.Down And oIndex = ListView1.Items.Count - 1) Then Exit Sub


        oItem = ListView1.Items.Item(oIndex)

        ListView1.Items.RemoveAt(oIndex)

        If val = MoveDirection.Up Then
            oIndex = oIndex - 1
            ListView1.Items.Insert(oIndex, oItem)
        ElseIf val = MoveDirection.Down Then
            oIndex = oIndex + 1
            ListView1.Items.Insert(oIndex, oItem)
        End If

        ListView1.Items.Item(oIndex).Selected = True

    End Sub

End Module
