<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFirewallUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtFirewallPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtFirewallHost As System.Windows.Forms.TextBox
    Friend WithEvents txtFirewallPort As System.Windows.Forms.TextBox
    Friend WithEvents cboFirewallType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboNewsServers As System.Windows.Forms.ComboBox
    Friend WithEvents numMinBetweenAttempts As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMaxAttempts As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkUseAutoReconnect As System.Windows.Forms.CheckBox
    Friend WithEvents numTimeOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkUseAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents txtNewsServerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLogPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkLogPostProgress As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogServerLogs As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogSendingEvents As System.Windows.Forms.CheckBox
    Protected WithEvents cmdBrowseLogFolder As DevExpress.XtraEditors.SimpleButton
    Private WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdDeleteServer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAddServer As DevExpress.XtraEditors.SimpleButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdDeleteServer = New DevExpress.XtraEditors.SimpleButton
        Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdAddServer = New DevExpress.XtraEditors.SimpleButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.numTimeOut = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNewsServerAddress = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.cboNewsServers = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkUseAuthentication = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtFirewallUsername = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtFirewallPassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFirewallHost = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFirewallPort = New System.Windows.Forms.TextBox
        Me.cboFirewallType = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmdBrowseLogFolder = New DevExpress.XtraEditors.SimpleButton
        Me.chkLogSendingEvents = New System.Windows.Forms.CheckBox
        Me.chkLogServerLogs = New System.Windows.Forms.CheckBox
        Me.chkLogPostProgress = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtLogPath = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.numMinBetweenAttempts = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.numMaxAttempts = New System.Windows.Forms.NumericUpDown
        Me.chkUseAutoReconnect = New System.Windows.Forms.CheckBox
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numMinBetweenAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaxAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(4, 9)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(448, 306)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(440, 280)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "News Servers"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cmdDeleteServer)
        Me.GroupBox2.Controls.Add(Me.cmdAddServer)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.numTimeOut)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtNewsServerAddress)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtPort)
        Me.GroupBox2.Controls.Add(Me.cboNewsServers)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(16, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 137)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "News Server"
        '
        'cmdDeleteServer
        '
        Me.cmdDeleteServer.ImageIndex = 7
        Me.cmdDeleteServer.ImageList = Me.imageCollection2
        Me.cmdDeleteServer.Location = New System.Drawing.Point(368, 24)
        Me.cmdDeleteServer.LookAndFeel.SkinName = "The Asphalt World"
        Me.cmdDeleteServer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdDeleteServer.LookAndFeel.UseWindowsXPTheme = True
        Me.cmdDeleteServer.Name = "cmdDeleteServer"
        Me.cmdDeleteServer.Size = New System.Drawing.Size(22, 22)
        Me.cmdDeleteServer.TabIndex = 76
        '
        'imageCollection2
        '
        Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'cmdAddServer
        '
        Me.cmdAddServer.ImageIndex = 6
        Me.cmdAddServer.ImageList = Me.imageCollection2
        Me.cmdAddServer.Location = New System.Drawing.Point(342, 24)
        Me.cmdAddServer.LookAndFeel.SkinName = "The Asphalt World"
        Me.cmdAddServer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdAddServer.LookAndFeel.UseWindowsXPTheme = True
        Me.cmdAddServer.Name = "cmdAddServer"
        Me.cmdAddServer.Size = New System.Drawing.Size(22, 22)
        Me.cmdAddServer.TabIndex = 75
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(192, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 25)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Time Out:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numTimeOut
        '
        Me.numTimeOut.Location = New System.Drawing.Point(280, 95)
        Me.numTimeOut.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.numTimeOut.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTimeOut.Name = "numTimeOut"
        Me.numTimeOut.Size = New System.Drawing.Size(56, 20)
        Me.numTimeOut.TabIndex = 20
        Me.numTimeOut.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 25)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Server Address:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNewsServerAddress
        '
        Me.txtNewsServerAddress.Location = New System.Drawing.Point(128, 60)
        Me.txtNewsServerAddress.Name = "txtNewsServerAddress"
        Me.txtNewsServerAddress.Size = New System.Drawing.Size(208, 20)
        Me.txtNewsServerAddress.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(40, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 25)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "News Server:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(72, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 25)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Port:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(128, 95)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(48, 20)
        Me.txtPort.TabIndex = 15
        '
        'cboNewsServers
        '
        Me.cboNewsServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewsServers.Location = New System.Drawing.Point(128, 26)
        Me.cboNewsServers.Name = "cboNewsServers"
        Me.cboNewsServers.Size = New System.Drawing.Size(208, 21)
        Me.cboNewsServers.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkUseAuthentication)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(16, 155)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 112)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Authentication"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(40, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 25)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Password:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 25)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Username:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUseAuthentication
        '
        Me.chkUseAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseAuthentication.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseAuthentication.Location = New System.Drawing.Point(128, 17)
        Me.chkUseAuthentication.Name = "chkUseAuthentication"
        Me.chkUseAuthentication.Size = New System.Drawing.Size(200, 26)
        Me.chkUseAuthentication.TabIndex = 6
        Me.chkUseAuthentication.Text = "Requires Authentication"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(128, 78)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(206, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(128, 43)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(206, 20)
        Me.txtUserName.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(440, 280)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Firewall Settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.txtFirewallUsername)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtFirewallPassword)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtFirewallHost)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtFirewallPort)
        Me.GroupBox3.Controls.Add(Me.cboFirewallType)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(16, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(408, 241)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Firewall"
        '
        'txtFirewallUsername
        '
        Me.txtFirewallUsername.Location = New System.Drawing.Point(152, 146)
        Me.txtFirewallUsername.Name = "txtFirewallUsername"
        Me.txtFirewallUsername.Size = New System.Drawing.Size(206, 20)
        Me.txtFirewallUsername.TabIndex = 41
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(64, 181)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 25)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Password:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(64, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 25)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Username:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirewallPassword
        '
        Me.txtFirewallPassword.Location = New System.Drawing.Point(152, 181)
        Me.txtFirewallPassword.Name = "txtFirewallPassword"
        Me.txtFirewallPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFirewallPassword.Size = New System.Drawing.Size(206, 20)
        Me.txtFirewallPassword.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(40, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 25)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Firewall Host:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirewallHost
        '
        Me.txtFirewallHost.Location = New System.Drawing.Point(152, 73)
        Me.txtFirewallHost.Name = "txtFirewallHost"
        Me.txtFirewallHost.Size = New System.Drawing.Size(208, 20)
        Me.txtFirewallHost.TabIndex = 36
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(48, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 25)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Firewall Type:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(48, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 24)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Firewall Port:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirewallPort
        '
        Me.txtFirewallPort.Location = New System.Drawing.Point(152, 108)
        Me.txtFirewallPort.Name = "txtFirewallPort"
        Me.txtFirewallPort.Size = New System.Drawing.Size(48, 20)
        Me.txtFirewallPort.TabIndex = 33
        '
        'cboFirewallType
        '
        Me.cboFirewallType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFirewallType.Items.AddRange(New Object() {"None", "Tunnel", "SOCKS4", "SOCKS5"})
        Me.cboFirewallType.Location = New System.Drawing.Point(152, 39)
        Me.cboFirewallType.Name = "cboFirewallType"
        Me.cboFirewallType.Size = New System.Drawing.Size(208, 21)
        Me.cboFirewallType.TabIndex = 32
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(440, 280)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "General"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmdBrowseLogFolder)
        Me.GroupBox5.Controls.Add(Me.chkLogSendingEvents)
        Me.GroupBox5.Controls.Add(Me.chkLogServerLogs)
        Me.GroupBox5.Controls.Add(Me.chkLogPostProgress)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtLogPath)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 153)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(408, 119)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Logs"
        '
        'cmdBrowseLogFolder
        '
        Me.cmdBrowseLogFolder.ImageIndex = 2
        Me.cmdBrowseLogFolder.ImageList = Me.imageCollection2
        Me.cmdBrowseLogFolder.Location = New System.Drawing.Point(371, 30)
        Me.cmdBrowseLogFolder.LookAndFeel.SkinName = "The Asphalt World"
        Me.cmdBrowseLogFolder.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdBrowseLogFolder.LookAndFeel.UseWindowsXPTheme = True
        Me.cmdBrowseLogFolder.Name = "cmdBrowseLogFolder"
        Me.cmdBrowseLogFolder.Size = New System.Drawing.Size(24, 24)
        Me.cmdBrowseLogFolder.TabIndex = 74
        '
        'chkLogSendingEvents
        '
        Me.chkLogSendingEvents.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLogSendingEvents.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogSendingEvents.Location = New System.Drawing.Point(232, 58)
        Me.chkLogSendingEvents.Name = "chkLogSendingEvents"
        Me.chkLogSendingEvents.Size = New System.Drawing.Size(139, 23)
        Me.chkLogSendingEvents.TabIndex = 46
        Me.chkLogSendingEvents.Text = "Log Sending Events"
        '
        'chkLogServerLogs
        '
        Me.chkLogServerLogs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLogServerLogs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogServerLogs.Location = New System.Drawing.Point(115, 82)
        Me.chkLogServerLogs.Name = "chkLogServerLogs"
        Me.chkLogServerLogs.Size = New System.Drawing.Size(109, 23)
        Me.chkLogServerLogs.TabIndex = 45
        Me.chkLogServerLogs.Text = "Log Server Logs"
        '
        'chkLogPostProgress
        '
        Me.chkLogPostProgress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLogPostProgress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogPostProgress.Location = New System.Drawing.Point(115, 58)
        Me.chkLogPostProgress.Name = "chkLogPostProgress"
        Me.chkLogPostProgress.Size = New System.Drawing.Size(109, 23)
        Me.chkLogPostProgress.TabIndex = 44
        Me.chkLogPostProgress.Text = "Log Post Progress"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 25)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Output Folder:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLogPath
        '
        Me.txtLogPath.Location = New System.Drawing.Point(102, 32)
        Me.txtLogPath.Name = "txtLogPath"
        Me.txtLogPath.Size = New System.Drawing.Size(263, 20)
        Me.txtLogPath.TabIndex = 38
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.numMinBetweenAttempts)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.numMaxAttempts)
        Me.GroupBox4.Controls.Add(Me.chkUseAutoReconnect)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(16, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(408, 130)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Auto Reconnect"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(64, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 25)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Minutes Between Attempts:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numMinBetweenAttempts
        '
        Me.numMinBetweenAttempts.Location = New System.Drawing.Point(232, 91)
        Me.numMinBetweenAttempts.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numMinBetweenAttempts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMinBetweenAttempts.Name = "numMinBetweenAttempts"
        Me.numMinBetweenAttempts.Size = New System.Drawing.Size(48, 20)
        Me.numMinBetweenAttempts.TabIndex = 24
        Me.numMinBetweenAttempts.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(80, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 25)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Max Attempts to Make:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numMaxAttempts
        '
        Me.numMaxAttempts.Location = New System.Drawing.Point(232, 52)
        Me.numMaxAttempts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMaxAttempts.Name = "numMaxAttempts"
        Me.numMaxAttempts.Size = New System.Drawing.Size(48, 20)
        Me.numMaxAttempts.TabIndex = 22
        Me.numMaxAttempts.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkUseAutoReconnect
        '
        Me.chkUseAutoReconnect.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseAutoReconnect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseAutoReconnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseAutoReconnect.Location = New System.Drawing.Point(83, 20)
        Me.chkUseAutoReconnect.Name = "chkUseAutoReconnect"
        Me.chkUseAutoReconnect.Size = New System.Drawing.Size(192, 26)
        Me.chkUseAutoReconnect.TabIndex = 7
        Me.chkUseAutoReconnect.Text = "Use Auto Reconnect:"
        Me.chkUseAutoReconnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.ImageIndex = 1
        Me.cmdSave.ImageList = Me.imageCollection2
        Me.cmdSave.Location = New System.Drawing.Point(354, 321)
        Me.cmdSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdSave.LookAndFeel.UseWindowsXPTheme = True
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(78, 28)
        Me.cmdSave.TabIndex = 73
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.ImageIndex = 3
        Me.cmdCancel.ImageList = Me.imageCollection2
        Me.cmdCancel.Location = New System.Drawing.Point(260, 321)
        Me.cmdCancel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.cmdCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdCancel.LookAndFeel.UseWindowsXPTheme = True
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(78, 28)
        Me.cmdCancel.TabIndex = 72
        Me.cmdCancel.Text = "Cancel"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(456, 354)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numMinBetweenAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaxAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
