' Stand-in for RichTextBoxPrintCtrl (no registry serves it): a RichTextBox that prints its text page by page with the page's Graphics.
Imports System.Drawing.Printing

Namespace RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom up to charTo in the page's margin bounds, in the box's font and
        ''' colour, as many whole lines as fit, and returns the index of the first character left out.
        ''' </summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
            Dim text As String = Me.Text.Substring(charFrom, charTo - charFrom)
            Dim fitted, lines As Integer
            Using format As New StringFormat(StringFormatFlags.LineLimit), brush As New SolidBrush(ForeColor)
                e.Graphics.MeasureString(text, Font, e.MarginBounds.Size, format, fitted, lines)
                e.Graphics.DrawString(text.Substring(0, fitted), Font, brush, e.MarginBounds, format)
            End Using
            Return charFrom + fitted
        End Function
    End Class

End Namespace
