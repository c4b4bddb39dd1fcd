<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PopTester
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PopTester))
        Me.TxtPopServer = New System.Windows.Forms.TextBox
        Me.TxtPopPort = New System.Windows.Forms.TextBox
        Me.TxtPopUser = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPopPasswd = New System.Windows.Forms.TextBox
        Me.BtnPop3Connect = New System.Windows.Forms.Button
        Me.BtnSMTPSend = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtSmtpAddress = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtSmtpPort = New System.Windows.Forms.TextBox
        Me.TxtSmtpServer = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TxtRsl = New System.Windows.Forms.RichTextBox
        Me.LogContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClearLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveLogToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnIMAPConnect = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtIMAPPort = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SMTPAuth = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSMTPPassword = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtSMTPUser = New System.Windows.Forms.TextBox
        Me.GenerateFromPopDetailsBtn = New System.Windows.Forms.Button
        Me.ChkDirectMX = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TxtDNSServer = New System.Windows.Forms.TextBox
        Me.ChkCustomDNS = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Imap1 = New nsoftware.IPWorks.Imap(Me.components)
        Me.Pop1 = New nsoftware.IPWorks.Pop(Me.components)
        Me.Smtp1 = New nsoftware.IPWorks.Smtp(Me.components)
        Me.Mx1 = New nsoftware.IPWorks.Mx(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.LogContext.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPopServer
        '
        Me.HelpProvider1.SetHelpKeyword(Me.TxtPopServer, "pop3 server address")
        Me.HelpProvider1.SetHelpNavigator(Me.TxtPopServer, System.Windows.Forms.HelpNavigator.Index)
        Me.TxtPopServer.Location = New System.Drawing.Point(6, 25)
        Me.TxtPopServer.Name = "TxtPopServer"
        Me.HelpProvider1.SetShowHelp(Me.TxtPopServer, True)
        Me.TxtPopServer.Size = New System.Drawing.Size(175, 20)
        Me.TxtPopServer.TabIndex = 1
        '
        'TxtPopPort
        '
        Me.TxtPopPort.Location = New System.Drawing.Point(121, 51)
        Me.TxtPopPort.Name = "TxtPopPort"
        Me.HelpProvider1.SetShowHelp(Me.TxtPopPort, True)
        Me.TxtPopPort.Size = New System.Drawing.Size(40, 20)
        Me.TxtPopPort.TabIndex = 2
        Me.TxtPopPort.Text = "110"
        '
        'TxtPopUser
        '
        Me.TxtPopUser.Location = New System.Drawing.Point(6, 118)
        Me.TxtPopUser.Name = "TxtPopUser"
        Me.HelpProvider1.SetShowHelp(Me.TxtPopUser, True)
        Me.TxtPopUser.Size = New System.Drawing.Size(155, 20)
        Me.TxtPopUser.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TxtPopUser, "Enter the username / email address ")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Username:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Server address:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Password:"
        '
        'TxtPopPasswd
        '
        Me.TxtPopPasswd.Location = New System.Drawing.Point(6, 155)
        Me.TxtPopPasswd.Name = "TxtPopPasswd"
        Me.TxtPopPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.HelpProvider1.SetShowHelp(Me.TxtPopPasswd, True)
        Me.TxtPopPasswd.Size = New System.Drawing.Size(155, 20)
        Me.TxtPopPasswd.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TxtPopPasswd, "Enter the password for the account")
        '
        'BtnPop3Connect
        '
        Me.BtnPop3Connect.Location = New System.Drawing.Point(167, 51)
        Me.BtnPop3Connect.Name = "BtnPop3Connect"
        Me.HelpProvider1.SetShowHelp(Me.BtnPop3Connect, True)
        Me.BtnPop3Connect.Size = New System.Drawing.Size(60, 60)
        Me.BtnPop3Connect.TabIndex = 5
        Me.BtnPop3Connect.Text = "Test POP3"
        Me.BtnPop3Connect.UseVisualStyleBackColor = True
        '
        'BtnSMTPSend
        '
        Me.BtnSMTPSend.Location = New System.Drawing.Point(166, 167)
        Me.BtnSMTPSend.Name = "BtnSMTPSend"
        Me.HelpProvider1.SetShowHelp(Me.BtnSMTPSend, True)
        Me.BtnSMTPSend.Size = New System.Drawing.Size(60, 60)
        Me.BtnSMTPSend.TabIndex = 13
        Me.BtnSMTPSend.Text = "Test SMTP"
        Me.BtnSMTPSend.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "To: (Address)"
        '
        'TxtSmtpAddress
        '
        Me.TxtSmtpAddress.Location = New System.Drawing.Point(5, 102)
        Me.TxtSmtpAddress.Name = "TxtSmtpAddress"
        Me.HelpProvider1.SetShowHelp(Me.TxtSmtpAddress, True)
        Me.TxtSmtpAddress.Size = New System.Drawing.Size(143, 20)
        Me.TxtSmtpAddress.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.TxtSmtpAddress, "Enter the email address to test sending to")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Outgoing SMTP server:"
        '
        'TxtSmtpPort
        '
        Me.TxtSmtpPort.Location = New System.Drawing.Point(186, 19)
        Me.TxtSmtpPort.Name = "TxtSmtpPort"
        Me.HelpProvider1.SetShowHelp(Me.TxtSmtpPort, True)
        Me.TxtSmtpPort.Size = New System.Drawing.Size(40, 20)
        Me.TxtSmtpPort.TabIndex = 10
        Me.TxtSmtpPort.Text = "25"
        '
        'TxtSmtpServer
        '
        Me.TxtSmtpServer.Location = New System.Drawing.Point(5, 19)
        Me.TxtSmtpServer.Name = "TxtSmtpServer"
        Me.HelpProvider1.SetShowHelp(Me.TxtSmtpServer, True)
        Me.TxtSmtpServer.Size = New System.Drawing.Size(175, 20)
        Me.TxtSmtpServer.TabIndex = 8
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton1, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(635, 25)
        Me.ToolStrip1.TabIndex = 20
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.ShowDropDownArrow = False
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton2.Text = "File"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripDropDownButton1.Text = "Help"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HelpToolStripMenuItem.Text = "Contents"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TxtRsl
        '
        Me.TxtRsl.ContextMenuStrip = Me.LogContext
        Me.TxtRsl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtRsl.Location = New System.Drawing.Point(0, 0)
        Me.TxtRsl.Name = "TxtRsl"
        Me.HelpProvider1.SetShowHelp(Me.TxtRsl, True)
        Me.TxtRsl.Size = New System.Drawing.Size(391, 267)
        Me.TxtRsl.TabIndex = 21
        Me.TxtRsl.Text = ""
        Me.ToolTip1.SetToolTip(Me.TxtRsl, "Right click for options")
        '
        'LogContext
        '
        Me.LogContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearLogToolStripMenuItem, Me.CopyLogToolStripMenuItem, Me.SaveLogToFileToolStripMenuItem})
        Me.LogContext.Name = "LogContext"
        Me.LogContext.Size = New System.Drawing.Size(157, 70)
        '
        'ClearLogToolStripMenuItem
        '
        Me.ClearLogToolStripMenuItem.Name = "ClearLogToolStripMenuItem"
        Me.ClearLogToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ClearLogToolStripMenuItem.Text = "Clear Log"
        '
        'CopyLogToolStripMenuItem
        '
        Me.CopyLogToolStripMenuItem.Name = "CopyLogToolStripMenuItem"
        Me.CopyLogToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CopyLogToolStripMenuItem.Text = "Copy Log"
        '
        'SaveLogToFileToolStripMenuItem
        '
        Me.SaveLogToFileToolStripMenuItem.Name = "SaveLogToFileToolStripMenuItem"
        Me.SaveLogToFileToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SaveLogToFileToolStripMenuItem.Text = "Save Log to File"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel1, True)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtRsl)
        Me.SplitContainer1.Size = New System.Drawing.Size(635, 267)
        Me.SplitContainer1.SplitterDistance = 240
        Me.SplitContainer1.TabIndex = 23
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 267)
        Me.TabControl1.TabIndex = 22
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnIMAPConnect)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtIMAPPort)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtPopServer)
        Me.TabPage1.Controls.Add(Me.BtnPop3Connect)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtPopPasswd)
        Me.TabPage1.Controls.Add(Me.TxtPopPort)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtPopUser)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(232, 241)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "POP3 / IMAP"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnIMAPConnect
        '
        Me.BtnIMAPConnect.Location = New System.Drawing.Point(166, 117)
        Me.BtnIMAPConnect.Name = "BtnIMAPConnect"
        Me.HelpProvider1.SetShowHelp(Me.BtnIMAPConnect, True)
        Me.BtnIMAPConnect.Size = New System.Drawing.Size(60, 60)
        Me.BtnIMAPConnect.TabIndex = 11
        Me.BtnIMAPConnect.Text = "Test IMAP"
        Me.BtnIMAPConnect.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "IMAP Port:"
        '
        'TxtIMAPPort
        '
        Me.TxtIMAPPort.Location = New System.Drawing.Point(121, 77)
        Me.TxtIMAPPort.Name = "TxtIMAPPort"
        Me.HelpProvider1.SetShowHelp(Me.TxtIMAPPort, True)
        Me.TxtIMAPPort.Size = New System.Drawing.Size(40, 20)
        Me.TxtIMAPPort.TabIndex = 9
        Me.TxtIMAPPort.Text = "143"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "POP3 Port:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SMTPAuth)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.TxtSMTPPassword)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.TxtSMTPUser)
        Me.TabPage2.Controls.Add(Me.GenerateFromPopDetailsBtn)
        Me.TabPage2.Controls.Add(Me.TxtSmtpPort)
        Me.TabPage2.Controls.Add(Me.BtnSMTPSend)
        Me.TabPage2.Controls.Add(Me.TxtSmtpServer)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.TxtSmtpAddress)
        Me.TabPage2.Controls.Add(Me.ChkDirectMX)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(232, 241)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "SMTP"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SMTPAuth
        '
        Me.SMTPAuth.AutoSize = True
        Me.SMTPAuth.Location = New System.Drawing.Point(6, 134)
        Me.SMTPAuth.Name = "SMTPAuth"
        Me.SMTPAuth.Size = New System.Drawing.Size(182, 17)
        Me.SMTPAuth.TabIndex = 29
        Me.SMTPAuth.Text = "My server requires authentication"
        Me.SMTPAuth.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Password:"
        '
        'TxtSMTPPassword
        '
        Me.TxtSMTPPassword.Location = New System.Drawing.Point(6, 205)
        Me.TxtSMTPPassword.Name = "TxtSMTPPassword"
        Me.TxtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.HelpProvider1.SetShowHelp(Me.TxtSMTPPassword, True)
        Me.TxtSMTPPassword.Size = New System.Drawing.Size(155, 20)
        Me.TxtSMTPPassword.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.TxtSMTPPassword, "Enter the password for the account")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Username:"
        '
        'TxtSMTPUser
        '
        Me.TxtSMTPUser.Location = New System.Drawing.Point(6, 168)
        Me.TxtSMTPUser.Name = "TxtSMTPUser"
        Me.HelpProvider1.SetShowHelp(Me.TxtSMTPUser, True)
        Me.TxtSMTPUser.Size = New System.Drawing.Size(155, 20)
        Me.TxtSMTPUser.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.TxtSMTPUser, "Enter the username / email address ")
        '
        'GenerateFromPopDetailsBtn
        '
        Me.GenerateFromPopDetailsBtn.Location = New System.Drawing.Point(146, 102)
        Me.GenerateFromPopDetailsBtn.Name = "GenerateFromPopDetailsBtn"
        Me.GenerateFromPopDetailsBtn.Size = New System.Drawing.Size(19, 20)
        Me.GenerateFromPopDetailsBtn.TabIndex = 23
        Me.GenerateFromPopDetailsBtn.Text = "*"
        Me.ToolTip1.SetToolTip(Me.GenerateFromPopDetailsBtn, "Generate address from pop3 details")
        Me.GenerateFromPopDetailsBtn.UseVisualStyleBackColor = True
        '
        'ChkDirectMX
        '
        Me.ChkDirectMX.AutoSize = True
        Me.ChkDirectMX.Checked = My.MySettings.Default.DirectMX
        Me.ChkDirectMX.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "DirectMX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkDirectMX.Location = New System.Drawing.Point(8, 48)
        Me.ChkDirectMX.Name = "ChkDirectMX"
        Me.ChkDirectMX.Size = New System.Drawing.Size(157, 30)
        Me.ChkDirectMX.TabIndex = 24
        Me.ChkDirectMX.Text = "Detect server automatically " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using an MX lookup."
        Me.ChkDirectMX.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TxtDNSServer)
        Me.TabPage3.Controls.Add(Me.ChkCustomDNS)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(232, 241)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "DNS"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TxtDNSServer
        '
        Me.TxtDNSServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "CustomDNSServer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TxtDNSServer.Location = New System.Drawing.Point(8, 38)
        Me.TxtDNSServer.Name = "TxtDNSServer"
        Me.TxtDNSServer.Size = New System.Drawing.Size(218, 20)
        Me.TxtDNSServer.TabIndex = 1
        Me.TxtDNSServer.Text = My.MySettings.Default.CustomDNSServer
        '
        'ChkCustomDNS
        '
        Me.ChkCustomDNS.AutoSize = True
        Me.ChkCustomDNS.Checked = My.MySettings.Default.CustomDNS
        Me.ChkCustomDNS.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CustomDNS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChkCustomDNS.Location = New System.Drawing.Point(8, 15)
        Me.ChkCustomDNS.Name = "ChkCustomDNS"
        Me.ChkCustomDNS.Size = New System.Drawing.Size(122, 17)
        Me.ChkCustomDNS.TabIndex = 0
        Me.ChkCustomDNS.Text = "Use this DNS server"
        Me.ChkCustomDNS.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = My.MySettings.Default.HelpLocation
        '
        'Imap1
        '
        Me.Imap1.About = "IP*Works! V8 [Build 3750]"
        '
        'Pop1
        '
        Me.Pop1.About = "IP*Works! V8 [Build 3750]"
        '
        'Smtp1
        '
        Me.Smtp1.About = "IP*Works! V8 [Build 3750]"
        '
        'Mx1
        '
        Me.Mx1.About = "IP*Works! V8 [Build 3750]"
        '
        'PopTester
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 292)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PopTester"
        Me.Text = "PopTester"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.LogContext.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtPopServer As System.Windows.Forms.TextBox
    Friend WithEvents TxtPopPort As System.Windows.Forms.TextBox
    Friend WithEvents TxtPopUser As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPopPasswd As System.Windows.Forms.TextBox
    Friend WithEvents BtnPop3Connect As System.Windows.Forms.Button
    Friend WithEvents BtnSMTPSend As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSmtpAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSmtpPort As System.Windows.Forms.TextBox
    Friend WithEvents TxtSmtpServer As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtRsl As System.Windows.Forms.RichTextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LogContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveLogToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GenerateFromPopDetailsBtn As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtIMAPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnIMAPConnect As System.Windows.Forms.Button
    Friend WithEvents ChkDirectMX As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ChkCustomDNS As System.Windows.Forms.CheckBox
    Friend WithEvents TxtDNSServer As System.Windows.Forms.TextBox
    Friend WithEvents SMTPAuth As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtSMTPUser As System.Windows.Forms.TextBox
    Friend WithEvents Imap1 As nsoftware.IPWorks.Imap
    Friend WithEvents Pop1 As nsoftware.IPWorks.Pop
    Friend WithEvents Smtp1 As nsoftware.IPWorks.Smtp
    Friend WithEvents Mx1 As nsoftware.IPWorks.Mx

End Class
