' Stand-in for Microsoft.ConsultingServices.HtmlEditor (no registry serves it): the HTML source in a text box the user types in; each command writes its tags there.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Microsoft.ConsultingServices.HtmlEditor

    Public Enum HtmlFontSize
        [Default] = 0
        xxSmall = 1
        xSmall = 2
        Small = 3
        Medium = 4
        Large = 5
        xLarge = 6
        xxLarge = 7
    End Enum

    Public Enum HtmlListType
        Ordered
        Unordered
    End Enum

    Public Enum HtmlHeadingType
        H1 = 1
        H2 = 2
        H3 = 3
        H4 = 4
        H5 = 5
    End Enum

    ''' <summary>Bold, italic and underline at the caret: the tags opened before it and not yet closed.</summary>
    Public Class HtmlFontAttributes
        Public ReadOnly Bold, Italic, Underline As Boolean

        Friend Sub New(ByVal before As String)
            Bold = IsOpen(before, "b|strong")
            Italic = IsOpen(before, "i|em")
            Underline = IsOpen(before, "u")
        End Sub

        Private Shared Function IsOpen(ByVal html As String, ByVal tags As String) As Boolean
            Return Regex.Matches(html, "<(" & tags & ")(\s[^>]*)?>", RegexOptions.IgnoreCase).Count > Regex.Matches(html, "</(" & tags & ")\s*>", RegexOptions.IgnoreCase).Count
        End Function
    End Class

    ''' <summary>
    ''' The body's HTML in a text box. Commands that format put their tags around the selection
    ''' (nothing selected, nothing changes); commands that insert put their HTML in place of it.
    ''' The stand-in has no toolbar of its own: ToolbarVisible and ToolbarDock are only kept.
    ''' </summary>
    Public Class HtmlEditorControl
        Inherits UserControl

        Private WithEvents Box As New RichTextBox With {.Dock = DockStyle.Fill, .DetectUrls = False, .AcceptsTab = True}
        Private ReadOnly mDocument As mshtml.DispHTMLDocument
        Private mBodyBackColor As Color = Color.Empty
        ''' <summary>Texts before each change (typing or a command) and after each undo, for EditUndo and EditRedo.</summary>
        Private ReadOnly UndoTexts As New Stack(Of String), RedoTexts As New Stack(Of String)
        Private LastText As String = ""
        Private Recording As Boolean = True

        Public Property ToolbarVisible() As Boolean = True
        Public Property ToolbarDock() As DockStyle = DockStyle.Top

        Public Sub New()
            Controls.Add(Box)
            mDocument = New mshtml.DispHTMLDocument(Me)
        End Sub

        ''' <summary>The document, for execCommand.</summary>
        Public ReadOnly Property document() As mshtml.DispHTMLDocument
            Get
                Return mDocument
            End Get
        End Property

        Public Property [ReadOnly]() As Boolean
            Get
                Return Box.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                Box.ReadOnly = value
            End Set
        End Property

        ''' <summary>The body's HTML. Given a whole document, only its body (and its bgcolor) is kept.</summary>
        Public Property InnerHtml() As String
            Get
                Return Box.Text
            End Get
            Set(ByVal value As String)
                Dim body As Match = Regex.Match(If(value, ""), "<body([^>]*)>(.*?)(</body|$)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If body.Success Then
                    Dim bg As Match = Regex.Match(body.Groups(1).Value, "bgcolor\s*=\s*[""']?([#\w]+)", RegexOptions.IgnoreCase)
                    BodyBackColor = If(bg.Success, ColorTranslator.FromHtml(bg.Groups(1).Value), Color.Empty)
                    value = body.Groups(2).Value
                End If
                SetText(value)
            End Set
        End Property

        ''' <summary>The body's text without tags; set, the text becomes the body (encoded).</summary>
        Public Property InnerText() As String
            Get
                Return WebUtility.HtmlDecode(Regex.Replace(Box.Text, "<[^>]*>", ""))
            End Get
            Set(ByVal value As String)
                SetText(WebUtility.HtmlEncode(value))
            End Set
        End Property

        ''' <summary>The whole document: html, head and the body with its background colour.</summary>
        Public ReadOnly Property DocumentHtml() As String
            Get
                Dim bg As String = If(BodyBackColor.IsEmpty, "", " bgcolor=""" & ColorTranslator.ToHtml(BodyBackColor) & """")
                Return "<html><head></head><body" & bg & ">" & Box.Text & "</body></html>"
            End Get
        End Property

        ''' <summary>Shown as the text box's background and written as the body's bgcolor.</summary>
        Public Property BodyBackColor() As Color
            Get
                Return mBodyBackColor
            End Get
            Set(ByVal value As Color)
                mBodyBackColor = value
                Box.BackColor = If(value.IsEmpty, SystemColors.Window, value)
            End Set
        End Property

        Public Function GetFontAttributes() As HtmlFontAttributes
            ' Only b, strong, i, em and u tags before the caret count here, so CSS that makes text
            ' bold or italic is not seen; the browser-hosted control reports the formatting as
            ' rendered.
            Return New HtmlFontAttributes(Box.Text.Substring(0, Box.SelectionStart))
        End Function

        ''' <summary>Puts the tags around the selection, or takes them off when the selection is exactly wrapped in them.</summary>
        Friend Sub Wrap(ByVal openTag As String, ByVal closeTag As String)
            If Box.SelectionLength = 0 OrElse Box.ReadOnly Then Exit Sub
            Dim sel As String = Box.SelectedText
            Dim start As Integer = Box.SelectionStart
            If sel.StartsWith(openTag, StringComparison.OrdinalIgnoreCase) AndAlso sel.EndsWith(closeTag, StringComparison.OrdinalIgnoreCase) AndAlso sel.Length >= openTag.Length + closeTag.Length Then
                Insert(sel.Substring(openTag.Length, sel.Length - openTag.Length - closeTag.Length))
            Else
                Insert(openTag & sel & closeTag)
            End If
            Box.Select(start, Box.SelectionStart - start)
        End Sub

        ''' <summary>Puts the HTML in place of the selection, as one step to undo.</summary>
        Private Sub Insert(ByVal html As String)
            If Box.ReadOnly Then Exit Sub
            Recording = False
            Box.SelectedText = html
            Recording = True
            Box_TextChanged(Box, EventArgs.Empty)
        End Sub

        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.TextChanged
            If Not Recording Then Exit Sub
            UndoTexts.Push(LastText)
            RedoTexts.Clear()
            LastText = Box.Text
        End Sub

        ''' <summary>A new document: its text, with nothing to undo.</summary>
        Private Sub SetText(ByVal text As String)
            Restore(text)
            UndoTexts.Clear()
            RedoTexts.Clear()
        End Sub

        Private Sub Restore(ByVal text As String)
            Dim caret As Integer = Box.SelectionStart
            Recording = False
            Box.Text = text
            Recording = True
            LastText = Box.Text
            Box.SelectionStart = Math.Min(caret, Box.TextLength)
        End Sub

        Public Sub FormatFontName(ByVal name As String)
            Wrap("<font face=""" & name & """>", "</font>")
        End Sub

        ''' <summary>Default leaves the size as it is.</summary>
        Public Sub FormatFontSize(ByVal size As HtmlFontSize)
            If size <> HtmlFontSize.Default Then Wrap("<font size=""" & CInt(size) & """>", "</font>")
        End Sub

        ''' <summary>Each selected line becomes an item of the list.</summary>
        Public Sub FormatList(ByVal listType As HtmlListType)
            If Box.SelectionLength = 0 Then Exit Sub
            Dim tag As String = If(listType = HtmlListType.Ordered, "ol", "ul")
            Insert("<" & tag & "><li>" & String.Join("</li>" & vbLf & "<li>", Box.SelectedText.Split(ControlChars.Lf)) & "</li></" & tag & ">")
        End Sub

        ''' <summary>Indents the selection.</summary>
        Public Sub FormatTabRight()
            Wrap("<blockquote>", "</blockquote>")
        End Sub

        ''' <summary>Takes off the indent of a selection selected with its blockquote tags.</summary>
        Public Sub FormatTabLeft()
            Dim sel As String = Box.SelectedText
            If sel.StartsWith("<blockquote>", StringComparison.OrdinalIgnoreCase) AndAlso sel.EndsWith("</blockquote>", StringComparison.OrdinalIgnoreCase) Then Wrap("<blockquote>", "</blockquote>")
        End Sub

        Public Sub JustifyLeft()
            Wrap("<div align=""left"">", "</div>")
        End Sub

        Public Sub JustifyCenter()
            Wrap("<div align=""center"">", "</div>")
        End Sub

        Public Sub JustifyRight()
            Wrap("<div align=""right"">", "</div>")
        End Sub

        Public Sub InsertLine()
            Insert("<hr>")
        End Sub

        Public Sub InsertHeading(ByVal heading As HtmlHeadingType)
            Wrap("<h" & CInt(heading) & ">", "</h" & CInt(heading) & ">")
        End Sub

        Public Sub InsertNormalBlock()
            Wrap("<p>", "</p>")
        End Sub

        Public Sub FormatFontAttributesPrompt()
            Using dlg As New FontDialog
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim f As Font = dlg.Font
                Wrap("<font face=""" & f.Name & """ style=""font-size:" & f.SizeInPoints & "pt"">" & If(f.Bold, "<b>", "") & If(f.Italic, "<i>", "") & If(f.Underline, "<u>", "") & If(f.Strikeout, "<s>", ""),
                     If(f.Strikeout, "</s>", "") & If(f.Underline, "</u>", "") & If(f.Italic, "</i>", "") & If(f.Bold, "</b>", "") & "</font>")
            End Using
        End Sub

        Public Sub FormatFontColorPrompt()
            Using dlg As New ColorDialog
                If dlg.ShowDialog() = DialogResult.OK Then Wrap("<font color=""" & ColorTranslator.ToHtml(dlg.Color) & """>", "</font>")
            End Using
        End Sub

        ''' <summary>The link goes around the selection, or shows its address when nothing is selected.</summary>
        Public Sub InsertLinkPrompt()
            Dim url As String = InputBox("Link address:", "Insert Link", "http://")
            If url = "" OrElse url = "http://" Then Exit Sub
            Dim sel As String = Box.SelectedText
            Insert("<a href=""" & url & """>" & If(sel = "", WebUtility.HtmlEncode(url), sel) & "</a>")
        End Sub

        Public Sub InsertImagePrompt()
            Dim src As String = InputBox("Image address (file or URL):", "Insert Image")
            If src <> "" Then Insert("<img src=""" & src & """>")
        End Sub

        Public Sub TableInsertPrompt()
            Dim rows As Integer = CInt(Val(InputBox("Rows:", "Insert Table", "2")))
            Dim cols As Integer = CInt(Val(InputBox("Columns:", "Insert Table", "2")))
            If rows < 1 OrElse cols < 1 Then Exit Sub
            Dim row As String = "<tr>" & String.Concat(Enumerable.Repeat("<td>&nbsp;</td>", cols)) & "</tr>" & vbLf
            Insert("<table border=""1"">" & vbLf & String.Concat(Enumerable.Repeat(row, rows)) & "</table>")
        End Sub

        Public Sub InsertHtmlPrompt()
            Dim html As String = InputBox("HTML to insert:", "Insert HTML")
            If html <> "" Then Insert(html)
        End Sub

        Public Sub InsertTextPrompt()
            Dim text As String = InputBox("Text to insert:", "Insert Text")
            If text <> "" Then Insert(WebUtility.HtmlEncode(text))
        End Sub

        ''' <summary>Selects the next match after the selection (from the top when none follows); a replacement given then takes its place.</summary>
        Public Sub FindReplacePrompt()
            Dim find As String = InputBox("Find what:", "Find and Replace", Box.SelectedText)
            If find = "" Then Exit Sub
            Dim at As Integer = Box.Text.IndexOf(find, Box.SelectionStart + Box.SelectionLength, StringComparison.OrdinalIgnoreCase)
            If at < 0 Then at = Box.Text.IndexOf(find, StringComparison.OrdinalIgnoreCase)
            If at < 0 Then
                MsgBox("""" & find & """ was not found.", MsgBoxStyle.Information, "Find and Replace")
                Exit Sub
            End If
            Box.Select(at, find.Length)
            Dim replacement As String = InputBox("Replace with (empty: only find):", "Find and Replace")
            If replacement <> "" Then Insert(replacement)
        End Sub

        Public Sub OpenFilePrompt()
            Using dlg As New OpenFileDialog With {.Filter = "HTML Files|*.htm;*.html|All Files|*.*"}
                If dlg.ShowDialog() = DialogResult.OK Then InnerHtml = File.ReadAllText(dlg.FileName)
            End Using
        End Sub

        Public Sub SaveFilePrompt()
            Using dlg As New SaveFileDialog With {.Filter = "HTML Files|*.htm;*.html|All Files|*.*", .DefaultExt = "htm"}
                If dlg.ShowDialog() = DialogResult.OK Then File.WriteAllText(dlg.FileName, DocumentHtml)
            End Using
        End Sub

        ''' <summary>Loads a new document: about:blank is an empty one; any other address or file is read.</summary>
        Public Sub NavigateToUrl(ByVal url As String)
            Dim html As String = "<body></body>"
            If url <> "about:blank" Then
                Using client As New WebClient
                    html = client.DownloadString(url)
                End Using
            End If
            BodyBackColor = Color.Empty
            InnerHtml = html
        End Sub

        ''' <summary>Prints the document's text, page after page.</summary>
        Public Sub DocumentPrint()
            ' Formatting is lost in print here, since only the text with its tags stripped is
            ' printed, while the browser-hosted control prints the page as rendered.
            Dim rest As String = InnerText
            Using doc As New PrintDocument, dlg As New PrintDialog With {.Document = doc}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim fitted, lines As Integer
                        Using format As New StringFormat(StringFormatFlags.LineLimit)
                            e.Graphics.MeasureString(rest, Font, e.MarginBounds.Size, format, fitted, lines)
                            e.Graphics.DrawString(rest.Substring(0, fitted), Font, Brushes.Black, e.MarginBounds, format)
                        End Using
                        rest = rest.Substring(fitted)
                        e.HasMorePages = rest.Length > 0
                    End Sub
                doc.Print()
            End Using
        End Sub

        Public Sub TextCut()
            Box.Cut()
        End Sub

        Public Sub TextCopy()
            Box.Copy()
        End Sub

        Public Sub TextPaste()
            ' Only plain text is pasted, into the HTML source as it stands, so any tags in it take
            ' effect as markup; the browser-hosted control pastes HTML clipboard content as
            ' formatted text.
            Box.Paste(DataFormats.GetFormat(DataFormats.Text))
        End Sub

        Public Sub TextSelectAll()
            Box.SelectAll()
        End Sub

        Public Sub TextClearSelect()
            Box.SelectionLength = 0
        End Sub

        Public Sub TextDelete()
            Insert("")
        End Sub

        Public Sub EditUndo()
            If UndoTexts.Count = 0 OrElse Box.ReadOnly Then Exit Sub
            RedoTexts.Push(Box.Text)
            Restore(UndoTexts.Pop())
        End Sub

        Public Sub EditRedo()
            If RedoTexts.Count = 0 OrElse Box.ReadOnly Then Exit Sub
            UndoTexts.Push(Box.Text)
            Restore(RedoTexts.Pop())
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub
    End Class

End Namespace
