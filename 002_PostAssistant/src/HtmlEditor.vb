''' <summary>
''' Partial class holding the behaviour of the panel. Every toolbar click or combo change is
''' forwarded to HtmlEditorControl1, which owns the document, the selection and all the prompts.
''' </summary>
Public Class HtmlEditor
    ''' <summary>
    ''' Reads and writes go through different members of the control. Reading returns DocumentHtml
    ''' and writing sets InnerHtml.
    ''' </summary>
    Public Property HTMLSource() As String
        Get
            Return HtmlEditorControl1.DocumentHtml
        End Get
        Set(ByVal value As String)
            HtmlEditorControl1.InnerHtml = value
        End Set
    End Property

    ''' <summary>
    ''' Prepares the editor when the panel first loads. On Error Resume Next lets each step run even
    ''' if an earlier one throws, for example before the document is ready.
    ''' </summary>
    Private Sub HtmlEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.Default)
        ' Hides the control's own toolbar, because the two toolbars and the combos of this panel
        ' replace it.
        HtmlEditorControl1.ToolbarVisible = False


        ' Changing SelectedIndex from its start value to 0 raises SelectedIndexChanged. The
        ' index-0 branches of the handlers below then also run once at load: the heading handler
        ' inserts a normal block and the size handler sets the default size again.
        cboHeadingSize.SelectedIndex = 0
        cboSize.SelectedIndex = 0
    End Sub

    Private Sub HtmlEditor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The two size and heading combos are plain controls, not bar items. This handler keeps
        ' them 26 below the panel's own top (their positions are within the panel) each time the
        ' panel is resized.
        On Error Resume Next
        cboSize.Top = 26
        cboHeadingSize.Top = 26
    End Sub

    ''' <summary>
    ''' Like most handlers here, any error from the control is ignored and the click simply has no
    ''' effect.
    ''' </summary>
    Private Sub tbOutdent_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbOutdent.ItemClick
        On Error Resume Next
        HtmlEditorControl1.FormatTabRight()
    End Sub
    Private Sub tbIndent_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbIndent.ItemClick
        On Error Resume Next
        HtmlEditorControl1.FormatTabLeft()
    End Sub

#Region "Justification"
    Private Sub tbUnorderedList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbUnorderedList.ItemClick
        On Error Resume Next
        HtmlEditorControl1.FormatList(Microsoft.ConsultingServices.HtmlEditor.HtmlListType.Unordered)
    End Sub
    Private Sub tbNumberedList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbNumberedList.ItemClick
        On Error Resume Next
        HtmlEditorControl1.FormatList(Microsoft.ConsultingServices.HtmlEditor.HtmlListType.Ordered)
    End Sub
    ''' <summary>
    ''' The three alignment buttons use the check style. Each handler clears the other two, so the
    ''' toolbar shows only the last chosen alignment. The designer starts with left pressed.
    ''' </summary>
    Private Sub tbLeftJust_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbLeftJust.ItemClick
        On Error Resume Next
        tbCenterJust.Down = False
        tbRightJust.Down = False
        HtmlEditorControl1.JustifyLeft()
    End Sub
    Private Sub tbCenterJust_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCenterJust.ItemClick
        On Error Resume Next
        tbLeftJust.Down = False
        tbRightJust.Down = False
        HtmlEditorControl1.JustifyCenter()
    End Sub
    Private Sub tbRightJust_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRightJust.ItemClick
        On Error Resume Next
        tbLeftJust.Down = False
        tbCenterJust.Down = False
        HtmlEditorControl1.JustifyRight()
    End Sub
