<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents ChkSystem As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReadonly As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHidden As System.Windows.Forms.CheckBox
    Friend WithEvents CmbExt As System.Windows.Forms.ComboBox
    Friend WithEvents TxtFName As System.Windows.Forms.TextBox
    Friend WithEvents lblpicSize As System.Windows.Forms.Label
    Friend WithEvents lblAccess As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblCreated As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents DateCreate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateAccess As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateModifi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFileProperties))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblpicSize = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAccess = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblCreated = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ChkSystem = New System.Windows.Forms.CheckBox
        Me.ChkReadonly = New System.Windows.Forms.CheckBox
        Me.ChkHidden = New System.Windows.Forms.CheckBox
        Me.CmbExt = New System.Windows.Forms.ComboBox
        Me.TxtFName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFolder = New System.Windows.Forms.TextBox
        Me.DateCreate = New System.Windows.Forms.DateTimePicker
        Me.DateAccess = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.DateModifi = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.P1})
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(140, 188)
        Me.Panel1.TabIndex = 0
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.Control
        Me.P1.Location = New System.Drawing.Point(20, 12)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(100, 124)
        Me.P1.TabIndex = 0
        Me.P1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(160, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "File Type :"
        '
        'lblpicSize
        '
        Me.lblpicSize.AutoSize = True
        Me.lblpicSize.Location = New System.Drawing.Point(160, 128)
        Me.lblpicSize.Name = "lblpicSize"
        Me.lblpicSize.Size = New System.Drawing.Size(74, 13)
        Me.lblpicSize.TabIndex = 2
        Me.lblpicSize.Text = "Picture Size : "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Name :"
        '
        'lblAccess
        '
        Me.lblAccess.AutoSize = True
        Me.lblAccess.Location = New System.Drawing.Point(160, 86)
        Me.lblAccess.Name = "lblAccess"
        Me.lblAccess.Size = New System.Drawing.Size(73, 13)
        Me.lblAccess.TabIndex = 4
        Me.lblAccess.Text = "Last access : "
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(160, 148)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(57, 13)
        Me.lblSize.TabIndex = 5
        Me.lblSize.Text = "File Size : "
        '
        'lblCreated
        '
        Me.lblCreated.AutoSize = True
        Me.lblCreated.Location = New System.Drawing.Point(160, 64)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(81, 13)
        Me.lblCreated.TabIndex = 6
        Me.lblCreated.Text = "Date Created : "
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(128, 268)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(216, 268)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Cancel"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(304, 268)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 23)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Apply"
        '
        'ChkSystem
        '
        Me.ChkSystem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ChkSystem.Location = New System.Drawing.Point(132, 212)
        Me.ChkSystem.Name = "ChkSystem"
        Me.ChkSystem.Size = New System.Drawing.Size(104, 16)
        Me.ChkSystem.TabIndex = 10
        Me.ChkSystem.Text = "System"
        '
        'ChkReadonly
        '
        Me.ChkReadonly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ChkReadonly.Location = New System.Drawing.Point(20, 212)
        Me.ChkReadonly.Name = "ChkReadonly"
        Me.ChkReadonly.Size = New System.Drawing.Size(104, 16)
        Me.ChkReadonly.TabIndex = 11
        Me.ChkReadonly.Text = "Read-only"
        '
        'ChkHidden
        '
        Me.ChkHidden.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ChkHidden.Location = New System.Drawing.Point(20, 232)
        Me.ChkHidden.Name = "ChkHidden"
        Me.ChkHidden.Size = New System.Drawing.Size(104, 16)
        Me.ChkHidden.TabIndex = 12
        Me.ChkHidden.Text = "Hidden"
        '
        'CmbExt
        '
        Me.CmbExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbExt.Items.AddRange(New Object() {".jpg", ".gif", ".bmp", ".tif", ".ico"})
        Me.CmbExt.Location = New System.Drawing.Point(236, 42)
        Me.CmbExt.Name = "CmbExt"
        Me.CmbExt.Size = New System.Drawing.Size(96, 20)
        Me.CmbExt.TabIndex = 13
        Me.CmbExt.Text = "File Type"
        '
        'TxtFName
        '
        Me.TxtFName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFName.Location = New System.Drawing.Point(236, 20)
        Me.TxtFName.Name = "TxtFName"
        Me.TxtFName.Size = New System.Drawing.Size(164, 18)
        Me.TxtFName.TabIndex = 14
        Me.TxtFName.Text = "File Name"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(232, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 32)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Note : the filest that are same Hidden and read-only will not show  in windows explorer."
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolder.Location = New System.Drawing.Point(232, 172)
        Me.txtFolder.Multiline = True
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(168, 38)
        Me.txtFolder.TabIndex = 16
        Me.txtFolder.Text = "Path"
        '
        'DateCreate
        '
        Me.DateCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCreate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DateCreate.Location = New System.Drawing.Point(236, 64)
        Me.DateCreate.Name = "DateCreate"
        Me.DateCreate.Size = New System.Drawing.Size(164, 18)
        Me.DateCreate.TabIndex = 17
        '
        'DateAccess
        '
        Me.DateAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateAccess.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DateAccess.Location = New System.Drawing.Point(236, 86)
        Me.DateAccess.Name = "DateAccess"
        Me.DateAccess.Size = New System.Drawing.Size(164, 18)
        Me.DateAccess.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Modified : "
        '
        'DateModifi
        '
        Me.DateModifi.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateModifi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DateModifi.Location = New System.Drawing.Point(236, 108)
        Me.DateModifi.Name = "DateModifi"
        Me.DateModifi.Size = New System.Drawing.Size(164, 18)
        Me.DateModifi.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Folder : "
        '
        'frmFileProperties
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(406, 300)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DateCreate, Me.txtFolder, Me.Label2, Me.TxtFName, Me.Panel1, Me.CmbExt, Me.ChkHidden, Me.ChkReadonly, Me.ChkSystem, Me.Button3, Me.Button2, Me.Button1, Me.Label1, Me.lblSize, Me.lblCreated, Me.lblAccess, Me.Label3, Me.lblpicSize, Me.Label4, Me.Label5, Me.DateAccess, Me.DateModifi})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Properties"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
