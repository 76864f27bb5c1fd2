<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendersList
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendersList))
    Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
    Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
    Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtSendersList = New System.Windows.Forms.TextBox
    CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'cmdSave
    '
    Me.cmdSave.ImageIndex = 0
    Me.cmdSave.ImageList = Me.imageCollection2
    Me.cmdSave.Location = New System.Drawing.Point(289, 210)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(78, 28)
    Me.cmdSave.TabIndex = 69
    Me.cmdSave.Text = "Save"
    '
    'imageCollection2
    '
    Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
    '
    'cmdCancel
    '
    Me.cmdCancel.ImageIndex = 1
    Me.cmdCancel.ImageList = Me.imageCollection2
    Me.cmdCancel.Location = New System.Drawing.Point(205, 210)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(78, 28)
    Me.cmdCancel.TabIndex = 68
    Me.cmdCancel.Text = "Cancel"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(12, 210)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(184, 13)
    Me.Label2.TabIndex = 67
    Me.Label2.Text = "Format:  name <user@domain.com>"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(12, 13)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(217, 13)
    Me.Label1.TabIndex = 66
    Me.Label1.Text = "Enter or edit senders. (One sender per line)"
    '
    'txtSendersList
    '
    Me.txtSendersList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSendersList.Location = New System.Drawing.Point(12, 31)
    Me.txtSendersList.Multiline = True
    Me.txtSendersList.Name = "txtSendersList"
    Me.txtSendersList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtSendersList.Size = New System.Drawing.Size(355, 172)
    Me.txtSendersList.TabIndex = 65
    '
    'frmSendersList
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(379, 246)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtSendersList)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmSendersList"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Custom Senders List"
    CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
	Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
  Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
  Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtSendersList As System.Windows.Forms.TextBox
 #End Region 
End Class
