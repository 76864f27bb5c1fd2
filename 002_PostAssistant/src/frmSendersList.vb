''' <summary>
''' Load joins the shared gSenderList into the multiline box, one entry per line, and Save rebuilds
''' that same list from the box's lines, keeping only lines that IsValidSenderListFormat accepts.
''' Cancel only closes, so edits are dropped and the list is unchanged.
''' </summary>
Public Class frmSendersList
  Inherits DevExpress.XtraEditors.XtraForm

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Me.Close()
  End Sub

  Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

    On Error Resume Next

    ' The list is emptied before any line is checked, so a save with no valid lines leaves it
    ' empty.
    gSenderList.Clear()

    ' Blank lines have no "<" and are dropped by the format check.
    Dim arrSenders() As String = Me.txtSendersList.Lines
    For i As Integer = 0 To arrSenders.Length - 1
      If IsValidSenderListFormat(arrSenders(i)) = True Then
        gSenderList.Add(arrSenders(i))
      End If
    Next
    Me.Close()
  End Sub

  Private Function IsValidSenderListFormat(ByVal SenderListItem As String) As Boolean

    On Error Resume Next

    If Not SenderListItem.Contains("<") Then
      'Has to have either surname, firstname or both, plus email enclosed in <>
      Return False
    End If

    Dim arrSenderListItem() As String = Split(SenderListItem, "<")
    Dim name As String = arrSenderListItem(0)
    Dim email As String = Replace(arrSenderListItem(1), ">", "")
    Dim errMsg As String = ""
    If Not IsEMailAddress(email, errMsg) Then
      Return False
    End If

    If name.Length > 0 Then
      Return True
    Else
      Return False
    End If

  End Function

  Private Sub frmSendersList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error Resume Next

    Dim sItem As String
    For i As Integer = 0 To gSenderList.Count - 1
      ' The first entry starts the text so no leading line break is added; with an empty list
      ' sItem is never set.
      If i = 0 Then
        sItem = gSenderList(i)
      Else
        sItem = sItem & vbNewLine & gSenderList(i)
      End If
    Next
    Me.txtSendersList.Text = sItem
    Me.cmdSave.Select()
  End Sub

End Class
