Partial Class frmSearch

#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents lvGroups As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents optAnywhereInName As System.Windows.Forms.RadioButton
	Friend WithEvents optBeginning As System.Windows.Forms.RadioButton
	Friend WithEvents optMatchSubCategoryName As System.Windows.Forms.RadioButton
	Friend WithEvents sdf As System.Windows.Forms.GroupBox
	Friend WithEvents txtTextToSearch As System.Windows.Forms.TextBox
	Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents cmdQuit As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents cmdClear As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents cmdAddToSelGroups As DevExpress.XtraEditors.SimpleButton
	Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
	Friend WithEvents lblSelectedGroups As System.Windows.Forms.Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optMatchSubCategoryName = New System.Windows.Forms.RadioButton()
        Me.optBeginning = New System.Windows.Forms.RadioButton()
        Me.optAnywhereInName = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdAddToSelGroups = New DevExpress.XtraEditors.SimpleButton()
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClear = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdQuit = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSelectedGroups = New System.Windows.Forms.Label()
        Me.lvGroups = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.sdf = New System.Windows.Forms.GroupBox()
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTextToSearch = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sdf.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optMatchSubCategoryName)
        Me.GroupBox1.Controls.Add(Me.optBeginning)
        Me.GroupBox1.Controls.Add(Me.optAnywhereInName)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(11, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 103)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Options"
        '
        'optMatchSubCategoryName
        '
        Me.optMatchSubCategoryName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optMatchSubCategoryName.Location = New System.Drawing.Point(16, 69)
        Me.optMatchSubCategoryName.Name = "optMatchSubCategoryName"
        Me.optMatchSubCategoryName.Size = New System.Drawing.Size(224, 26)
        Me.optMatchSubCategoryName.TabIndex = 2
        Me.optMatchSubCategoryName.Text = "Match Exact (Sub) Category Name"
        '
        'optBeginning
        '
        Me.optBeginning.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optBeginning.Location = New System.Drawing.Point(16, 43)
        Me.optBeginning.Name = "optBeginning"
        Me.optBeginning.Size = New System.Drawing.Size(224, 26)
        Me.optBeginning.TabIndex = 1
        Me.optBeginning.Text = "Match at Beginning of Name"
        '
        'optAnywhereInName
        '
        Me.optAnywhereInName.Checked = True
        Me.optAnywhereInName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optAnywhereInName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAnywhereInName.Location = New System.Drawing.Point(16, 17)
        Me.optAnywhereInName.Name = "optAnywhereInName"
        Me.optAnywhereInName.Size = New System.Drawing.Size(224, 26)
        Me.optAnywhereInName.TabIndex = 0
        Me.optAnywhereInName.TabStop = True
        Me.optAnywhereInName.Text = "Match Anywhere in Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdAddToSelGroups)
        Me.GroupBox2.Controls.Add(Me.cmdRemove)
        Me.GroupBox2.Controls.Add(Me.cmdClear)
        Me.GroupBox2.Controls.Add(Me.cmdQuit)
        Me.GroupBox2.Controls.Add(Me.lblSelectedGroups)
        Me.GroupBox2.Controls.Add(Me.lvGroups)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(11, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(386, 224)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Results"
        '
        'cmdAddToSelGroups
        '
        Me.cmdAddToSelGroups.Enabled = False
        Me.cmdAddToSelGroups.ImageIndex = 8
        Me.cmdAddToSelGroups.ImageList = Me.imageCollection2
        Me.cmdAddToSelGroups.Location = New System.Drawing.Point(16, 181)
        Me.cmdAddToSelGroups.Name = "cmdAddToSelGroups"
        Me.cmdAddToSelGroups.Size = New System.Drawing.Size(150, 28)
        Me.cmdAddToSelGroups.TabIndex = 85
        Me.cmdAddToSelGroups.Text = "Add To Selected Groups"
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'cmdRemove
        '
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.ImageIndex = 2
        Me.cmdRemove.ImageList = Me.imageCollection2
        Me.cmdRemove.Location = New System.Drawing.Point(172, 181)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 28)
        Me.cmdRemove.TabIndex = 84
        Me.cmdRemove.Text = "Remove"
        '
        'cmdClear
        '
        Me.cmdClear.Enabled = False
        Me.cmdClear.ImageIndex = 1
        Me.cmdClear.ImageList = Me.imageCollection2
        Me.cmdClear.Location = New System.Drawing.Point(253, 181)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(57, 28)
        Me.cmdClear.TabIndex = 83
        Me.cmdClear.Text = "Clear"
        '
        'cmdQuit
        '
        Me.cmdQuit.ImageIndex = 7
        Me.cmdQuit.ImageList = Me.imageCollection2
        Me.cmdQuit.Location = New System.Drawing.Point(316, 181)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.Size = New System.Drawing.Size(53, 28)
        Me.cmdQuit.TabIndex = 82
        Me.cmdQuit.Text = "Quit"
        '
        'lblSelectedGroups
        '
        Me.lblSelectedGroups.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSelectedGroups.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelectedGroups.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSelectedGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedGroups.ForeColor = System.Drawing.Color.White
        Me.lblSelectedGroups.Location = New System.Drawing.Point(16, 146)
        Me.lblSelectedGroups.Name = "lblSelectedGroups"
        Me.lblSelectedGroups.Size = New System.Drawing.Size(352, 22)
        Me.lblSelectedGroups.TabIndex = 81
        Me.lblSelectedGroups.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvGroups
        '
        Me.lvGroups.BackColor = System.Drawing.SystemColors.Window
        Me.lvGroups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvGroups.FullRowSelect = True
        Me.lvGroups.Location = New System.Drawing.Point(16, 26)
        Me.lvGroups.Name = "lvGroups"
        Me.lvGroups.Size = New System.Drawing.Size(352, 112)
        Me.lvGroups.TabIndex = 77
        Me.lvGroups.UseCompatibleStateImageBehavior = False
        Me.lvGroups.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "News Group Name"
        Me.ColumnHeader1.Width = 300
        '
        'sdf
        '
        Me.sdf.Controls.Add(Me.cmdSearch)
        Me.sdf.Controls.Add(Me.txtTextToSearch)
        Me.sdf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sdf.Location = New System.Drawing.Point(11, 121)
        Me.sdf.Name = "sdf"
        Me.sdf.Size = New System.Drawing.Size(386, 69)
        Me.sdf.TabIndex = 78
        Me.sdf.TabStop = False
        Me.sdf.Text = "Text To Search"
        '
        'cmdSearch
        '
        Me.cmdSearch.ImageIndex = 4
        Me.cmdSearch.ImageList = Me.imageCollection2
        Me.cmdSearch.Location = New System.Drawing.Point(297, 22)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(71, 25)
        Me.cmdSearch.TabIndex = 3
        Me.cmdSearch.Text = "Search"
        '
        'txtTextToSearch
        '
        Me.txtTextToSearch.Location = New System.Drawing.Point(16, 27)
        Me.txtTextToSearch.Name = "txtTextToSearch"
        Me.txtTextToSearch.Size = New System.Drawing.Size(263, 20)
        Me.txtTextToSearch.TabIndex = 0
        '
        'frmSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(409, 429)
        Me.Controls.Add(Me.sdf)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Keyword Search Tool"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sdf.ResumeLayout(False)
        Me.sdf.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
