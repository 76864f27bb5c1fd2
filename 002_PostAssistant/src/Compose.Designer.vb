Partial Class Compose
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bSend As System.Windows.Forms.Button
    Friend WithEvents lFrom As System.Windows.Forms.Label
    Public WithEvents tbBody As System.Windows.Forms.TextBox
    Public WithEvents tbSubject As System.Windows.Forms.TextBox
    Friend WithEvents lBody As System.Windows.Forms.Label
    Friend WithEvents lSubject As System.Windows.Forms.Label
    Public WithEvents tbFrom As System.Windows.Forms.TextBox
    Friend WithEvents lstAttachedFiles As System.Windows.Forms.ListBox
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents OFDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbNewsgroups As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Compose))
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbNewsgroups = New System.Windows.Forms.TextBox
        Me.bSend = New System.Windows.Forms.Button
        Me.lFrom = New System.Windows.Forms.Label
        Me.tbBody = New System.Windows.Forms.TextBox
        Me.tbSubject = New System.Windows.Forms.TextBox
        Me.lBody = New System.Windows.Forms.Label
        Me.lSubject = New System.Windows.Forms.Label
        Me.tbFrom = New System.Windows.Forms.TextBox
        Me.lstAttachedFiles = New System.Windows.Forms.ListBox
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.OFDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Newsgroups:"
        '
        'tbNewsgroups
        '
        Me.tbNewsgroups.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.tbNewsgroups.Location = New System.Drawing.Point(76, 40)
        Me.tbNewsgroups.Name = "tbNewsgroups"
        Me.tbNewsgroups.Size = New System.Drawing.Size(456, 20)
        Me.tbNewsgroups.TabIndex = 45
        '
        'bSend
        '
        Me.bSend.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bSend.Location = New System.Drawing.Point(461, 498)
        Me.bSend.Name = "bSend"
        Me.bSend.Size = New System.Drawing.Size(63, 24)
        Me.bSend.TabIndex = 51
        Me.bSend.Text = "Send"
        '
        'lFrom
        '
        Me.lFrom.Location = New System.Drawing.Point(4, 15)
        Me.lFrom.Name = "lFrom"
        Me.lFrom.Size = New System.Drawing.Size(60, 17)
        Me.lFrom.TabIndex = 48
        Me.lFrom.Text = "From:"
        '
        'tbBody
        '
        Me.tbBody.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.tbBody.Location = New System.Drawing.Point(9, 128)
        Me.tbBody.Multiline = True
        Me.tbBody.Name = "tbBody"
        Me.tbBody.Size = New System.Drawing.Size(520, 352)
        Me.tbBody.TabIndex = 47
        '
        'tbSubject
        '
        Me.tbSubject.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.tbSubject.Location = New System.Drawing.Point(76, 72)
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.Size = New System.Drawing.Size(456, 20)
        Me.tbSubject.TabIndex = 46
        '
        'lBody
        '
        Me.lBody.Location = New System.Drawing.Point(4, 104)
        Me.lBody.Name = "lBody"
        Me.lBody.Size = New System.Drawing.Size(60, 17)
        Me.lBody.TabIndex = 50
        Me.lBody.Text = "Body:"
        '
        'lSubject
        '
        Me.lSubject.Location = New System.Drawing.Point(4, 72)
        Me.lSubject.Name = "lSubject"
        Me.lSubject.Size = New System.Drawing.Size(60, 17)
        Me.lSubject.TabIndex = 49
        Me.lSubject.Text = "Subject:"
        '
        'tbFrom
        '
        Me.tbFrom.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.tbFrom.Location = New System.Drawing.Point(76, 15)
        Me.tbFrom.Name = "tbFrom"
        Me.tbFrom.Size = New System.Drawing.Size(456, 20)
        Me.tbFrom.TabIndex = 42
        '
        'lstAttachedFiles
        '
        Me.lstAttachedFiles.Anchor = ((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.lstAttachedFiles.Location = New System.Drawing.Point(12, 486)
        Me.lstAttachedFiles.Name = "lstAttachedFiles"
        Me.lstAttachedFiles.Size = New System.Drawing.Size(272, 43)
        Me.lstAttachedFiles.TabIndex = 54
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.cmdRemove.Location = New System.Drawing.Point(360, 498)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(64, 24)
        Me.cmdRemove.TabIndex = 56
        Me.cmdRemove.Text = "Remove"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.cmdAdd.Location = New System.Drawing.Point(290, 498)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(64, 24)
        Me.cmdAdd.TabIndex = 55
        Me.cmdAdd.Text = "Add"
        '
        'Compose
        '
        Me.ClientSize = New System.Drawing.Size(536, 534)
        Me.Controls.Add(Me.lstAttachedFiles)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbNewsgroups)
        Me.Controls.Add(Me.bSend)
        Me.Controls.Add(Me.lFrom)
        Me.Controls.Add(Me.tbBody)
        Me.Controls.Add(Me.tbSubject)
        Me.Controls.Add(Me.lBody)
        Me.Controls.Add(Me.lSubject)
        Me.Controls.Add(Me.tbFrom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Compose"
        Me.Text = "Compose"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
