<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HtmlEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HtmlEditor))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.cboFontList = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.tbSelectfont = New DevExpress.XtraBars.BarButtonItem()
        Me.tbShowFontColorDialog = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSetBackgroundColor = New DevExpress.XtraBars.BarButtonItem()
        Me.tbBoldFormat = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFormatItalic = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFormatUnderline = New DevExpress.XtraBars.BarButtonItem()
        Me.tbLeftJust = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCenterJust = New DevExpress.XtraBars.BarButtonItem()
        Me.tbRightJust = New DevExpress.XtraBars.BarButtonItem()
        Me.tbOutdent = New DevExpress.XtraBars.BarButtonItem()
        Me.tbIndent = New DevExpress.XtraBars.BarButtonItem()
        Me.tbUnorderedList = New DevExpress.XtraBars.BarButtonItem()
        Me.tbNumberedList = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.tbNew = New DevExpress.XtraBars.BarButtonItem()
        Me.tbOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.tbFontColor = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.tbSetFontColor = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertHorizontalRule = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertImge = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertHyperLink = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertTable = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BarManager2 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.tbNewDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.tbOpenDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSaveDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrintDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSelectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbUnselectAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCut = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPaste = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDeleteSelectedText = New DevExpress.XtraBars.BarButtonItem()
        Me.tbUndo = New DevExpress.XtraBars.BarButtonItem()
        Me.tbRedo = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertLine = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertLink = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertImage = New DevExpress.XtraBars.BarButtonItem()
        Me.tbAddTable = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertHtml = New DevExpress.XtraBars.BarButtonItem()
        Me.tbInsertText = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFind = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.HtmlEditorControl1 = New Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.tmrFontFormatChange = New System.Windows.Forms.Timer(Me.components)
        Me.cboSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboHeadingSize = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboHeadingSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.imageCollection2
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbNew, Me.tbOpen, Me.tbSave, Me.BarStaticItem1, Me.BarButtonItem4, Me.BarStaticItem2, Me.BarEditItem1, Me.tbFontColor, Me.BarEditItem2, Me.tbIndent, Me.tbOutdent, Me.tbUnorderedList, Me.tbNumberedList, Me.tbSetFontColor, Me.tbSetBackgroundColor, Me.tbInsertHorizontalRule, Me.tbInsertImge, Me.tbInsertHyperLink, Me.tbInsertTable, Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.tbLeftJust, Me.tbCenterJust, Me.tbRightJust, Me.tbSelectfont, Me.tbShowFontColorDialog, Me.BarStaticItem3, Me.cboFontList, Me.BarStaticItem4, Me.BarStaticItem5, Me.BarStaticItem6, Me.tbBoldFormat, Me.tbFormatItalic, Me.tbFormatUnderline})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 51
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1, Me.RepositoryItemColorEdit1, Me.RepositoryItemRadioGroup2, Me.RepositoryItemFontEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.cboFontList, "", False, True, True, 125), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem5, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem6, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSelectfont, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbShowFontColorDialog), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSetBackgroundColor), New DevExpress.XtraBars.LinkPersistInfo(Me.tbBoldFormat, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFormatItalic), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFormatUnderline), New DevExpress.XtraBars.LinkPersistInfo(Me.tbLeftJust, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCenterJust), New DevExpress.XtraBars.LinkPersistInfo(Me.tbRightJust), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.tbOutdent, "outdent", True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbIndent), New DevExpress.XtraBars.LinkPersistInfo(Me.tbUnorderedList), New DevExpress.XtraBars.LinkPersistInfo(Me.tbNumberedList)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'cboFontList
        '
        Me.cboFontList.Caption = "default"
        Me.cboFontList.Edit = Me.RepositoryItemFontEdit1
        Me.cboFontList.EditValue = "Default Font"
        Me.cboFontList.Id = 44
        Me.cboFontList.Name = "cboFontList"
        Me.cboFontList.Width = 125
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem5.Caption = "                             "
        Me.BarStaticItem5.Enabled = False
        Me.BarStaticItem5.Id = 46
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem6.Caption = "                       "
        Me.BarStaticItem6.Id = 47
        Me.BarStaticItem6.Name = "BarStaticItem6"
        Me.BarStaticItem6.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'tbSelectfont
        '
        Me.tbSelectfont.Hint = "Select Font"
        Me.tbSelectfont.Id = 41
        Me.tbSelectfont.ImageIndex = 3
        Me.tbSelectfont.Name = "tbSelectfont"
        '
        'tbShowFontColorDialog
        '
        Me.tbShowFontColorDialog.Hint = "Select Font Color"
        Me.tbShowFontColorDialog.Id = 42
        Me.tbShowFontColorDialog.ImageIndex = 13
        Me.tbShowFontColorDialog.Name = "tbShowFontColorDialog"
        '
        'tbSetBackgroundColor
        '
        Me.tbSetBackgroundColor.Hint = "Change Background Color"
        Me.tbSetBackgroundColor.Id = 20
        Me.tbSetBackgroundColor.ImageIndex = 25
        Me.tbSetBackgroundColor.Name = "tbSetBackgroundColor"
        ToolTipItem1.Text = "Change Background Color"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.tbSetBackgroundColor.SuperTip = SuperToolTip1
        '
        'tbBoldFormat
        '
        Me.tbBoldFormat.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbBoldFormat.Id = 48
        Me.tbBoldFormat.ImageIndex = 14
        Me.tbBoldFormat.Name = "tbBoldFormat"
        '
        'tbFormatItalic
        '
        Me.tbFormatItalic.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbFormatItalic.Id = 49
        Me.tbFormatItalic.ImageIndex = 15
        Me.tbFormatItalic.Name = "tbFormatItalic"
        '
        'tbFormatUnderline
        '
        Me.tbFormatUnderline.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbFormatUnderline.Id = 50
        Me.tbFormatUnderline.ImageIndex = 16
        Me.tbFormatUnderline.Name = "tbFormatUnderline"
        '
        'tbLeftJust
        '
        Me.tbLeftJust.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbLeftJust.Caption = "left"
        Me.tbLeftJust.Down = True
        Me.tbLeftJust.Id = 33
        Me.tbLeftJust.ImageIndex = 17
        Me.tbLeftJust.Name = "tbLeftJust"
        '
        'tbCenterJust
        '
        Me.tbCenterJust.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbCenterJust.Caption = "center"
        Me.tbCenterJust.Id = 34
        Me.tbCenterJust.ImageIndex = 18
        Me.tbCenterJust.Name = "tbCenterJust"
        '
        'tbRightJust
        '
        Me.tbRightJust.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbRightJust.Caption = "right"
        Me.tbRightJust.Id = 35
        Me.tbRightJust.ImageIndex = 19
        Me.tbRightJust.Name = "tbRightJust"
        '
        'tbOutdent
        '
        Me.tbOutdent.Caption = "outdent"
        Me.tbOutdent.Description = "Decreast Indent"
        Me.tbOutdent.Id = 16
        Me.tbOutdent.ImageIndex = 35
        Me.tbOutdent.Name = "tbOutdent"
        ToolTipItem2.Text = "Increase Indent"
        SuperToolTip5.Items.Add(ToolTipItem2)
        Me.tbOutdent.SuperTip = SuperToolTip5
        '
        'tbIndent
        '
        Me.tbIndent.Caption = "Indent"
        Me.tbIndent.Description = "Increase Indent"
        Me.tbIndent.Id = 15
        Me.tbIndent.ImageIndex = 34
        Me.tbIndent.Name = "tbIndent"
        Me.tbIndent.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipItem3.Text = "Decrease Indent"
        SuperToolTip2.Items.Add(ToolTipItem3)
        Me.tbIndent.SuperTip = SuperToolTip2
        '
        'tbUnorderedList
        '
        Me.tbUnorderedList.Description = "Unordered List"
        Me.tbUnorderedList.Id = 17
        Me.tbUnorderedList.ImageIndex = 33
        Me.tbUnorderedList.Name = "tbUnorderedList"
        ToolTipItem4.Text = "Unordered List"
        SuperToolTip3.Items.Add(ToolTipItem4)
        Me.tbUnorderedList.SuperTip = SuperToolTip3
        '
        'tbNumberedList
        '
        Me.tbNumberedList.Caption = "bulett list"
        Me.tbNumberedList.Description = "Ordered List"
        Me.tbNumberedList.Id = 18
        Me.tbNumberedList.ImageIndex = 36
        Me.tbNumberedList.Name = "tbNumberedList"
        ToolTipItem5.Text = "Ordered List"
        SuperToolTip4.Items.Add(ToolTipItem5)
        Me.tbNumberedList.SuperTip = SuperToolTip4
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        Me.Bar2.Visible = False
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        Me.Bar3.Visible = False
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'tbNew
        '
        Me.tbNew.Caption = "New"
        Me.tbNew.Id = 0
        Me.tbNew.ImageIndex = 5
        Me.tbNew.Name = "tbNew"
        Me.tbNew.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipItem6.Text = "New Html Document"
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.tbNew.SuperTip = SuperToolTip6
        '
        'tbOpen
        '
        Me.tbOpen.Caption = "Open"
        Me.tbOpen.Id = 1
        Me.tbOpen.ImageIndex = 6
        Me.tbOpen.Name = "tbOpen"
        ToolTipItem7.Text = "Open Html Document"
        SuperToolTip7.Items.Add(ToolTipItem7)
        Me.tbOpen.SuperTip = SuperToolTip7
        '
        'tbSave
        '
        Me.tbSave.Caption = "Save"
        Me.tbSave.Id = 2
        Me.tbSave.ImageIndex = 9
        Me.tbSave.Name = "tbSave"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Font fontfontdddddddf"
        Me.BarStaticItem1.Id = 3
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Bold"
        Me.BarButtonItem4.Id = 4
        Me.BarButtonItem4.ImageIndex = 15
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem2.Caption = "                                        "
        Me.BarStaticItem2.Id = 6
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "Left Just"
        Me.BarEditItem1.Edit = Me.RepositoryItemRadioGroup1
        Me.BarEditItem1.Id = 9
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'tbFontColor
        '
        Me.tbFontColor.Caption = "Color"
        Me.tbFontColor.Edit = Me.RepositoryItemColorEdit1
        Me.tbFontColor.Id = 10
        Me.tbFontColor.Name = "tbFontColor"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.RepositoryItemRadioGroup2
        Me.BarEditItem2.Id = 11
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'tbSetFontColor
        '
        Me.tbSetFontColor.Caption = "font color"
        Me.tbSetFontColor.Description = "Font Color"
        Me.tbSetFontColor.Id = 19
        Me.tbSetFontColor.ImageIndex = 4
        Me.tbSetFontColor.Name = "tbSetFontColor"
        ToolTipItem8.Text = "Font Color"
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.tbSetFontColor.SuperTip = SuperToolTip8
        '
        'tbInsertHorizontalRule
        '
        Me.tbInsertHorizontalRule.Border = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.tbInsertHorizontalRule.Caption = "insert rule"
        Me.tbInsertHorizontalRule.Description = "Insert Horizontal Rule"
        Me.tbInsertHorizontalRule.Id = 21
        Me.tbInsertHorizontalRule.ImageIndex = 32
        Me.tbInsertHorizontalRule.Name = "tbInsertHorizontalRule"
        ToolTipItem9.Text = "Insert Horizontal Rule"
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.tbInsertHorizontalRule.SuperTip = SuperToolTip9
        '
        'tbInsertImge
        '
        Me.tbInsertImge.Caption = "insert image"
        Me.tbInsertImge.Description = "Insert Image"
        Me.tbInsertImge.Id = 22
        Me.tbInsertImge.ImageIndex = 32
        Me.tbInsertImge.Name = "tbInsertImge"
        ToolTipItem10.Text = "Insert Image"
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.tbInsertImge.SuperTip = SuperToolTip10
        '
        'tbInsertHyperLink
        '
        Me.tbInsertHyperLink.Caption = "insert link"
        Me.tbInsertHyperLink.Description = "Insert a Hyperlink"
        Me.tbInsertHyperLink.Id = 23
        Me.tbInsertHyperLink.ImageIndex = 30
        Me.tbInsertHyperLink.Name = "tbInsertHyperLink"
        ToolTipItem11.Text = "Insert a Hyperlink"
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.tbInsertHyperLink.SuperTip = SuperToolTip11
        '
        'tbInsertTable
        '
        Me.tbInsertTable.Caption = "insert table"
        Me.tbInsertTable.Id = 25
        Me.tbInsertTable.ImageIndex = 27
        Me.tbInsertTable.Name = "tbInsertTable"
        ToolTipItem12.Text = "Insert a Table"
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.tbInsertTable.SuperTip = SuperToolTip12
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Insert"
        Me.BarSubItem1.Id = 26
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "add cell"
        Me.BarButtonItem1.Id = 27
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "check"
        Me.BarButtonItem2.Id = 28
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 29
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem3.Caption = "font size"
        Me.BarStaticItem3.Id = 43
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem4.Caption = "             "
        Me.BarStaticItem4.Id = 45
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarManager2
        '
        Me.BarManager2.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar4, Me.Bar5, Me.Bar6})
        Me.BarManager2.DockControls.Add(Me.BarDockControl1)
        Me.BarManager2.DockControls.Add(Me.BarDockControl2)
        Me.BarManager2.DockControls.Add(Me.BarDockControl3)
        Me.BarManager2.DockControls.Add(Me.BarDockControl4)
        Me.BarManager2.Form = Me
        Me.BarManager2.Images = Me.imageCollection2
        Me.BarManager2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbCut, Me.tbCopy, Me.tbPaste, Me.tbPrintDoc, Me.tbUndo, Me.tbRedo, Me.tbFind, Me.tbNewDoc, Me.tbOpenDoc, Me.tbSaveDoc, Me.tbInsertImage, Me.tbInsertLine, Me.BarButtonItem16, Me.tbInsertLink, Me.tbAddTable, Me.tbSelectAll, Me.tbUnselectAll, Me.tbDeleteSelectedText, Me.tbInsertText, Me.tbInsertHtml})
        Me.BarManager2.MainMenu = Me.Bar5
        Me.BarManager2.MaxItemId = 21
        Me.BarManager2.StatusBar = Me.Bar6
        '
        'Bar4
        '
        Me.Bar4.BarName = "Tools"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 1
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbNewDoc), New DevExpress.XtraBars.LinkPersistInfo(Me.tbOpenDoc), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSaveDoc), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPrintDoc), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbUnselectAll), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCut), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDeleteSelectedText), New DevExpress.XtraBars.LinkPersistInfo(Me.tbUndo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbRedo), New DevExpress.XtraBars.LinkPersistInfo(Me.tbInsertLine, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbInsertLink), New DevExpress.XtraBars.LinkPersistInfo(Me.tbInsertImage), New DevExpress.XtraBars.LinkPersistInfo(Me.tbAddTable), New DevExpress.XtraBars.LinkPersistInfo(Me.tbInsertHtml, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbInsertText), New DevExpress.XtraBars.LinkPersistInfo(Me.tbFind, True)})
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "Tools"
        '
        'tbNewDoc
        '
        Me.tbNewDoc.Caption = "new"
        Me.tbNewDoc.Id = 7
        Me.tbNewDoc.ImageIndex = 5
        Me.tbNewDoc.Name = "tbNewDoc"
        '
        'tbOpenDoc
        '
        Me.tbOpenDoc.Caption = "open"
        Me.tbOpenDoc.Id = 8
        Me.tbOpenDoc.ImageIndex = 6
        Me.tbOpenDoc.Name = "tbOpenDoc"
        '
        'tbSaveDoc
        '
        Me.tbSaveDoc.Caption = "save"
        Me.tbSaveDoc.Id = 9
        Me.tbSaveDoc.ImageIndex = 9
        Me.tbSaveDoc.Name = "tbSaveDoc"
        '
        'tbPrintDoc
        '
        Me.tbPrintDoc.Caption = "print"
        Me.tbPrintDoc.Id = 3
        Me.tbPrintDoc.ImageIndex = 8
        Me.tbPrintDoc.Name = "tbPrintDoc"
        '
        'tbSelectAll
        '
        Me.tbSelectAll.Hint = "Select All"
        Me.tbSelectAll.Id = 16
        Me.tbSelectAll.ImageIndex = 39
        Me.tbSelectAll.Name = "tbSelectAll"
        '
        'tbUnselectAll
        '
        Me.tbUnselectAll.Hint = "Unselect Everything"
        Me.tbUnselectAll.Id = 17
        Me.tbUnselectAll.ImageIndex = 40
        Me.tbUnselectAll.Name = "tbUnselectAll"
        '
        'tbCut
        '
        Me.tbCut.Hint = "Cut Selected Text"
        Me.tbCut.Id = 0
        Me.tbCut.ImageIndex = 1
        Me.tbCut.Name = "tbCut"
        '
        'tbCopy
        '
        Me.tbCopy.Hint = "Copy Selected Text"
        Me.tbCopy.Id = 1
        Me.tbCopy.ImageIndex = 0
        Me.tbCopy.Name = "tbCopy"
        '
        'tbPaste
        '
        Me.tbPaste.Hint = "Paste From Clipboard"
        Me.tbPaste.Id = 2
        Me.tbPaste.ImageIndex = 7
        Me.tbPaste.Name = "tbPaste"
        '
        'tbDeleteSelectedText
        '
        Me.tbDeleteSelectedText.Hint = "Delete Selected Text"
        Me.tbDeleteSelectedText.Id = 18
        Me.tbDeleteSelectedText.ImageIndex = 12
        Me.tbDeleteSelectedText.Name = "tbDeleteSelectedText"
        '
        'tbUndo
        '
        Me.tbUndo.Hint = "Undo Last Action"
        Me.tbUndo.Id = 4
        Me.tbUndo.ImageIndex = 10
        Me.tbUndo.Name = "tbUndo"
        '
        'tbRedo
        '
        Me.tbRedo.Hint = "Redo Last Action"
        Me.tbRedo.Id = 5
        Me.tbRedo.ImageIndex = 22
        Me.tbRedo.Name = "tbRedo"
        '
        'tbInsertLine
        '
        Me.tbInsertLine.Hint = "Insert Horizontal Line"
        Me.tbInsertLine.Id = 11
        Me.tbInsertLine.ImageIndex = 44
        Me.tbInsertLine.Name = "tbInsertLine"
        '
        'tbInsertLink
        '
        Me.tbInsertLink.Hint = "Insert / Edit Hyperlink"
        Me.tbInsertLink.Id = 13
        Me.tbInsertLink.ImageIndex = 43
        Me.tbInsertLink.Name = "tbInsertLink"
        '
        'tbInsertImage
        '
        Me.tbInsertImage.Caption = "image"
        Me.tbInsertImage.Hint = "Insert Image"
        Me.tbInsertImage.Id = 10
        Me.tbInsertImage.ImageIndex = 37
        Me.tbInsertImage.Name = "tbInsertImage"
        '
        'tbAddTable
        '
        Me.tbAddTable.Hint = "Insert / Edit Table"
        Me.tbAddTable.Id = 14
        Me.tbAddTable.ImageIndex = 27
        Me.tbAddTable.Name = "tbAddTable"
        '
        'tbInsertHtml
        '
        Me.tbInsertHtml.Hint = "Insert Html Into Document"
        Me.tbInsertHtml.Id = 20
        Me.tbInsertHtml.ImageIndex = 41
        Me.tbInsertHtml.Name = "tbInsertHtml"
        '
        'tbInsertText
        '
        Me.tbInsertText.Hint = "Insert Text Into Document"
        Me.tbInsertText.Id = 19
        Me.tbInsertText.ImageIndex = 42
        Me.tbInsertText.Name = "tbInsertText"
        '
        'tbFind
        '
        Me.tbFind.Hint = "Find and Replace"
        Me.tbFind.Id = 6
        Me.tbFind.ImageIndex = 2
        Me.tbFind.Name = "tbFind"
        '
        'Bar5
        '
        Me.Bar5.BarName = "Main menu"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar5.OptionsBar.MultiLine = True
        Me.Bar5.OptionsBar.UseWholeRow = True
        Me.Bar5.Text = "Main menu"
        Me.Bar5.Visible = False
        '
        'Bar6
        '
        Me.Bar6.BarName = "Status bar"
        Me.Bar6.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar6.DockCol = 0
        Me.Bar6.DockRow = 0
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar6.OptionsBar.AllowQuickCustomization = False
        Me.Bar6.OptionsBar.DrawDragBorder = False
        Me.Bar6.OptionsBar.UseWholeRow = True
        Me.Bar6.Text = "Status bar"
        Me.Bar6.Visible = False
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "insert table"
        Me.BarButtonItem16.Id = 12
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'HtmlEditorControl1
        '
        Me.HtmlEditorControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HtmlEditorControl1.InnerText = Nothing
        Me.HtmlEditorControl1.Location = New System.Drawing.Point(0, 100)
        Me.HtmlEditorControl1.Name = "HtmlEditorControl1"
        Me.HtmlEditorControl1.Size = New System.Drawing.Size(806, 277)
        Me.HtmlEditorControl1.TabIndex = 37
        '
        'tmrFontFormatChange
        '
        Me.tmrFontFormatChange.Enabled = True
        Me.tmrFontFormatChange.Interval = 500
        '
        'cboSize
        '
        Me.cboSize.Location = New System.Drawing.Point(150, 80)
        Me.cboSize.Name = "cboSize"
        Me.cboSize.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cboSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSize.Properties.Items.AddRange(New Object() {"Default Size", "8 pt", "10 pt", "12 pt", "14 pt", "18 pt", "24 pt", "36 pt"})
        Me.cboSize.Size = New System.Drawing.Size(95, 22)
        Me.cboSize.TabIndex = 180
        '
        'cboHeadingSize
        '
        Me.cboHeadingSize.Location = New System.Drawing.Point(251, 80)
        Me.cboHeadingSize.Name = "cboHeadingSize"
        Me.cboHeadingSize.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.cboHeadingSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHeadingSize.Properties.Items.AddRange(New Object() {"(None)", "Heading 1", "Heading 2", "Heading 3", "Heading 4", "Heading 5", "Heading 6"})
        Me.cboHeadingSize.Size = New System.Drawing.Size(80, 22)
        Me.cboHeadingSize.TabIndex = 181
        '
        'HtmlEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cboHeadingSize)
        Me.Controls.Add(Me.cboSize)
        Me.Controls.Add(Me.HtmlEditorControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Name = "HtmlEditor"
        Me.Size = New System.Drawing.Size(806, 421)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboHeadingSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tbNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbFontColor As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents tbIndent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbOutdent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbUnorderedList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbNumberedList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSetFontColor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSetBackgroundColor As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertHorizontalRule As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertImge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertHyperLink As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertTable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbLeftJust As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCenterJust As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbRightJust As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager2 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar5 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar6 As DevExpress.XtraBars.Bar
    Friend WithEvents tbCut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPaste As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrintDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbUndo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbRedo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFind As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents HtmlEditorControl1 As Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl
    Friend WithEvents tbSelectfont As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbShowFontColorDialog As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbNewDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbOpenDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSaveDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertLink As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbAddTable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboFontList As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tmrFontFormatChange As System.Windows.Forms.Timer
    Friend WithEvents tbSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbUnselectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDeleteSelectedText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbInsertHtml As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbBoldFormat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFormatItalic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFormatUnderline As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboHeadingSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSize As DevExpress.XtraEditors.ComboBoxEdit

End Class
