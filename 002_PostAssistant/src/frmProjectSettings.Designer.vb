<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabProjectSettings = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.lblProjectName = New System.Windows.Forms.Label
        Me.txtProjectName = New System.Windows.Forms.TextBox
        Me.lblFromName = New System.Windows.Forms.Label
        Me.txtFromName = New System.Windows.Forms.TextBox
        Me.lblFromEmail = New System.Windows.Forms.Label
        Me.txtFromEmail = New System.Windows.Forms.TextBox
        Me.lblOrganization = New System.Windows.Forms.Label
        Me.txtOrganization = New System.Windows.Forms.TextBox
        Me.lblReplyToEmail = New System.Windows.Forms.Label
        Me.txtReplyToEmail = New System.Windows.Forms.TextBox
        Me.lblXposter = New System.Windows.Forms.Label
        Me.txtXposter = New System.Windows.Forms.TextBox
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.NewsGroups1 = New Post_Assistant.NewsGroups
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.lblDelayBetweenPosts = New System.Windows.Forms.Label
        Me.nudDelayBetweenPosts = New System.Windows.Forms.NumericUpDown
        Me.lblRandomCharsPrependSubject = New System.Windows.Forms.Label
        Me.nudRandomCharsPrependSubject = New System.Windows.Forms.NumericUpDown
        Me.lblRandomCharsAppendSubject = New System.Windows.Forms.Label
        Me.nudRandomCharsAppendSubject = New System.Windows.Forms.NumericUpDown
        Me.lblRandomCharsSubjectType = New System.Windows.Forms.Label
        Me.cboRandomCharsSubjectType = New System.Windows.Forms.ComboBox
        Me.lblRandomCharsAppendMessage = New System.Windows.Forms.Label
        Me.nudRandomCharsAppendMessage = New System.Windows.Forms.NumericUpDown
        Me.lblRandomCharsMessageType = New System.Windows.Forms.Label
        Me.cboRandomCharsMessageType = New System.Windows.Forms.ComboBox
        Me.chkDisconnectAfterEachPost = New System.Windows.Forms.CheckBox
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        CType(Me.nudDelayBetweenPosts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRandomCharsPrependSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRandomCharsAppendSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRandomCharsAppendMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProjectSettings.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabProjectSettings
        '
        Me.tabProjectSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabProjectSettings.Location = New System.Drawing.Point(0, 0)
        Me.tabProjectSettings.Name = "tabProjectSettings"
        Me.tabProjectSettings.Size = New System.Drawing.Size(760, 520)
        Me.tabProjectSettings.TabIndex = 0
        Me.tabProjectSettings.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.lblProjectName)
        Me.XtraTabPage1.Controls.Add(Me.txtProjectName)
        Me.XtraTabPage1.Controls.Add(Me.lblFromName)
        Me.XtraTabPage1.Controls.Add(Me.txtFromName)
        Me.XtraTabPage1.Controls.Add(Me.lblFromEmail)
        Me.XtraTabPage1.Controls.Add(Me.txtFromEmail)
        Me.XtraTabPage1.Controls.Add(Me.lblOrganization)
        Me.XtraTabPage1.Controls.Add(Me.txtOrganization)
        Me.XtraTabPage1.Controls.Add(Me.lblReplyToEmail)
        Me.XtraTabPage1.Controls.Add(Me.txtReplyToEmail)
        Me.XtraTabPage1.Controls.Add(Me.lblXposter)
        Me.XtraTabPage1.Controls.Add(Me.txtXposter)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(751, 490)
        Me.XtraTabPage1.Text = "Project"
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.Location = New System.Drawing.Point(20, 23)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.TabIndex = 1
        Me.lblProjectName.Text = "Project Name:"
        '
        'txtProjectName
        '
        Me.txtProjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProjectName.Location = New System.Drawing.Point(130, 20)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(600, 20)
        Me.txtProjectName.TabIndex = 2
        '
        'lblFromName
        '
        Me.lblFromName.AutoSize = True
        Me.lblFromName.Location = New System.Drawing.Point(20, 55)
        Me.lblFromName.Name = "lblFromName"
        Me.lblFromName.TabIndex = 3
        Me.lblFromName.Text = "From Name:"
        '
        'txtFromName
        '
        Me.txtFromName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFromName.Location = New System.Drawing.Point(130, 52)
        Me.txtFromName.Name = "txtFromName"
        Me.txtFromName.Size = New System.Drawing.Size(600, 20)
        Me.txtFromName.TabIndex = 4
        '
        'lblFromEmail
        '
        Me.lblFromEmail.AutoSize = True
        Me.lblFromEmail.Location = New System.Drawing.Point(20, 87)
        Me.lblFromEmail.Name = "lblFromEmail"
        Me.lblFromEmail.TabIndex = 5
        Me.lblFromEmail.Text = "From E-mail:"
        '
        'txtFromEmail
        '
        Me.txtFromEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFromEmail.Location = New System.Drawing.Point(130, 84)
        Me.txtFromEmail.Name = "txtFromEmail"
        Me.txtFromEmail.Size = New System.Drawing.Size(600, 20)
        Me.txtFromEmail.TabIndex = 6
        '
        'lblOrganization
        '
        Me.lblOrganization.AutoSize = True
        Me.lblOrganization.Location = New System.Drawing.Point(20, 119)
        Me.lblOrganization.Name = "lblOrganization"
        Me.lblOrganization.TabIndex = 7
        Me.lblOrganization.Text = "Organization:"
        '
        'txtOrganization
        '
        Me.txtOrganization.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrganization.Location = New System.Drawing.Point(130, 116)
        Me.txtOrganization.Name = "txtOrganization"
        Me.txtOrganization.Size = New System.Drawing.Size(600, 20)
        Me.txtOrganization.TabIndex = 8
        '
        'lblReplyToEmail
        '
        Me.lblReplyToEmail.AutoSize = True
        Me.lblReplyToEmail.Location = New System.Drawing.Point(20, 151)
        Me.lblReplyToEmail.Name = "lblReplyToEmail"
        Me.lblReplyToEmail.TabIndex = 9
        Me.lblReplyToEmail.Text = "Reply-To E-mail:"
        '
        'txtReplyToEmail
        '
        Me.txtReplyToEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReplyToEmail.Location = New System.Drawing.Point(130, 148)
        Me.txtReplyToEmail.Name = "txtReplyToEmail"
        Me.txtReplyToEmail.Size = New System.Drawing.Size(600, 20)
        Me.txtReplyToEmail.TabIndex = 10
        '
        'lblXposter
        '
        Me.lblXposter.AutoSize = True
        Me.lblXposter.Location = New System.Drawing.Point(20, 183)
        Me.lblXposter.Name = "lblXposter"
        Me.lblXposter.TabIndex = 11
        Me.lblXposter.Text = "X-Poster:"
        '
        'txtXposter
        '
        Me.txtXposter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtXposter.Location = New System.Drawing.Point(130, 180)
        Me.txtXposter.Name = "txtXposter"
        Me.txtXposter.Size = New System.Drawing.Size(600, 20)
        Me.txtXposter.TabIndex = 12
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.NewsGroups1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(751, 490)
        Me.XtraTabPage2.Text = "Newsgroups"
        '
        'NewsGroups1
        '
        Me.NewsGroups1.Cursor = System.Windows.Forms.Cursors.Default
        Me.NewsGroups1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NewsGroups1.Location = New System.Drawing.Point(0, 0)
        Me.NewsGroups1.Name = "NewsGroups1"
        Me.NewsGroups1.NewsServerListIndex = 0
        Me.NewsGroups1.Size = New System.Drawing.Size(751, 490)
        Me.NewsGroups1.TabIndex = 13
        Me.NewsGroups1.UseCustomGroupList = False
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.lblDelayBetweenPosts)
        Me.XtraTabPage3.Controls.Add(Me.nudDelayBetweenPosts)
        Me.XtraTabPage3.Controls.Add(Me.chkDisconnectAfterEachPost)
        Me.XtraTabPage3.Controls.Add(Me.lblRandomCharsPrependSubject)
        Me.XtraTabPage3.Controls.Add(Me.nudRandomCharsPrependSubject)
        Me.XtraTabPage3.Controls.Add(Me.lblRandomCharsAppendSubject)
        Me.XtraTabPage3.Controls.Add(Me.nudRandomCharsAppendSubject)
        Me.XtraTabPage3.Controls.Add(Me.lblRandomCharsSubjectType)
        Me.XtraTabPage3.Controls.Add(Me.cboRandomCharsSubjectType)
        Me.XtraTabPage3.Controls.Add(Me.lblRandomCharsAppendMessage)
        Me.XtraTabPage3.Controls.Add(Me.nudRandomCharsAppendMessage)
        Me.XtraTabPage3.Controls.Add(Me.lblRandomCharsMessageType)
        Me.XtraTabPage3.Controls.Add(Me.cboRandomCharsMessageType)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(751, 490)
        Me.XtraTabPage3.Text = "Posting"
        '
        'lblDelayBetweenPosts
        '
        Me.lblDelayBetweenPosts.AutoSize = True
        Me.lblDelayBetweenPosts.Location = New System.Drawing.Point(20, 23)
        Me.lblDelayBetweenPosts.Name = "lblDelayBetweenPosts"
        Me.lblDelayBetweenPosts.TabIndex = 14
        Me.lblDelayBetweenPosts.Text = "Delay between posts (milliseconds):"
        '
        'nudDelayBetweenPosts
        '
        Me.nudDelayBetweenPosts.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudDelayBetweenPosts.Maximum = New Decimal(New Integer() {3600000, 0, 0, 0})
        Me.nudDelayBetweenPosts.Location = New System.Drawing.Point(240, 20)
        Me.nudDelayBetweenPosts.Name = "nudDelayBetweenPosts"
        Me.nudDelayBetweenPosts.Size = New System.Drawing.Size(120, 20)
        Me.nudDelayBetweenPosts.TabIndex = 15
        '
        'chkDisconnectAfterEachPost
        '
        Me.chkDisconnectAfterEachPost.AutoSize = True
        Me.chkDisconnectAfterEachPost.Location = New System.Drawing.Point(23, 52)
        Me.chkDisconnectAfterEachPost.Name = "chkDisconnectAfterEachPost"
        Me.chkDisconnectAfterEachPost.TabIndex = 16
        Me.chkDisconnectAfterEachPost.Text = "Disconnect after each post"
        Me.chkDisconnectAfterEachPost.UseVisualStyleBackColor = True
        '
        'lblRandomCharsPrependSubject
        '
        Me.lblRandomCharsPrependSubject.AutoSize = True
        Me.lblRandomCharsPrependSubject.Location = New System.Drawing.Point(20, 95)
        Me.lblRandomCharsPrependSubject.Name = "lblRandomCharsPrependSubject"
        Me.lblRandomCharsPrependSubject.TabIndex = 17
        Me.lblRandomCharsPrependSubject.Text = "Random characters before the subject:"
        '
        'nudRandomCharsPrependSubject
        '
        Me.nudRandomCharsPrependSubject.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudRandomCharsPrependSubject.Location = New System.Drawing.Point(240, 92)
        Me.nudRandomCharsPrependSubject.Name = "nudRandomCharsPrependSubject"
        Me.nudRandomCharsPrependSubject.Size = New System.Drawing.Size(120, 20)
        Me.nudRandomCharsPrependSubject.TabIndex = 18
        '
        'lblRandomCharsAppendSubject
        '
        Me.lblRandomCharsAppendSubject.AutoSize = True
        Me.lblRandomCharsAppendSubject.Location = New System.Drawing.Point(20, 127)
        Me.lblRandomCharsAppendSubject.Name = "lblRandomCharsAppendSubject"
        Me.lblRandomCharsAppendSubject.TabIndex = 19
        Me.lblRandomCharsAppendSubject.Text = "Random characters after the subject:"
        '
        'nudRandomCharsAppendSubject
        '
        Me.nudRandomCharsAppendSubject.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudRandomCharsAppendSubject.Location = New System.Drawing.Point(240, 124)
        Me.nudRandomCharsAppendSubject.Name = "nudRandomCharsAppendSubject"
        Me.nudRandomCharsAppendSubject.Size = New System.Drawing.Size(120, 20)
        Me.nudRandomCharsAppendSubject.TabIndex = 20
        '
        'lblRandomCharsSubjectType
        '
        Me.lblRandomCharsSubjectType.AutoSize = True
        Me.lblRandomCharsSubjectType.Location = New System.Drawing.Point(20, 159)
        Me.lblRandomCharsSubjectType.Name = "lblRandomCharsSubjectType"
        Me.lblRandomCharsSubjectType.TabIndex = 21
        Me.lblRandomCharsSubjectType.Text = "Random characters in the subject:"
        '
        'cboRandomCharsSubjectType
        '
        Me.cboRandomCharsSubjectType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRandomCharsSubjectType.Items.AddRange(New Object() {"Numbers", "All Characters"})
        Me.cboRandomCharsSubjectType.Location = New System.Drawing.Point(240, 156)
        Me.cboRandomCharsSubjectType.Name = "cboRandomCharsSubjectType"
        Me.cboRandomCharsSubjectType.Size = New System.Drawing.Size(120, 20)
        Me.cboRandomCharsSubjectType.TabIndex = 22
        '
        'lblRandomCharsAppendMessage
        '
        Me.lblRandomCharsAppendMessage.AutoSize = True
        Me.lblRandomCharsAppendMessage.Location = New System.Drawing.Point(20, 191)
        Me.lblRandomCharsAppendMessage.Name = "lblRandomCharsAppendMessage"
        Me.lblRandomCharsAppendMessage.TabIndex = 23
        Me.lblRandomCharsAppendMessage.Text = "Random characters after the message:"
        '
        'nudRandomCharsAppendMessage
        '
        Me.nudRandomCharsAppendMessage.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudRandomCharsAppendMessage.Location = New System.Drawing.Point(240, 188)
        Me.nudRandomCharsAppendMessage.Name = "nudRandomCharsAppendMessage"
        Me.nudRandomCharsAppendMessage.Size = New System.Drawing.Size(120, 20)
        Me.nudRandomCharsAppendMessage.TabIndex = 24
        '
        'lblRandomCharsMessageType
        '
        Me.lblRandomCharsMessageType.AutoSize = True
        Me.lblRandomCharsMessageType.Location = New System.Drawing.Point(20, 223)
        Me.lblRandomCharsMessageType.Name = "lblRandomCharsMessageType"
        Me.lblRandomCharsMessageType.TabIndex = 25
        Me.lblRandomCharsMessageType.Text = "Random characters in the message:"
        '
        'cboRandomCharsMessageType
        '
        Me.cboRandomCharsMessageType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRandomCharsMessageType.Items.AddRange(New Object() {"Numbers", "All Characters"})
        Me.cboRandomCharsMessageType.Location = New System.Drawing.Point(240, 220)
        Me.cboRandomCharsMessageType.Name = "cboRandomCharsMessageType"
        Me.cboRandomCharsMessageType.Size = New System.Drawing.Size(120, 20)
        Me.cboRandomCharsMessageType.TabIndex = 26
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.cmdSave)
        Me.pnlButtons.Controls.Add(Me.cmdCancel)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 520)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(760, 40)
        Me.pnlButtons.TabIndex = 27
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(590, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 28
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(675, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 29
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmProjectSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.tabProjectSettings)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "frmProjectSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project Settings"
        CType(Me.nudDelayBetweenPosts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRandomCharsPrependSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRandomCharsAppendSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRandomCharsAppendMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.tabProjectSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabProjectSettings As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents lblFromName As System.Windows.Forms.Label
    Friend WithEvents txtFromName As System.Windows.Forms.TextBox
    Friend WithEvents lblFromEmail As System.Windows.Forms.Label
    Friend WithEvents txtFromEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblOrganization As System.Windows.Forms.Label
    Friend WithEvents txtOrganization As System.Windows.Forms.TextBox
    Friend WithEvents lblReplyToEmail As System.Windows.Forms.Label
    Friend WithEvents txtReplyToEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblXposter As System.Windows.Forms.Label
    Friend WithEvents txtXposter As System.Windows.Forms.TextBox
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents NewsGroups1 As Post_Assistant.NewsGroups
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblDelayBetweenPosts As System.Windows.Forms.Label
    Friend WithEvents nudDelayBetweenPosts As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRandomCharsPrependSubject As System.Windows.Forms.Label
    Friend WithEvents nudRandomCharsPrependSubject As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRandomCharsAppendSubject As System.Windows.Forms.Label
    Friend WithEvents nudRandomCharsAppendSubject As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRandomCharsSubjectType As System.Windows.Forms.Label
    Friend WithEvents cboRandomCharsSubjectType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRandomCharsAppendMessage As System.Windows.Forms.Label
    Friend WithEvents nudRandomCharsAppendMessage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRandomCharsMessageType As System.Windows.Forms.Label
    Friend WithEvents cboRandomCharsMessageType As System.Windows.Forms.ComboBox
    Friend WithEvents chkDisconnectAfterEachPost As System.Windows.Forms.CheckBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
