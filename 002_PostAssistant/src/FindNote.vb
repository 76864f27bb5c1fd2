''' <summary>
''' Searches the text held by oRichTextBox and colours the match it finds; Find Next shows the match
''' index, or -1 when nothing is found.
''' </summary>
Public Class FindNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This box starts empty and is never added to the form's controls, so a caller must give it
    ''' text or replace it before any search can match.
    ''' </summary>
    Public oRichTextBox As New System.Windows.Forms.RichTextBox
    Dim CurrentTextPos As Integer = 0

    ''' <summary>
    ''' The search is case-sensitive only when Match Case is ticked, so "Note" then does not match
    ''' "note". Returns the index of the first match at or after start.
    ''' </summary>
    Public Function FindMyText(ByVal text As String, ByVal start As Integer) As Integer
        ' Return value is -1 if text was not found.

        ' Initialize the return value to -1 by default.
        Dim returnValue As Integer = -1

        Dim intLenSelect As Integer

        On Error Resume Next

        ' The match length sets how much is selected: "cat" found at index 4 of "the cat" selects
        ' characters 4 to 6.
        intLenSelect = Len(text) 'Determine how long the string is that we are searching for
        ' Ensure that a search string and a valid starting point are specified.
        If text.Length > 0 And start >= 0 Then

            ' Obtain the location of the search string in oRichTextBox.
            Dim indexToText As Integer = oRichTextBox.Find(text, start, If(chkMatchCase.Checked, RichTextBoxFinds.MatchCase, RichTextBoxFinds.None))

            ' Determine whether the text was found in oRichTextBox.
            If indexToText >= 0 Then
                oRichTextBox.SelectionStart = indexToText
                oRichTextBox.SelectionLength = intLenSelect

                ' The colours change the formatting of the matched characters, so earlier matches
                ' stay highlighted after later searches.
                oRichTextBox.SelectionBackColor = Color.CadetBlue
                oRichTextBox.SelectionColor = Color.White

                ' Return the index to the specified search text.
                returnValue = indexToText
            End If
        End If

        Return returnValue
    End Function

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Each click searches on from just after the last match; after -1 the next starts at 0 again.
        Dim found As Integer = Me.FindMyText(Me.txtFind.Text, CurrentTextPos)
        CurrentTextPos = found + 1
        MsgBox(found.ToString)
    End Sub

End Class
