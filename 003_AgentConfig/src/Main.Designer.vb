<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents General As System.Windows.Forms.TabPage
  Friend WithEvents Directories As System.Windows.Forms.TabPage
  Friend WithEvents EmailHandling As System.Windows.Forms.TabPage
  Friend WithEvents Database As System.Windows.Forms.TabPage
  Friend WithEvents ActiveDirectory As System.Windows.Forms.TabPage
  Friend WithEvents ConfigurationFiles As System.Windows.Forms.TabPage
  Friend WithEvents Administrators As System.Windows.Forms.TabPage

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.General = New System.Windows.Forms.TabPage
    Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
    Me.Label9 = New System.Windows.Forms.Label
    Me.ComboBox1 = New System.Windows.Forms.ComboBox
    Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel
    Me.Label10 = New System.Windows.Forms.Label
    Me.ServiceStatus = New System.Windows.Forms.LinkLabel
    Me.Directories = New System.Windows.Forms.TabPage
    Me.txtNewFolder = New System.Windows.Forms.TextBox
    Me.lstDirectories = New System.Windows.Forms.ListBox
    Me.btnAdd = New System.Windows.Forms.Button
    Me.btnRemove = New System.Windows.Forms.Button
    Me.btnBrowse = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.Mailboxes = New System.Windows.Forms.TabPage
    Me.GroupBox5 = New System.Windows.Forms.GroupBox
    Me.btnRemoveMailbox = New System.Windows.Forms.Button
    Me.lstMailboxes = New System.Windows.Forms.ListBox
    Me.GroupBox4 = New System.Windows.Forms.GroupBox
    Me.chkUsePop3Ssl = New System.Windows.Forms.CheckBox
    Me.btnAddMailbox = New System.Windows.Forms.Button
    Me.btnCheck = New System.Windows.Forms.Button
    Me.txtPop3Password = New System.Windows.Forms.TextBox
    Me.Label16 = New System.Windows.Forms.Label
    Me.txtPop3User = New System.Windows.Forms.TextBox
    Me.Label15 = New System.Windows.Forms.Label
    Me.txtPop3Port = New System.Windows.Forms.TextBox
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.txtPop3Server = New System.Windows.Forms.TextBox
    Me.EmailHandling = New System.Windows.Forms.TabPage
    Me.btnPickupBrowse = New System.Windows.Forms.Button
    Me.txtPickup = New System.Windows.Forms.TextBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
    Me.Label6 = New System.Windows.Forms.Label
    Me.MaxBadMail = New System.Windows.Forms.TextBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.Database = New System.Windows.Forms.TabPage
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.btnCheckDB = New System.Windows.Forms.Button
    Me.txtdbPassword = New System.Windows.Forms.TextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.txtdbUser = New System.Windows.Forms.TextBox
    Me.txtdbName = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtdbServer = New System.Windows.Forms.TextBox
    Me.ActiveDirectory = New System.Windows.Forms.TabPage
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.rdoAD3 = New System.Windows.Forms.RadioButton
    Me.rdoAD2 = New System.Windows.Forms.RadioButton
    Me.rdoAD1 = New System.Windows.Forms.RadioButton
    Me.Label7 = New System.Windows.Forms.Label
    Me.txtDefaultOu = New System.Windows.Forms.TextBox
    Me.ConfigurationFiles = New System.Windows.Forms.TabPage
    Me.AgentConfigLocation = New System.Windows.Forms.TextBox
    Me.WebConfigLocation = New System.Windows.Forms.TextBox
    Me.agentBrowse = New System.Windows.Forms.Button
    Me.WebBrowse = New System.Windows.Forms.Button
    Me.chkUpdateAgent = New System.Windows.Forms.CheckBox
    Me.chkUpdateWeb = New System.Windows.Forms.CheckBox
    Me.Administrators = New System.Windows.Forms.TabPage
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.btnRemoveAdmin = New System.Windows.Forms.Button
    Me.btnAddAdmin = New System.Windows.Forms.Button
    Me.lstAdmins = New System.Windows.Forms.ListBox
    Me.txtAdmin = New System.Windows.Forms.TextBox
    Me.ServiceController1 = New System.ServiceProcess.ServiceController
    Me.btnOK = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnApply = New System.Windows.Forms.Button
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
    Me.TabControl1.SuspendLayout()
    Me.General.SuspendLayout()
    Me.FlowLayoutPanel2.SuspendLayout()
    Me.FlowLayoutPanel3.SuspendLayout()
    Me.Directories.SuspendLayout()
    Me.Mailboxes.SuspendLayout()
    Me.GroupBox5.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.EmailHandling.SuspendLayout()
    Me.FlowLayoutPanel1.SuspendLayout()
    Me.Database.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.ActiveDirectory.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.ConfigurationFiles.SuspendLayout()
    Me.Administrators.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.SuspendLayout()
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.General)
    Me.TabControl1.Controls.Add(Me.Directories)
    Me.TabControl1.Controls.Add(Me.Mailboxes)
    Me.TabControl1.Controls.Add(Me.EmailHandling)
    Me.TabControl1.Controls.Add(Me.Database)
    Me.TabControl1.Controls.Add(Me.ActiveDirectory)
    Me.TabControl1.Controls.Add(Me.ConfigurationFiles)
    Me.TabControl1.Controls.Add(Me.Administrators)
    Me.TabControl1.Location = New System.Drawing.Point(12, 12)
    Me.TabControl1.Multiline = True
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.Padding = New System.Drawing.Point(6, 5)
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(430, 367)
    Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
    Me.TabControl1.TabIndex = 0
    '
    'General
    '
    Me.General.Controls.Add(Me.FlowLayoutPanel2)
    Me.General.Controls.Add(Me.FlowLayoutPanel3)
    Me.General.Location = New System.Drawing.Point(4, 48)
    Me.General.Name = "General"
    Me.General.Padding = New System.Windows.Forms.Padding(3)
    Me.General.Size = New System.Drawing.Size(422, 315)
    Me.General.TabIndex = 0
    Me.General.Text = "General"
    Me.General.UseVisualStyleBackColor = True
    '
    'FlowLayoutPanel2
    '
    Me.FlowLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.Transparent
    Me.FlowLayoutPanel2.Controls.Add(Me.Label9)
    Me.FlowLayoutPanel2.Controls.Add(Me.ComboBox1)
    Me.FlowLayoutPanel2.Location = New System.Drawing.Point(32, 55)
    Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
    Me.FlowLayoutPanel2.Size = New System.Drawing.Size(323, 39)
    Me.FlowLayoutPanel2.TabIndex = 20
    '
    'Label9
    '
    Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label9.AutoSize = True
    Me.Label9.BackColor = System.Drawing.Color.Transparent
    Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label9.Location = New System.Drawing.Point(3, 7)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(74, 13)
    Me.Label9.TabIndex = 16
    Me.Label9.Text = "Logging Level"
    '
    'ComboBox1
    '
    Me.ComboBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox1.ItemHeight = 13
    Me.ComboBox1.Items.AddRange(New Object() {My.Resources.Low, My.Resources.Normal, My.Resources.High})
    Me.ComboBox1.Location = New System.Drawing.Point(83, 3)
    Me.ComboBox1.Name = "ComboBox1"
    Me.ComboBox1.Size = New System.Drawing.Size(72, 21)
    Me.ComboBox1.TabIndex = 17
    '
    'FlowLayoutPanel3
    '
    Me.FlowLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.FlowLayoutPanel3.BackColor = System.Drawing.Color.Transparent
    Me.FlowLayoutPanel3.Controls.Add(Me.Label10)
    Me.FlowLayoutPanel3.Controls.Add(Me.ServiceStatus)
    Me.FlowLayoutPanel3.Location = New System.Drawing.Point(32, 182)
    Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
    Me.FlowLayoutPanel3.Size = New System.Drawing.Size(323, 27)
    Me.FlowLayoutPanel3.TabIndex = 21
    '
    'Label10
    '
    Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label10.AutoSize = True
    Me.Label10.BackColor = System.Drawing.Color.Transparent
    Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label10.Location = New System.Drawing.Point(3, 0)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(162, 13)
    Me.Label10.TabIndex = 18
    Me.Label10.Text = "Welrarel SpamCenter Agent Status"
    '
    'ServiceStatus
    '
    Me.ServiceStatus.AutoSize = True
    Me.ServiceStatus.Location = New System.Drawing.Point(171, 0)
    Me.ServiceStatus.Name = "ServiceStatus"
    Me.ServiceStatus.Size = New System.Drawing.Size(59, 13)
    Me.ServiceStatus.TabIndex = 0
    Me.ServiceStatus.TabStop = True
    Me.ServiceStatus.Text = "LinkLabel1"
    '
    'Directories
    '
    Me.Directories.Controls.Add(Me.txtNewFolder)
    Me.Directories.Controls.Add(Me.lstDirectories)
    Me.Directories.Controls.Add(Me.btnAdd)
    Me.Directories.Controls.Add(Me.btnRemove)
    Me.Directories.Controls.Add(Me.btnBrowse)
    Me.Directories.Controls.Add(Me.Label1)
    Me.Directories.Location = New System.Drawing.Point(4, 48)
    Me.Directories.Name = "Directories"
    Me.Directories.Padding = New System.Windows.Forms.Padding(3)
    Me.Directories.Size = New System.Drawing.Size(422, 315)
    Me.Directories.TabIndex = 1
    Me.Directories.Text = "Directories"
    Me.Directories.UseVisualStyleBackColor = True
    '
    'txtNewFolder
    '
    Me.txtNewFolder.Location = New System.Drawing.Point(32, 44)
    Me.txtNewFolder.Name = "txtNewFolder"
    Me.txtNewFolder.Size = New System.Drawing.Size(300, 20)
    Me.txtNewFolder.TabIndex = 12
    '
    'lstDirectories
    '
    Me.lstDirectories.FormattingEnabled = True
    Me.lstDirectories.Location = New System.Drawing.Point(32, 104)
    Me.lstDirectories.Name = "lstDirectories"
    Me.lstDirectories.Size = New System.Drawing.Size(300, 69)
    Me.lstDirectories.TabIndex = 13
    '
    'btnAdd
    '
    Me.btnAdd.Enabled = False
    Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnAdd.Location = New System.Drawing.Point(257, 73)
    Me.btnAdd.Name = "btnAdd"
    Me.btnAdd.Size = New System.Drawing.Size(75, 23)
    Me.btnAdd.TabIndex = 14
    Me.btnAdd.Text = "Add"
    '
    'btnRemove
    '
    Me.btnRemove.Enabled = False
    Me.btnRemove.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnRemove.Location = New System.Drawing.Point(257, 181)
    Me.btnRemove.Name = "btnRemove"
    Me.btnRemove.Size = New System.Drawing.Size(75, 23)
    Me.btnRemove.TabIndex = 15
    Me.btnRemove.Text = "Remove"
    '
    'btnBrowse
    '
    Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnBrowse.Location = New System.Drawing.Point(339, 43)
    Me.btnBrowse.Name = "btnBrowse"
    Me.btnBrowse.Size = New System.Drawing.Size(64, 24)
    Me.btnBrowse.TabIndex = 16
    Me.btnBrowse.Text = "Browse..."
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label1.Location = New System.Drawing.Point(32, 20)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(371, 23)
    Me.Label1.TabIndex = 17
    Me.Label1.Text = "Choose Exchange IMF Archive directories to monitor:"
    '
    'Mailboxes
    '
    Me.Mailboxes.Controls.Add(Me.GroupBox5)
    Me.Mailboxes.Controls.Add(Me.GroupBox4)
    Me.Mailboxes.Location = New System.Drawing.Point(4, 48)
    Me.Mailboxes.Name = "Mailboxes"
    Me.Mailboxes.Size = New System.Drawing.Size(422, 315)
    Me.Mailboxes.TabIndex = 7
    Me.Mailboxes.Text = "Mailboxes"
    Me.Mailboxes.UseVisualStyleBackColor = True
    '
    'GroupBox5
    '
    Me.GroupBox5.Controls.Add(Me.btnRemoveMailbox)
    Me.GroupBox5.Controls.Add(Me.lstMailboxes)
    Me.GroupBox5.Location = New System.Drawing.Point(12, 176)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(384, 124)
    Me.GroupBox5.TabIndex = 1
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "Manage Exchange 2007 IMF Mailboxes"
    '
    'btnRemoveMailbox
    '
    Me.btnRemoveMailbox.Location = New System.Drawing.Point(258, 94)
    Me.btnRemoveMailbox.Name = "btnRemoveMailbox"
    Me.btnRemoveMailbox.Size = New System.Drawing.Size(85, 23)
    Me.btnRemoveMailbox.TabIndex = 12
    Me.btnRemoveMailbox.Text = "Remove"
    Me.btnRemoveMailbox.UseVisualStyleBackColor = True
    '
    'lstMailboxes
    '
    Me.lstMailboxes.FormattingEnabled = True
    Me.lstMailboxes.Location = New System.Drawing.Point(16, 32)
    Me.lstMailboxes.Name = "lstMailboxes"
    Me.lstMailboxes.Size = New System.Drawing.Size(327, 56)
    Me.lstMailboxes.TabIndex = 0
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.chkUsePop3Ssl)
    Me.GroupBox4.Controls.Add(Me.btnAddMailbox)
    Me.GroupBox4.Controls.Add(Me.btnCheck)
    Me.GroupBox4.Controls.Add(Me.txtPop3Password)
    Me.GroupBox4.Controls.Add(Me.Label16)
    Me.GroupBox4.Controls.Add(Me.txtPop3User)
    Me.GroupBox4.Controls.Add(Me.Label15)
    Me.GroupBox4.Controls.Add(Me.txtPop3Port)
    Me.GroupBox4.Controls.Add(Me.Label14)
    Me.GroupBox4.Controls.Add(Me.Label13)
    Me.GroupBox4.Controls.Add(Me.Label12)
    Me.GroupBox4.Controls.Add(Me.txtPop3Server)
    Me.GroupBox4.Location = New System.Drawing.Point(12, 23)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(384, 147)
    Me.GroupBox4.TabIndex = 0
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Add Exchange 2007 IMF Mailbox"
    '
    'chkUsePop3Ssl
    '
    Me.chkUsePop3Ssl.AutoSize = True
    Me.chkUsePop3Ssl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.chkUsePop3Ssl.Location = New System.Drawing.Point(16, 110)
    Me.chkUsePop3Ssl.Name = "chkUsePop3Ssl"
    Me.chkUsePop3Ssl.Size = New System.Drawing.Size(68, 17)
    Me.chkUsePop3Ssl.TabIndex = 13
    Me.chkUsePop3Ssl.Text = "Use SSL"
    Me.chkUsePop3Ssl.UseVisualStyleBackColor = True
    '
    'btnAddMailbox
    '
    Me.btnAddMailbox.Enabled = False
    Me.btnAddMailbox.Location = New System.Drawing.Point(287, 118)
    Me.btnAddMailbox.Name = "btnAddMailbox"
    Me.btnAddMailbox.Size = New System.Drawing.Size(56, 23)
    Me.btnAddMailbox.TabIndex = 12
    Me.btnAddMailbox.Text = "Add"
    Me.btnAddMailbox.UseVisualStyleBackColor = True
    '
    'btnCheck
    '
    Me.btnCheck.Location = New System.Drawing.Point(177, 118)
    Me.btnCheck.Name = "btnCheck"
    Me.btnCheck.Size = New System.Drawing.Size(104, 23)
    Me.btnCheck.TabIndex = 11
    Me.btnCheck.Text = "Check Settings"
    Me.btnCheck.UseVisualStyleBackColor = True
    '
    'txtPop3Password
    '
    Me.txtPop3Password.Location = New System.Drawing.Point(243, 84)
    Me.txtPop3Password.Name = "txtPop3Password"
    Me.txtPop3Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtPop3Password.Size = New System.Drawing.Size(100, 20)
    Me.txtPop3Password.TabIndex = 10
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Location = New System.Drawing.Point(174, 87)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(56, 13)
    Me.Label16.TabIndex = 9
    Me.Label16.Text = "Password:"
    '
    'txtPop3User
    '
    Me.txtPop3User.Location = New System.Drawing.Point(243, 58)
    Me.txtPop3User.Name = "txtPop3User"
    Me.txtPop3User.Size = New System.Drawing.Size(100, 20)
    Me.txtPop3User.TabIndex = 8
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Location = New System.Drawing.Point(174, 61)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(32, 13)
    Me.Label15.TabIndex = 7
    Me.Label15.Text = "User:"
    '
    'txtPop3Port
    '
    Me.txtPop3Port.AcceptsTab = True
    Me.txtPop3Port.Location = New System.Drawing.Point(63, 84)
    Me.txtPop3Port.Name = "txtPop3Port"
    Me.txtPop3Port.Size = New System.Drawing.Size(100, 20)
    Me.txtPop3Port.TabIndex = 6
    Me.txtPop3Port.Text = "110"
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(16, 87)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(29, 13)
    Me.Label14.TabIndex = 5
    Me.Label14.Text = "Port:"
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(16, 61)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(41, 13)
    Me.Label13.TabIndex = 4
    Me.Label13.Text = "Server:"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(13, 27)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(280, 13)
    Me.Label12.TabIndex = 3
    Me.Label12.Text = "Please provide the POP3 login information for this mailbox:"
    '
    'txtPop3Server
    '
    Me.txtPop3Server.Location = New System.Drawing.Point(63, 58)
    Me.txtPop3Server.Name = "txtPop3Server"
    Me.txtPop3Server.Size = New System.Drawing.Size(100, 20)
    Me.txtPop3Server.TabIndex = 2
    '
    'EmailHandling
    '
    Me.EmailHandling.Controls.Add(Me.btnPickupBrowse)
    Me.EmailHandling.Controls.Add(Me.txtPickup)
    Me.EmailHandling.Controls.Add(Me.Label11)
    Me.EmailHandling.Controls.Add(Me.FlowLayoutPanel1)
    Me.EmailHandling.Location = New System.Drawing.Point(4, 48)
    Me.EmailHandling.Name = "EmailHandling"
    Me.EmailHandling.Size = New System.Drawing.Size(422, 315)
    Me.EmailHandling.TabIndex = 2
    Me.EmailHandling.Text = "Email Handling"
    Me.EmailHandling.UseVisualStyleBackColor = True
    '
    'btnPickupBrowse
    '
    Me.btnPickupBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnPickupBrowse.Location = New System.Drawing.Point(341, 43)
    Me.btnPickupBrowse.Name = "btnPickupBrowse"
    Me.btnPickupBrowse.Size = New System.Drawing.Size(64, 23)
    Me.btnPickupBrowse.TabIndex = 25
    Me.btnPickupBrowse.Text = "Browse..."
    '
    'txtPickup
    '
    Me.txtPickup.Location = New System.Drawing.Point(35, 43)
    Me.txtPickup.Name = "txtPickup"
    Me.txtPickup.Size = New System.Drawing.Size(300, 20)
    Me.txtPickup.TabIndex = 24
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.Transparent
    Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label11.Location = New System.Drawing.Point(32, 20)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(296, 20)
    Me.Label11.TabIndex = 23
    Me.Label11.Text = "Specify your Exchange Server/IIS pickup directory:"
    '
    'FlowLayoutPanel1
    '
    Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
    Me.FlowLayoutPanel1.Controls.Add(Me.Label6)
    Me.FlowLayoutPanel1.Controls.Add(Me.MaxBadMail)
    Me.FlowLayoutPanel1.Controls.Add(Me.Label8)
    Me.FlowLayoutPanel1.Location = New System.Drawing.Point(35, 108)
    Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
    Me.FlowLayoutPanel1.Size = New System.Drawing.Size(300, 37)
    Me.FlowLayoutPanel1.TabIndex = 29
    '
    'Label6
    '
    Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label6.Location = New System.Drawing.Point(3, 6)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(124, 13)
    Me.Label6.TabIndex = 26
    Me.Label6.Text = "Delete BadMail files after"
    '
    'MaxBadMail
    '
    Me.MaxBadMail.Location = New System.Drawing.Point(133, 3)
    Me.MaxBadMail.Name = "MaxBadMail"
    Me.MaxBadMail.Size = New System.Drawing.Size(31, 20)
    Me.MaxBadMail.TabIndex = 27
    Me.MaxBadMail.Text = "7"
    Me.MaxBadMail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label8
    '
    Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label8.AutoSize = True
    Me.Label8.BackColor = System.Drawing.Color.Transparent
    Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label8.Location = New System.Drawing.Point(170, 6)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(32, 13)
    Me.Label8.TabIndex = 28
    Me.Label8.Text = "days."
    '
    'Database
    '
    Me.Database.Controls.Add(Me.GroupBox1)
    Me.Database.Location = New System.Drawing.Point(4, 48)
    Me.Database.Name = "Database"
    Me.Database.Size = New System.Drawing.Size(422, 315)
    Me.Database.TabIndex = 3
    Me.Database.Text = "Database"
    Me.Database.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.btnCheckDB)
    Me.GroupBox1.Controls.Add(Me.txtdbPassword)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.txtdbUser)
    Me.GroupBox1.Controls.Add(Me.txtdbName)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.txtdbServer)
    Me.GroupBox1.Location = New System.Drawing.Point(32, 20)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(359, 169)
    Me.GroupBox1.TabIndex = 25
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Edit your database settings"
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.Color.Transparent
    Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label5.Location = New System.Drawing.Point(6, 106)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(72, 16)
    Me.Label5.TabIndex = 27
    Me.Label5.Text = "Password:"
    '
    'btnCheckDB
    '
    Me.btnCheckDB.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCheckDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnCheckDB.Location = New System.Drawing.Point(96, 133)
    Me.btnCheckDB.Name = "btnCheckDB"
    Me.btnCheckDB.Size = New System.Drawing.Size(104, 23)
    Me.btnCheckDB.TabIndex = 24
    Me.btnCheckDB.Text = "Check Settings"
    '
    'txtdbPassword
    '
    Me.txtdbPassword.Location = New System.Drawing.Point(96, 106)
    Me.txtdbPassword.Name = "txtdbPassword"
    Me.txtdbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtdbPassword.Size = New System.Drawing.Size(216, 20)
    Me.txtdbPassword.TabIndex = 26
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label4.Location = New System.Drawing.Point(6, 81)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(72, 16)
    Me.Label4.TabIndex = 25
    Me.Label4.Text = "User:"
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label3.Location = New System.Drawing.Point(6, 57)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(72, 16)
    Me.Label3.TabIndex = 24
    Me.Label3.Text = "Database:"
    '
    'txtdbUser
    '
    Me.txtdbUser.Location = New System.Drawing.Point(96, 79)
    Me.txtdbUser.Name = "txtdbUser"
    Me.txtdbUser.Size = New System.Drawing.Size(216, 20)
    Me.txtdbUser.TabIndex = 23
    Me.txtdbUser.Text = "spamcenter"
    '
    'txtdbName
    '
    Me.txtdbName.Location = New System.Drawing.Point(96, 52)
    Me.txtdbName.Name = "txtdbName"
    Me.txtdbName.Size = New System.Drawing.Size(216, 20)
    Me.txtdbName.TabIndex = 22
    Me.txtdbName.Text = "SpamCenter"
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label2.Location = New System.Drawing.Point(6, 30)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(72, 16)
    Me.Label2.TabIndex = 21
    Me.Label2.Text = "Server:"
    '
    'txtdbServer
    '
    Me.txtdbServer.Location = New System.Drawing.Point(96, 25)
    Me.txtdbServer.Name = "txtdbServer"
    Me.txtdbServer.Size = New System.Drawing.Size(216, 20)
    Me.txtdbServer.TabIndex = 20
    '
    'ActiveDirectory
    '
    Me.ActiveDirectory.Controls.Add(Me.GroupBox2)
    Me.ActiveDirectory.Location = New System.Drawing.Point(4, 48)
    Me.ActiveDirectory.Name = "ActiveDirectory"
    Me.ActiveDirectory.Size = New System.Drawing.Size(422, 315)
    Me.ActiveDirectory.TabIndex = 4
    Me.ActiveDirectory.Text = "Active Directory"
    Me.ActiveDirectory.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox2.Controls.Add(Me.rdoAD3)
    Me.GroupBox2.Controls.Add(Me.rdoAD2)
    Me.GroupBox2.Controls.Add(Me.rdoAD1)
    Me.GroupBox2.Controls.Add(Me.Label7)
    Me.GroupBox2.Controls.Add(Me.txtDefaultOu)
    Me.GroupBox2.Location = New System.Drawing.Point(31, 20)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(359, 169)
    Me.GroupBox2.TabIndex = 26
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Active Directory Options"
    '
    'rdoAD3
    '
    Me.rdoAD3.AutoSize = True
    Me.rdoAD3.Location = New System.Drawing.Point(47, 74)
    Me.rdoAD3.Name = "rdoAD3"
    Me.rdoAD3.Size = New System.Drawing.Size(229, 17)
    Me.rdoAD3.TabIndex = 30
    Me.rdoAD3.Text = My.Resources.AD_never
    Me.rdoAD3.UseVisualStyleBackColor = True
    '
    'rdoAD2
    '
    Me.rdoAD2.AutoSize = True
    Me.rdoAD2.Location = New System.Drawing.Point(47, 51)
    Me.rdoAD2.Name = "rdoAD2"
    Me.rdoAD2.Size = New System.Drawing.Size(160, 17)
    Me.rdoAD2.TabIndex = 29
    Me.rdoAD2.Text = My.Resources.AD_choose
    Me.rdoAD2.UseVisualStyleBackColor = True
    '
    'rdoAD1
    '
    Me.rdoAD1.AutoSize = True
    Me.rdoAD1.Checked = True
    Me.rdoAD1.Location = New System.Drawing.Point(47, 28)
    Me.rdoAD1.Name = "rdoAD1"
    Me.rdoAD1.Size = New System.Drawing.Size(233, 17)
    Me.rdoAD1.TabIndex = 28
    Me.rdoAD1.TabStop = True
    Me.rdoAD1.Text = My.Resources.AD_always
    Me.rdoAD1.UseVisualStyleBackColor = True
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.Color.Transparent
    Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label7.Location = New System.Drawing.Point(44, 106)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(63, 16)
    Me.Label7.TabIndex = 27
    Me.Label7.Text = "Default OU:"
    '
    'txtDefaultOu
    '
    Me.txtDefaultOu.Location = New System.Drawing.Point(47, 125)
    Me.txtDefaultOu.Name = "txtDefaultOu"
    Me.txtDefaultOu.Size = New System.Drawing.Size(216, 20)
    Me.txtDefaultOu.TabIndex = 26
    '
    'ConfigurationFiles
    '
    Me.ConfigurationFiles.Controls.Add(Me.AgentConfigLocation)
    Me.ConfigurationFiles.Controls.Add(Me.WebConfigLocation)
    Me.ConfigurationFiles.Controls.Add(Me.agentBrowse)
    Me.ConfigurationFiles.Controls.Add(Me.WebBrowse)
    Me.ConfigurationFiles.Controls.Add(Me.chkUpdateAgent)
    Me.ConfigurationFiles.Controls.Add(Me.chkUpdateWeb)
    Me.ConfigurationFiles.Location = New System.Drawing.Point(4, 48)
    Me.ConfigurationFiles.Name = "ConfigurationFiles"
    Me.ConfigurationFiles.Size = New System.Drawing.Size(422, 315)
    Me.ConfigurationFiles.TabIndex = 5
    Me.ConfigurationFiles.Text = "Configuration Files"
    Me.ConfigurationFiles.UseVisualStyleBackColor = True
    '
    'AgentConfigLocation
    '
    Me.AgentConfigLocation.Location = New System.Drawing.Point(48, 44)
    Me.AgentConfigLocation.Name = "AgentConfigLocation"
    Me.AgentConfigLocation.Size = New System.Drawing.Size(288, 20)
    Me.AgentConfigLocation.TabIndex = 1
    '
    'WebConfigLocation
    '
    Me.WebConfigLocation.Location = New System.Drawing.Point(48, 108)
    Me.WebConfigLocation.Name = "WebConfigLocation"
    Me.WebConfigLocation.Size = New System.Drawing.Size(288, 20)
    Me.WebConfigLocation.TabIndex = 19
    '
    'agentBrowse
    '
    Me.agentBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.agentBrowse.Location = New System.Drawing.Point(339, 42)
    Me.agentBrowse.Name = "agentBrowse"
    Me.agentBrowse.Size = New System.Drawing.Size(64, 24)
    Me.agentBrowse.TabIndex = 17
    Me.agentBrowse.Text = "Browse..."
    '
    'WebBrowse
    '
    Me.WebBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.WebBrowse.Location = New System.Drawing.Point(339, 106)
    Me.WebBrowse.Name = "WebBrowse"
    Me.WebBrowse.Size = New System.Drawing.Size(64, 24)
    Me.WebBrowse.TabIndex = 20
    Me.WebBrowse.Text = "Browse..."
    '
    'chkUpdateAgent
    '
    Me.chkUpdateAgent.BackColor = System.Drawing.Color.Transparent
    Me.chkUpdateAgent.Checked = True
    Me.chkUpdateAgent.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkUpdateAgent.Location = New System.Drawing.Point(32, 20)
    Me.chkUpdateAgent.Name = "chkUpdateAgent"
    Me.chkUpdateAgent.Size = New System.Drawing.Size(216, 20)
    Me.chkUpdateAgent.TabIndex = 2
    Me.chkUpdateAgent.Text = My.Resources.Config_Agent
    Me.chkUpdateAgent.UseVisualStyleBackColor = False
    '
    'chkUpdateWeb
    '
    Me.chkUpdateWeb.BackColor = System.Drawing.Color.Transparent
    Me.chkUpdateWeb.Checked = True
    Me.chkUpdateWeb.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkUpdateWeb.Location = New System.Drawing.Point(32, 84)
    Me.chkUpdateWeb.Name = "chkUpdateWeb"
    Me.chkUpdateWeb.Size = New System.Drawing.Size(216, 20)
    Me.chkUpdateWeb.TabIndex = 18
    Me.chkUpdateWeb.Text = My.Resources.Cofig_Web
    Me.chkUpdateWeb.UseVisualStyleBackColor = False
    '
    'Administrators
    '
    Me.Administrators.Controls.Add(Me.GroupBox3)
    Me.Administrators.Location = New System.Drawing.Point(4, 48)
    Me.Administrators.Name = "Administrators"
    Me.Administrators.Size = New System.Drawing.Size(422, 315)
    Me.Administrators.TabIndex = 6
    Me.Administrators.Text = "Administrators"
    Me.Administrators.UseVisualStyleBackColor = True
    '
    'GroupBox3
    '
    Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox3.Controls.Add(Me.btnRemoveAdmin)
    Me.GroupBox3.Controls.Add(Me.btnAddAdmin)
    Me.GroupBox3.Controls.Add(Me.lstAdmins)
    Me.GroupBox3.Controls.Add(Me.txtAdmin)
    Me.GroupBox3.Location = New System.Drawing.Point(31, 20)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(359, 194)
    Me.GroupBox3.TabIndex = 0
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Manage Settings Administrators"
    '
    'btnRemoveAdmin
    '
    Me.btnRemoveAdmin.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnRemoveAdmin.Location = New System.Drawing.Point(254, 157)
    Me.btnRemoveAdmin.Name = "btnRemoveAdmin"
    Me.btnRemoveAdmin.Size = New System.Drawing.Size(75, 23)
    Me.btnRemoveAdmin.TabIndex = 19
    Me.btnRemoveAdmin.Text = "Remove"
    '
    'btnAddAdmin
    '
    Me.btnAddAdmin.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnAddAdmin.Location = New System.Drawing.Point(254, 50)
    Me.btnAddAdmin.Name = "btnAddAdmin"
    Me.btnAddAdmin.Size = New System.Drawing.Size(75, 23)
    Me.btnAddAdmin.TabIndex = 18
    Me.btnAddAdmin.Text = "Add"
    '
    'lstAdmins
    '
    Me.lstAdmins.Location = New System.Drawing.Point(29, 84)
    Me.lstAdmins.Name = "lstAdmins"
    Me.lstAdmins.Size = New System.Drawing.Size(300, 69)
    Me.lstAdmins.TabIndex = 17
    '
    'txtAdmin
    '
    Me.txtAdmin.Location = New System.Drawing.Point(29, 24)
    Me.txtAdmin.Name = "txtAdmin"
    Me.txtAdmin.Size = New System.Drawing.Size(300, 20)
    Me.txtAdmin.TabIndex = 16
    '
    'ServiceController1
    '
    Me.ServiceController1.ServiceName = "SpamCenter.Agent"
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(205, 396)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 1
    Me.btnOK.Text = "OK"
    Me.btnOK.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(286, 396)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 2
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnApply
    '
    Me.btnApply.Enabled = False
    Me.btnApply.Location = New System.Drawing.Point(367, 396)
    Me.btnApply.Name = "btnApply"
    Me.btnApply.Size = New System.Drawing.Size(75, 23)
    Me.btnApply.TabIndex = 3
    Me.btnApply.Text = "Apply"
    Me.btnApply.UseVisualStyleBackColor = True
    '
    'Timer1
    '
    Me.Timer1.Interval = 10000
    Me.Timer1.Enabled = True
    '
    'Main
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(468, 431)
    Me.Controls.Add(Me.btnApply)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.TabControl1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Main"
    Me.Text = "Welrarel SpamCenter Agent Configuration"
    Me.TabControl1.ResumeLayout(False)
    Me.General.ResumeLayout(False)
    Me.FlowLayoutPanel2.ResumeLayout(False)
    Me.FlowLayoutPanel2.PerformLayout()
    Me.FlowLayoutPanel3.ResumeLayout(False)
    Me.FlowLayoutPanel3.PerformLayout()
    Me.Directories.ResumeLayout(False)
    Me.Directories.PerformLayout()
    Me.Mailboxes.ResumeLayout(False)
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.EmailHandling.ResumeLayout(False)
    Me.EmailHandling.PerformLayout()
    Me.FlowLayoutPanel1.ResumeLayout(False)
    Me.FlowLayoutPanel1.PerformLayout()
    Me.Database.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ActiveDirectory.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ConfigurationFiles.ResumeLayout(False)
    Me.ConfigurationFiles.PerformLayout()
    Me.Administrators.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnApply As System.Windows.Forms.Button
  Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
  Friend WithEvents ServiceStatus As System.Windows.Forms.LinkLabel
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
  Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents btnAdd As System.Windows.Forms.Button
  Friend WithEvents btnRemove As System.Windows.Forms.Button
  Friend WithEvents btnBrowse As System.Windows.Forms.Button
  Friend WithEvents lstDirectories As System.Windows.Forms.ListBox
  Friend WithEvents txtNewFolder As System.Windows.Forms.TextBox
  Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents MaxBadMail As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents txtPickup As System.Windows.Forms.TextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents btnPickupBrowse As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtdbServer As System.Windows.Forms.TextBox
  Friend WithEvents txtdbName As System.Windows.Forms.TextBox
  Friend WithEvents txtdbPassword As System.Windows.Forms.TextBox
  Friend WithEvents txtdbUser As System.Windows.Forms.TextBox
  Friend WithEvents btnCheckDB As System.Windows.Forms.Button
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents rdoAD1 As System.Windows.Forms.RadioButton
  Friend WithEvents txtDefaultOu As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents rdoAD3 As System.Windows.Forms.RadioButton
  Friend WithEvents rdoAD2 As System.Windows.Forms.RadioButton
  Friend WithEvents AgentConfigLocation As System.Windows.Forms.TextBox
  Friend WithEvents WebConfigLocation As System.Windows.Forms.TextBox
  Friend WithEvents agentBrowse As System.Windows.Forms.Button
  Friend WithEvents WebBrowse As System.Windows.Forms.Button
  Friend WithEvents chkUpdateAgent As System.Windows.Forms.CheckBox
  Friend WithEvents chkUpdateWeb As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents lstAdmins As System.Windows.Forms.ListBox
  Friend WithEvents btnAddAdmin As System.Windows.Forms.Button
  Friend WithEvents btnRemoveAdmin As System.Windows.Forms.Button
  Friend WithEvents txtAdmin As System.Windows.Forms.TextBox
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents Mailboxes As System.Windows.Forms.TabPage
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents txtPop3Server As System.Windows.Forms.TextBox
  Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents txtPop3Password As System.Windows.Forms.TextBox
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents txtPop3User As System.Windows.Forms.TextBox
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents txtPop3Port As System.Windows.Forms.TextBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
  Friend WithEvents lstMailboxes As System.Windows.Forms.ListBox
  Friend WithEvents btnAddMailbox As System.Windows.Forms.Button
  Friend WithEvents btnCheck As System.Windows.Forms.Button
  Friend WithEvents btnRemoveMailbox As System.Windows.Forms.Button
  Friend WithEvents chkUsePop3Ssl As System.Windows.Forms.CheckBox
End Class
