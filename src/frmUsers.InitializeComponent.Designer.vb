Partial Class frmUsers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.pnlUsers = New System.Windows.Forms.Panel
        Me.btnAddUser = New RibbonStyle.RibbonMenuButton
        Me.pnlAddUsers = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkReqPass = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblPass = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblConfirm = New System.Windows.Forms.Label
        Me.btnAddCancel = New System.Windows.Forms.Button
        Me.btnCreateUser = New System.Windows.Forms.Button
        Me.pnlUserNav = New System.Windows.Forms.Panel
        Me.lblUserPageTotal = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnNextUserPage = New RibbonStyle.RibbonMenuButton
        Me.btnFirstUserPage = New RibbonStyle.RibbonMenuButton
        Me.btnPrevUserPage = New RibbonStyle.RibbonMenuButton
        Me.btnLastUserPage = New RibbonStyle.RibbonMenuButton
        Me.lblUserPage = New System.Windows.Forms.Label
        Me.btnUserDel8 = New System.Windows.Forms.Button
        Me.btnUserDel7 = New System.Windows.Forms.Button
        Me.btnUserDel6 = New System.Windows.Forms.Button
        Me.btnUserDel5 = New System.Windows.Forms.Button
        Me.btnUserDel4 = New System.Windows.Forms.Button
        Me.btnUserDel3 = New System.Windows.Forms.Button
        Me.btnUserDel2 = New System.Windows.Forms.Button
        Me.btnUserDel1 = New System.Windows.Forms.Button
        Me.btnUserEdit8 = New System.Windows.Forms.Button
        Me.btnUserNext8 = New System.Windows.Forms.Button
        Me.btnUserEdit7 = New System.Windows.Forms.Button
        Me.btnUserNext7 = New System.Windows.Forms.Button
        Me.btnUserEdit6 = New System.Windows.Forms.Button
        Me.btnUserNext6 = New System.Windows.Forms.Button
        Me.btnUserEdit5 = New System.Windows.Forms.Button
        Me.btnUserNext5 = New System.Windows.Forms.Button
        Me.btnUserEdit4 = New System.Windows.Forms.Button
        Me.btnUserNext4 = New System.Windows.Forms.Button
        Me.btnUserEdit3 = New System.Windows.Forms.Button
        Me.btnUserNext3 = New System.Windows.Forms.Button
        Me.btnUserEdit2 = New System.Windows.Forms.Button
        Me.btnUserNext2 = New System.Windows.Forms.Button
        Me.btnUserEdit1 = New System.Windows.Forms.Button
        Me.btnUserNext1 = New System.Windows.Forms.Button
        Me.lblUser_8 = New System.Windows.Forms.Label
        Me.lblUser_7 = New System.Windows.Forms.Label
        Me.lblUser_4 = New System.Windows.Forms.Label
        Me.lblUser_6 = New System.Windows.Forms.Label
        Me.lblUser_5 = New System.Windows.Forms.Label
        Me.lblUser_3 = New System.Windows.Forms.Label
        Me.lblUser_2 = New System.Windows.Forms.Label
        Me.lblUser_1 = New System.Windows.Forms.Label
        Me.btnUser = New System.Windows.Forms.PictureBox
        Me.btnExam = New System.Windows.Forms.PictureBox
        Me.pnlExam = New System.Windows.Forms.Panel
        Me.pnlExamNav = New System.Windows.Forms.Panel
        Me.btnPrevExamPage = New RibbonStyle.RibbonMenuButton
        Me.btnLastExamPage = New RibbonStyle.RibbonMenuButton
        Me.lblExamPage = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblExamPageTotal = New System.Windows.Forms.Label
        Me.btnFirstExamPage = New RibbonStyle.RibbonMenuButton
        Me.btnNextExamPage = New RibbonStyle.RibbonMenuButton
        Me.pnlActivation = New System.Windows.Forms.Panel
        Me.pnlUsedKey = New System.Windows.Forms.Panel
        Me.linkEmail = New System.Windows.Forms.LinkLabel
        Me.lblUsedKey = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnActivate = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLic4 = New System.Windows.Forms.TextBox
        Me.txtLic3 = New System.Windows.Forms.TextBox
        Me.txtLic1 = New System.Windows.Forms.TextBox
        Me.txtLic2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnExamUninstall8 = New System.Windows.Forms.Button
        Me.btnExamUninstall7 = New System.Windows.Forms.Button
        Me.btnExamUninstall6 = New System.Windows.Forms.Button
        Me.btnExamUninstall5 = New System.Windows.Forms.Button
        Me.btnExamUninstall4 = New System.Windows.Forms.Button
        Me.btnExamUninstall3 = New System.Windows.Forms.Button
        Me.btnExamUninstall2 = New System.Windows.Forms.Button
        Me.btnExamUninstall1 = New System.Windows.Forms.Button
        Me.btnExamUnlock8 = New System.Windows.Forms.Button
        Me.btnExamLaunch8 = New System.Windows.Forms.Button
        Me.btnExamUnlock7 = New System.Windows.Forms.Button
        Me.btnExamLaunch7 = New System.Windows.Forms.Button
        Me.btnExamUnlock6 = New System.Windows.Forms.Button
        Me.btnExamLaunch6 = New System.Windows.Forms.Button
        Me.btnExamUnlock5 = New System.Windows.Forms.Button
        Me.btnExamLaunch5 = New System.Windows.Forms.Button
        Me.btnExamUnlock4 = New System.Windows.Forms.Button
        Me.btnExamLaunch4 = New System.Windows.Forms.Button
        Me.btnExamUnlock3 = New System.Windows.Forms.Button
        Me.btnExamLaunch3 = New System.Windows.Forms.Button
        Me.btnExamUnlock2 = New System.Windows.Forms.Button
        Me.btnExamLaunch2 = New System.Windows.Forms.Button
        Me.btnExamUnlock1 = New System.Windows.Forms.Button
        Me.btnExamLaunch1 = New System.Windows.Forms.Button
        Me.lblExam_8 = New System.Windows.Forms.Label
        Me.lblExam_7 = New System.Windows.Forms.Label
        Me.lblExam_4 = New System.Windows.Forms.Label
        Me.lblExam_6 = New System.Windows.Forms.Label
        Me.lblExam_5 = New System.Windows.Forms.Label
        Me.lblExam_3 = New System.Windows.Forms.Label
        Me.lblExam_2 = New System.Windows.Forms.Label
        Me.lblExam_1 = New System.Windows.Forms.Label
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.balAddUser = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrBalloonUser = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnkDPI = New System.Windows.Forms.LinkLabel
        Me.pnlUsers.SuspendLayout()
        Me.pnlAddUsers.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlUserNav.SuspendLayout()
        CType(Me.btnUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExam.SuspendLayout()
        Me.pnlExamNav.SuspendLayout()
        Me.pnlActivation.SuspendLayout()
        Me.pnlUsedKey.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SkinEngine1
        '
        Me.SkinEngine1.SerialNumber = "YOUR_IRISSKIN_SERIAL_NUMBER"
        Me.SkinEngine1.SkinFile = Nothing
        '
        'pnlUsers
        '
        Me.pnlUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlUsers.BackgroundImage = My.Resources.Resources.user_back
        Me.pnlUsers.Controls.Add(Me.btnAddUser)
        Me.pnlUsers.Controls.Add(Me.pnlAddUsers)
        Me.pnlUsers.Controls.Add(Me.pnlUserNav)
        Me.pnlUsers.Controls.Add(Me.btnUserDel8)
        Me.pnlUsers.Controls.Add(Me.btnUserDel7)
        Me.pnlUsers.Controls.Add(Me.btnUserDel6)
        Me.pnlUsers.Controls.Add(Me.btnUserDel5)
        Me.pnlUsers.Controls.Add(Me.btnUserDel4)
        Me.pnlUsers.Controls.Add(Me.btnUserDel3)
        Me.pnlUsers.Controls.Add(Me.btnUserDel2)
        Me.pnlUsers.Controls.Add(Me.btnUserDel1)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit8)
        Me.pnlUsers.Controls.Add(Me.btnUserNext8)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit7)
        Me.pnlUsers.Controls.Add(Me.btnUserNext7)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit6)
        Me.pnlUsers.Controls.Add(Me.btnUserNext6)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit5)
        Me.pnlUsers.Controls.Add(Me.btnUserNext5)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit4)
        Me.pnlUsers.Controls.Add(Me.btnUserNext4)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit3)
        Me.pnlUsers.Controls.Add(Me.btnUserNext3)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit2)
        Me.pnlUsers.Controls.Add(Me.btnUserNext2)
        Me.pnlUsers.Controls.Add(Me.btnUserEdit1)
        Me.pnlUsers.Controls.Add(Me.btnUserNext1)
        Me.pnlUsers.Controls.Add(Me.lblUser_8)
        Me.pnlUsers.Controls.Add(Me.lblUser_7)
        Me.pnlUsers.Controls.Add(Me.lblUser_4)
        Me.pnlUsers.Controls.Add(Me.lblUser_6)
        Me.pnlUsers.Controls.Add(Me.lblUser_5)
        Me.pnlUsers.Controls.Add(Me.lblUser_3)
        Me.pnlUsers.Controls.Add(Me.lblUser_2)
        Me.pnlUsers.Controls.Add(Me.lblUser_1)
        Me.pnlUsers.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pnlUsers.Location = New System.Drawing.Point(159, 346)
        Me.pnlUsers.Name = "pnlUsers"
        Me.pnlUsers.Size = New System.Drawing.Size(514, 282)
        Me.pnlUsers.TabIndex = 82
        Me.pnlUsers.Tag = ""
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnAddUser.BackColor = System.Drawing.Color.Transparent
        Me.btnAddUser.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnAddUser.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnAddUser.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnAddUser.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnAddUser.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAddUser.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAddUser.FadingSpeed = 0
        Me.btnAddUser.FlatAppearance.BorderSize = 0
        Me.btnAddUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddUser.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUser.ForeColor = System.Drawing.Color.Black
        Me.btnAddUser.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnAddUser.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnAddUser.ImageOffset = 5
        Me.btnAddUser.IsPressed = False
        Me.btnAddUser.KeepPress = False
        Me.btnAddUser.Location = New System.Drawing.Point(293, 257)
        Me.btnAddUser.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAddUser.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnAddUser.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Radius = 8
        Me.btnAddUser.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnAddUser.Size = New System.Drawing.Size(61, 16)
        Me.btnAddUser.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnAddUser.SplitDistance = 0
        Me.btnAddUser.TabIndex = 170
        Me.btnAddUser.Tag = "9999"
        Me.btnAddUser.Text = "Add User"
        Me.btnAddUser.Title = ""
        Me.balAddUser.SetToolTip(Me.btnAddUser, "Click Here To Add User")
        Me.btnAddUser.UseVisualStyleBackColor = True
        '
        'pnlAddUsers
        '
        Me.pnlAddUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlAddUsers.Controls.Add(Me.GroupBox1)
        Me.pnlAddUsers.Location = New System.Drawing.Point(2, 33)
        Me.pnlAddUsers.Name = "pnlAddUsers"
        Me.pnlAddUsers.Size = New System.Drawing.Size(432, 215)
        Me.pnlAddUsers.TabIndex = 81
        Me.pnlAddUsers.Tag = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.chkReqPass)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtLastName)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.txtConfirmPassword)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblPass)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.Controls.Add(Me.txtFirstName)
        Me.GroupBox1.Controls.Add(Me.lblConfirm)
        Me.GroupBox1.Controls.Add(Me.btnAddCancel)
        Me.GroupBox1.Controls.Add(Me.btnCreateUser)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 204)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add/Edit User"
        '
        'chkReqPass
        '
        Me.chkReqPass.Location = New System.Drawing.Point(223, 39)
        Me.chkReqPass.Name = "chkReqPass"
        Me.chkReqPass.Size = New System.Drawing.Size(168, 24)
        Me.chkReqPass.TabIndex = 6
        Me.chkReqPass.Text = "Require Password"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Username:"
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(16, 127)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(192, 23)
        Me.txtLastName.TabIndex = 3
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(223, 87)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(184, 23)
        Me.txtPassword.TabIndex = 7
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Enabled = False
        Me.txtConfirmPassword.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirmPassword.Location = New System.Drawing.Point(223, 127)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(184, 23)
        Me.txtConfirmPassword.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "First Name:"
        '
        'lblPass
        '
        Me.lblPass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.Location = New System.Drawing.Point(223, 71)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(184, 16)
        Me.lblPass.TabIndex = 76
        Me.lblPass.Text = "Password:"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Last Name:"
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(16, 44)
        Me.txtUserName.MaxLength = 20
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(192, 23)
        Me.txtUserName.TabIndex = 1
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(16, 87)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(192, 23)
        Me.txtFirstName.TabIndex = 2
        '
        'lblConfirm
        '
        Me.lblConfirm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblConfirm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirm.Location = New System.Drawing.Point(223, 111)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(184, 16)
        Me.lblConfirm.TabIndex = 79
        Me.lblConfirm.Text = "Confirm Password: "
        '
        'btnAddCancel
        '
        Me.btnAddCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCancel.Location = New System.Drawing.Point(223, 163)
        Me.btnAddCancel.Name = "btnAddCancel"
        Me.btnAddCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnAddCancel.TabIndex = 5
        Me.btnAddCancel.Text = "Cancel"
        '
        'btnCreateUser
        '
        Me.btnCreateUser.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateUser.Location = New System.Drawing.Point(138, 163)
        Me.btnCreateUser.Name = "btnCreateUser"
        Me.btnCreateUser.Size = New System.Drawing.Size(80, 23)
        Me.btnCreateUser.TabIndex = 4
        Me.btnCreateUser.Text = "Create User"
        '
        'pnlUserNav
        '
        Me.pnlUserNav.BackColor = System.Drawing.Color.Transparent
        Me.pnlUserNav.Controls.Add(Me.lblUserPageTotal)
        Me.pnlUserNav.Controls.Add(Me.Label4)
        Me.pnlUserNav.Controls.Add(Me.btnNextUserPage)
        Me.pnlUserNav.Controls.Add(Me.btnFirstUserPage)
        Me.pnlUserNav.Controls.Add(Me.btnPrevUserPage)
        Me.pnlUserNav.Controls.Add(Me.btnLastUserPage)
        Me.pnlUserNav.Controls.Add(Me.lblUserPage)
        Me.pnlUserNav.Location = New System.Drawing.Point(335, 254)
        Me.pnlUserNav.Name = "pnlUserNav"
        Me.pnlUserNav.Size = New System.Drawing.Size(184, 25)
        Me.pnlUserNav.TabIndex = 249
        '
        'lblUserPageTotal
        '
        Me.lblUserPageTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPageTotal.Location = New System.Drawing.Point(109, 3)
        Me.lblUserPageTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblUserPageTotal.Name = "lblUserPageTotal"
        Me.lblUserPageTotal.Size = New System.Drawing.Size(19, 16)
        Me.lblUserPageTotal.TabIndex = 144
        Me.lblUserPageTotal.Text = "88"
        Me.lblUserPageTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(94, 2)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 17)
        Me.Label4.TabIndex = 195
        Me.Label4.Text = "of"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNextUserPage
        '
        Me.btnNextUserPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnNextUserPage.BackColor = System.Drawing.Color.Transparent
        Me.btnNextUserPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnNextUserPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnNextUserPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnNextUserPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnNextUserPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNextUserPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNextUserPage.FadingSpeed = 35
        Me.btnNextUserPage.FlatAppearance.BorderSize = 0
        Me.btnNextUserPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextUserPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextUserPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnNextUserPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnNextUserPage.ImageOffset = 0
        Me.btnNextUserPage.IsPressed = False
        Me.btnNextUserPage.KeepPress = False
        Me.btnNextUserPage.Location = New System.Drawing.Point(127, 4)
        Me.btnNextUserPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnNextUserPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnNextUserPage.Name = "btnNextUserPage"
        Me.btnNextUserPage.Radius = 6
        Me.btnNextUserPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnNextUserPage.Size = New System.Drawing.Size(20, 15)
        Me.btnNextUserPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnNextUserPage.SplitDistance = 0
        Me.btnNextUserPage.TabIndex = 143
        Me.btnNextUserPage.Tag = "9999"
        Me.btnNextUserPage.Text = ">"
        Me.btnNextUserPage.Title = ""
        Me.btnNextUserPage.UseVisualStyleBackColor = True
        '
        'btnFirstUserPage
        '
        Me.btnFirstUserPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnFirstUserPage.BackColor = System.Drawing.Color.Transparent
        Me.btnFirstUserPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnFirstUserPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnFirstUserPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnFirstUserPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnFirstUserPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFirstUserPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFirstUserPage.FadingSpeed = 35
        Me.btnFirstUserPage.FlatAppearance.BorderSize = 0
        Me.btnFirstUserPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirstUserPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirstUserPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnFirstUserPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnFirstUserPage.ImageOffset = 0
        Me.btnFirstUserPage.IsPressed = False
        Me.btnFirstUserPage.KeepPress = False
        Me.btnFirstUserPage.Location = New System.Drawing.Point(27, 4)
        Me.btnFirstUserPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnFirstUserPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnFirstUserPage.Name = "btnFirstUserPage"
        Me.btnFirstUserPage.Radius = 6
        Me.btnFirstUserPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnFirstUserPage.Size = New System.Drawing.Size(27, 15)
        Me.btnFirstUserPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnFirstUserPage.SplitDistance = 0
        Me.btnFirstUserPage.TabIndex = 141
        Me.btnFirstUserPage.Tag = "9999"
        Me.btnFirstUserPage.Text = "|<<"
        Me.btnFirstUserPage.Title = ""
        Me.btnFirstUserPage.UseVisualStyleBackColor = True
        '
        'btnPrevUserPage
        '
        Me.btnPrevUserPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnPrevUserPage.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevUserPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnPrevUserPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnPrevUserPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnPrevUserPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnPrevUserPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrevUserPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrevUserPage.FadingSpeed = 35
        Me.btnPrevUserPage.FlatAppearance.BorderSize = 0
        Me.btnPrevUserPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevUserPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevUserPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnPrevUserPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnPrevUserPage.ImageOffset = 0
        Me.btnPrevUserPage.IsPressed = False
        Me.btnPrevUserPage.KeepPress = False
        Me.btnPrevUserPage.Location = New System.Drawing.Point(57, 4)
        Me.btnPrevUserPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnPrevUserPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnPrevUserPage.Name = "btnPrevUserPage"
        Me.btnPrevUserPage.Radius = 6
        Me.btnPrevUserPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnPrevUserPage.Size = New System.Drawing.Size(20, 15)
        Me.btnPrevUserPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnPrevUserPage.SplitDistance = 0
        Me.btnPrevUserPage.TabIndex = 142
        Me.btnPrevUserPage.Tag = "9999"
        Me.btnPrevUserPage.Text = "<"
        Me.btnPrevUserPage.Title = ""
        Me.btnPrevUserPage.UseVisualStyleBackColor = True
        '
        'btnLastUserPage
        '
        Me.btnLastUserPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnLastUserPage.BackColor = System.Drawing.Color.Transparent
        Me.btnLastUserPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnLastUserPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnLastUserPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnLastUserPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnLastUserPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLastUserPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLastUserPage.FadingSpeed = 35
        Me.btnLastUserPage.FlatAppearance.BorderSize = 0
        Me.btnLastUserPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLastUserPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLastUserPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnLastUserPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnLastUserPage.ImageOffset = 0
        Me.btnLastUserPage.IsPressed = False
        Me.btnLastUserPage.KeepPress = False
        Me.btnLastUserPage.Location = New System.Drawing.Point(149, 4)
        Me.btnLastUserPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnLastUserPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnLastUserPage.Name = "btnLastUserPage"
        Me.btnLastUserPage.Radius = 6
        Me.btnLastUserPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnLastUserPage.Size = New System.Drawing.Size(24, 15)
        Me.btnLastUserPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnLastUserPage.SplitDistance = 0
        Me.btnLastUserPage.TabIndex = 83
        Me.btnLastUserPage.Tag = "9999"
        Me.btnLastUserPage.Text = ">>|"
        Me.btnLastUserPage.Title = ""
        Me.btnLastUserPage.UseVisualStyleBackColor = True
        '
        'lblUserPage
        '
        Me.lblUserPage.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPage.Location = New System.Drawing.Point(78, 3)
        Me.lblUserPage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblUserPage.Name = "lblUserPage"
        Me.lblUserPage.Size = New System.Drawing.Size(19, 16)
        Me.lblUserPage.TabIndex = 194
        Me.lblUserPage.Text = "88"
        Me.lblUserPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUserDel8
        '
        Me.btnUserDel8.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel8.FlatAppearance.BorderSize = 0
        Me.btnUserDel8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel8.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel8.Image = My.Resources.Resources.button_delete
        Me.btnUserDel8.Location = New System.Drawing.Point(488, 224)
        Me.btnUserDel8.Name = "btnUserDel8"
        Me.btnUserDel8.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel8.TabIndex = 214
        Me.btnUserDel8.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel8, "Remove User")
        Me.btnUserDel8.UseVisualStyleBackColor = False
        '
        'btnUserDel7
        '
        Me.btnUserDel7.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel7.FlatAppearance.BorderSize = 0
        Me.btnUserDel7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel7.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel7.Image = My.Resources.Resources.button_delete
        Me.btnUserDel7.Location = New System.Drawing.Point(488, 196)
        Me.btnUserDel7.Name = "btnUserDel7"
        Me.btnUserDel7.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel7.TabIndex = 214
        Me.btnUserDel7.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel7, "Remove User")
        Me.btnUserDel7.UseVisualStyleBackColor = False
        '
        'btnUserDel6
        '
        Me.btnUserDel6.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel6.FlatAppearance.BorderSize = 0
        Me.btnUserDel6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel6.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel6.Image = My.Resources.Resources.button_delete
        Me.btnUserDel6.Location = New System.Drawing.Point(489, 169)
        Me.btnUserDel6.Name = "btnUserDel6"
        Me.btnUserDel6.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel6.TabIndex = 214
        Me.btnUserDel6.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel6, "Remove User")
        Me.btnUserDel6.UseVisualStyleBackColor = False
        '
        'btnUserDel5
        '
        Me.btnUserDel5.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel5.FlatAppearance.BorderSize = 0
        Me.btnUserDel5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel5.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel5.Image = My.Resources.Resources.button_delete
        Me.btnUserDel5.Location = New System.Drawing.Point(489, 143)
        Me.btnUserDel5.Name = "btnUserDel5"
        Me.btnUserDel5.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel5.TabIndex = 214
        Me.btnUserDel5.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel5, "Remove User")
        Me.btnUserDel5.UseVisualStyleBackColor = False
        '
        'btnUserDel4
        '
        Me.btnUserDel4.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel4.FlatAppearance.BorderSize = 0
        Me.btnUserDel4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel4.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel4.Image = My.Resources.Resources.button_delete
        Me.btnUserDel4.Location = New System.Drawing.Point(489, 115)
        Me.btnUserDel4.Name = "btnUserDel4"
        Me.btnUserDel4.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel4.TabIndex = 214
        Me.btnUserDel4.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel4, "Remove User")
        Me.btnUserDel4.UseVisualStyleBackColor = False
        '
        'btnUserDel3
        '
        Me.btnUserDel3.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel3.FlatAppearance.BorderSize = 0
        Me.btnUserDel3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel3.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel3.Image = My.Resources.Resources.button_delete
        Me.btnUserDel3.Location = New System.Drawing.Point(489, 88)
        Me.btnUserDel3.Name = "btnUserDel3"
        Me.btnUserDel3.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel3.TabIndex = 214
        Me.btnUserDel3.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel3, "Remove User")
        Me.btnUserDel3.UseVisualStyleBackColor = False
        '
        'btnUserDel2
        '
        Me.btnUserDel2.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel2.FlatAppearance.BorderSize = 0
        Me.btnUserDel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel2.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel2.Image = My.Resources.Resources.button_delete
        Me.btnUserDel2.Location = New System.Drawing.Point(489, 62)
        Me.btnUserDel2.Name = "btnUserDel2"
        Me.btnUserDel2.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel2.TabIndex = 214
        Me.btnUserDel2.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel2, "Remove User")
        Me.btnUserDel2.UseVisualStyleBackColor = False
        '
        'btnUserDel1
        '
        Me.btnUserDel1.BackColor = System.Drawing.Color.Transparent
        Me.btnUserDel1.FlatAppearance.BorderSize = 0
        Me.btnUserDel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserDel1.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserDel1.Image = My.Resources.Resources.button_delete
        Me.btnUserDel1.Location = New System.Drawing.Point(488, 34)
        Me.btnUserDel1.Name = "btnUserDel1"
        Me.btnUserDel1.Size = New System.Drawing.Size(24, 23)
        Me.btnUserDel1.TabIndex = 214
        Me.btnUserDel1.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserDel1, "Remove User")
        Me.btnUserDel1.UseVisualStyleBackColor = False
        '
        'btnUserEdit8
        '
        Me.btnUserEdit8.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit8.FlatAppearance.BorderSize = 0
        Me.btnUserEdit8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit8.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit8.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit8.Location = New System.Drawing.Point(463, 223)
        Me.btnUserEdit8.Name = "btnUserEdit8"
        Me.btnUserEdit8.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit8.TabIndex = 215
        Me.btnUserEdit8.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit8, "Edit User")
        Me.btnUserEdit8.UseVisualStyleBackColor = False
        '
        'btnUserNext8
        '
        Me.btnUserNext8.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext8.FlatAppearance.BorderSize = 0
        Me.btnUserNext8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext8.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext8.Image = My.Resources.Resources.button_next
        Me.btnUserNext8.Location = New System.Drawing.Point(436, 223)
        Me.btnUserNext8.Name = "btnUserNext8"
        Me.btnUserNext8.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext8.TabIndex = 216
        Me.btnUserNext8.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext8, "Goto Exam List")
        Me.btnUserNext8.UseVisualStyleBackColor = False
        '
        'btnUserEdit7
        '
        Me.btnUserEdit7.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit7.FlatAppearance.BorderSize = 0
        Me.btnUserEdit7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit7.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit7.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit7.Location = New System.Drawing.Point(463, 196)
        Me.btnUserEdit7.Name = "btnUserEdit7"
        Me.btnUserEdit7.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit7.TabIndex = 215
        Me.btnUserEdit7.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit7, "Edit User")
        Me.btnUserEdit7.UseVisualStyleBackColor = False
        '
        'btnUserNext7
        '
        Me.btnUserNext7.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext7.FlatAppearance.BorderSize = 0
        Me.btnUserNext7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext7.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext7.Image = My.Resources.Resources.button_next
        Me.btnUserNext7.Location = New System.Drawing.Point(436, 196)
        Me.btnUserNext7.Name = "btnUserNext7"
        Me.btnUserNext7.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext7.TabIndex = 216
        Me.btnUserNext7.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext7, "Goto Exam List")
        Me.btnUserNext7.UseVisualStyleBackColor = False
        '
        'btnUserEdit6
        '
        Me.btnUserEdit6.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit6.FlatAppearance.BorderSize = 0
        Me.btnUserEdit6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit6.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit6.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit6.Location = New System.Drawing.Point(464, 168)
        Me.btnUserEdit6.Name = "btnUserEdit6"
        Me.btnUserEdit6.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit6.TabIndex = 215
        Me.btnUserEdit6.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit6, "Edit User")
        Me.btnUserEdit6.UseVisualStyleBackColor = False
        '
        'btnUserNext6
        '
        Me.btnUserNext6.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext6.FlatAppearance.BorderSize = 0
        Me.btnUserNext6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext6.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext6.Image = My.Resources.Resources.button_next
        Me.btnUserNext6.Location = New System.Drawing.Point(437, 169)
        Me.btnUserNext6.Name = "btnUserNext6"
        Me.btnUserNext6.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext6.TabIndex = 216
        Me.btnUserNext6.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext6, "Goto Exam List")
        Me.btnUserNext6.UseVisualStyleBackColor = False
        '
        'btnUserEdit5
        '
        Me.btnUserEdit5.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit5.FlatAppearance.BorderSize = 0
        Me.btnUserEdit5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit5.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit5.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit5.Location = New System.Drawing.Point(464, 142)
        Me.btnUserEdit5.Name = "btnUserEdit5"
        Me.btnUserEdit5.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit5.TabIndex = 215
        Me.btnUserEdit5.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit5, "Edit User")
        Me.btnUserEdit5.UseVisualStyleBackColor = False
        '
        'btnUserNext5
        '
        Me.btnUserNext5.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext5.FlatAppearance.BorderSize = 0
        Me.btnUserNext5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext5.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext5.Image = My.Resources.Resources.button_next
        Me.btnUserNext5.Location = New System.Drawing.Point(437, 143)
        Me.btnUserNext5.Name = "btnUserNext5"
        Me.btnUserNext5.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext5.TabIndex = 216
        Me.btnUserNext5.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext5, "Goto Exam List")
        Me.btnUserNext5.UseVisualStyleBackColor = False
        '
        'btnUserEdit4
        '
        Me.btnUserEdit4.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit4.FlatAppearance.BorderSize = 0
        Me.btnUserEdit4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit4.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit4.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit4.Location = New System.Drawing.Point(464, 115)
        Me.btnUserEdit4.Name = "btnUserEdit4"
        Me.btnUserEdit4.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit4.TabIndex = 215
        Me.btnUserEdit4.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit4, "Edit User")
        Me.btnUserEdit4.UseVisualStyleBackColor = False
        '
        'btnUserNext4
        '
        Me.btnUserNext4.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext4.FlatAppearance.BorderSize = 0
        Me.btnUserNext4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext4.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext4.Image = My.Resources.Resources.button_next
        Me.btnUserNext4.Location = New System.Drawing.Point(437, 115)
        Me.btnUserNext4.Name = "btnUserNext4"
        Me.btnUserNext4.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext4.TabIndex = 216
        Me.btnUserNext4.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext4, "Goto Exam List")
        Me.btnUserNext4.UseVisualStyleBackColor = False
        '
        'btnUserEdit3
        '
        Me.btnUserEdit3.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit3.FlatAppearance.BorderSize = 0
        Me.btnUserEdit3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit3.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit3.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit3.Location = New System.Drawing.Point(464, 88)
        Me.btnUserEdit3.Name = "btnUserEdit3"
        Me.btnUserEdit3.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit3.TabIndex = 215
        Me.btnUserEdit3.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit3, "Edit User")
        Me.btnUserEdit3.UseVisualStyleBackColor = False
        '
        'btnUserNext3
        '
        Me.btnUserNext3.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext3.FlatAppearance.BorderSize = 0
        Me.btnUserNext3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext3.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext3.Image = My.Resources.Resources.button_next
        Me.btnUserNext3.Location = New System.Drawing.Point(437, 88)
        Me.btnUserNext3.Name = "btnUserNext3"
        Me.btnUserNext3.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext3.TabIndex = 216
        Me.btnUserNext3.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext3, "Goto Exam List")
        Me.btnUserNext3.UseVisualStyleBackColor = False
        '
        'btnUserEdit2
        '
        Me.btnUserEdit2.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit2.FlatAppearance.BorderSize = 0
        Me.btnUserEdit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit2.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit2.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit2.Location = New System.Drawing.Point(464, 61)
        Me.btnUserEdit2.Name = "btnUserEdit2"
        Me.btnUserEdit2.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit2.TabIndex = 215
        Me.btnUserEdit2.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit2, "Edit User")
        Me.btnUserEdit2.UseVisualStyleBackColor = False
        '
        'btnUserNext2
        '
        Me.btnUserNext2.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext2.FlatAppearance.BorderSize = 0
        Me.btnUserNext2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext2.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext2.Image = My.Resources.Resources.button_next
        Me.btnUserNext2.Location = New System.Drawing.Point(437, 62)
        Me.btnUserNext2.Name = "btnUserNext2"
        Me.btnUserNext2.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext2.TabIndex = 216
        Me.btnUserNext2.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext2, "Goto Exam List")
        Me.btnUserNext2.UseVisualStyleBackColor = False
        '
        'btnUserEdit1
        '
        Me.btnUserEdit1.BackColor = System.Drawing.Color.Transparent
        Me.btnUserEdit1.FlatAppearance.BorderSize = 0
        Me.btnUserEdit1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserEdit1.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserEdit1.Image = My.Resources.Resources.button_edit
        Me.btnUserEdit1.Location = New System.Drawing.Point(463, 34)
        Me.btnUserEdit1.Name = "btnUserEdit1"
        Me.btnUserEdit1.Size = New System.Drawing.Size(24, 23)
        Me.btnUserEdit1.TabIndex = 215
        Me.btnUserEdit1.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserEdit1, "Edit User")
        Me.btnUserEdit1.UseVisualStyleBackColor = False
        '
        'btnUserNext1
        '
        Me.btnUserNext1.BackColor = System.Drawing.Color.Transparent
        Me.btnUserNext1.FlatAppearance.BorderSize = 0
        Me.btnUserNext1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUserNext1.ForeColor = System.Drawing.Color.Transparent
        Me.btnUserNext1.Image = My.Resources.Resources.button_next
        Me.btnUserNext1.Location = New System.Drawing.Point(436, 34)
        Me.btnUserNext1.Name = "btnUserNext1"
        Me.btnUserNext1.Size = New System.Drawing.Size(24, 23)
        Me.btnUserNext1.TabIndex = 216
        Me.btnUserNext1.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnUserNext1, "Goto Exam List")
        Me.btnUserNext1.UseVisualStyleBackColor = False
        '
        'lblUser_8
        '
        Me.lblUser_8.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_8.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_8.ForeColor = System.Drawing.Color.Black
        Me.lblUser_8.Location = New System.Drawing.Point(8, 221)
        Me.lblUser_8.Name = "lblUser_8"
        Me.lblUser_8.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_8.TabIndex = 128
        Me.lblUser_8.Tag = "9999"
        Me.lblUser_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_7
        '
        Me.lblUser_7.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_7.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_7.ForeColor = System.Drawing.Color.Black
        Me.lblUser_7.Location = New System.Drawing.Point(8, 196)
        Me.lblUser_7.Name = "lblUser_7"
        Me.lblUser_7.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_7.TabIndex = 127
        Me.lblUser_7.Tag = "9999"
        Me.lblUser_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_4
        '
        Me.lblUser_4.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_4.ForeColor = System.Drawing.Color.Black
        Me.lblUser_4.Location = New System.Drawing.Point(8, 115)
        Me.lblUser_4.Name = "lblUser_4"
        Me.lblUser_4.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_4.TabIndex = 126
        Me.lblUser_4.Tag = "9999"
        Me.lblUser_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_6
        '
        Me.lblUser_6.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_6.ForeColor = System.Drawing.Color.Black
        Me.lblUser_6.Location = New System.Drawing.Point(8, 169)
        Me.lblUser_6.Name = "lblUser_6"
        Me.lblUser_6.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_6.TabIndex = 125
        Me.lblUser_6.Tag = "9999"
        Me.lblUser_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_5
        '
        Me.lblUser_5.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_5.ForeColor = System.Drawing.Color.Black
        Me.lblUser_5.Location = New System.Drawing.Point(8, 142)
        Me.lblUser_5.Name = "lblUser_5"
        Me.lblUser_5.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_5.TabIndex = 124
        Me.lblUser_5.Tag = "9999"
        Me.lblUser_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_3
        '
        Me.lblUser_3.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_3.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_3.ForeColor = System.Drawing.Color.Black
        Me.lblUser_3.Location = New System.Drawing.Point(8, 88)
        Me.lblUser_3.Name = "lblUser_3"
        Me.lblUser_3.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_3.TabIndex = 123
        Me.lblUser_3.Tag = "9999"
        Me.lblUser_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_2
        '
        Me.lblUser_2.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_2.ForeColor = System.Drawing.Color.Black
        Me.lblUser_2.Location = New System.Drawing.Point(8, 60)
        Me.lblUser_2.Name = "lblUser_2"
        Me.lblUser_2.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_2.TabIndex = 122
        Me.lblUser_2.Tag = "9999"
        Me.lblUser_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser_1
        '
        Me.lblUser_1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lblUser_1.BackColor = System.Drawing.Color.Transparent
        Me.lblUser_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser_1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblUser_1.ForeColor = System.Drawing.Color.Black
        Me.lblUser_1.Location = New System.Drawing.Point(8, 34)
        Me.lblUser_1.Name = "lblUser_1"
        Me.lblUser_1.Size = New System.Drawing.Size(417, 23)
        Me.lblUser_1.TabIndex = 121
        Me.lblUser_1.Tag = "9999"
        Me.lblUser_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUser
        '
        Me.btnUser.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnUser.Image = CType(resources.GetObject("btnUser.Image"), System.Drawing.Image)
        Me.btnUser.Location = New System.Drawing.Point(8, 4)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(140, 86)
        Me.btnUser.TabIndex = 0
        Me.btnUser.TabStop = False
        '
        'btnExam
        '
        Me.btnExam.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExam.Image = CType(resources.GetObject("btnExam.Image"), System.Drawing.Image)
        Me.btnExam.Location = New System.Drawing.Point(8, 90)
        Me.btnExam.Name = "btnExam"
        Me.btnExam.Size = New System.Drawing.Size(140, 86)
        Me.btnExam.TabIndex = 1
        Me.btnExam.TabStop = False
        '
        'pnlExam
        '
        Me.pnlExam.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlExam.BackgroundImage = My.Resources.Resources.exam_back
        Me.pnlExam.Controls.Add(Me.pnlExamNav)
        Me.pnlExam.Controls.Add(Me.pnlActivation)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall8)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall7)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall6)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall5)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall4)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall3)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall2)
        Me.pnlExam.Controls.Add(Me.btnExamUninstall1)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock8)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch8)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock7)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch7)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock6)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch6)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock5)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch5)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock4)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch4)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock3)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch3)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock2)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch2)
        Me.pnlExam.Controls.Add(Me.btnExamUnlock1)
        Me.pnlExam.Controls.Add(Me.btnExamLaunch1)
        Me.pnlExam.Controls.Add(Me.lblExam_8)
        Me.pnlExam.Controls.Add(Me.lblExam_7)
        Me.pnlExam.Controls.Add(Me.lblExam_4)
        Me.pnlExam.Controls.Add(Me.lblExam_6)
        Me.pnlExam.Controls.Add(Me.lblExam_5)
        Me.pnlExam.Controls.Add(Me.lblExam_3)
        Me.pnlExam.Controls.Add(Me.lblExam_2)
        Me.pnlExam.Controls.Add(Me.lblExam_1)
        Me.pnlExam.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pnlExam.Location = New System.Drawing.Point(159, 15)
        Me.pnlExam.Name = "pnlExam"
        Me.pnlExam.Size = New System.Drawing.Size(514, 282)
        Me.pnlExam.TabIndex = 2
        Me.pnlExam.Tag = ""
        '
        'pnlExamNav
        '
        Me.pnlExamNav.BackColor = System.Drawing.Color.Transparent
        Me.pnlExamNav.Controls.Add(Me.btnPrevExamPage)
        Me.pnlExamNav.Controls.Add(Me.btnLastExamPage)
        Me.pnlExamNav.Controls.Add(Me.lblExamPage)
        Me.pnlExamNav.Controls.Add(Me.Label5)
        Me.pnlExamNav.Controls.Add(Me.lblExamPageTotal)
        Me.pnlExamNav.Controls.Add(Me.btnFirstExamPage)
        Me.pnlExamNav.Controls.Add(Me.btnNextExamPage)
        Me.pnlExamNav.Location = New System.Drawing.Point(318, 254)
        Me.pnlExamNav.Name = "pnlExamNav"
        Me.pnlExamNav.Size = New System.Drawing.Size(196, 25)
        Me.pnlExamNav.TabIndex = 250
        '
        'btnPrevExamPage
        '
        Me.btnPrevExamPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnPrevExamPage.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevExamPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnPrevExamPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnPrevExamPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnPrevExamPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnPrevExamPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrevExamPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrevExamPage.FadingSpeed = 35
        Me.btnPrevExamPage.FlatAppearance.BorderSize = 0
        Me.btnPrevExamPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevExamPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevExamPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnPrevExamPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnPrevExamPage.ImageOffset = 0
        Me.btnPrevExamPage.IsPressed = False
        Me.btnPrevExamPage.KeepPress = False
        Me.btnPrevExamPage.Location = New System.Drawing.Point(71, 3)
        Me.btnPrevExamPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnPrevExamPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnPrevExamPage.Name = "btnPrevExamPage"
        Me.btnPrevExamPage.Radius = 6
        Me.btnPrevExamPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnPrevExamPage.Size = New System.Drawing.Size(20, 15)
        Me.btnPrevExamPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnPrevExamPage.SplitDistance = 0
        Me.btnPrevExamPage.TabIndex = 243
        Me.btnPrevExamPage.Tag = "9999"
        Me.btnPrevExamPage.Text = "<"
        Me.btnPrevExamPage.Title = ""
        Me.btnPrevExamPage.UseVisualStyleBackColor = True
        '
        'btnLastExamPage
        '
        Me.btnLastExamPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnLastExamPage.BackColor = System.Drawing.Color.Transparent
        Me.btnLastExamPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnLastExamPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnLastExamPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnLastExamPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnLastExamPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLastExamPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLastExamPage.FadingSpeed = 35
        Me.btnLastExamPage.FlatAppearance.BorderSize = 0
        Me.btnLastExamPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLastExamPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLastExamPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnLastExamPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnLastExamPage.ImageOffset = 0
        Me.btnLastExamPage.IsPressed = False
        Me.btnLastExamPage.KeepPress = False
        Me.btnLastExamPage.Location = New System.Drawing.Point(167, 3)
        Me.btnLastExamPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnLastExamPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnLastExamPage.Name = "btnLastExamPage"
        Me.btnLastExamPage.Radius = 6
        Me.btnLastExamPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnLastExamPage.Size = New System.Drawing.Size(24, 15)
        Me.btnLastExamPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnLastExamPage.SplitDistance = 0
        Me.btnLastExamPage.TabIndex = 241
        Me.btnLastExamPage.Tag = "9999"
        Me.btnLastExamPage.Text = ">>|"
        Me.btnLastExamPage.Title = ""
        Me.btnLastExamPage.UseVisualStyleBackColor = True
        '
        'lblExamPage
        '
        Me.lblExamPage.BackColor = System.Drawing.Color.Transparent
        Me.lblExamPage.Location = New System.Drawing.Point(93, 2)
        Me.lblExamPage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblExamPage.Name = "lblExamPage"
        Me.lblExamPage.Size = New System.Drawing.Size(19, 16)
        Me.lblExamPage.TabIndex = 246
        Me.lblExamPage.Text = "88"
        Me.lblExamPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(109, 1)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 17)
        Me.Label5.TabIndex = 247
        Me.Label5.Text = "of"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblExamPageTotal
        '
        Me.lblExamPageTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblExamPageTotal.Location = New System.Drawing.Point(124, 2)
        Me.lblExamPageTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblExamPageTotal.Name = "lblExamPageTotal"
        Me.lblExamPageTotal.Size = New System.Drawing.Size(19, 16)
        Me.lblExamPageTotal.TabIndex = 245
        Me.lblExamPageTotal.Text = "88"
        Me.lblExamPageTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFirstExamPage
        '
        Me.btnFirstExamPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnFirstExamPage.BackColor = System.Drawing.Color.Transparent
        Me.btnFirstExamPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnFirstExamPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnFirstExamPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnFirstExamPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnFirstExamPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFirstExamPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFirstExamPage.FadingSpeed = 35
        Me.btnFirstExamPage.FlatAppearance.BorderSize = 0
        Me.btnFirstExamPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirstExamPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirstExamPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnFirstExamPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnFirstExamPage.ImageOffset = 0
        Me.btnFirstExamPage.IsPressed = False
        Me.btnFirstExamPage.KeepPress = False
        Me.btnFirstExamPage.Location = New System.Drawing.Point(40, 3)
        Me.btnFirstExamPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnFirstExamPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnFirstExamPage.Name = "btnFirstExamPage"
        Me.btnFirstExamPage.Radius = 6
        Me.btnFirstExamPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnFirstExamPage.Size = New System.Drawing.Size(27, 15)
        Me.btnFirstExamPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnFirstExamPage.SplitDistance = 0
        Me.btnFirstExamPage.TabIndex = 242
        Me.btnFirstExamPage.Tag = "9999"
        Me.btnFirstExamPage.Text = "|<<"
        Me.btnFirstExamPage.Title = ""
        Me.btnFirstExamPage.UseVisualStyleBackColor = True
        '
        'btnNextExamPage
        '
        Me.btnNextExamPage.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnNextExamPage.BackColor = System.Drawing.Color.Transparent
        Me.btnNextExamPage.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnNextExamPage.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnNextExamPage.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnNextExamPage.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnNextExamPage.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNextExamPage.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNextExamPage.FadingSpeed = 35
        Me.btnNextExamPage.FlatAppearance.BorderSize = 0
        Me.btnNextExamPage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextExamPage.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextExamPage.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnNextExamPage.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Top
        Me.btnNextExamPage.ImageOffset = 0
        Me.btnNextExamPage.IsPressed = False
        Me.btnNextExamPage.KeepPress = False
        Me.btnNextExamPage.Location = New System.Drawing.Point(144, 3)
        Me.btnNextExamPage.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnNextExamPage.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnNextExamPage.Name = "btnNextExamPage"
        Me.btnNextExamPage.Radius = 6
        Me.btnNextExamPage.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnNextExamPage.Size = New System.Drawing.Size(20, 15)
        Me.btnNextExamPage.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnNextExamPage.SplitDistance = 0
        Me.btnNextExamPage.TabIndex = 244
        Me.btnNextExamPage.Tag = "9999"
        Me.btnNextExamPage.Text = ">"
        Me.btnNextExamPage.Title = ""
        Me.btnNextExamPage.UseVisualStyleBackColor = True
        '
        'pnlActivation
        '
        Me.pnlActivation.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pnlActivation.BackgroundImage = My.Resources.Resources.product_activation_1
        Me.pnlActivation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlActivation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlActivation.Controls.Add(Me.pnlUsedKey)
        Me.pnlActivation.Controls.Add(Me.btnCancel)
        Me.pnlActivation.Controls.Add(Me.btnActivate)
        Me.pnlActivation.Controls.Add(Me.Label8)
        Me.pnlActivation.Controls.Add(Me.Label6)
        Me.pnlActivation.Controls.Add(Me.Label3)
        Me.pnlActivation.Controls.Add(Me.txtLic4)
        Me.pnlActivation.Controls.Add(Me.txtLic3)
        Me.pnlActivation.Controls.Add(Me.txtLic1)
        Me.pnlActivation.Controls.Add(Me.txtLic2)
        Me.pnlActivation.Controls.Add(Me.Label1)
        Me.pnlActivation.Location = New System.Drawing.Point(16, 41)
        Me.pnlActivation.Name = "pnlActivation"
        Me.pnlActivation.Size = New System.Drawing.Size(445, 190)
        Me.pnlActivation.TabIndex = 248
        Me.pnlActivation.Visible = False
        '
        'pnlUsedKey
        '
        Me.pnlUsedKey.BackColor = System.Drawing.Color.White
        Me.pnlUsedKey.Controls.Add(Me.linkEmail)
        Me.pnlUsedKey.Controls.Add(Me.lblUsedKey)
        Me.pnlUsedKey.Location = New System.Drawing.Point(144, 42)
        Me.pnlUsedKey.Name = "pnlUsedKey"
        Me.pnlUsedKey.Size = New System.Drawing.Size(290, 136)
        Me.pnlUsedKey.TabIndex = 83
        '
        'linkEmail
        '
        Me.linkEmail.AutoSize = True
        Me.linkEmail.Location = New System.Drawing.Point(143, 101)
        Me.linkEmail.Name = "linkEmail"
        Me.linkEmail.Size = New System.Drawing.Size(130, 14)
        Me.linkEmail.TabIndex = 9
        Me.linkEmail.TabStop = True
        Me.linkEmail.Text = "support@vendor.example"
        '
        'lblUsedKey
        '
        Me.lblUsedKey.Location = New System.Drawing.Point(14, 15)
        Me.lblUsedKey.Name = "lblUsedKey"
        Me.lblUsedKey.Size = New System.Drawing.Size(264, 57)
        Me.lblUsedKey.TabIndex = 0
        Me.lblUsedKey.Text = "This license is no longer valid. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please click on the support email below to s" & _
            "tart a trouble ticket and our support team will contact you within 24 hours."
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(272, 154)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(353, 154)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(75, 23)
        Me.btnActivate.TabIndex = 8
        Me.btnActivate.Text = "&Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(341, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(279, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(218, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "-"
        '
        'txtLic4
        '
        Me.txtLic4.Location = New System.Drawing.Point(353, 102)
        Me.txtLic4.MaxLength = 400
        Me.txtLic4.Name = "txtLic4"
        Me.txtLic4.Size = New System.Drawing.Size(47, 20)
        Me.txtLic4.TabIndex = 5
        '
        'txtLic3
        '
        Me.txtLic3.Location = New System.Drawing.Point(293, 102)
        Me.txtLic3.MaxLength = 400
        Me.txtLic3.Name = "txtLic3"
        Me.txtLic3.Size = New System.Drawing.Size(47, 20)
        Me.txtLic3.TabIndex = 4
        '
        'txtLic1
        '
        Me.txtLic1.Location = New System.Drawing.Point(171, 102)
        Me.txtLic1.MaxLength = 400
        Me.txtLic1.Name = "txtLic1"
        Me.txtLic1.Size = New System.Drawing.Size(47, 20)
        Me.txtLic1.TabIndex = 2
        '
        'txtLic2
        '
        Me.txtLic2.Location = New System.Drawing.Point(232, 102)
        Me.txtLic2.MaxLength = 400
        Me.txtLic2.Name = "txtLic2"
        Me.txtLic2.Size = New System.Drawing.Size(47, 20)
        Me.txtLic2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(163, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Paste or type the License Key to activate this product for the current user. "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExamUninstall8
        '
        Me.btnExamUninstall8.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall8.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall8.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall8.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall8.Location = New System.Drawing.Point(487, 223)
        Me.btnExamUninstall8.Name = "btnExamUninstall8"
        Me.btnExamUninstall8.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall8.TabIndex = 222
        Me.btnExamUninstall8.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall8, "Uninstall")
        Me.btnExamUninstall8.UseVisualStyleBackColor = False
        '
        'btnExamUninstall7
        '
        Me.btnExamUninstall7.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall7.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall7.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall7.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall7.Location = New System.Drawing.Point(487, 196)
        Me.btnExamUninstall7.Name = "btnExamUninstall7"
        Me.btnExamUninstall7.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall7.TabIndex = 221
        Me.btnExamUninstall7.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall7, "Uninstall")
        Me.btnExamUninstall7.UseVisualStyleBackColor = False
        '
        'btnExamUninstall6
        '
        Me.btnExamUninstall6.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall6.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall6.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall6.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall6.Location = New System.Drawing.Point(488, 169)
        Me.btnExamUninstall6.Name = "btnExamUninstall6"
        Me.btnExamUninstall6.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall6.TabIndex = 224
        Me.btnExamUninstall6.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall6, "Uninstall")
        Me.btnExamUninstall6.UseVisualStyleBackColor = False
        '
        'btnExamUninstall5
        '
        Me.btnExamUninstall5.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall5.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall5.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall5.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall5.Location = New System.Drawing.Point(488, 143)
        Me.btnExamUninstall5.Name = "btnExamUninstall5"
        Me.btnExamUninstall5.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall5.TabIndex = 223
        Me.btnExamUninstall5.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall5, "Uninstall")
        Me.btnExamUninstall5.UseVisualStyleBackColor = False
        '
        'btnExamUninstall4
        '
        Me.btnExamUninstall4.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall4.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall4.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall4.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall4.Location = New System.Drawing.Point(488, 115)
        Me.btnExamUninstall4.Name = "btnExamUninstall4"
        Me.btnExamUninstall4.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall4.TabIndex = 218
        Me.btnExamUninstall4.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall4, "Uninstall")
        Me.btnExamUninstall4.UseVisualStyleBackColor = False
        '
        'btnExamUninstall3
        '
        Me.btnExamUninstall3.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall3.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall3.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall3.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall3.Location = New System.Drawing.Point(488, 88)
        Me.btnExamUninstall3.Name = "btnExamUninstall3"
        Me.btnExamUninstall3.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall3.TabIndex = 217
        Me.btnExamUninstall3.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall3, "Uninstall")
        Me.btnExamUninstall3.UseVisualStyleBackColor = False
        '
        'btnExamUninstall2
        '
        Me.btnExamUninstall2.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall2.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall2.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall2.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall2.Location = New System.Drawing.Point(488, 62)
        Me.btnExamUninstall2.Name = "btnExamUninstall2"
        Me.btnExamUninstall2.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall2.TabIndex = 220
        Me.btnExamUninstall2.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall2, "Uninstall")
        Me.btnExamUninstall2.UseVisualStyleBackColor = False
        '
        'btnExamUninstall1
        '
        Me.btnExamUninstall1.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamUninstall1.FlatAppearance.BorderSize = 0
        Me.btnExamUninstall1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUninstall1.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUninstall1.Image = My.Resources.Resources.button_delete
        Me.btnExamUninstall1.Location = New System.Drawing.Point(487, 34)
        Me.btnExamUninstall1.Name = "btnExamUninstall1"
        Me.btnExamUninstall1.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUninstall1.TabIndex = 219
        Me.btnExamUninstall1.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUninstall1, "Uninstall")
        Me.btnExamUninstall1.UseVisualStyleBackColor = False
        '
        'btnExamUnlock8
        '
        Me.btnExamUnlock8.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock8.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock8.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock8.Image = CType(resources.GetObject("btnExamUnlock8.Image"), System.Drawing.Image)
        Me.btnExamUnlock8.Location = New System.Drawing.Point(462, 222)
        Me.btnExamUnlock8.Name = "btnExamUnlock8"
        Me.btnExamUnlock8.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock8.TabIndex = 231
        Me.btnExamUnlock8.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock8, "Licensed")
        Me.btnExamUnlock8.UseVisualStyleBackColor = False
        '
        'btnExamLaunch8
        '
        Me.btnExamLaunch8.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch8.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch8.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch8.Image = CType(resources.GetObject("btnExamLaunch8.Image"), System.Drawing.Image)
        Me.btnExamLaunch8.Location = New System.Drawing.Point(436, 223)
        Me.btnExamLaunch8.Name = "btnExamLaunch8"
        Me.btnExamLaunch8.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch8.TabIndex = 237
        Me.btnExamLaunch8.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch8, "Launch Exam")
        Me.btnExamLaunch8.UseVisualStyleBackColor = False
        '
        'btnExamUnlock7
        '
        Me.btnExamUnlock7.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock7.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock7.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock7.Image = CType(resources.GetObject("btnExamUnlock7.Image"), System.Drawing.Image)
        Me.btnExamUnlock7.Location = New System.Drawing.Point(462, 196)
        Me.btnExamUnlock7.Name = "btnExamUnlock7"
        Me.btnExamUnlock7.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock7.TabIndex = 230
        Me.btnExamUnlock7.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock7, "Licensed")
        Me.btnExamUnlock7.UseVisualStyleBackColor = False
        '
        'btnExamLaunch7
        '
        Me.btnExamLaunch7.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch7.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch7.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch7.Image = CType(resources.GetObject("btnExamLaunch7.Image"), System.Drawing.Image)
        Me.btnExamLaunch7.Location = New System.Drawing.Point(436, 196)
        Me.btnExamLaunch7.Name = "btnExamLaunch7"
        Me.btnExamLaunch7.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch7.TabIndex = 236
        Me.btnExamLaunch7.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch7, "Launch Exam")
        Me.btnExamLaunch7.UseVisualStyleBackColor = False
        '
        'btnExamUnlock6
        '
        Me.btnExamUnlock6.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock6.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock6.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock6.Image = CType(resources.GetObject("btnExamUnlock6.Image"), System.Drawing.Image)
        Me.btnExamUnlock6.Location = New System.Drawing.Point(463, 168)
        Me.btnExamUnlock6.Name = "btnExamUnlock6"
        Me.btnExamUnlock6.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock6.TabIndex = 229
        Me.btnExamUnlock6.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock6, "Is Licensed")
        Me.balAddUser.SetToolTip(Me.btnExamUnlock6, "Licensed")
        Me.btnExamUnlock6.UseVisualStyleBackColor = False
        '
        'btnExamLaunch6
        '
        Me.btnExamLaunch6.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch6.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch6.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch6.Image = CType(resources.GetObject("btnExamLaunch6.Image"), System.Drawing.Image)
        Me.btnExamLaunch6.Location = New System.Drawing.Point(437, 169)
        Me.btnExamLaunch6.Name = "btnExamLaunch6"
        Me.btnExamLaunch6.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch6.TabIndex = 238
        Me.btnExamLaunch6.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch6, "Launch Exam")
        Me.btnExamLaunch6.UseVisualStyleBackColor = False
        '
        'btnExamUnlock5
        '
        Me.btnExamUnlock5.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock5.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock5.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock5.Image = CType(resources.GetObject("btnExamUnlock5.Image"), System.Drawing.Image)
        Me.btnExamUnlock5.Location = New System.Drawing.Point(463, 142)
        Me.btnExamUnlock5.Name = "btnExamUnlock5"
        Me.btnExamUnlock5.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock5.TabIndex = 226
        Me.btnExamUnlock5.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock5, "Licensed")
        Me.btnExamUnlock5.UseVisualStyleBackColor = False
        '
        'btnExamLaunch5
        '
        Me.btnExamLaunch5.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch5.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch5.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch5.Image = CType(resources.GetObject("btnExamLaunch5.Image"), System.Drawing.Image)
        Me.btnExamLaunch5.Location = New System.Drawing.Point(437, 143)
        Me.btnExamLaunch5.Name = "btnExamLaunch5"
        Me.btnExamLaunch5.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch5.TabIndex = 240
        Me.btnExamLaunch5.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch5, "Launch Exam")
        Me.btnExamLaunch5.UseVisualStyleBackColor = False
        '
        'btnExamUnlock4
        '
        Me.btnExamUnlock4.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock4.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock4.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock4.Image = CType(resources.GetObject("btnExamUnlock4.Image"), System.Drawing.Image)
        Me.btnExamUnlock4.Location = New System.Drawing.Point(463, 115)
        Me.btnExamUnlock4.Name = "btnExamUnlock4"
        Me.btnExamUnlock4.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock4.TabIndex = 228
        Me.btnExamUnlock4.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock4, "Licensed")
        Me.btnExamUnlock4.UseVisualStyleBackColor = False
        '
        'btnExamLaunch4
        '
        Me.btnExamLaunch4.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch4.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch4.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch4.Image = CType(resources.GetObject("btnExamLaunch4.Image"), System.Drawing.Image)
        Me.btnExamLaunch4.Location = New System.Drawing.Point(437, 115)
        Me.btnExamLaunch4.Name = "btnExamLaunch4"
        Me.btnExamLaunch4.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch4.TabIndex = 239
        Me.btnExamLaunch4.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch4, "Launch Exam")
        Me.btnExamLaunch4.UseVisualStyleBackColor = False
        '
        'btnExamUnlock3
        '
        Me.btnExamUnlock3.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock3.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock3.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock3.Image = CType(resources.GetObject("btnExamUnlock3.Image"), System.Drawing.Image)
        Me.btnExamUnlock3.Location = New System.Drawing.Point(463, 88)
        Me.btnExamUnlock3.Name = "btnExamUnlock3"
        Me.btnExamUnlock3.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock3.TabIndex = 227
        Me.btnExamUnlock3.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock3, "Licensed")
        Me.btnExamUnlock3.UseVisualStyleBackColor = False
        '
        'btnExamLaunch3
        '
        Me.btnExamLaunch3.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch3.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch3.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch3.Image = CType(resources.GetObject("btnExamLaunch3.Image"), System.Drawing.Image)
        Me.btnExamLaunch3.Location = New System.Drawing.Point(437, 88)
        Me.btnExamLaunch3.Name = "btnExamLaunch3"
        Me.btnExamLaunch3.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch3.TabIndex = 234
        Me.btnExamLaunch3.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch3, "Launch Exam")
        Me.btnExamLaunch3.UseVisualStyleBackColor = False
        '
        'btnExamUnlock2
        '
        Me.btnExamUnlock2.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock2.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock2.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock2.Image = CType(resources.GetObject("btnExamUnlock2.Image"), System.Drawing.Image)
        Me.btnExamUnlock2.Location = New System.Drawing.Point(463, 61)
        Me.btnExamUnlock2.Name = "btnExamUnlock2"
        Me.btnExamUnlock2.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock2.TabIndex = 225
        Me.btnExamUnlock2.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock2, "Licensed")
        Me.btnExamUnlock2.UseVisualStyleBackColor = False
        '
        'btnExamLaunch2
        '
        Me.btnExamLaunch2.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch2.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch2.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch2.Image = CType(resources.GetObject("btnExamLaunch2.Image"), System.Drawing.Image)
        Me.btnExamLaunch2.Location = New System.Drawing.Point(437, 62)
        Me.btnExamLaunch2.Name = "btnExamLaunch2"
        Me.btnExamLaunch2.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch2.TabIndex = 233
        Me.btnExamLaunch2.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch2, "Launch Exam")
        Me.btnExamLaunch2.UseVisualStyleBackColor = False
        '
        'btnExamUnlock1
        '
        Me.btnExamUnlock1.BackColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnExamUnlock1.FlatAppearance.BorderSize = 0
        Me.btnExamUnlock1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamUnlock1.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamUnlock1.Image = CType(resources.GetObject("btnExamUnlock1.Image"), System.Drawing.Image)
        Me.btnExamUnlock1.Location = New System.Drawing.Point(462, 34)
        Me.btnExamUnlock1.Name = "btnExamUnlock1"
        Me.btnExamUnlock1.Size = New System.Drawing.Size(24, 23)
        Me.btnExamUnlock1.TabIndex = 232
        Me.btnExamUnlock1.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamUnlock1, "Licensed")
        Me.btnExamUnlock1.UseVisualStyleBackColor = False
        '
        'btnExamLaunch1
        '
        Me.btnExamLaunch1.BackColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExamLaunch1.FlatAppearance.BorderSize = 0
        Me.btnExamLaunch1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExamLaunch1.ForeColor = System.Drawing.Color.Transparent
        Me.btnExamLaunch1.Image = CType(resources.GetObject("btnExamLaunch1.Image"), System.Drawing.Image)
        Me.btnExamLaunch1.Location = New System.Drawing.Point(436, 34)
        Me.btnExamLaunch1.Name = "btnExamLaunch1"
        Me.btnExamLaunch1.Size = New System.Drawing.Size(24, 23)
        Me.btnExamLaunch1.TabIndex = 235
        Me.btnExamLaunch1.Tag = "9999"
        Me.ToolTip1.SetToolTip(Me.btnExamLaunch1, "Launch Exam")
        Me.btnExamLaunch1.UseVisualStyleBackColor = False
        '
        'lblExam_8
        '
        Me.lblExam_8.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_8.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_8.ForeColor = System.Drawing.Color.Black
        Me.lblExam_8.Location = New System.Drawing.Point(8, 221)
        Me.lblExam_8.Name = "lblExam_8"
        Me.lblExam_8.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_8.TabIndex = 128
        Me.lblExam_8.Tag = "0"
        Me.lblExam_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_7
        '
        Me.lblExam_7.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_7.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_7.ForeColor = System.Drawing.Color.Black
        Me.lblExam_7.Location = New System.Drawing.Point(8, 196)
        Me.lblExam_7.Name = "lblExam_7"
        Me.lblExam_7.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_7.TabIndex = 127
        Me.lblExam_7.Tag = "0"
        Me.lblExam_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_4
        '
        Me.lblExam_4.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_4.ForeColor = System.Drawing.Color.Black
        Me.lblExam_4.Location = New System.Drawing.Point(8, 115)
        Me.lblExam_4.Name = "lblExam_4"
        Me.lblExam_4.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_4.TabIndex = 126
        Me.lblExam_4.Tag = "0"
        Me.lblExam_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_6
        '
        Me.lblExam_6.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_6.ForeColor = System.Drawing.Color.Black
        Me.lblExam_6.Location = New System.Drawing.Point(8, 169)
        Me.lblExam_6.Name = "lblExam_6"
        Me.lblExam_6.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_6.TabIndex = 125
        Me.lblExam_6.Tag = "0"
        Me.lblExam_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_5
        '
        Me.lblExam_5.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_5.ForeColor = System.Drawing.Color.Black
        Me.lblExam_5.Location = New System.Drawing.Point(8, 142)
        Me.lblExam_5.Name = "lblExam_5"
        Me.lblExam_5.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_5.TabIndex = 124
        Me.lblExam_5.Tag = "0"
        Me.lblExam_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_3
        '
        Me.lblExam_3.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_3.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_3.ForeColor = System.Drawing.Color.Black
        Me.lblExam_3.Location = New System.Drawing.Point(8, 88)
        Me.lblExam_3.Name = "lblExam_3"
        Me.lblExam_3.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_3.TabIndex = 123
        Me.lblExam_3.Tag = "0"
        Me.lblExam_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_2
        '
        Me.lblExam_2.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_2.ForeColor = System.Drawing.Color.Black
        Me.lblExam_2.Location = New System.Drawing.Point(8, 60)
        Me.lblExam_2.Name = "lblExam_2"
        Me.lblExam_2.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_2.TabIndex = 122
        Me.lblExam_2.Tag = "0"
        Me.lblExam_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExam_1
        '
        Me.lblExam_1.BackColor = System.Drawing.Color.Transparent
        Me.lblExam_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExam_1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblExam_1.ForeColor = System.Drawing.Color.Black
        Me.lblExam_1.Location = New System.Drawing.Point(8, 34)
        Me.lblExam_1.Name = "lblExam_1"
        Me.lblExam_1.Size = New System.Drawing.Size(417, 23)
        Me.lblExam_1.TabIndex = 121
        Me.lblExam_1.Tag = "0"
        Me.lblExam_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picHelp
        '
        Me.picHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp.Image = My.Resources.Resources.help_users
        Me.picHelp.Location = New System.Drawing.Point(159, 262)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(34, 34)
        Me.picHelp.TabIndex = 251
        Me.picHelp.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(689, 328)
        Me.PictureBox1.TabIndex = 81
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        '
        'balAddUser
        '
        Me.balAddUser.IsBalloon = True
        Me.balAddUser.ShowAlways = True
        Me.balAddUser.Tag = "9999"
        '
        'lnkDPI
        '
        Me.lnkDPI.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDPI.ForeColor = System.Drawing.Color.Blue
        Me.lnkDPI.Location = New System.Drawing.Point(11, 176)
        Me.lnkDPI.Name = "lnkDPI"
        Me.lnkDPI.Size = New System.Drawing.Size(127, 111)
        Me.lnkDPI.TabIndex = 252
        Me.lnkDPI.TabStop = True
        Me.lnkDPI.Text = "DaltaTia has detected a Non-Standard(96) DPI setting you may notice font size " & _
            "issues. Click here for help."
        '
        'frmUsers
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(879, 651)
        Me.Controls.Add(Me.lnkDPI)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.pnlUsers)
        Me.Controls.Add(Me.btnUser)
        Me.Controls.Add(Me.btnExam)
        Me.Controls.Add(Me.pnlExam)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUsers"
        Me.pnlUsers.ResumeLayout(False)
        Me.pnlAddUsers.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlUserNav.ResumeLayout(False)
        CType(Me.btnUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExam.ResumeLayout(False)
        Me.pnlExamNav.ResumeLayout(False)
        Me.pnlActivation.ResumeLayout(False)
        Me.pnlActivation.PerformLayout()
        Me.pnlUsedKey.ResumeLayout(False)
        Me.pnlUsedKey.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
