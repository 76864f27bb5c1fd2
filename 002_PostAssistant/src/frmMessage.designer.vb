<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
                Me.components = New System.ComponentModel.Container
                Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessage))
                Me.toolbarImageList = New System.Windows.Forms.ImageList(Me.components)
                Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
                Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
                Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
                Me.Bar1 = New DevExpress.XtraBars.Bar
                Me.tbSaveMessage = New DevExpress.XtraBars.BarButtonItem
                Me.tbCancel = New DevExpress.XtraBars.BarButtonItem
                Me.tbHelp = New DevExpress.XtraBars.BarButtonItem
                Me.Bar2 = New DevExpress.XtraBars.Bar
                Me.Bar3 = New DevExpress.XtraBars.Bar
                Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
                Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
                Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
                Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
                Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
                Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem
                Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
                Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
                Me.Panel1 = New System.Windows.Forms.Panel
                Me.Panel5 = New System.Windows.Forms.Panel
                Me.txtOptionalNNTPHeaders = New System.Windows.Forms.TextBox
                Me.Panel7 = New System.Windows.Forms.Panel
                Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
                Me.Panel3 = New System.Windows.Forms.Panel
                Me.Label9 = New System.Windows.Forms.Label
                Me.Label8 = New System.Windows.Forms.Label
                Me.Panel4 = New System.Windows.Forms.Panel
                Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
                Me.cmdEditSendersList = New DevExpress.XtraEditors.SimpleButton
                Me.chkUseCustomSendersList = New System.Windows.Forms.CheckBox
                Me.Panel2 = New System.Windows.Forms.Panel
                Me.Label11 = New System.Windows.Forms.Label
                Me.Label10 = New System.Windows.Forms.Label
                Me.Label5 = New System.Windows.Forms.Label
                Me.nudPostNumber = New System.Windows.Forms.NumericUpDown
                Me.Label4 = New System.Windows.Forms.Label
                Me.optBothHtmAndTextFormat = New System.Windows.Forms.RadioButton
                Me.optHtmlFormat = New System.Windows.Forms.RadioButton
                Me.Label3 = New System.Windows.Forms.Label
                Me.optTextFormat = New System.Windows.Forms.RadioButton
                Me.Panel6 = New System.Windows.Forms.Panel
                Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
                Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
                Me.Attachments1 = New Post_Assistant.Attachments
                Me.tabMessageSettings = New DevExpress.XtraTab.XtraTabControl
                Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
                Me.cboProjectName = New DevExpress.XtraEditors.ComboBoxEdit
                Me.Label12 = New System.Windows.Forms.Label
                Me.txtMessageName = New System.Windows.Forms.TextBox
                Me.Label13 = New System.Windows.Forms.Label
                Me.cboSubjectList = New DevExpress.XtraEditors.ComboBoxEdit
                Me.cmdEditSubjectList = New DevExpress.XtraEditors.SimpleButton
                Me.cmdBrowseForSigFile = New DevExpress.XtraEditors.SimpleButton
                Me.Label1 = New System.Windows.Forms.Label
                Me.txtSignatureFile = New System.Windows.Forms.TextBox
                Me.tabMessage = New DevExpress.XtraTab.XtraTabControl
                Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
                Me.TextEditor1 = New Post_Assistant.TextEditor
                Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
                Me.HtmlEditor1 = New Post_Assistant.HtmlEditor
                Me.Label6 = New System.Windows.Forms.Label
                Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
                Me.NewsGroups1 = New Post_Assistant.NewsGroups
                Me.bar4 = New DevExpress.XtraBars.Bar
                CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
                Me.XtraTabPage4.SuspendLayout()
                Me.Panel1.SuspendLayout()
                Me.Panel5.SuspendLayout()
                Me.Panel7.SuspendLayout()
                Me.Panel3.SuspendLayout()
                Me.Panel4.SuspendLayout()
                Me.Panel2.SuspendLayout()
                CType(Me.nudPostNumber, System.ComponentModel.ISupportInitialize).BeginInit()
                Me.Panel6.SuspendLayout()
                Me.XtraTabPage3.SuspendLayout()
                CType(Me.tabMessageSettings, System.ComponentModel.ISupportInitialize).BeginInit()
                Me.tabMessageSettings.SuspendLayout()
                Me.XtraTabPage1.SuspendLayout()
                CType(Me.cboProjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.cboSubjectList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
                CType(Me.tabMessage, System.ComponentModel.ISupportInitialize).BeginInit()
                Me.tabMessage.SuspendLayout()
                Me.XtraTabPage5.SuspendLayout()
                Me.XtraTabPage6.SuspendLayout()
                Me.XtraTabPage2.SuspendLayout()
                Me.SuspendLayout()
                '
                'toolbarImageList
                '
                Me.toolbarImageList.ImageStream = CType(resources.GetObject("toolbarImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
                Me.toolbarImageList.TransparentColor = System.Drawing.Color.Silver
                Me.toolbarImageList.Images.SetKeyName(0, "")
                Me.toolbarImageList.Images.SetKeyName(1, "")
                Me.toolbarImageList.Images.SetKeyName(2, "")
                Me.toolbarImageList.Images.SetKeyName(3, "")
                Me.toolbarImageList.Images.SetKeyName(4, "")
                Me.toolbarImageList.Images.SetKeyName(5, "")
                Me.toolbarImageList.Images.SetKeyName(6, "")
                Me.toolbarImageList.Images.SetKeyName(7, "")
                Me.toolbarImageList.Images.SetKeyName(8, "")
                Me.toolbarImageList.Images.SetKeyName(9, "")
                Me.toolbarImageList.Images.SetKeyName(10, "")
                Me.toolbarImageList.Images.SetKeyName(11, "")
                Me.toolbarImageList.Images.SetKeyName(12, "")
                Me.toolbarImageList.Images.SetKeyName(13, "")
                Me.toolbarImageList.Images.SetKeyName(14, "")
                Me.toolbarImageList.Images.SetKeyName(15, "")
                Me.toolbarImageList.Images.SetKeyName(16, "")
                Me.toolbarImageList.Images.SetKeyName(17, "")
                Me.toolbarImageList.Images.SetKeyName(18, "")
                Me.toolbarImageList.Images.SetKeyName(19, "")
                Me.toolbarImageList.Images.SetKeyName(20, "")
                Me.toolbarImageList.Images.SetKeyName(21, "")
                Me.toolbarImageList.Images.SetKeyName(22, "")
                Me.toolbarImageList.Images.SetKeyName(23, "")
                Me.toolbarImageList.Images.SetKeyName(24, "")
                Me.toolbarImageList.Images.SetKeyName(25, "")
                Me.toolbarImageList.Images.SetKeyName(26, "")
                Me.toolbarImageList.Images.SetKeyName(27, "")
                Me.toolbarImageList.Images.SetKeyName(28, "")
                Me.toolbarImageList.Images.SetKeyName(29, "")
                Me.toolbarImageList.Images.SetKeyName(30, "")
                Me.toolbarImageList.Images.SetKeyName(31, "")
                Me.toolbarImageList.Images.SetKeyName(32, "")
                Me.toolbarImageList.Images.SetKeyName(33, "")
                Me.toolbarImageList.Images.SetKeyName(34, "")
                Me.toolbarImageList.Images.SetKeyName(35, "")
                Me.toolbarImageList.Images.SetKeyName(36, "")
                Me.toolbarImageList.Images.SetKeyName(37, "Undo.ico")
                Me.toolbarImageList.Images.SetKeyName(38, "Redo.ico")
                Me.toolbarImageList.Images.SetKeyName(39, "Cut.ico")
                Me.toolbarImageList.Images.SetKeyName(40, "32-installshield-027.ico")
                Me.toolbarImageList.Images.SetKeyName(41, "Printer.ico")
                Me.toolbarImageList.Images.SetKeyName(42, "paste.png")
                Me.toolbarImageList.Images.SetKeyName(43, "Search.ico")
                Me.toolbarImageList.Images.SetKeyName(44, "the-whole-net-work.ico")
                Me.toolbarImageList.Images.SetKeyName(45, "network_service.ico")
                Me.toolbarImageList.Images.SetKeyName(46, "open_folder.ico")
                Me.toolbarImageList.Images.SetKeyName(47, "default_document.ico")
                Me.toolbarImageList.Images.SetKeyName(48, "floppy_driver_5.ico")
                Me.toolbarImageList.Images.SetKeyName(49, "bitmap_image.ico")
                Me.toolbarImageList.Images.SetKeyName(50, "planet.png")
                Me.toolbarImageList.Images.SetKeyName(51, "table_selection_all.png")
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
                Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarLargeButtonItem1, Me.tbSaveMessage, Me.BarButtonItem1, Me.tbCancel, Me.tbHelp})
                Me.BarManager1.MainMenu = Me.Bar2
                Me.BarManager1.MaxItemId = 5
                Me.BarManager1.StatusBar = Me.Bar3
                '
                'Bar1
                '
                Me.Bar1.BarName = "Tools"
                Me.Bar1.DockCol = 0
                Me.Bar1.DockRow = 0
                Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
                Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbSaveMessage), New DevExpress.XtraBars.LinkPersistInfo(Me.tbCancel, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbHelp, True)})
                Me.Bar1.OptionsBar.UseWholeRow = True
                Me.Bar1.Text = "Tools"
                '
                'tbSaveMessage
                '
                Me.tbSaveMessage.ActAsDropDown = True
                Me.tbSaveMessage.Caption = "Save Message"
                Me.tbSaveMessage.Id = 1
                Me.tbSaveMessage.ImageIndex = 20
                Me.tbSaveMessage.Name = "tbSaveMessage"
                Me.tbSaveMessage.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
                '
                'tbCancel
                '
                Me.tbCancel.Caption = "Cancel"
                Me.tbCancel.Id = 3
                Me.tbCancel.ImageIndex = 12
                Me.tbCancel.Name = "tbCancel"
                Me.tbCancel.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
                '
                'tbHelp
                '
                Me.tbHelp.Caption = "Help"
                Me.tbHelp.Id = 4
                Me.tbHelp.ImageIndex = 24
                Me.tbHelp.Name = "tbHelp"
                Me.tbHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
                '
                'Bar2
                '
                Me.Bar2.BarName = "Main menu"
                Me.Bar2.DockCol = 0
                Me.Bar2.DockRow = 1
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
                'BarLargeButtonItem1
                '
                Me.BarLargeButtonItem1.Caption = "styff"
                Me.BarLargeButtonItem1.Id = 0
                Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
                '
                'BarButtonItem1
                '
                Me.BarButtonItem1.Caption = "Load Settings"
                Me.BarButtonItem1.Id = 2
                Me.BarButtonItem1.ImageIndex = 6
                Me.BarButtonItem1.Name = "BarButtonItem1"
                Me.BarButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
                '
                'XtraTabPage4
                '
                Me.XtraTabPage4.Appearance.PageClient.BackColor = System.Drawing.SystemColors.Control
                Me.XtraTabPage4.Appearance.PageClient.Options.UseBackColor = True
                Me.XtraTabPage4.Controls.Add(Me.Panel1)
                Me.XtraTabPage4.Controls.Add(Me.Panel6)
                Me.XtraTabPage4.Name = "XtraTabPage4"
                Me.XtraTabPage4.Size = New System.Drawing.Size(829, 475)
                Me.XtraTabPage4.Text = "Advanced"
                '
                'Panel1
                '
                Me.Panel1.BackColor = System.Drawing.Color.Transparent
                Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
                Me.Panel1.Controls.Add(Me.Panel5)
                Me.Panel1.Controls.Add(Me.Panel3)
                Me.Panel1.Controls.Add(Me.Panel2)
                Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.Panel1.Location = New System.Drawing.Point(0, 21)
                Me.Panel1.Name = "Panel1"
                Me.Panel1.Size = New System.Drawing.Size(829, 454)
                Me.Panel1.TabIndex = 174
                '
                'Panel5
                '
                Me.Panel5.BackColor = System.Drawing.Color.Transparent
                Me.Panel5.Controls.Add(Me.txtOptionalNNTPHeaders)
                Me.Panel5.Controls.Add(Me.Panel7)
                Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
                Me.Panel5.Location = New System.Drawing.Point(0, 293)
                Me.Panel5.Name = "Panel5"
                Me.Panel5.Size = New System.Drawing.Size(829, 156)
                Me.Panel5.TabIndex = 2
                '
                'txtOptionalNNTPHeaders
                '
                Me.txtOptionalNNTPHeaders.Location = New System.Drawing.Point(18, 41)
                Me.txtOptionalNNTPHeaders.Multiline = True
                Me.txtOptionalNNTPHeaders.Name = "txtOptionalNNTPHeaders"
                Me.txtOptionalNNTPHeaders.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
                Me.txtOptionalNNTPHeaders.Size = New System.Drawing.Size(342, 98)
                Me.txtOptionalNNTPHeaders.TabIndex = 184
                '
                'Panel7
                '
                Me.Panel7.BackColor = System.Drawing.Color.Transparent
                Me.Panel7.Controls.Add(Me.SimpleButton3)
                Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
                Me.Panel7.Location = New System.Drawing.Point(0, 0)
                Me.Panel7.Name = "Panel7"
                Me.Panel7.Size = New System.Drawing.Size(829, 21)
                Me.Panel7.TabIndex = 183
                '
                'SimpleButton3
                '
                Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
                Me.SimpleButton3.Appearance.Options.UseForeColor = True
                Me.SimpleButton3.Appearance.Options.UseTextOptions = True
                Me.SimpleButton3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                Me.SimpleButton3.Dock = System.Windows.Forms.DockStyle.Fill
                Me.SimpleButton3.Enabled = False
                Me.SimpleButton3.Location = New System.Drawing.Point(0, 0)
                Me.SimpleButton3.Name = "SimpleButton3"
                Me.SimpleButton3.Size = New System.Drawing.Size(829, 21)
                Me.SimpleButton3.TabIndex = 196
                Me.SimpleButton3.Text = "Optional Headers"
                '
                'Panel3
                '
                Me.Panel3.BackColor = System.Drawing.Color.Transparent
                Me.Panel3.Controls.Add(Me.Label9)
                Me.Panel3.Controls.Add(Me.Label8)
                Me.Panel3.Controls.Add(Me.Panel4)
                Me.Panel3.Controls.Add(Me.cmdEditSendersList)
                Me.Panel3.Controls.Add(Me.chkUseCustomSendersList)
                Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
                Me.Panel3.Location = New System.Drawing.Point(0, 145)
                Me.Panel3.Name = "Panel3"
                Me.Panel3.Size = New System.Drawing.Size(829, 148)
                Me.Panel3.TabIndex = 1
                '
                'Label9
                '
                Me.Label9.AutoSize = True
                Me.Label9.Location = New System.Drawing.Point(17, 114)
                Me.Label9.Name = "Label9"
                Me.Label9.Size = New System.Drawing.Size(388, 13)
                Me.Label9.TabIndex = 185
                Me.Label9.Text = "This will replace the 'From Name' and 'From Email Address' fields for this projec" & _
                    "t!"
                '
                'Label8
                '
                Me.Label8.AutoSize = True
                Me.Label8.Location = New System.Drawing.Point(17, 81)
                Me.Label8.Name = "Label8"
                Me.Label8.Size = New System.Drawing.Size(234, 13)
                Me.Label8.TabIndex = 184
                Me.Label8.Text = "Senders will be rotated for every message sent"
                '
                'Panel4
                '
                Me.Panel4.BackColor = System.Drawing.Color.Transparent
                Me.Panel4.Controls.Add(Me.SimpleButton2)
                Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
                Me.Panel4.Location = New System.Drawing.Point(0, 0)
                Me.Panel4.Name = "Panel4"
                Me.Panel4.Size = New System.Drawing.Size(829, 21)
                Me.Panel4.TabIndex = 183
                '
                'SimpleButton2
                '
                Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
                Me.SimpleButton2.Appearance.Options.UseForeColor = True
                Me.SimpleButton2.Appearance.Options.UseTextOptions = True
                Me.SimpleButton2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                Me.SimpleButton2.Dock = System.Windows.Forms.DockStyle.Fill
                Me.SimpleButton2.Enabled = False
                Me.SimpleButton2.Location = New System.Drawing.Point(0, 0)
                Me.SimpleButton2.Name = "SimpleButton2"
                Me.SimpleButton2.Size = New System.Drawing.Size(829, 21)
                Me.SimpleButton2.TabIndex = 196
                Me.SimpleButton2.Text = "Senders List"
                '
                'cmdEditSendersList
                '
                Me.cmdEditSendersList.AllowDrop = True
                Me.cmdEditSendersList.ImageIndex = 6
                Me.cmdEditSendersList.ImageList = Me.imageCollection2
                Me.cmdEditSendersList.Location = New System.Drawing.Point(171, 39)
                Me.cmdEditSendersList.Name = "cmdEditSendersList"
                Me.cmdEditSendersList.Size = New System.Drawing.Size(116, 26)
                Me.cmdEditSendersList.TabIndex = 182
                Me.cmdEditSendersList.Text = "Edit Seders List"
                '
                'chkUseCustomSendersList
                '
                Me.chkUseCustomSendersList.AutoSize = True
                Me.chkUseCustomSendersList.Location = New System.Drawing.Point(18, 44)
                Me.chkUseCustomSendersList.Name = "chkUseCustomSendersList"
                Me.chkUseCustomSendersList.Size = New System.Drawing.Size(147, 17)
                Me.chkUseCustomSendersList.TabIndex = 181
                Me.chkUseCustomSendersList.Text = "Use a custom senders list"
                Me.chkUseCustomSendersList.UseVisualStyleBackColor = True
                '
                'Panel2
                '
                Me.Panel2.BackColor = System.Drawing.Color.Transparent
                Me.Panel2.Controls.Add(Me.Label11)
                Me.Panel2.Controls.Add(Me.Label10)
                Me.Panel2.Controls.Add(Me.Label5)
                Me.Panel2.Controls.Add(Me.nudPostNumber)
                Me.Panel2.Controls.Add(Me.Label4)
                Me.Panel2.Controls.Add(Me.optBothHtmAndTextFormat)
                Me.Panel2.Controls.Add(Me.optHtmlFormat)
                Me.Panel2.Controls.Add(Me.Label3)
                Me.Panel2.Controls.Add(Me.optTextFormat)
                Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
                Me.Panel2.Location = New System.Drawing.Point(0, 0)
                Me.Panel2.Name = "Panel2"
                Me.Panel2.Size = New System.Drawing.Size(829, 145)
                Me.Panel2.TabIndex = 0
                '
                'Label11
                '
                Me.Label11.AutoSize = True
                Me.Label11.Location = New System.Drawing.Point(17, 72)
                Me.Label11.Name = "Label11"
                Me.Label11.Size = New System.Drawing.Size(457, 13)
                Me.Label11.TabIndex = 186
                Me.Label11.Text = "If you are posting to a wide array of newsgroups, it's recommended that you use T" & _
                    "ext format"
                '
                'Label10
                '
                Me.Label10.AutoSize = True
                Me.Label10.Location = New System.Drawing.Point(17, 46)
                Me.Label10.Name = "Label10"
                Me.Label10.Size = New System.Drawing.Size(231, 13)
                Me.Label10.TabIndex = 185
                Me.Label10.Text = "Many news readers can't read HTML messages"
                '
                'Label5
                '
                Me.Label5.AutoSize = True
                Me.Label5.Location = New System.Drawing.Point(159, 112)
                Me.Label5.Name = "Label5"
                Me.Label5.Size = New System.Drawing.Size(32, 13)
                Me.Label5.TabIndex = 6
                Me.Label5.Text = "times"
                '
                'nudPostNumber
                '
                Me.nudPostNumber.InterceptArrowKeys = False
                Me.nudPostNumber.Location = New System.Drawing.Point(113, 110)
                Me.nudPostNumber.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
                Me.nudPostNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
                Me.nudPostNumber.Name = "nudPostNumber"
                Me.nudPostNumber.Size = New System.Drawing.Size(40, 20)
                Me.nudPostNumber.TabIndex = 5
                Me.nudPostNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
                '
                'Label4
                '
                Me.Label4.AutoSize = True
                Me.Label4.Location = New System.Drawing.Point(17, 112)
                Me.Label4.Name = "Label4"
                Me.Label4.Size = New System.Drawing.Size(93, 13)
                Me.Label4.TabIndex = 4
                Me.Label4.Text = "Post this message"
                '
                'optBothHtmAndTextFormat
                '
                Me.optBothHtmAndTextFormat.AutoSize = True
                Me.optBothHtmAndTextFormat.Location = New System.Drawing.Point(284, 16)
                Me.optBothHtmAndTextFormat.Name = "optBothHtmAndTextFormat"
                Me.optBothHtmAndTextFormat.Size = New System.Drawing.Size(122, 17)
                Me.optBothHtmAndTextFormat.TabIndex = 3
                Me.optBothHtmAndTextFormat.Text = "Both HTML and Text"
                Me.optBothHtmAndTextFormat.UseVisualStyleBackColor = True
                '
                'optHtmlFormat
                '
                Me.optHtmlFormat.AutoSize = True
                Me.optHtmlFormat.Location = New System.Drawing.Point(412, 16)
                Me.optHtmlFormat.Name = "optHtmlFormat"
                Me.optHtmlFormat.Size = New System.Drawing.Size(88, 17)
                Me.optHtmlFormat.TabIndex = 2
                Me.optHtmlFormat.Text = "HTML Format"
                Me.optHtmlFormat.UseVisualStyleBackColor = True
                Me.optHtmlFormat.Visible = False
                '
                'Label3
                '
                Me.Label3.AutoSize = True
                Me.Label3.Location = New System.Drawing.Point(17, 18)
                Me.Label3.Name = "Label3"
                Me.Label3.Size = New System.Drawing.Size(90, 13)
                Me.Label3.TabIndex = 1
                Me.Label3.Text = "Message Format:"
                '
                'optTextFormat
                '
                Me.optTextFormat.AutoSize = True
                Me.optTextFormat.Checked = True
                Me.optTextFormat.Location = New System.Drawing.Point(113, 16)
                Me.optTextFormat.Name = "optTextFormat"
                Me.optTextFormat.Size = New System.Drawing.Size(165, 17)
                Me.optTextFormat.TabIndex = 0
                Me.optTextFormat.TabStop = True
                Me.optTextFormat.Text = "Text Format (Recommended)"
                Me.optTextFormat.UseVisualStyleBackColor = True
                '
                'Panel6
                '
                Me.Panel6.BackColor = System.Drawing.Color.Transparent
                Me.Panel6.Controls.Add(Me.SimpleButton1)
                Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
                Me.Panel6.Location = New System.Drawing.Point(0, 0)
                Me.Panel6.Name = "Panel6"
                Me.Panel6.Size = New System.Drawing.Size(829, 21)
                Me.Panel6.TabIndex = 173
                '
                'SimpleButton1
                '
                Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
                Me.SimpleButton1.Appearance.Options.UseForeColor = True
                Me.SimpleButton1.Appearance.Options.UseTextOptions = True
                Me.SimpleButton1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.SimpleButton1.Enabled = False
                Me.SimpleButton1.Location = New System.Drawing.Point(0, 0)
                Me.SimpleButton1.Name = "SimpleButton1"
                Me.SimpleButton1.Size = New System.Drawing.Size(829, 21)
                Me.SimpleButton1.TabIndex = 196
                Me.SimpleButton1.Text = "Message Properties"
                '
                'XtraTabPage3
                '
                Me.XtraTabPage3.Controls.Add(Me.Attachments1)
                Me.XtraTabPage3.Name = "XtraTabPage3"
                Me.XtraTabPage3.Size = New System.Drawing.Size(829, 475)
                Me.XtraTabPage3.Text = "Attachments"
                '
                'Attachments1
                '
                Me.Attachments1.AttachmentList = CType(resources.GetObject("Attachments1.AttachmentList"), System.Collections.Generic.List(Of String))
                Me.Attachments1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.Attachments1.Location = New System.Drawing.Point(0, 0)
                Me.Attachments1.Name = "Attachments1"
                Me.Attachments1.NumberOfAttachmentsWithEachPost = 1
                Me.Attachments1.SendAllAttachmentsWithEachPost = True
                Me.Attachments1.Size = New System.Drawing.Size(829, 475)
                Me.Attachments1.TabIndex = 0
                '
                'tabMessageSettings
                '
                Me.tabMessageSettings.Location = New System.Drawing.Point(0, 33)
                Me.tabMessageSettings.LookAndFeel.SkinName = "Office 2007 Black"
                Me.tabMessageSettings.Name = "tabMessageSettings"
                Me.tabMessageSettings.SelectedTabPage = Me.XtraTabPage1
                Me.tabMessageSettings.Size = New System.Drawing.Size(838, 506)
                Me.tabMessageSettings.TabIndex = 53
                Me.tabMessageSettings.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
                '
                'XtraTabPage1
                '
                Me.XtraTabPage1.Controls.Add(Me.cboProjectName)
                Me.XtraTabPage1.Controls.Add(Me.Label12)
                Me.XtraTabPage1.Controls.Add(Me.txtMessageName)
                Me.XtraTabPage1.Controls.Add(Me.Label13)
                Me.XtraTabPage1.Controls.Add(Me.cboSubjectList)
                Me.XtraTabPage1.Controls.Add(Me.cmdEditSubjectList)
                Me.XtraTabPage1.Controls.Add(Me.cmdBrowseForSigFile)
                Me.XtraTabPage1.Controls.Add(Me.Label1)
                Me.XtraTabPage1.Controls.Add(Me.txtSignatureFile)
                Me.XtraTabPage1.Controls.Add(Me.tabMessage)
                Me.XtraTabPage1.Controls.Add(Me.Label6)
                Me.XtraTabPage1.Name = "XtraTabPage1"
                Me.XtraTabPage1.Size = New System.Drawing.Size(829, 476)
                Me.XtraTabPage1.Text = "Messge"
                '
                'cboProjectName
                '
                Me.cboProjectName.Location = New System.Drawing.Point(99, 12)
                Me.cboProjectName.Name = "cboProjectName"
                Me.cboProjectName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
                Me.cboProjectName.Size = New System.Drawing.Size(595, 20)
                Me.cboProjectName.TabIndex = 1
                '
                'Label12
                '
                Me.Label12.AutoSize = True
                Me.Label12.Location = New System.Drawing.Point(11, 51)
                Me.Label12.Name = "Label12"
                Me.Label12.Size = New System.Drawing.Size(83, 13)
                Me.Label12.TabIndex = 66
                Me.Label12.Text = "Message Name:"
                Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                '
                'txtMessageName
                '
                Me.txtMessageName.Location = New System.Drawing.Point(99, 48)
                Me.txtMessageName.Name = "txtMessageName"
                Me.txtMessageName.Size = New System.Drawing.Size(595, 20)
                Me.txtMessageName.TabIndex = 2
                '
                'Label13
                '
                Me.Label13.AutoSize = True
                Me.Label13.Location = New System.Drawing.Point(18, 15)
                Me.Label13.Name = "Label13"
                Me.Label13.Size = New System.Drawing.Size(75, 13)
                Me.Label13.TabIndex = 64
                Me.Label13.Text = "Project Name:"
                Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                '
                'cboSubjectList
                '
                Me.cboSubjectList.Location = New System.Drawing.Point(99, 84)
                Me.cboSubjectList.Name = "cboSubjectList"
                Me.cboSubjectList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
                Me.cboSubjectList.Size = New System.Drawing.Size(506, 20)
                Me.cboSubjectList.TabIndex = 3
                '
                'cmdEditSubjectList
                '
                Me.cmdEditSubjectList.ImageIndex = 37
                Me.cmdEditSubjectList.ImageList = Me.imageCollection2
                Me.cmdEditSubjectList.Location = New System.Drawing.Point(616, 78)
                Me.cmdEditSubjectList.Name = "cmdEditSubjectList"
                Me.cmdEditSubjectList.Size = New System.Drawing.Size(78, 26)
                Me.cmdEditSubjectList.TabIndex = 62
                Me.cmdEditSubjectList.Text = "Edit"
                '
                'cmdBrowseForSigFile
                '
                Me.cmdBrowseForSigFile.ImageIndex = 6
                Me.cmdBrowseForSigFile.ImageList = Me.imageCollection2
                Me.cmdBrowseForSigFile.Location = New System.Drawing.Point(616, 119)
                Me.cmdBrowseForSigFile.Name = "cmdBrowseForSigFile"
                Me.cmdBrowseForSigFile.Size = New System.Drawing.Size(78, 26)
                Me.cmdBrowseForSigFile.TabIndex = 61
                Me.cmdBrowseForSigFile.Text = "Browse"
                '
                'Label1
                '
                Me.Label1.AutoSize = True
                Me.Label1.Location = New System.Drawing.Point(17, 123)
                Me.Label1.Name = "Label1"
                Me.Label1.Size = New System.Drawing.Size(76, 13)
                Me.Label1.TabIndex = 59
                Me.Label1.Text = "Signature File:"
                Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                '
                'txtSignatureFile
                '
                Me.txtSignatureFile.Location = New System.Drawing.Point(99, 120)
                Me.txtSignatureFile.Name = "txtSignatureFile"
                Me.txtSignatureFile.Size = New System.Drawing.Size(506, 20)
                Me.txtSignatureFile.TabIndex = 4
                '
                'tabMessage
                '
                Me.tabMessage.Location = New System.Drawing.Point(3, 163)
                Me.tabMessage.Name = "tabMessage"
                Me.tabMessage.SelectedTabPage = Me.XtraTabPage5
                Me.tabMessage.Size = New System.Drawing.Size(823, 296)
                Me.tabMessage.TabIndex = 57
                Me.tabMessage.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6})
                Me.tabMessage.Text = " "
                '
                'XtraTabPage5
                '
                Me.XtraTabPage5.Controls.Add(Me.TextEditor1)
                Me.XtraTabPage5.ImageIndex = 29
                Me.XtraTabPage5.Name = "XtraTabPage5"
                Me.XtraTabPage5.Size = New System.Drawing.Size(814, 266)
                Me.XtraTabPage5.Text = "Text Message"
                '
                'TextEditor1
                '
                Me.TextEditor1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.TextEditor1.DocumentText = ""
                Me.TextEditor1.Location = New System.Drawing.Point(0, 0)
                Me.TextEditor1.Name = "TextEditor1"
                Me.TextEditor1.Size = New System.Drawing.Size(814, 266)
                Me.TextEditor1.TabIndex = 5
                '
                'XtraTabPage6
                '
                Me.XtraTabPage6.Controls.Add(Me.HtmlEditor1)
                Me.XtraTabPage6.ImageIndex = 30
                Me.XtraTabPage6.Name = "XtraTabPage6"
                Me.XtraTabPage6.Size = New System.Drawing.Size(814, 265)
                Me.XtraTabPage6.Text = "Html Message"
                '
                'HtmlEditor1
                '
                Me.HtmlEditor1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.HtmlEditor1.HTMLSource = "<HTML><HEAD></HEAD>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<BODY contentEditable=true>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<P>&nbsp;</P></BODY></HTML>"
                Me.HtmlEditor1.Location = New System.Drawing.Point(0, 0)
                Me.HtmlEditor1.Name = "HtmlEditor1"
                Me.HtmlEditor1.Size = New System.Drawing.Size(814, 265)
                Me.HtmlEditor1.TabIndex = 36
                '
                'Label6
                '
                Me.Label6.AutoSize = True
                Me.Label6.Location = New System.Drawing.Point(27, 87)
                Me.Label6.Name = "Label6"
                Me.Label6.Size = New System.Drawing.Size(66, 13)
                Me.Label6.TabIndex = 56
                Me.Label6.Text = "Subject List:"
                Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                '
                'XtraTabPage2
                '
                Me.XtraTabPage2.Controls.Add(Me.NewsGroups1)
                Me.XtraTabPage2.Name = "XtraTabPage2"
                Me.XtraTabPage2.Size = New System.Drawing.Size(829, 475)
                Me.XtraTabPage2.Text = "Newsgroups"
                '
                'NewsGroups1
                '
                Me.NewsGroups1.Cursor = System.Windows.Forms.Cursors.Default
                Me.NewsGroups1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.NewsGroups1.Location = New System.Drawing.Point(0, 0)
                Me.NewsGroups1.Name = "NewsGroups1"
                Me.NewsGroups1.NewsServerListIndex = 0
                Me.NewsGroups1.SelectedGroupsList = CType(resources.GetObject("NewsGroups1.SelectedGroupsList"), System.Collections.Generic.List(Of String))
                Me.NewsGroups1.Size = New System.Drawing.Size(829, 475)
                Me.NewsGroups1.TabIndex = 172
                Me.NewsGroups1.UseCustomGroupList = False
                '
                'bar4
                '
                Me.bar4.BarName = "Font"
                Me.bar4.DockCol = 0
                Me.bar4.DockRow = 0
                Me.bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
                Me.bar4.FloatLocation = New System.Drawing.Point(493, 252)
                Me.bar4.FloatSize = New System.Drawing.Size(48, 26)
                Me.bar4.Text = "Font"
                '
                'frmMessage
                '
                Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
                Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
                Me.ClientSize = New System.Drawing.Size(714, 539)
                Me.Controls.Add(Me.tabMessageSettings)
                Me.Controls.Add(Me.barDockControlLeft)
                Me.Controls.Add(Me.barDockControlRight)
                Me.Controls.Add(Me.barDockControlBottom)
                Me.Controls.Add(Me.barDockControlTop)
                Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
                Me.Name = "frmMessage"
                Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                Me.Text = "Edit Message"
                CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
                CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
                Me.XtraTabPage4.ResumeLayout(False)
                Me.Panel1.ResumeLayout(False)
                Me.Panel5.ResumeLayout(False)
                Me.Panel5.PerformLayout()
                Me.Panel7.ResumeLayout(False)
                Me.Panel3.ResumeLayout(False)
                Me.Panel3.PerformLayout()
                Me.Panel4.ResumeLayout(False)
                Me.Panel2.ResumeLayout(False)
                Me.Panel2.PerformLayout()
                CType(Me.nudPostNumber, System.ComponentModel.ISupportInitialize).EndInit()
                Me.Panel6.ResumeLayout(False)
                Me.XtraTabPage3.ResumeLayout(False)
                CType(Me.tabMessageSettings, System.ComponentModel.ISupportInitialize).EndInit()
                Me.tabMessageSettings.ResumeLayout(False)
                Me.XtraTabPage1.ResumeLayout(False)
                Me.XtraTabPage1.PerformLayout()
                CType(Me.cboProjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
                CType(Me.cboSubjectList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
                CType(Me.tabMessage, System.ComponentModel.ISupportInitialize).EndInit()
                Me.tabMessage.ResumeLayout(False)
                Me.XtraTabPage5.ResumeLayout(False)
                Me.XtraTabPage6.ResumeLayout(False)
                Me.XtraTabPage2.ResumeLayout(False)
                Me.ResumeLayout(False)

            End Sub
    Private WithEvents toolbarImageList As System.Windows.Forms.ImageList
    Private WithEvents toolViewHtml As System.Windows.Forms.ToolBarButton
    Friend WithEvents toolBarBackgroundColor As System.Windows.Forms.ToolBarButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tabMessageSettings As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabMessage As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents tbSaveMessage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSignatureFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowseForSigFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HtmlEditor1 As Post_Assistant.HtmlEditor
    Friend WithEvents cmdEditSubjectList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEditor1 As Post_Assistant.TextEditor
    Friend WithEvents Attachments1 As Post_Assistant.Attachments
    Friend WithEvents NewsGroups1 As Post_Assistant.NewsGroups
    Friend WithEvents cboSubjectList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optTextFormat As System.Windows.Forms.RadioButton
    Friend WithEvents optBothHtmAndTextFormat As System.Windows.Forms.RadioButton
    Friend WithEvents optHtmlFormat As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdEditSendersList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkUseCustomSendersList As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudPostNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtOptionalNNTPHeaders As System.Windows.Forms.TextBox
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboProjectName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMessageName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
