' Stand-in for mshtml's DispHTMLDocument (no registry serves it): the HTML editor stand-in's document, taking execCommand.
Imports Microsoft.ConsultingServices.HtmlEditor

Namespace mshtml

    Public Class DispHTMLDocument
        Private ReadOnly mEditor As HtmlEditorControl

        Friend Sub New(ByVal editor As HtmlEditorControl)
            mEditor = editor
        End Sub

        ''' <summary>Bold, Italic and Underline put their tag around the selection (or take it off); other commands return False.</summary>
        Public Function execCommand(ByVal cmdID As String, Optional ByVal showUI As Boolean = False, Optional ByVal value As Object = Nothing) As Boolean
            Dim tag As String
            Select Case LCase(cmdID)
                Case "bold" : tag = "b"
                Case "italic" : tag = "i"
                Case "underline" : tag = "u"
                Case Else : Return False
            End Select
            mEditor.Wrap("<" & tag & ">", "</" & tag & ">")
            Return True
        End Function
    End Class

End Namespace