#End Region

    ''' <summary>
    ''' No error handling here. An exception from the prompt goes up to the caller of the ItemClick
    ''' event.
    ''' </summary>
    Private Sub tbSelectfont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSelectfont.ItemClick
        HtmlEditorControl1.FormatFontAttributesPrompt()
    End Sub
    Private Sub tbShowFontColorDialog_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbShowFontColorDialog.ItemClick
        HtmlEditorControl1.FormatFontColorPrompt()
    End Sub
    ''' <summary>
    ''' Cancelling the colour dialog exits before the document is touched. Only an OK result sets
    ''' the body background.
    ''' </summary>
    Private Sub tbSetBackgroundColor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSetBackgroundColor.ItemClick
        On Error Resume Next
        If ColorDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        HtmlEditorControl1.BodyBackColor = ColorDialog1.Color
    End Sub
    ''' <summary>
    ''' Runs whenever the font edit's value changes, and applies it with CStr to the current
    ''' selection. The designer's initial value "Default Font" is passed through as a font name in
    ''' the same way.
    ''' </summary>
    Private Sub cboFontList_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFontList.EditValueChanged
        On Error Resume Next
        Dim s As String
        s = CStr(cboFontList.EditValue)
        HtmlEditorControl1.FormatFontName(s)
    End Sub
    Private Sub tbInsertLine_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbInsertLine.ItemClick
        HtmlEditorControl1.InsertLine()
    End Sub
    ''' <summary>
    ''' Unlike the neighbouring prompt handlers, this one catches failures and shows the exception
    ''' message in a message box.
    ''' </summary>
    Private Sub tbInsertLink_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbInsertLink.ItemClick
        Try
            HtmlEditorControl1.InsertLinkPrompt()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' The timer is enabled in the designer at 500 ms. Twice a second it copies the bold, italic
    ''' and underline state at the caret into the check buttons, so they follow caret moves and
    ''' typing. GetFontAttributes is called once per flag. Under On Error Resume Next, a failure for
    ''' one flag still lets the others update.
    ''' </summary>
    Private Sub tmrFontFormatChange_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFontFormatChange.Tick
        On Error Resume Next
        tbBoldFormat.Down = HtmlEditorControl1.GetFontAttributes().Bold
        tbFormatItalic.Down = HtmlEditorControl1.GetFontAttributes().Italic
        tbFormatUnderline.Down = HtmlEditorControl1.GetFontAttributes().Underline
    End Sub
    ''' <summary>
    ''' This handler and the ones that follow, up to tbAddTable, forward a single call to the
    ''' control with no error handling of their own.
    ''' </summary>
    Private Sub tbUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbUndo.ItemClick
        HtmlEditorControl1.EditUndo()
    End Sub
    Private Sub tbRedo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbRedo.ItemClick
        HtmlEditorControl1.EditRedo()
    End Sub
    Private Sub tbPrintDoc_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPrintDoc.ItemClick
        HtmlEditorControl1.DocumentPrint()
    End Sub
    Private Sub tbOpenDoc_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbOpenDoc.ItemClick
        HtmlEditorControl1.OpenFilePrompt()
    End Sub
    Private Sub tbSaveDoc_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSaveDoc.ItemClick
        HtmlEditorControl1.SaveFilePrompt()
    End Sub
    Private Sub tbCut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCut.ItemClick
        HtmlEditorControl1.TextCut()
    End Sub
    Private Sub tbCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbCopy.ItemClick
        HtmlEditorControl1.TextCopy()
    End Sub
    Private Sub tbPaste_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPaste.ItemClick
        HtmlEditorControl1.TextPaste()
    End Sub
    Private Sub tbSelectAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSelectAll.ItemClick
        HtmlEditorControl1.TextSelectAll()
    End Sub
    Private Sub tbUnselectAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbUnselectAll.ItemClick
        HtmlEditorControl1.TextClearSelect()
    End Sub
    Private Sub tbDeleteSelectedText_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbDeleteSelectedText.ItemClick
        HtmlEditorControl1.TextDelete()
    End Sub
    Private Sub tbInsertImage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbInsertImage.ItemClick
        HtmlEditorControl1.InsertImagePrompt()
    End Sub
    Private Sub tbFind_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFind.ItemClick
        HtmlEditorControl1.FindReplacePrompt()
    End Sub
    Private Sub tbAddTable_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbAddTable.ItemClick
        HtmlEditorControl1.TableInsertPrompt()
    End Sub
    ''' <summary>
    ''' Navigating to about:blank loads an empty page, which replaces the current document with a
    ''' blank one. Any failure is ignored.
    ''' </summary>
    Private Sub tbNewDoc_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbNewDoc.ItemClick
        On Error Resume Next
        HtmlEditorControl1.NavigateToUrl("about:blank")
    End Sub
    Private Sub tbInsertHtml_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbInsertHtml.ItemClick
        HtmlEditorControl1.InsertHtmlPrompt()
    End Sub
    Private Sub tbInsertText_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbInsertText.ItemClick
        HtmlEditorControl1.InsertTextPrompt()
    End Sub
    ''' <summary>
    ''' Runs the MSHTML Bold command on the current selection through the document's execCommand.
    ''' Focus then returns keyboard input to the editor after the toolbar click. The button's
    ''' pressed state is set by the timer tick rather than here, so it catches up within 500 ms.
    ''' </summary>
    Private Sub tbBoldFormat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbBoldFormat.ItemClick
        On Error Resume Next
        CType(HtmlEditorControl1.document, mshtml.DispHTMLDocument).execCommand("Bold", False, Nothing)
        HtmlEditorControl1.Focus()
    End Sub
    Private Sub tbFormatItalic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFormatItalic.ItemClick
        On Error Resume Next
        CType(HtmlEditorControl1.document, mshtml.DispHTMLDocument).execCommand("Italic", False, Nothing)
        HtmlEditorControl1.Focus()
    End Sub
    Private Sub tbFormatUnderline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbFormatUnderline.ItemClick
        On Error Resume Next
        CType(HtmlEditorControl1.document, mshtml.DispHTMLDocument).execCommand("Underline", False, Nothing)
        HtmlEditorControl1.Focus()
    End Sub
    Private Sub cboSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSize.SelectedIndexChanged
        On Error Resume Next
        ' Index follows the order of the designer's item list. Index 0 is "Default Size", and
        ' indexes 1 to 7 map to "8 pt" through "36 pt" as xxSmall through xxLarge. For example,
        ' choosing "14 pt" gives index 4, which applies Medium. Any index with no case, such as
        ' -1, changes nothing.
        Select Case cboSize.SelectedIndex
            Case 0
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.Default)
            Case 1
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.xxSmall)
            Case 2
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.xSmall)
            Case 3
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.Small)
            Case 4
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.Medium)
            Case 5
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.Large)
            Case 6
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.xLarge)
            Case 7
                HtmlEditorControl1.FormatFontSize(Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.xxLarge)
        End Select
    End Sub
    Private Sub cboHeadingSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHeadingSize.SelectedIndexChanged
        On Error Resume Next
        ' Index follows the designer list "(None)", "Heading 1", and so on. For "(None)", index 0
        ' turns the block back into a normal block. Indexes 1 to 5 apply H1 to H5, so "Heading 3"
        ' at index 3 gives H3. An index with no case, such as -1, leaves the block unchanged.
        Select Case cboHeadingSize.SelectedIndex
            Case 0
                HtmlEditorControl1.InsertNormalBlock()
            Case 1
                HtmlEditorControl1.InsertHeading(Microsoft.ConsultingServices.HtmlEditor.HtmlHeadingType.H1)
            Case 2
                HtmlEditorControl1.InsertHeading(Microsoft.ConsultingServices.HtmlEditor.HtmlHeadingType.H2)
            Case 3
                HtmlEditorControl1.InsertHeading(Microsoft.ConsultingServices.HtmlEditor.HtmlHeadingType.H3)
            Case 4
                HtmlEditorControl1.InsertHeading(Microsoft.ConsultingServices.HtmlEditor.HtmlHeadingType.H4)
            Case 5
                HtmlEditorControl1.InsertHeading(Microsoft.ConsultingServices.HtmlEditor.HtmlHeadingType.H5)
        End Select
    End Sub
End Class
