<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextEditor
#Region "Windows Form Designer generated code "
	Inherits System.Windows.Forms.UserControl

    'TextEditor overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextEditor))
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbNew = New DevExpress.XtraBars.BarButtonItem
        Me.tbOpen = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.mnuSave = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSaveAs = New DevExpress.XtraBars.BarButtonItem
        Me.tbPrint = New DevExpress.XtraBars.BarSubItem
        Me.mnuCustomize = New DevExpress.XtraBars.BarButtonItem
        Me.mnuPrintPreview = New DevExpress.XtraBars.BarButtonItem
        Me.mnuPrint = New DevExpress.XtraBars.BarButtonItem
        Me.tbUndo = New DevExpress.XtraBars.BarButtonItem
        Me.tbRedo = New DevExpress.XtraBars.BarButtonItem
        Me.tbSelectFont = New DevExpress.XtraBars.BarButtonItem
        Me.tbSelectAll = New DevExpress.XtraBars.BarButtonItem
        Me.tbCut = New DevExpress.XtraBars.BarButtonItem
        Me.tbCopyText = New DevExpress.XtraBars.BarButtonItem
        Me.tbPaste = New DevExpress.XtraBars.BarButtonItem
        Me.tbDeleteText = New DevExpress.XtraBars.BarButtonItem
        Me.tbFindReplace = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem
        Me.tbSaveAs = New DevExpress.XtraBars.BarButtonItem
        Me.tbCopy = New DevExpress.XtraBars.BarButtonItem
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.txtTextMessage = New RichTextBoxPrintCtrl.RichTextBoxPrintCtrl
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.dlgFont = New System.Windows.Forms.FontDialog
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbNew, Me.tbOpen, Me.tbSave, Me.tbSaveAs, Me.BarSubItem1, Me.mnuSave, Me.mnuSaveAs, Me.tbPrint, Me.mnuCustomize, Me.mnuPrint, Me.tbSelectFont, Me.mnuPrintPreview, Me.tbFindReplace, Me.tbCut, Me.tbCopy, Me.tbPaste, Me.tbDeleteText, Me.tbCopyText, Me.tbSelectAll, Me.tbUndo, Me.tbRedo})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 24
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbNew), New DevExpress.XtraBars.LinkPersistInfo(Me.tbOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.tbUndo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbRedo), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSelectFont, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbSelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCut), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCopyText), New DevExpress.XtraBars.LinkPersistInfo(Me.tbPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.tbDeleteText), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.tbFindReplace, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.RotateWhenVertical = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbNew
        '
        Me.tbNew.Hint = "New Text Documet"
        Me.tbNew.Id = 2
        Me.tbNew.ImageIndex = 5
        Me.tbNew.Name = "tbNew"
        '
        'tbOpen
        '
        Me.tbOpen.Hint = "Open Text Document"
        Me.tbOpen.Id = 3
        Me.tbOpen.ImageIndex = 6
        Me.tbOpen.Name = "tbOpen"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Hint = "Save Text Document"
        Me.BarSubItem1.Id = 7
        Me.BarSubItem1.ImageIndex = 9
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSave), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSaveAs)})
        Me.BarSubItem1.Name = "BarSubItem1"
        Me.BarSubItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'mnuSave
        '
        Me.mnuSave.Caption = "Save"
        Me.mnuSave.Id = 8
        Me.mnuSave.Name = "mnuSave"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Caption = "Save As"
        Me.mnuSaveAs.Id = 9
        Me.mnuSaveAs.Name = "mnuSaveAs"
        '
        'tbPrint
        '
        Me.tbPrint.Hint = "Print Text Document"
        Me.tbPrint.Id = 10
        Me.tbPrint.ImageIndex = 8
        Me.tbPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuCustomize), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPrintPreview), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPrint)})
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'mnuCustomize
        '
        Me.mnuCustomize.Caption = "Page Setup"
        Me.mnuCustomize.Id = 11
        Me.mnuCustomize.Name = "mnuCustomize"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Caption = "Print Preview"
        Me.mnuPrintPreview.Id = 14
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        '
        'mnuPrint
        '
        Me.mnuPrint.Caption = "Print"
        Me.mnuPrint.Id = 12
        Me.mnuPrint.Name = "mnuPrint"
        '
        'tbUndo
        '
        Me.tbUndo.Hint = "Undo Last Operation"
        Me.tbUndo.Id = 22
        Me.tbUndo.ImageIndex = 10
        Me.tbUndo.Name = "tbUndo"
        '
        'tbRedo
        '
        Me.tbRedo.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tbRedo.Hint = "Redo Last Operation"
        Me.tbRedo.Id = 23
        Me.tbRedo.ImageIndex = 22
        Me.tbRedo.Name = "tbRedo"
        '
        'tbSelectFont
        '
        Me.tbSelectFont.Hint = "Select Font"
        Me.tbSelectFont.Id = 13
        Me.tbSelectFont.ImageIndex = 3
        Me.tbSelectFont.Name = "tbSelectFont"
        '
        'tbSelectAll
        '
        Me.tbSelectAll.Hint = "Select All Text"
        Me.tbSelectAll.Id = 21
        Me.tbSelectAll.ImageIndex = 37
        Me.tbSelectAll.Name = "tbSelectAll"
        Me.tbSelectAll.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbCut
        '
        Me.tbCut.Hint = "Cut Selected Text"
        Me.tbCut.Id = 16
        Me.tbCut.ImageIndex = 1
        Me.tbCut.Name = "tbCut"
        '
        'tbCopyText
        '
        Me.tbCopyText.Hint = "Copy Selected Text"
        Me.tbCopyText.Id = 20
        Me.tbCopyText.ImageIndex = 0
        Me.tbCopyText.Name = "tbCopyText"
        '
        'tbPaste
        '
        Me.tbPaste.Hint = "Paste Text"
        Me.tbPaste.Id = 18
        Me.tbPaste.ImageIndex = 7
        Me.tbPaste.Name = "tbPaste"
        '
        'tbDeleteText
        '
        Me.tbDeleteText.Hint = "Delete Selected Text"
        Me.tbDeleteText.Id = 19
        Me.tbDeleteText.ImageIndex = 12
        Me.tbDeleteText.Name = "tbDeleteText"
        '
        'tbFindReplace
        '
        Me.tbFindReplace.Caption = "find"
        Me.tbFindReplace.Id = 15
        Me.tbFindReplace.ImageIndex = 2
        Me.tbFindReplace.Name = "tbFindReplace"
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
        'tbSave
        '
        Me.tbSave.Caption = "save"
        Me.tbSave.Id = 4
        Me.tbSave.ImageIndex = 9
        Me.tbSave.Name = "tbSave"
        '
        'tbSaveAs
        '
        Me.tbSaveAs.Caption = "saveas"
        Me.tbSaveAs.Id = 5
        Me.tbSaveAs.Name = "tbSaveAs"
        '
        'tbCopy
        '
        Me.tbCopy.Caption = "copy"
        Me.tbCopy.Id = 17
        Me.tbCopy.ImageIndex = 0
        Me.tbCopy.Name = "tbCopy"
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(428, 194)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(100, 100)
        Me.PrintPreviewControl1.TabIndex = 7
        Me.PrintPreviewControl1.Visible = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'txtTextMessage
        '
        Me.txtTextMessage.BackColor = System.Drawing.Color.White
        Me.txtTextMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTextMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTextMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTextMessage.Location = New System.Drawing.Point(0, 50)
        Me.txtTextMessage.Name = "txtTextMessage"
        Me.txtTextMessage.Size = New System.Drawing.Size(595, 250)
        Me.txtTextMessage.TabIndex = 8
        Me.txtTextMessage.Text = ""
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Text Documents (*.txt) |*.txt|Rich Text Format(*.rtf)|*.rtf|All Documents(*.*)|*.*"
        Me.dlgOpen.FilterIndex = 2
        '
        'dlgSave
        '
        Me.dlgSave.FileName = "doc1"
        Me.dlgSave.Filter = "Text Documents (*.txt) |*.txt|Rich Text Format(*.rtf)|*.rtf|All Documents(*.*)|*." & _
            "*"
        Me.dlgSave.FilterIndex = 3
        '
        'TextEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtTextMessage)
        Me.Controls.Add(Me.PrintPreviewControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "TextEditor"
        Me.Size = New System.Drawing.Size(595, 322)
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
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
    Friend WithEvents tbSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuCustomize As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSelectFont As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuPrintPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtTextMessage As RichTextBoxPrintCtrl.RichTextBoxPrintCtrl
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents tbFindReplace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPaste As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDeleteText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCopyText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbUndo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbRedo As DevExpress.XtraBars.BarButtonItem
#End Region

End Class
